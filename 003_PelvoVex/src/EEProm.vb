''' <summary>
''' Dialog whose confirm button passes TextBox2's text to Scan.wrapper.setEEPromInfo for the current
''' spectrometerIndex with field 15 and closes, while Button2 closes without writing.
''' </summary>
Public Class EEProm

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Scan.wrapper.setEEPromInfo(spectrometerIndex, 15, TextBox2.Text)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
