''' <summary>
''' Globals of the plot dialog. The calling program and the dialog share their settings under
''' HKEY_CURRENT_USER\MLREG; the strings start as "", as the code expects.
''' </summary>
Public Module MODPPLOT

    Public Const MLREG As String = "Software\UPPLOT"

    Public K_MLREG As Microsoft.Win32.RegistryKey
    Public K_IDEREG As Microsoft.Win32.RegistryKey
    Public HPREDE As String = ""

    Public VSXIDE As String = ""
    Public VIXTIPO As Short
    Public VSYCTB As String = ""
    Public VSYESC1 As String = ""
    Public VSYESC2 As String = ""
    Public VSXPC3 As String = ""
    Public VSXCTB As String = ""
    Public VRPTC1X As Double
    Public VRPTC1Y As Double
    Public VRPTC2X As Double
    Public VRPTC2Y As Double
    Public VIXZOOM As Short
    Public VSXESC1 As String = ""
    Public VSXESC2 As String = ""
    Public VSXMOCO As String = ""
    Public VSLAYER As String = ""
    Public VIXCMD4 As Short
    Public VIXCMD5 As Short
    Public VIXCMD6 As Short
    Public VIXCMD7 As Short
    Public VIXCMD8 As Short
    Public VSARQPLT As String = ""
    Public VILLPC3 As Short
    Public VIXPROT As Short
    Public VSXNARQ As String = ""

    ' Sheet size computed by SUB_MEDIDA.
    Public VRXDIMX As Double
    Public VRXDIMY As Double
    Public VRDIMMD As Double
    Public VSDIMMD As String = ""

    ' The layer dialog of DrawOrder.
    Public myForm2 As New FormLAYER

End Module
