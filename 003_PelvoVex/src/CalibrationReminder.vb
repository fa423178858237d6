''' <summary>
''' Reminder shown after a Raman spectrometer connects. The caller reads [Tips]
''' ShowTipCalibReminder from the spectrometer's own ini file when it exists, else from
''' QuavaLia.ini, so ticking the check box writes False to that same file.
''' </summary>
Public Class CalibrationReminder

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then
            Dim MyIniFile As New IniFile(App_Path() & "\QuavaLia.ini")
            If ConnectedSpectrometer <> "" Then
                If My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini") Then
                    MyIniFile.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
                End If
            End If
            MyIniFile.WriteString("Tips", "ShowTipCalibReminder", "False")
        End If
        Me.Close()
    End Sub

End Class
