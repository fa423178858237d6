''' <summary>
''' Exposure search for the xenon flash source (the UV-Vis-NIR pre-scan when Xenon is selected).
''' The flash count is doubled from 1 until the highest signal inside the UV-Vis-NIR window
''' reaches the saturation limit times its safety factor; the last count below that limit is
''' kept in Scan.NumericUpDownStrobe, which sets the integration time to 16 ms per flash.
''' Succeeded tells a waiting wizard whether a flash count was found; it is Shared because the
''' window is closed (and its default instance gone) by the time the wizard reads it.
''' </summary>
Public Class Probe

    Public Shared Succeeded As Boolean = False

    Public Sub ProbeWizard()
        Succeeded = False
        Me.Cursor = Cursors.WaitCursor
        TimerLocked = True
        Refresh()

        Dim Target As Double = LinearityCorrectedSaturationLevel * LinearityCorrectedSaturationLevelSafetyFactor
        Dim Wavelengths As Object = Scan.wrapper.getWavelengths(spectrometerIndex)
        Dim MaxFlashes As Integer = CInt(Scan.NumericUpDownStrobe.Maximum)
        Dim Flashes As Integer = 1
        Dim Best As Integer = 1

        Dim Strobe As OmniDriver.NETContinuousStrobe = Scan.wrapper.getFeatureControllerContinuousStrobe(spectrometerIndex)
        Strobe.setContinuousStrobeDelay(16000)
        ' The lamp line and the UV line are opened as PreScan and Full open them in UV-Vis-NIR mode.
        If UseUVOption = True Then OpenUV(1)
        OpenHalogen(UVVisNirLightSourceStabilizationTime)
        Scan.wrapper.setStrobeEnable(spectrometerIndex, 1)

        Do
            Scan.wrapper.setIntegrationTime(spectrometerIndex, Flashes * 16 * 1000)
            ' The first read after an integration time change is discarded, as Full does after the
            ' strobe is switched.
            Scan.wrapper.getSpectrum(spectrometerIndex)
            Dim Counts As Object = Scan.wrapper.getSpectrum(spectrometerIndex)

            Dim MaxSignal As Double = 0
            For i As Integer = FirstPixelOfTheSpectrometer To Math.Min(LastPixelOfTheSpectrometer, UBound(Counts))
                If Wavelengths(i) >= UVNMinWavelenght And Wavelengths(i) <= UVNMaxWavelenght Then
                    If Counts(i) > MaxSignal Then MaxSignal = Counts(i)
                End If
            Next

            Label2.Text = Flashes & " flash(es): highest signal " & CLng(MaxSignal) & " counts"
            Label2.Refresh()

            If MaxSignal >= Target Then Exit Do
            Best = Flashes
            If Flashes >= MaxFlashes Then Exit Do
            Flashes = Math.Min(Flashes * 2, MaxFlashes)
        Loop

        Scan.wrapper.setStrobeEnable(spectrometerIndex, 0)
        If UseUVOption = True Then CloseUV()
        CloseHalogen(1)

        Scan.NumericUpDownStrobe.Value = Best
        Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)

        TimerLocked = False
        Me.Cursor = Cursors.Default
        Succeeded = True
        Me.Close()
    End Sub

End Class
