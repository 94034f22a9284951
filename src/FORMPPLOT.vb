' Runs a plot-setup dialog inside AutoCAD that shares its state with the rest of the program
' through a per-user registry key named by MLREG. On load it fills the option lists, reads the
' saved values from that key, restores them into the controls, and recomputes the plotted size. It
' also finds where the active drawing falls among the DWG files in its folder. SUB_MEDIDA
' recomputes the size label and its warning colour whenever the scale, device or colour mode
' changes. Each command button sets a numeric VIXTIPO code, writes the state back with
' SUB_MEMORIALLOTES_GR_VAR and closes the form, so the registry is the only record of which action
' was chosen.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Microsoft.Win32

Public Class FormPPLOT

    ''' <summary>
    ''' Shared loop counter; the DWG scan also uses it to count files before its total is copied
    ''' into IIDWGT.
    ''' </summary>
    Dim II As Integer
    ''' <summary>
    ''' Position of the active drawing in LNARQ, counted from 1; 0 means it was not found.
    ''' </summary>
    Dim IIDWG As Integer
    Dim IIDWGT As Integer

    ''' <summary>
    ''' The option arrays are filled from index 1, so slot 0 stays empty.
    ''' </summary>
    Dim LMC(2) As String

    Dim LPC3(2) As String

    Dim ESC1(3) As String

    Dim ESC2(21) As String

    Dim LCTB() As String

    Dim DWGDIR As String

    Dim DWGNAME As String

    Dim NARQ As String

    ''' <summary>
    ''' Full paths of the folder's DWG files, in the order GetFiles returned them, stored from slot
    ''' 1.
    ''' </summary>
    Dim LNARQ(999) As String

    Private Sub PPLOT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        LMC(1) = "MONO"
        LMC(2) = "COLOR"

        CBMC.Items.Clear()
        For II = 1 To 2
            CBMC.Items.Add(LMC(II))
        Next

        ESC1(1) = "1"
        ESC1(2) = "10"
        ESC1(3) = "1000"

        CBESC1.Items.Clear()
        For II = 1 To 3
            CBESC1.Items.Add(ESC1(II))
        Next

        ESC2(1) = "1"
        ESC2(2) = "2"
        ESC2(3) = "2.5"
        ESC2(4) = "5"
        ESC2(5) = "7.5"
        ESC2(6) = "10"
        ESC2(7) = "12.5"
        ESC2(8) = "20"
        ESC2(9) = "25"
        ESC2(10) = "50"
        ESC2(11) = "75"
        ESC2(12) = "100"
        ESC2(13) = "125"
        ESC2(14) = "150"
        ESC2(15) = "175"
        ESC2(16) = "200"
        ESC2(17) = "250"
        ESC2(18) = "500"
        ESC2(19) = "750"
        ESC2(20) = "1000"
        ESC2(21) = "2000"

        CBESC2.Items.Clear()
        For II = 1 To 21
            CBESC2.Items.Add(ESC2(II))
        Next

        LPC3(1) = "HP-CAD.pc3"
        LPC3(2) = "HP-CAD-1,07.pc3"

        CBPC3.Items.Clear()
        For II = 1 To 2
            CBPC3.Items.Add(LPC3(II))
        Next



        ' This must run after the hard-coded pc3 entries are added: it clears CBPC3 and refills it
        ' from the registry list, so those two entries do not survive.
        SUB_MEMORIALLOTES_LE_VAR()


        Dim SFILE As String
        CBCTB.Items.Clear()
        ' Only the top level of the fixed CTB folder is searched, and names are listed without the
        ' extension.
        For Each SFILE In System.IO.Directory.GetFiles("D:\AA-PCPSHX\CTB", "*.CTB", System.IO.SearchOption.TopDirectoryOnly)
            CBCTB.Items.Add(System.IO.Path.GetFileNameWithoutExtension(SFILE))
        Next


        CBCTB.Text = VSXCTB
        LBLCTB.Text = VSYCTB


        LBLESCA.Text = VSYESC1 + " : " + VSYESC2


        CBPC3.Text = VSXPC3
        ' An empty saved colour mode falls back to MONO, so SUB_MEDIDA still gets a letter to
        ' append to the size code.
        If VSXMOCO = "" Then VSXMOCO = "MONO"
        CBMC.Text = VSXMOCO

        CBESC1.Text = VSXESC1
        CBESC2.Text = VSXESC2

        LBLCTB.Text = VSYCTB

        If VIXTIPO = 9 Then CMDZE.Focus()
        If VIXTIPO = 1 Then CMDPLOTAR.Focus()

        CMDZE.BackColor = System.Drawing.Color.Silver
        CMDZW.BackColor = System.Drawing.Color.Silver
        ' Green marks the zoom mode and the commands that earlier runs recorded in the registry
        ' flags.
        If VIXZOOM = 1 Then CMDZE.BackColor = System.Drawing.Color.Green
        If VIXZOOM = 2 Then CMDZW.BackColor = System.Drawing.Color.Green

        If VIXCMD4 = 1 Then CMDPREV.BackColor = System.Drawing.Color.Green
        If VIXCMD5 = 1 Then CMDPLOT.BackColor = System.Drawing.Color.Green
        If VIXCMD6 = 1 Then CMDPLOTAR.BackColor = System.Drawing.Color.Green

        SUB_MEDIDA()

        ' SUB_SIMNAO may close the form while it is still loading.
        If VIXTIPO = 1 Then SUB_SIMNAO()

        DWGDIR = Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("DWGPREFIX")

        DWGNAME = Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("DWGNAME")

        II = 0
        IIDWG = 0
        ' The comparison with DWGPREFIX plus DWGNAME is an exact string match, so a difference in
        ' letter case leaves IIDWG at 0.
        For Each NARQ In System.IO.Directory.GetFiles(DWGDIR, "*.DWG")
            II = II + 1
            LNARQ(II) = NARQ
            If NARQ = DWGDIR + DWGNAME Then IIDWG = II
        Next

        IIDWGT = II

        ' For example, the active drawing as the third of five files shows "3 / 5".
        LBLDWG.Text = IIDWG & " / " & IIDWGT

        If IIDWG = 0 Then
            VSXNARQ = ""
        Else
            VSXNARQ = LNARQ(IIDWG)
        End If

        ' GetValue returns an empty string when the Shell value is missing, but a missing
        ' AutoCADPlot key makes the call throw.
        K_IDEREG = Registry.ClassesRoot.OpenSubKey("AutoCADPlot")
        HPREDE = K_IDEREG.GetValue("Shell", "").ToString
        K_IDEREG.Close()

        ' VIXPROT 0 selects RBP; any other value selects RBR.
        If VIXPROT = 0 Then
            RBR.Checked = False
            RBP.Checked = True
        Else
            RBR.Checked = True
            RBP.Checked = False
        End If

        ' In this mode the controls for draw order, scale label, radio buttons, colour mode, CTB
        ' and the other plot command are hidden.
        If VSXIDE = "PERFIS2000" Then
            CMDDRAWORDER.Visible = False
            CBPC3.Width = 300
            CBPC3.Height = 50
            LBLESCA.Visible = False
            RBR.Visible = False
            RBP.Visible = False
            CBMC.Visible = False
            LBLCTB.Visible = False
            CMDEDITACTB.Visible = False
            CMDPLOT.Visible = False
        End If


    End Sub
    ''' <summary>
    ''' Turns the two saved corner points into a plotted size in paper units and picks a warning
    ''' state from the height. For example, a corner difference of 42000 by 29700 with scales 1 and
    ''' 50 gives 840 by 594. The larger side, 840, rounds up to the next hundred, 900, and the code
    ''' becomes "0,90M" in MONO. An exact multiple still steps up: 800 gives 900.
    ''' </summary>
    Private Sub SUB_MEDIDA()

        VRXDIMX = (VRPTC2X - VRPTC1X) * Val(CBESC1.Text) / Val(CBESC2.Text)
        VRXDIMY = (VRPTC2Y - VRPTC1Y) * Val(CBESC1.Text) / Val(CBESC2.Text)
        VRDIMMD = 0

        ' If either size is zero or negative, VRDIMMD stays 0 and the code string stays empty.
        If (VRXDIMX > 0) And (VRXDIMY > 0) Then
            If VRXDIMX > VRXDIMY Then
                VRDIMMD = (Fix(VRXDIMX / 100) + 1) * 100
            Else
                VRDIMMD = (Fix(VRXDIMY / 100) + 1) * 100
            End If
        End If


        VSDIMMD = ""
        If VRDIMMD > 0 Then
            VSDIMMD = Format(VRDIMMD / 1000, "0.00") + Mid(VSXMOCO, 1, 1)
            ' The code always uses a comma as its decimal sign, whatever the system locale.
            VSDIMMD = VSDIMMD.Replace(".", ",")
        End If

        If VSXIDE = "PERFIS2000" Then
            LBLMEDIDA.Text = Format(VRXDIMX, "###0") & " X " & Format(VRXDIMY, "###0") & " mm"
        Else
            LBLMEDIDA.Text = Format(VRXDIMY, "###0") & " X " & Format(VRXDIMX, "###0") & " - (" & Format(VRDIMMD, "###0") + ") - " & VSDIMMD
        End If

        ' Heights up to 904 are green and steady. Heights from 905 to 1060 are blue and blink only
        ' with the first pc3 name. Heights above 1060 are dark red and blink with any device.
        If VRXDIMY > 904 Then
            If VRXDIMY > 1060 Then

                ' Visibility is not reset in this branch, so the label keeps whatever state Timer1
                ' last gave it.
                Timer1.Start()
                LBLMEDIDA.ForeColor = System.Drawing.Color.DarkRed

            Else

                If CBPC3.Text = "HP-CAD.pc3" Then
                    Timer1.Start()
                End If

                If CBPC3.Text = "HP-CAD-1,07.pc3" Then
                    Timer1.Stop()
                End If

                LBLMEDIDA.Visible = True
                LBLMEDIDA.ForeColor = System.Drawing.Color.Blue

            End If

        Else
            Timer1.Stop()
            LBLMEDIDA.Visible = True
            LBLMEDIDA.ForeColor = System.Drawing.Color.Green
        End If

    End Sub
    ''' <summary>
    ''' Answering No switches back to the previous view, records code 3 and closes. Answering Yes
    ''' leaves the dialog open.
    ''' </summary>
    Private Sub SUB_SIMNAO()
        Dim oDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        If MsgBox("Usa Extents?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "") = vbNo Then
            oDoc.SendStringToExecute("._zoom _previous ", True, False, False)
            VIXTIPO = 3
            SUB_MEMORIALLOTES_GR_VAR()
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The command buttons differ only in the VIXTIPO code they store and the command flag they
    ''' set. Save then close is the order they need, because the form's control texts are read
    ''' during the save.
    ''' </summary>
    Private Sub CMDZE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDZE.Click
        VIXTIPO = 1
        SUB_MEMORIALLOTES_GR_VAR()
        Me.Close()
    End Sub
    Private Sub CMDZW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDZW.Click
        VIXTIPO = 2
        SUB_MEMORIALLOTES_GR_VAR()
        Me.Close()
    End Sub
    Private Sub CMDPREV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDPREV.Click
        VIXTIPO = 4
        VIXCMD4 = 1
        SUB_MEMORIALLOTES_GR_VAR()
        Me.Close()
    End Sub
    Private Sub CMDPLOT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDPLOT.Click
        VIXTIPO = 5
        VIXCMD5 = 1
        SUB_MEMORIALLOTES_GR_VAR()
        Me.Close()
    End Sub
    Private Sub CMDPLOTAR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDPLOTAR.Click
        VIXTIPO = 6
        VIXCMD6 = 1
        SUB_MEMORIALLOTES_GR_VAR()
        Me.Close()
    End Sub
    Private Sub CMDEDITACTB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDEDITACTB.Click
        VIXTIPO = 7
        SUB_MEMORIALLOTES_GR_VAR()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Moves to the next file in the folder's listing order. If the active drawing was not found,
    ''' IIDWG is 0, so the first file is chosen. On the last file a message is shown, and nothing is
    ''' saved or closed.
    ''' </summary>
    Private Sub CMDOPENPRO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDOPENPRO.Click

        If IIDWG + 1 > IIDWGT Then
            MsgBox("***ULTIMO ARQUIVO!***")
            Exit Sub
        Else
            VSXNARQ = LNARQ(IIDWG + 1)
        End If

        VIXTIPO = 91
        SUB_MEMORIALLOTES_GR_VAR()
        Me.Close()

    End Sub
    ''' <summary>
    ''' Code 0 is still saved, so the current control values are written back even on exit.
    ''' </summary>
    Private Sub CMDSAIR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDSAIR.Click
        VIXTIPO = 0
        SUB_MEMORIALLOTES_GR_VAR()
        Me.Close()
    End Sub
    ''' <summary>
    ''' A missing registry value reads as Nothing, which converts to 0, or to "" for VSLAYER and
    ''' VSARQPLT, which SUB_MEMORIALLOTES_GR_VAR writes back; a missing MLREG key makes GetValue throw.
    ''' </summary>
    Public Sub SUB_MEMORIALLOTES_LE_VAR()

        K_MLREG = Registry.CurrentUser.OpenSubKey(MLREG)

        VSXIDE = CStr(K_MLREG.GetValue("VSXIDE"))
        VIXTIPO = CShort(K_MLREG.GetValue("VIXTIPO"))
        VSYCTB = CStr(K_MLREG.GetValue("VSYCTB"))
        VSYESC1 = CStr(K_MLREG.GetValue("VSYESC1"))
        VSYESC2 = CStr(K_MLREG.GetValue("VSYESC2"))
        VSXPC3 = CStr(K_MLREG.GetValue("VSXPC3"))
        VSXCTB = CStr(K_MLREG.GetValue("VSXCTB"))
        VRPTC1X = CDbl(K_MLREG.GetValue("VRPTC1X"))
        VRPTC1Y = CDbl(K_MLREG.GetValue("VRPTC1Y"))
        VRPTC2X = CDbl(K_MLREG.GetValue("VRPTC2X"))
        VRPTC2Y = CDbl(K_MLREG.GetValue("VRPTC2Y"))
        VIXZOOM = CShort(K_MLREG.GetValue("VIXZOOM"))
        VSXESC1 = CStr(K_MLREG.GetValue("VSXESC1"))
        VSXESC2 = CStr(K_MLREG.GetValue("VSXESC2"))
        VSXMOCO = CStr(K_MLREG.GetValue("VSXMOCO"))
        VSLAYER = CStr(K_MLREG.GetValue("VSLAYER", ""))
        VIXCMD4 = CShort(K_MLREG.GetValue("VIXCMD4"))
        VIXCMD5 = CShort(K_MLREG.GetValue("VIXCMD5"))
        VIXCMD6 = CShort(K_MLREG.GetValue("VIXCMD6"))
        VIXCMD7 = CShort(K_MLREG.GetValue("VIXCMD7"))
        VIXCMD8 = CShort(K_MLREG.GetValue("VIXCMD8"))
        VSARQPLT = CStr(K_MLREG.GetValue("VSARQPLT", ""))

        CBPC3.Items.Clear()

        VILLPC3 = CShort(K_MLREG.GetValue("VILLPC3"))
        For II = 1 To VILLPC3
            CBPC3.Items.Add(K_MLREG.GetValue("VILLPC3-" & II))
        Next

        VIXPROT = CShort(K_MLREG.GetValue("VIXPROT"))

        K_MLREG.Close()

    End Sub
    ''' <summary>
    ''' Reopens the MLREG key for writing; a missing key makes the first SetValue throw. The PC3,
    ''' CTB and scale values are taken from the control texts, not the variables, so typed text is
    ''' saved too. The sizes are stored as rounded whole-number strings.
    ''' </summary>
    Public Sub SUB_MEMORIALLOTES_GR_VAR()

        K_MLREG = Registry.CurrentUser.OpenSubKey(MLREG, RegistryKeyPermissionCheck.ReadWriteSubTree)

        K_MLREG.SetValue("VIXTIPO", VIXTIPO, RegistryValueKind.DWord)
        K_MLREG.SetValue("VSXPC3", CBPC3.Text, RegistryValueKind.String)
        K_MLREG.SetValue("VSXCTB", CBCTB.Text, RegistryValueKind.String)
        K_MLREG.SetValue("VSXESC1", CBESC1.Text, RegistryValueKind.String)
        K_MLREG.SetValue("VSXESC2", CBESC2.Text, RegistryValueKind.String)
        K_MLREG.SetValue("VSXMOCO", VSXMOCO, RegistryValueKind.String)
        K_MLREG.SetValue("VRXDIMX", Format(VRXDIMX, "###0"), RegistryValueKind.String)
        K_MLREG.SetValue("VRXDIMY", Format(VRXDIMY, "###0"), RegistryValueKind.String)
        K_MLREG.SetValue("VRDIMMD", Format(VRDIMMD, "###0"), RegistryValueKind.String)
        K_MLREG.SetValue("VSDIMMD", VSDIMMD, RegistryValueKind.String)
        K_MLREG.SetValue("VSLAYER", VSLAYER, RegistryValueKind.String)
        K_MLREG.SetValue("VIXCMD4", VIXCMD4, RegistryValueKind.DWord)
        K_MLREG.SetValue("VIXCMD5", VIXCMD5, RegistryValueKind.DWord)
        K_MLREG.SetValue("VIXCMD6", VIXCMD6, RegistryValueKind.DWord)
        K_MLREG.SetValue("VIXCMD7", VIXCMD7, RegistryValueKind.DWord)
        K_MLREG.SetValue("VIXCMD8", VIXCMD8, RegistryValueKind.DWord)
        K_MLREG.SetValue("VSXNARQ", VSXNARQ, RegistryValueKind.String)
        K_MLREG.SetValue("VSARQPLT", VSARQPLT, RegistryValueKind.String)
        K_MLREG.SetValue("VIXPROT", VIXPROT, RegistryValueKind.DWord)

        K_MLREG.Close()

    End Sub
    ''' <summary>
    ''' Each scale, device and colour event recomputes the size, so the label follows every edit and
    ''' selection.
    ''' </summary>
    Private Sub CBESC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBESC1.Click
        CBESC1.ForeColor = System.Drawing.Color.Green
        SUB_MEDIDA()
    End Sub
    Private Sub CBESC1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBESC1.SelectedIndexChanged
        SUB_MEDIDA()
    End Sub
    Private Sub CBESC1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBESC1.TextChanged
        SUB_MEDIDA()
    End Sub
    Private Sub CBESC2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBESC2.TextChanged
        SUB_MEDIDA()
    End Sub
    Private Sub CBESC2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBESC2.Click
        CBESC2.ForeColor = System.Drawing.Color.Green
        SUB_MEDIDA()
    End Sub
    Private Sub CBESC2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBESC2.SelectedIndexChanged
        SUB_MEDIDA()
    End Sub
    ''' <summary>
    ''' Only the variable changes here; the save takes the CTB name from the control text.
    ''' </summary>
    Private Sub CBCTB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBCTB.SelectedIndexChanged
        VSXCTB = CBCTB.Text
    End Sub
    Private Sub CBPC3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBPC3.SelectedIndexChanged
        VSXPC3 = CBPC3.Text
        SUB_MEDIDA()
    End Sub
    Private Sub CBMC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBMC.SelectedIndexChanged
        VSXMOCO = CBMC.Text
        SUB_MEDIDA()
    End Sub
    Private Sub RBR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBR.CheckedChanged
        ' Only RBR is handled; since the two buttons are paired, RBP's state follows from it.
        VIXPROT = IIf(RBR.Checked, 1, 0)
    End Sub
    Private Sub CMDDRAWORDER_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDDRAWORDER.Click

        ' VSLAYER is cleared before the modal dialog and saved after it. An old value is therefore
        ' written back only if it is set again while the dialog is open.
        VSLAYER = ""
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(myForm2)
        VIXTIPO = 10
        SUB_MEMORIALLOTES_GR_VAR()
        Me.Close()

    End Sub
    ''' <summary>
    ''' Each tick flips the label's visibility, which makes it blink while Timer1 runs.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If LBLMEDIDA.Visible Then
            LBLMEDIDA.Visible = False
        Else
            LBLMEDIDA.Visible = True
        End If

    End Sub
End Class
