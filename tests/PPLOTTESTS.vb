Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports UPPLOT
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test plays the calling program: it writes the settings under MLREG, the CTB folder and a
''' folder of three drawings, runs PPLOT through the host's part on one of them, acts on the
''' dialogs as a user would, and reads back what the dialog saved.
''' </summary>
Public Class PPLOTTESTS

    ''' <summary>
    ''' Drives the plug-in end to end, as the calling program would. The constructor rebuilds the
    ''' MLREG key and the CTB and drawing folders. PPLOT stores the list of actions and starts a
    ''' chain of one-shot timers, then runs the command through HOST.SUB_COMANDO, which blocks while
    ''' the modal dialog is open. Each tick acts on the newest open form, and the test then reads
    ''' back the key. All tests share the registry and the folders, so they run one at a time.
    ''' </summary>
    Private ReadOnly DWGS() As String
    ''' <summary>
    ''' Read by index in the tick handler. PPLOT replaces the whole array on each call.
    ''' </summary>
    Private ACOES() As Action(Of Form)
    ''' <summary>
    ''' The latest pending timer, kept so that PPLOT can dispose of it once the command has
    ''' returned.
    ''' </summary>
    Private TIMER As Timer

    Public Sub New()
        ' False allows a missing key. Deleting the tree first means every test starts from these
        ' values, not from what the last dialog saved.
        Registry.CurrentUser.DeleteSubKeyTree(MLREG, False)
        Dim K As RegistryKey = Registry.CurrentUser.CreateSubKey(MLREG)
        For Each V As String() In {({"VSYCTB", "CTBDWG"}), ({"VSYESC1", "1"}), ({"VSYESC2", "50"}),
                                   ({"VSXPC3", "HP-CAD.pc3"}), ({"VSXCTB", "B"}), ({"VSXESC1", "1"}),
                                   ({"VSXESC2", "50"}), ({"VSXMOCO", "MONO"}), ({"VRPTC1X", "0"}),
                                   ({"VRPTC1Y", "0"}), ({"VRPTC2X", "42000"}), ({"VRPTC2Y", "29700"}),
                                   ({"VILLPC3-1", "HP-CAD.pc3"}), ({"VILLPC3-2", "HP-CAD-1,07.pc3"}),
                                   ({"VILLPC3-3", "PDF.pc3"})}
            K.SetValue(V(0), V(1))
        Next
        ' Set as an Integer, so it is stored as a number rather than text. It equals the count of
        ' the three VILLPC3-n entries that test 296 expects in CBPC3.
        K.SetValue("VILLPC3", 3)
        K.SetValue("VIXTIPO", 8)
        K.Close()
        Registry.ClassesRoot.CreateSubKey("AutoCADPlot").SetValue("Shell", "plot")

        ' The three empty files give the names A, B and C that CBCTB lists. Only the file names
        ' matter.
        Directory.CreateDirectory("D:\AA-PCPSHX\CTB")
        Directory.CreateDirectory("DWG")
        For Each NOME As String In {"A", "B", "C"}
            File.WriteAllText(Path.Combine("D:\AA-PCPSHX\CTB", NOME & ".CTB"), "")
            File.WriteAllText(Path.Combine("DWG", NOME & ".DWG"), "")
        Next
        ' In the folder's own order, as the dialog lists them.
        DWGS = Directory.GetFiles(Path.GetFullPath("DWG"), "*.DWG")
    End Sub

    Private Sub SUB_GRAVA(ByVal NOME As String, ByVal VALOR As Object)
        ' Opened writable. Tests call it before PPLOT so the dialog reads the overridden value
        ' when it opens.
        Registry.CurrentUser.OpenSubKey(MLREG, True).SetValue(NOME, VALOR)
    End Sub

    ''' <summary>
    ''' Runs PPLOT on drawing N as the host does, with one action a tick on the newest open form;
    ''' past the last action a tick closes that form. Returns the MLREG key as the dialog left it.
    ''' </summary>
    Private Function PPLOT(ByVal N As Integer, ByVal ParamArray ACOES() As Action(Of Form)) As RegistryKey
        ' Must be assigned before SUB_TICK, because the tick handler reads Me.ACOES.
        Me.ACOES = ACOES
        ' The timer is started before the call below blocks. Its ticks then arrive through the
        ' modal dialog's message loop.
        SUB_TICK(0)
        Try
            ' The location of FormPPLOT's assembly is the plug-in DLL that the host loads.
            HOST.SUB_COMANDO(GetType(FormPPLOT).Assembly.Location, DWGS(N), "PPLOT")
        Finally
            ' Stops a tick still pending, for example when an action already closed the dialog, so
            ' it cannot fire during the next test.
            TIMER.Dispose()
        End Try
        ' Opened only after the command returns, so the key holds what the dialog saved.
        Return Registry.CurrentUser.OpenSubKey(MLREG)
    End Function

    ' A new timer a tick: a timer does not tick again inside its own handler, where a nested
    ' dialog runs.
    Private Sub SUB_TICK(ByVal II As Integer)
        TIMER = New Timer With {.Interval = 100}
        AddHandler TIMER.Tick, Sub(T, E)
                                   ' Each timer disposes of itself on its first tick, so it never
                                   ' fires twice.
                                   CType(T, Timer).Dispose()
                                   ' The next timer is scheduled before the action runs, because
                                   ' the action may open a nested modal dialog that blocks until
                                   ' closed. In DRAWORDER, tick 0 clicks CMDDRAWORDER and tick 1
                                   ' fires inside FormLAYER's loop.
                                   SUB_TICK(II + 1)
                                   ' The last entry in OpenForms is the most recently opened form,
                                   ' so a nested dialog comes before FormPPLOT.
                                   Dim F As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                   ' With one action, tick 0 runs it and tick 1 closes whatever
                                   ' form is newest at that point.
                                   If II < ACOES.Length Then ACOES(II)(F) Else F.Close()
                               End Sub
        TIMER.Start()
    End Sub

    ' Answers a message box with its button of that text.
    Private Shared Sub SUB_RESPONDE(ByVal F As Form, ByVal BOTAO As String)
        ' Fails if the message box never opened and the main dialog is still the newest form.
        Assert.IsNotType(Of FormPPLOT)(F)
        ' First throws if no button carries that text.
        F.Controls.OfType(Of Button)().First(Function(B) B.Text = BOTAO).PerformClick()
    End Sub

    <Fact>
    Public Sub ABRE_COM_AS_LISTAS_E_O_DESENHO()
        PPLOT(1, Sub(F)
                     Dim P As FormPPLOT = F
                     Assert.Equal({"HP-CAD.pc3", "HP-CAD-1,07.pc3", "PDF.pc3"}, P.CBPC3.Items.Cast(Of String)())
                     ' Sorted, since the folder's order is not fixed.
                     Assert.Equal({"A", "B", "C"}, P.CBCTB.Items.Cast(Of String)().OrderBy(Function(S) S))
                     Assert.Equal("B", P.CBCTB.Text)
                     Assert.Equal("1 : 50", F.Controls("LBLESCA").Text)
                     ' DWGS(1) is the second of the three drawings.
                     Assert.Equal("2 / 3", F.Controls("LBLDWG").Text)
                     Assert.True(P.CMDDRAWORDER.Visible)
                 End Sub)
    End Sub

    <Fact>
    Public Sub PERFIS2000_ESCONDE_OS_CONTROLES()
        SUB_GRAVA("VSXIDE", "PERFIS2000")
        PPLOT(0, Sub(F)
                     For Each NOME As String In {"CMDDRAWORDER", "LBLESCA", "RBR", "RBP", "CBMC", "LBLCTB", "CMDEDITACTB", "CMDPLOT"}
                         Assert.False(F.Controls(NOME).Visible, NOME)
                     Next
                     Assert.True(F.Controls("CMDPLOTAR").Visible)
                     ' The size matches the plot points divided by the scale: 42000 / 50 = 840 and
                     ' 29700 / 50 = 594.
                     Assert.Equal("840 X 594 mm", F.Controls("LBLMEDIDA").Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub MEDIDA_SEGUE_ESCALA_E_COR()
        Dim K As RegistryKey = PPLOT(0, Sub(F)
                                            Dim P As FormPPLOT = F
                                            Dim LBL As Control = F.Controls("LBLMEDIDA")
                                            Assert.Equal("594 X 840 - (900) - 0,90M", LBL.Text)
                                            Assert.Equal(Drawing.Color.Green, LBL.ForeColor)
                                            ' Each change to the text recomputes the label. At 100
                                            ' the result is 29700 / 100 = 297 and 42000 / 100 =
                                            ' 420.
                                            P.CBESC2.Text = "100"
                                            Assert.Equal("297 X 420 - (500) - 0,50M", LBL.Text)
                                            P.CBESC2.Text = "30"
                                            Assert.Equal(Drawing.Color.Blue, LBL.ForeColor)
                                            P.CBESC2.Text = "25"
                                            Assert.Equal(Drawing.Color.DarkRed, LBL.ForeColor)
                                            P.CBESC2.Text = "50"
                                            P.CBMC.SelectedIndex = 1
                                            Assert.Equal("594 X 840 - (900) - 0,90C", LBL.Text)
                                            ' Only this click saves. The saved values keep the
                                            ' label's C suffix from CBMC index 1.
                                            P.CMDSAIR.PerformClick()
                                        End Sub)
        Assert.Equal("0,90C", K.GetValue("VSDIMMD"))
        Assert.Equal("900", K.GetValue("VRDIMMD"))
    End Sub

    <Theory>
    <InlineData("CMDZE", 1, Nothing)>
    <InlineData("CMDZW", 2, Nothing)>
    <InlineData("CMDPREV", 4, "VIXCMD4")>
    <InlineData("CMDPLOT", 5, "VIXCMD5")>
    <InlineData("CMDPLOTAR", 6, "VIXCMD6")>
    <InlineData("CMDEDITACTB", 7, Nothing)>
    <InlineData("CMDSAIR", 0, Nothing)>
    Public Sub BOTAO_GRAVA_ESCOLHAS_E_CODIGO(ByVal BOTAO As String, ByVal CODIGO As Integer, ByVal VIXCMD As String)
        ' VSLAYER and VSARQPLT are not in the key, and are saved as "".
        Dim K As RegistryKey = PPLOT(0, Sub(F)
                                            Dim P As FormPPLOT = F
                                            ' Index 2 is PDF.pc3, the third of the VILLPC3
                                            ' entries.
                                            P.CBPC3.SelectedIndex = 2
                                            P.CBCTB.Text = "A"
                                            P.CBESC1.Text = "10"
                                            P.CBESC2.Text = "100"
                                            P.CBMC.SelectedIndex = 1
                                            CType(F.Controls(BOTAO), Button).PerformClick()
                                        End Sub)
        Assert.Equal(CODIGO, K.GetValue("VIXTIPO"))
        ' Only the preview and plot buttons raise their own VIXCMD flag.
        If VIXCMD IsNot Nothing Then Assert.Equal(1, K.GetValue(VIXCMD))
        Assert.Equal({"PDF.pc3", "A", "10", "100", "COLOR", "4,30C", "", ""},
                     {"VSXPC3", "VSXCTB", "VSXESC1", "VSXESC2", "VSXMOCO", "VSDIMMD", "VSLAYER", "VSARQPLT"}.Select(Function(N) K.GetValue(N)))
    End Sub

    <Fact>
    Public Sub RETRATO_GRAVA_VIXPROT()
        ' Starts at 0, so reading 1 afterwards shows that the RBR click was saved.
        SUB_GRAVA("VIXPROT", 0)
        Dim K As RegistryKey = PPLOT(0, Sub(F)
                                            Dim P As FormPPLOT = F
                                            CType(F.Controls("RBR"), RadioButton).PerformClick()
                                            P.CMDPLOTAR.PerformClick()
                                        End Sub)
        Assert.Equal(1, K.GetValue("VIXPROT"))
    End Sub

    <Fact>
    Public Sub EXTENTS_NAO_VOLTA_O_ZOOM()
        ' In a domain of its own, as the session's first PPLOT: the globals as they start.
        AppDomain.CreateDomain("PPLOT", Nothing, AppDomain.CurrentDomain.SetupInformation).DoCallBack(AddressOf SUB_EXTENTS_NAO)
    End Sub

    Private Shared Sub SUB_EXTENTS_NAO()
        ' A new instance reruns the constructor inside this domain.
        Dim T As New PPLOTTESTS
        T.SUB_GRAVA("VIXTIPO", 1)
        Dim SAIDA As New StringWriter
        ' Captures standard output, where the host's SendStringToExecute writes queued commands.
        Console.SetOut(SAIDA)
        ' Answering No leaves code 3 and queues a zoom-previous command.
        Dim K As RegistryKey = T.PPLOT(0, Sub(F) SUB_RESPONDE(F, "No"))
        Assert.Equal(3, K.GetValue("VIXTIPO"))
        Assert.Equal("._zoom _previous ", SAIDA.ToString)
    End Sub

    <Fact>
    Public Sub EXTENTS_SIM_FICA_ABERTO()
        SUB_GRAVA("VIXTIPO", 1)
        ' After Yes the dialog stays open, so the second action still finds FormPPLOT and clicks
        ' CMDZW.
        Dim K As RegistryKey = PPLOT(0, Sub(F) SUB_RESPONDE(F, "Yes"),
                                        Sub(F) CType(F, FormPPLOT).CMDZW.PerformClick())
        Assert.Equal(2, K.GetValue("VIXTIPO"))
    End Sub

    <Theory>
    <InlineData(True, "COTAS")>
    <InlineData(False, "")>
    Public Sub DRAWORDER_GRAVA_O_LAYER(ByVal OK As Boolean, ByVal VSLAYER As String)
        ' The first action opens FormLAYER modally. The second runs inside it and either confirms
        ' the name or closes the dialog.
        Dim K As RegistryKey = PPLOT(0, Sub(F) CType(F, FormPPLOT).CMDDRAWORDER.PerformClick(),
                                        Sub(F)
                                            Dim L As FormLAYER = F
                                            L.TXTLAYER.Text = "COTAS"
                                            If OK Then L.CMDOK.PerformClick() Else L.Close()
                                        End Sub)
        ' The code is 10 whether or not the layer name was confirmed.
        Assert.Equal(10, K.GetValue("VIXTIPO"))
        Assert.Equal(VSLAYER, K.GetValue("VSLAYER"))
    End Sub

    <Fact>
    Public Sub ABRIR_PROXIMO_GRAVA_O_SEGUINTE()
        ' From the second drawing, the dialog saves the path of the third.
        Dim K As RegistryKey = PPLOT(1, Sub(F) CType(F, FormPPLOT).CMDOPENPRO.PerformClick())
        Assert.Equal(91, K.GetValue("VIXTIPO"))
        Assert.Equal(DWGS(2), K.GetValue("VSXNARQ"))
    End Sub

    <Fact>
    Public Sub ABRIR_PROXIMO_NO_ULTIMO_AVISA()
        ' On the last drawing a message box appears instead. The third action checks that
        ' FormPPLOT stays open after OK.
        Dim K As RegistryKey = PPLOT(2, Sub(F) CType(F, FormPPLOT).CMDOPENPRO.PerformClick(),
                                        Sub(F)
                                            ' Mono's message box keeps its text in this field.
                                            Assert.Equal("***ULTIMO ARQUIVO!***", F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F))
                                            SUB_RESPONDE(F, "OK")
                                        End Sub,
                                        Sub(F) Assert.IsType(Of FormPPLOT)(F))
        Assert.Equal(8, K.GetValue("VIXTIPO"))
        ' The constructor deleted the key, so the value is absent because nothing was saved.
        Assert.Null(K.GetValue("VSXNARQ"))
    End Sub

End Class
