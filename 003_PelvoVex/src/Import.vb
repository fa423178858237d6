''' <summary>
''' Imports a GL Raman (.rruff) file: the chosen file is opened by Scan.OpenFile, which reads the
''' GL Raman format when that file type is enabled and refuses it otherwise.
''' </summary>
Public Class Import

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Scan.OpenFile(System.IO.Path.GetDirectoryName(TextBox1.Text), System.IO.Path.GetFileName(TextBox1.Text))
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

End Class
