' Stand-in for the part of the CAD host's .NET API that the plug-in calls; the host is not to be had
' here. Only the called members: the open drawing is the one that the host's part (HOST.vb) opens.
Imports System.IO
Imports System.Windows.Forms

Namespace Autodesk.AutoCAD.ApplicationServices

    Public Class Application

        ''' <summary>
        ''' Shows the form modally, as the host does over its own window.
        ''' </summary>
        Public Shared Function ShowModalDialog(ByVal FORM As Form) As DialogResult
            Return FORM.ShowDialog()
        End Function

    End Class

    Public Class DocumentCollection

        Public Property MdiActiveDocument As Document

    End Class

    ''' <summary>
    ''' An open drawing, known by its full path.
    ''' </summary>
    Public Class Document

        Friend ReadOnly DWGPATH As String

        Friend Sub New(ByVal DWG As String)
            DWGPATH = Path.GetFullPath(DWG)
        End Sub

        ''' <summary>
        ''' The host runs the queued text on its command line once the plug-in returns; here it
        ''' is written on standard output.
        ''' </summary>
        Public Sub SendStringToExecute(ByVal COMMAND As String, ByVal ACTIVATE As Boolean, ByVal WRAPUPINACTIVEDOC As Boolean, ByVal ECHOCOMMAND As Boolean)
            Console.Write(COMMAND)
        End Sub

    End Class

    Namespace Core

        Public Class Application

            Public Shared ReadOnly Property DocumentManager As New DocumentCollection

            ''' <summary>
            ''' DWGPREFIX is the open drawing's folder with its trailing separator, DWGNAME its
            ''' file name.
            ''' </summary>
            Public Shared Function GetSystemVariable(ByVal NAME As String) As Object
                Dim DWGPATH As String = DocumentManager.MdiActiveDocument.DWGPATH
                Select Case NAME.ToUpper
                    Case "DWGPREFIX"
                        Return Path.GetDirectoryName(DWGPATH) & Path.DirectorySeparatorChar
                    Case "DWGNAME"
                        Return Path.GetFileName(DWGPATH)
                End Select
                Return Nothing
            End Function

        End Class

    End Namespace

End Namespace

Namespace Autodesk.AutoCAD.Runtime

    ''' <summary>
    ''' Marks a public method as the command that the host runs when its name is typed.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Method)> _
    Public Class CommandMethodAttribute
        Inherits Attribute

        Public ReadOnly GlobalName As String

        Public Sub New(ByVal GlobalName As String)
            Me.GlobalName = GlobalName
        End Sub

    End Class

End Namespace
