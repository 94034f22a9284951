<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPPLOT
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents CMDSAIR As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPPLOT))
		Me.CMDSAIR = New System.Windows.Forms.Button()
		Me.CMDZW = New System.Windows.Forms.Button()
		Me.CMDZE = New System.Windows.Forms.Button()
		Me.CMDPLOTAR = New System.Windows.Forms.Button()
		Me.CBESC2 = New System.Windows.Forms.ComboBox()
		Me.CBESC1 = New System.Windows.Forms.ComboBox()
		Me.LBLMEDIDA = New System.Windows.Forms.Label()
		Me.LBLESCA = New System.Windows.Forms.Label()
		Me.CMDPREV = New System.Windows.Forms.Button()
		Me.CBCTB = New System.Windows.Forms.ComboBox()
		Me.CMDPLOT = New System.Windows.Forms.Button()
		Me.LBLCTB = New System.Windows.Forms.Label()
		Me.CBPC3 = New System.Windows.Forms.ComboBox()
		Me.CMDEDITACTB = New System.Windows.Forms.Button()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.CBMC = New System.Windows.Forms.ComboBox()
		Me.CMDDRAWORDER = New System.Windows.Forms.Button()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.CMDOPENPRO = New System.Windows.Forms.Button()
		Me.LBLDWG = New System.Windows.Forms.Label()
		Me.RBR = New System.Windows.Forms.RadioButton()
		Me.RBP = New System.Windows.Forms.RadioButton()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'CMDSAIR
		'
		Me.CMDSAIR.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.CMDSAIR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDSAIR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDSAIR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDSAIR.Location = New System.Drawing.Point(196, 508)
		Me.CMDSAIR.Name = "CMDSAIR"
		Me.CMDSAIR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDSAIR.Size = New System.Drawing.Size(152, 44)
		Me.CMDSAIR.TabIndex = 0
		Me.CMDSAIR.Text = "SAIR"
		Me.CMDSAIR.UseVisualStyleBackColor = False
		'
		'CMDZW
		'
		Me.CMDZW.BackColor = System.Drawing.SystemColors.Control
		Me.CMDZW.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDZW.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDZW.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDZW.Location = New System.Drawing.Point(121, 192)
		Me.CMDZW.Name = "CMDZW"
		Me.CMDZW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDZW.Size = New System.Drawing.Size(152, 44)
		Me.CMDZW.TabIndex = 34
		Me.CMDZW.Text = "WINDOW"
		Me.CMDZW.UseVisualStyleBackColor = False
		'
		'CMDZE
		'
		Me.CMDZE.BackColor = System.Drawing.SystemColors.Control
		Me.CMDZE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDZE.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDZE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDZE.Location = New System.Drawing.Point(294, 192)
		Me.CMDZE.Name = "CMDZE"
		Me.CMDZE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDZE.Size = New System.Drawing.Size(152, 44)
		Me.CMDZE.TabIndex = 33
		Me.CMDZE.Text = "EXTEND"
		Me.CMDZE.UseVisualStyleBackColor = False
		'
		'CMDPLOTAR
		'
		Me.CMDPLOTAR.BackColor = System.Drawing.Color.LightSteelBlue
		Me.CMDPLOTAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDPLOTAR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDPLOTAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDPLOTAR.Location = New System.Drawing.Point(197, 419)
		Me.CMDPLOTAR.Name = "CMDPLOTAR"
		Me.CMDPLOTAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDPLOTAR.Size = New System.Drawing.Size(152, 40)
		Me.CMDPLOTAR.TabIndex = 31
		Me.CMDPLOTAR.Text = "PLOTAR"
		Me.CMDPLOTAR.UseVisualStyleBackColor = False
		'
		'CBESC2
		'
		Me.CBESC2.BackColor = System.Drawing.SystemColors.Window
		Me.CBESC2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CBESC2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CBESC2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CBESC2.Location = New System.Drawing.Point(279, 276)
		Me.CBESC2.Name = "CBESC2"
		Me.CBESC2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CBESC2.Size = New System.Drawing.Size(96, 27)
		Me.CBESC2.TabIndex = 28
		'
		'CBESC1
		'
		Me.CBESC1.BackColor = System.Drawing.SystemColors.Window
		Me.CBESC1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CBESC1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CBESC1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CBESC1.Location = New System.Drawing.Point(195, 276)
		Me.CBESC1.Name = "CBESC1"
		Me.CBESC1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CBESC1.Size = New System.Drawing.Size(78, 27)
		Me.CBESC1.TabIndex = 35
		'
		'LBLMEDIDA
		'
		Me.LBLMEDIDA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.LBLMEDIDA.AutoSize = True
		Me.LBLMEDIDA.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBLMEDIDA.Location = New System.Drawing.Point(150, 103)
		Me.LBLMEDIDA.Name = "LBLMEDIDA"
		Me.LBLMEDIDA.Size = New System.Drawing.Size(148, 29)
		Me.LBLMEDIDA.TabIndex = 36
		Me.LBLMEDIDA.Text = "9999 X 999"
		Me.LBLMEDIDA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'LBLESCA
		'
		Me.LBLESCA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.LBLESCA.AutoSize = True
		Me.LBLESCA.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBLESCA.Location = New System.Drawing.Point(237, 254)
		Me.LBLESCA.Name = "LBLESCA"
		Me.LBLESCA.Size = New System.Drawing.Size(73, 16)
		Me.LBLESCA.TabIndex = 37
		Me.LBLESCA.Text = "9999 X 999"
		Me.LBLESCA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'CMDPREV
		'
		Me.CMDPREV.BackColor = System.Drawing.Color.DodgerBlue
		Me.CMDPREV.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDPREV.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDPREV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDPREV.Location = New System.Drawing.Point(195, 378)
		Me.CMDPREV.Name = "CMDPREV"
		Me.CMDPREV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDPREV.Size = New System.Drawing.Size(152, 40)
		Me.CMDPREV.TabIndex = 38
		Me.CMDPREV.Text = "PREVIEW"
		Me.CMDPREV.UseVisualStyleBackColor = False
		'
		'CBCTB
		'
		Me.CBCTB.BackColor = System.Drawing.SystemColors.Window
		Me.CBCTB.Cursor = System.Windows.Forms.Cursors.Default
		Me.CBCTB.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CBCTB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CBCTB.Location = New System.Drawing.Point(121, 346)
		Me.CBCTB.Name = "CBCTB"
		Me.CBCTB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CBCTB.Size = New System.Drawing.Size(325, 27)
		Me.CBCTB.TabIndex = 39
		Me.CBCTB.Text = "CTB"
		'
		'CMDPLOT
		'
		Me.CMDPLOT.BackColor = System.Drawing.SystemColors.GradientActiveCaption
		Me.CMDPLOT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDPLOT.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDPLOT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDPLOT.Location = New System.Drawing.Point(16, 388)
		Me.CMDPLOT.Name = "CMDPLOT"
		Me.CMDPLOT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDPLOT.Size = New System.Drawing.Size(152, 40)
		Me.CMDPLOT.TabIndex = 40
		Me.CMDPLOT.Text = "COMANDO PLOT"
		Me.CMDPLOT.UseVisualStyleBackColor = False
		'
		'LBLCTB
		'
		Me.LBLCTB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.LBLCTB.AutoSize = True
		Me.LBLCTB.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBLCTB.Location = New System.Drawing.Point(251, 323)
		Me.LBLCTB.Name = "LBLCTB"
		Me.LBLCTB.Size = New System.Drawing.Size(59, 16)
		Me.LBLCTB.TabIndex = 41
		Me.LBLCTB.Text = "CTBDWG"
		Me.LBLCTB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'CBPC3
		'
		Me.CBPC3.BackColor = System.Drawing.SystemColors.Window
		Me.CBPC3.Cursor = System.Windows.Forms.Cursors.Default
		Me.CBPC3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CBPC3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CBPC3.Location = New System.Drawing.Point(195, 150)
		Me.CBPC3.Name = "CBPC3"
		Me.CBPC3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CBPC3.Size = New System.Drawing.Size(180, 27)
		Me.CBPC3.TabIndex = 42
		Me.CBPC3.Text = "PC3"
		'
		'CMDEDITACTB
		'
		Me.CMDEDITACTB.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
		Me.CMDEDITACTB.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDEDITACTB.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDEDITACTB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDEDITACTB.Location = New System.Drawing.Point(451, 346)
		Me.CMDEDITACTB.Name = "CMDEDITACTB"
		Me.CMDEDITACTB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDEDITACTB.Size = New System.Drawing.Size(72, 25)
		Me.CMDEDITACTB.TabIndex = 43
		Me.CMDEDITACTB.Text = "EDITAR"
		Me.CMDEDITACTB.UseVisualStyleBackColor = False
		'
		'PictureBox1
		'
		Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PictureBox1.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(16, 8)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(514, 86)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox1.TabIndex = 46
		Me.PictureBox1.TabStop = False
		'
		'CBMC
		'
		Me.CBMC.BackColor = System.Drawing.SystemColors.Window
		Me.CBMC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CBMC.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CBMC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CBMC.Location = New System.Drawing.Point(422, 276)
		Me.CBMC.Name = "CBMC"
		Me.CBMC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CBMC.Size = New System.Drawing.Size(101, 27)
		Me.CBMC.TabIndex = 47
		'
		'CMDDRAWORDER
		'
		Me.CMDDRAWORDER.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.CMDDRAWORDER.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDDRAWORDER.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDDRAWORDER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDDRAWORDER.Location = New System.Drawing.Point(16, 137)
		Me.CMDDRAWORDER.Name = "CMDDRAWORDER"
		Me.CMDDRAWORDER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDDRAWORDER.Size = New System.Drawing.Size(92, 40)
		Me.CMDDRAWORDER.TabIndex = 48
		Me.CMDDRAWORDER.Text = "DrawOrder"
		Me.CMDDRAWORDER.UseVisualStyleBackColor = False
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 500
		'
		'CMDOPENPRO
		'
		Me.CMDOPENPRO.BackColor = System.Drawing.SystemColors.InactiveCaption
		Me.CMDOPENPRO.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDOPENPRO.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDOPENPRO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDOPENPRO.Location = New System.Drawing.Point(195, 461)
		Me.CMDOPENPRO.Name = "CMDOPENPRO"
		Me.CMDOPENPRO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDOPENPRO.Size = New System.Drawing.Size(152, 48)
		Me.CMDOPENPRO.TabIndex = 49
		Me.CMDOPENPRO.Text = "ABRIR    PROXIMO>>>"
		Me.CMDOPENPRO.UseVisualStyleBackColor = False
		'
		'LBLDWG
		'
		Me.LBLDWG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.LBLDWG.AutoSize = True
		Me.LBLDWG.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBLDWG.Location = New System.Drawing.Point(366, 500)
		Me.LBLDWG.Name = "LBLDWG"
		Me.LBLDWG.Size = New System.Drawing.Size(59, 29)
		Me.LBLDWG.TabIndex = 51
		Me.LBLDWG.Text = "X/X"
		Me.LBLDWG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'RBR
		'
		Me.RBR.AutoSize = True
		Me.RBR.Location = New System.Drawing.Point(18, 276)
		Me.RBR.Name = "RBR"
		Me.RBR.Size = New System.Drawing.Size(62, 17)
		Me.RBR.TabIndex = 52
		Me.RBR.TabStop = True
		Me.RBR.Text = "Retrato"
		Me.RBR.UseVisualStyleBackColor = True
		'
		'RBP
		'
		Me.RBP.AutoSize = True
		Me.RBP.Checked = True
		Me.RBP.Location = New System.Drawing.Point(18, 299)
		Me.RBP.Name = "RBP"
		Me.RBP.Size = New System.Drawing.Size(70, 17)
		Me.RBP.TabIndex = 53
		Me.RBP.TabStop = True
		Me.RBP.Text = "Paisagem"
		Me.RBP.UseVisualStyleBackColor = True
		'
		'FormPPLOT
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(544, 552)
		Me.Controls.Add(Me.RBP)
		Me.Controls.Add(Me.RBR)
		Me.Controls.Add(Me.LBLDWG)
		Me.Controls.Add(Me.CMDOPENPRO)
		Me.Controls.Add(Me.CMDDRAWORDER)
		Me.Controls.Add(Me.CBMC)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.CMDEDITACTB)
		Me.Controls.Add(Me.CBPC3)
		Me.Controls.Add(Me.LBLCTB)
		Me.Controls.Add(Me.CMDPLOT)
		Me.Controls.Add(Me.CBCTB)
		Me.Controls.Add(Me.CMDPREV)
		Me.Controls.Add(Me.LBLESCA)
		Me.Controls.Add(Me.LBLMEDIDA)
		Me.Controls.Add(Me.CBESC1)
		Me.Controls.Add(Me.CMDZW)
		Me.Controls.Add(Me.CMDZE)
		Me.Controls.Add(Me.CMDSAIR)
		Me.Controls.Add(Me.CMDPLOTAR)
		Me.Controls.Add(Me.CBESC2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FormPPLOT"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents CMDZW As System.Windows.Forms.Button
	Public WithEvents CMDZE As System.Windows.Forms.Button
	Public WithEvents CMDPLOTAR As System.Windows.Forms.Button
	Public WithEvents CBESC2 As System.Windows.Forms.ComboBox
	Public WithEvents CBESC1 As System.Windows.Forms.ComboBox
	Friend WithEvents LBLMEDIDA As System.Windows.Forms.Label
	Friend WithEvents LBLESCA As System.Windows.Forms.Label
	Public WithEvents CMDPREV As System.Windows.Forms.Button
	Public WithEvents CBCTB As System.Windows.Forms.ComboBox
	Public WithEvents CMDPLOT As System.Windows.Forms.Button
	Friend WithEvents LBLCTB As System.Windows.Forms.Label
	Public WithEvents CBPC3 As System.Windows.Forms.ComboBox
	Public WithEvents CMDEDITACTB As System.Windows.Forms.Button
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Public WithEvents CBMC As System.Windows.Forms.ComboBox
	Public WithEvents CMDDRAWORDER As System.Windows.Forms.Button
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents CMDOPENPRO As System.Windows.Forms.Button
    Friend WithEvents LBLDWG As System.Windows.Forms.Label
    Friend WithEvents RBR As System.Windows.Forms.RadioButton
    Friend WithEvents RBP As System.Windows.Forms.RadioButton
#End Region
End Class
