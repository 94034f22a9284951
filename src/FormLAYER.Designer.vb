<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormLAYER
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	Public WithEvents TXTLAYER As System.Windows.Forms.TextBox
	Public WithEvents CMDOK As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.TXTLAYER = New System.Windows.Forms.TextBox()
		Me.CMDOK = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'TXTLAYER
		'
		Me.TXTLAYER.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TXTLAYER.Location = New System.Drawing.Point(16, 16)
		Me.TXTLAYER.Name = "TXTLAYER"
		Me.TXTLAYER.Size = New System.Drawing.Size(200, 27)
		Me.TXTLAYER.TabIndex = 0
		'
		'CMDOK
		'
		Me.CMDOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMDOK.Location = New System.Drawing.Point(224, 14)
		Me.CMDOK.Name = "CMDOK"
		Me.CMDOK.Size = New System.Drawing.Size(72, 30)
		Me.CMDOK.TabIndex = 1
		Me.CMDOK.Text = "OK"
		'
		'FormLAYER
		'
		Me.AcceptButton = Me.CMDOK
		Me.ClientSize = New System.Drawing.Size(312, 60)
		Me.Controls.Add(Me.TXTLAYER)
		Me.Controls.Add(Me.CMDOK)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FormLAYER"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "LAYER"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
