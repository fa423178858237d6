''' <summary>
''' First step of the laser calibration: the instructions. Start opens Calibration2 and runs
''' Aloita, which closes this window. Ticking the check box stores [Tips] ShowTipCalibration=False,
''' so the menu goes straight to Calibration2 next time.
''' </summary>
Public Class Calibration1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then
            Dim MyIniFile As New IniFile(App_Path() & "\QuavaLia.ini")
            MyIniFile.WriteString("Tips", "ShowTipCalibration", "False")
        End If
        Calibration2.Owner = Scan
        Calibration2.Show()
        Calibration2.Aloita()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
