''' <summary>
''' Computes the MD5 checksum of a file, written as 32 lower-case hex digits.
''' </summary>
Public Class MD5Calculator

    ''' <summary>
    ''' Picking a file clears the old checksum, so the checksum shown never belongs to an earlier
    ''' file.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
            TextBox2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The whole file named in TextBox1 is read through MD5, and the 16-byte digest is then shown
    ''' as text.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
        Dim Stream As System.IO.FileStream = System.IO.File.OpenRead(TextBox1.Text)
        Dim Hash As Byte() = Md5.ComputeHash(Stream)
        Stream.Close()
        Md5.Clear()

        Dim Text As New System.Text.StringBuilder()
        For Each b As Byte In Hash
            ' "x2" writes each byte as two lower-case hex digits, so 16 bytes give 32 characters;
            ' for example, byte 10 gives "0a".
            Text.Append(b.ToString("x2"))
        Next
        TextBox2.Text = Text.ToString()
    End Sub

End Class
