Imports Autodesk.AutoCAD.Runtime

''' <summary>
''' The plug-in's command: PPLOT opens the plot dialog, whose button leaves its code in VIXTIPO
''' for the calling program.
''' </summary>
Public Class PPLOTCMD

    <CommandMethod("PPLOT")> _
    Public Sub PPLOT()
        Dim FPPLOT As New FormPPLOT
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(FPPLOT)
        FPPLOT.Dispose()
    End Sub

End Class
