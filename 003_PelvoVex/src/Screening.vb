' A form that reads spectra in a repeating background loop and plots them against Raman shift. On
' load it sets the integration time from an ini setting and starts the worker. Each completion
' restarts the worker, so reads keep coming until a cancel, an error or the form being hidden
' stops the loop. For each spectrum, hot pixels are removed and the points within
' MinShift..MaxShift are plotted. LabelID is shown when a strong peak near 1330 cm⁻¹ stands well
' above the level near 1230 cm⁻¹.
Imports NationalInstruments.UI

Public Class Screening
    Public Counter As Integer = 0
    Public wavelengths() As Double
    Public pixels() As Double
    ''' <summary>
    ''' The array has SpectrometerPixelCount+1 elements because VB declares the upper bound. Only
    ''' indexes from FirstPixel to LastPixel are rewritten on each pass, so other entries keep their
    ''' old values.
    ''' </summary>
    Public Full(SpectrometerPixelCount) As Double
    Public LatestAveCount As Double

    Public XScaleNMFirst, XScaleNMLast, Shift As Double
    Dim Dark = 1600, MaxLevel = 10000
    Private Sub Screening_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'check the spectrometer capabilities and set the scan parameters accordingly
        IntTime.Maximum = Scan.wrapper.getMaximumIntegrationTime(spectrometerIndex) / 1000

        Dim MinIntTime As Double = Scan.wrapper.getMinimumIntegrationTime(spectrometerIndex)
        ' The wrapper minimum is raised to at least 1000, so IntTime.Minimum is never below 1.
        If MinIntTime < 1000 Then MinIntTime = 1000
        IntTime.Minimum = MinIntTime / 1000
        Dim SettingsFile As New IniFile("")
        ' A spectrometer-specific ini under Tools takes precedence over the general ini.
        SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
        If SpectrometerSpesificIniFileExists = True Then
            SettingsFile.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
        Else
            SettingsFile.SetFileName(App_Path() & "\QuavaLia.ini")
        End If

        Dim listVal As Object
        ' "80" is used when the key is missing. CDbl on the next line throws if the stored text is
        ' not numeric.
        listVal = SettingsFile.GetString("Settings", "LaserCalibrationStandardExposureTime", "80")
        LaserCalibrationStandardExposureTime = CDbl(listVal)

        IntTime.Value = LaserCalibrationStandardExposureTime
        Scan.wrapper.setIntegrationTime(spectrometerIndex, IntTime.Value * 1000)

        ScatterGraph1.XAxes.Item(0).Range = New Range(1100, 1500)
        ScatterGraph1.XAxes.Item(0).Caption = "Raman shift (cmˉ¹)"
        StartScreening()
    End Sub

    Public Sub StartScreening()

        If BackgroundWorker1.IsBusy <> True Then BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The read runs on the worker thread and reaches RunWorkerCompleted through e.Result.
        e.Result = Scan.wrapper.getSpectrum(spectrometerIndex)
        If BackgroundWorker1.CancellationPending Then
            ' 999999 marks the cancel. The completion handler tests Counter before anything else,
            ' so it never reads e.Result of a cancelled run, which would throw.
            Counter = 999999
            e.Cancel = True
        Else
        End If

    End Sub
    ''' <summary>
    ''' Drives the acquisition loop. The first completion only reads the wavelengths, opens the
    ''' shutter and restarts the worker; later completions plot the spectrum and restart it. The
    ''' loop stops on the cancel value 999999, on a failed read or when the form is hidden.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim Sig1, Sig2 As Double
        ' The first completion only sets up the wavelength scale, and its spectrum is discarded.
        If Counter = 0 Then
            Counter = Counter + 1
            wavelengths = Scan.wrapper.getWavelengths(spectrometerIndex)
            XScaleNMFirst = wavelengths(FirstPixelOfTheSpectrometer)
            XScaleNMLast = wavelengths(UBound(wavelengths))
            Dim S1 As Double = GetRamanScale(CDbl(Scan.NumericUpDown1.Value), XScaleNMFirst)
            Dim S2 As Double = GetRamanScale(CDbl(Scan.NumericUpDown1.Value), XScaleNMLast)
            If S2 > MaxShift Then S2 = MaxShift
            ' The shutter is opened before the worker is restarted for the first plotted read.
            OpenShutter(ShutterOpenDelay)
            BackgroundWorker1.RunWorkerAsync()

        Else
            If Counter = 999999 Then
                Scan.wrapper.getSpectrum(spectrometerIndex)
                CloseShutter()
                Me.Close()
                Exit Sub
            End If
            ' A hidden form ends the loop because the worker is not restarted. Closing via Button1
            ' reaches this path on the next completion.
            If Visible = False Then
                CloseShutter()
                Exit Sub
            End If
            If e.Error IsNot Nothing Then
                CloseShutter()
                Exit Sub
            End If
            pixels = RemoveHotPixels(CType(e.Result, Double()))

            wavelengths = Scan.wrapper.getWavelengths(spectrometerIndex)
            ScatterGraph1.Plots.Item(0).ClearData()
            Dim DiamondDetected As Boolean = False
            For i As Integer = 0 To pixels.Length - 1
                If (i >= FirstPixelOfTheSpectrometer And i <= LastPixelOfTheSpectrometer) Then
                    Full(i) = pixels(i)

                    ' The shift comes from Scan.NumericUpDown1's value and this pixel's
                    ' wavelength.
                    Shift = GetRamanScale(CDbl(Scan.NumericUpDown1.Value), wavelengths(i))

                    If Shift <= MaxShift And Shift >= MinShift Then
                        ScatterGraph1.Plots.Item(0).PlotXYAppend(Shift, Full(i))
                        ' Sig2 keeps the highest pixel in 1325–1335 cm⁻¹ and the flag stays set once
                        ' any pixel there passes. Sig1 takes the last pixel in 1225–1235.
                        If (Shift >= 1325.0 And Shift <= 1335) Then
                            If Full(i) > Sig2 Then Sig2 = Full(i)
                            If Full(i) > 8000 Then
                                DiamondDetected = True
                            End If
                        End If

                        If (Shift >= 1225.0 And Shift <= 1235) Then
                            Sig1 = Full(i)
                        End If
                    End If
                End If
            Next
            ScatterGraph1.Refresh()
            ' Example: if Sig2 is 9000, it also passed 8000. With Sig1 at 2000, 9000 > 8000, so
            ' the label shows. With Sig1 at 2500, 9000 is not above 10000, so it hides. Sig1 stays
            ' 0 if no pixel falls in 1225–1235, so any detection then shows the label.
            If DiamondDetected = True Then

                If Sig2 > Sig1 * 4 Then
                    LabelID.Visible = True
                Else
                    LabelID.Visible = False
                End If

            Else
                LabelID.Visible = False
            End If
            ' Restarting here keeps the loop running, one read per completion.
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub IntTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntTime.ValueChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
