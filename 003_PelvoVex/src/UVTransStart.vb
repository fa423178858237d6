''' <summary>
''' Instructions before the DiaGuard measurement. Start opens UVTransparency and runs UVAloita,
''' which closes this window. Ticking the check box stores [Tips] ShowTipDiaGuard=False, so the
''' menu starts the measurement directly next time.
''' </summary>
Public Class UVTransStart

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then
            Dim MyIniFile As New IniFile(App_Path() & "\QuavaLia.ini")
            MyIniFile.WriteString("Tips", "ShowTipDiaGuard", "False")
        End If
        UVTransparency.Owner = Scan
        UVTransparency.Show()
        UVTransparency.UVAloita()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
