''' <summary>
''' A Windows form that closes itself when Button1 is clicked.
''' </summary>
Public Class CIEForm

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
