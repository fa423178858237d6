''' <summary>
''' Repaints itself immediately on load so its contents appear at once.
''' </summary>
Public Class Connecting

    Private Sub Connecting_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Refresh()
    End Sub

End Class
