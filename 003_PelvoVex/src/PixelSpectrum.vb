''' <summary>
''' Service view: acquires one raw spectrum with the current integration time and plots it on
''' the main graph against the pixel number. Button5 and Button6 open and close the shutter
''' (the caller disables them in UV-Vis-NIR mode, which has no shutter).
''' </summary>
Public Class PixelSpectrum

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)
        Dim Counts As Object = Scan.wrapper.getSpectrum(spectrometerIndex)

        Dim Pixel(UBound(Counts)) As Double
        Dim Y(UBound(Counts)) As Double
        Dim MaxY As Double = 0
        For i As Integer = 0 To UBound(Counts)
            Pixel(i) = i
            Y(i) = Counts(i)
            If Y(i) > MaxY Then MaxY = Y(i)
        Next

        Scan.ScatterGraph1.Plots(0).ClearData()
        Scan.ScatterGraph1.Plots(0).PlotXY(Pixel, Y)
        Scan.ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(0, UBound(Counts))
        Scan.ScatterGraph1.XAxes(0).Caption = "Pixel"
        Scan.ScatterGraph1.Caption = "Pixel spectrum " & Now & " - Integration time: " & Scan.NumericUpDownIntTime.Value & " ms"
        Label2.Text = (UBound(Counts) + 1) & " pixels, maximum " & MaxY & " counts"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        OpenShutter(0)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        CloseShutter()
    End Sub

End Class
