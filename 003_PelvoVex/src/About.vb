''' <summary>
''' The About window. The caller fills in ver, Copyright, ipath, tpath and LabelSN after Show.
''' </summary>
Public Class About

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
