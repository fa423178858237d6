''' <summary>
''' Tip shown after a successful laser calibration. Ticking the check box stores
''' [Tips] ShowTipCalibSuccess=False in QuavaLia.ini, so the caller no longer shows it.
''' </summary>
Public Class CalibrationReady

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then
            Dim MyIniFile As New IniFile(App_Path() & "\QuavaLia.ini")
            MyIniFile.WriteString("Tips", "ShowTipCalibSuccess", "False")
        End If
        Me.Close()
    End Sub

End Class
