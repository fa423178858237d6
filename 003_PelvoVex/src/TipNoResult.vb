''' <summary>
''' Notice shown after a Raman search with no or only a weak match. The caller swaps the pictures
''' and texts for the weak-match variant.
''' </summary>
Public Class TipNoResult

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
