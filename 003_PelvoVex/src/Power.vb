''' <summary>
''' Shown when the power test fails while a spectrometer connects. LabelIndex holds the index of
''' that spectrometer; Retry connects it again (InitializeSpectrometer closes this window).
''' </summary>
Public Class Power

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Scan.InitializeSpectrometer(CInt(LabelIndex.Text))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
