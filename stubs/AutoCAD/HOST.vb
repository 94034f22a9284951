' Stand-in for the CAD host, not the host itself: given the plug-in's DLL, a drawing's path and a
' command name, it loads the DLL as NETLOAD does, makes that drawing the open one and runs the
' command as the host does when it is typed, then ends.
Imports System.Reflection
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime

Public Module HOST

    Public Sub Main(ByVal ARGS() As String)
        SUB_COMANDO(ARGS(0), ARGS(1), ARGS(2))
    End Sub

    ''' <summary>
    ''' Calls the public method that carries the command's name on a new instance of its class.
    ''' </summary>
    Public Sub SUB_COMANDO(ByVal DLL As String, ByVal DWG As String, ByVal CMD As String)

        Core.Application.DocumentManager.MdiActiveDocument = New Document(DWG)

        For Each T As Type In Assembly.LoadFrom(DLL).GetTypes()
            For Each M As MethodInfo In T.GetMethods()
                For Each A As CommandMethodAttribute In M.GetCustomAttributes(GetType(CommandMethodAttribute), False)
                    If String.Compare(A.GlobalName, CMD, True) = 0 Then
                        M.Invoke(Activator.CreateInstance(T), Nothing)
                        Exit Sub
                    End If
                Next
            Next
        Next

        Console.WriteLine("Unknown command """ & CMD & """.")

    End Sub

End Module
