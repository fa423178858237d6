''' <summary>
''' Creates a folder with the typed name in the folder shown on the Files tab (ReadDir) and
''' refreshes that list.
''' </summary>
Public Class NewFolder

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim FolderName As String = Trim(TextBox1.Text)

        System.IO.Directory.CreateDirectory(ReadDir & "\" & FolderName)

        RefreshMySpectraFolderList()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
