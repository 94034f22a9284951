''' <summary>
''' Layer dialog of DrawOrder: OK hands the typed name on in VSLAYER; closing it any other way
''' leaves VSLAYER as it was.
''' </summary>
Public Class FormLAYER

    Private Sub CMDOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMDOK.Click
        VSLAYER = TXTLAYER.Text
        Me.Close()
    End Sub

End Class
