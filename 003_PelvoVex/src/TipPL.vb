''' <summary>
''' Tip shown after a PL library search. Ticking the check box stores
''' [Tips] ShowTipSearchPLReady=False in QuavaLia.ini, so the caller no longer shows it.
''' </summary>
Public Class TipPL

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then
            Dim MyIniFile As New IniFile(App_Path() & "\QuavaLia.ini")
            MyIniFile.WriteString("Tips", "ShowTipSearchPLReady", "False")
        End If
        Me.Close()
    End Sub

End Class
