' Runs one averaged spectrometer acquisition in a progress window and hands the result to the main
' Scan form. AcquireSpectrum prepares the hardware and starts BackgroundWorker1. Each finished
' read returns to BackgroundWorker1_RunWorkerCompleted, which uses FullScanCounter to choose the
' next step: FullFirst drops the first read and sets up the graph, FullMiddle folds in a frame and
' starts the next read, and FullLast folds in the final frame, shuts the light path and calls
' FullFinalize. The per-pixel arrays AveragedFull, SummedFull and CleanedFull persist between
' these calls, and FullFinalize copies the finished values into the shared CurrentSpectrum table.
' The "Ram" and "UVN" modes take separate branches throughout, and "UVN" can convert each frame to
' absorbance or transmission against a stored source spectrum.
Imports NationalInstruments.UI
Imports SPAM
Imports OmniDriver

Public Class Full
    ''' <summary>
    ''' Progress state read by the completion handler: 0 means the first read has not yet returned,
    ''' 1 to MeasCount is the number of the frame now being read, and 999999 is the cancel marker
    ''' written by DoWork.
    ''' </summary>
    Public FullScanCounter As Integer = 0
    ''' <summary>
    ''' Latest frame after RemoveHotPixels, set by the completion handler just before FullMiddle or
    ''' FullLast reads it.
    ''' </summary>
    Public pixels() As Double
    ''' <summary>
    ''' Wavelength of each pixel from the driver, fetched in AcquireSpectrum and again in FullFirst;
    ''' its indexes line up with pixels and with the rows of CurrentSpectrum.
    ''' </summary>
    Public wavelengths() As Double
    Public Shift As Double
    ''' <summary>
    ''' These per-pixel arrays are sized from SpectrometerPixelCount when the form is constructed,
    ''' so each has SpectrometerPixelCount + 1 elements, and that value must be set before the form
    ''' is created.
    ''' </summary>
    Public Dark(SpectrometerPixelCount) As Double
    Public MeasurementCount As Integer
    ''' <summary>
    ''' Number of frames to average, copied from the argument of AcquireSpectrum; the completion
    ''' handler calls FullLast when FullScanCounter reaches it.
    ''' </summary>
    Public MeasCount As Integer
    Public b(SpectrometerPixelCount) As Double
    ''' <summary>
    ''' Display buffer for "UVN" mode, rebuilt from AveragedFull on every frame and then turned into
    ''' absorbance or transmission when the wizard is at stage 7.
    ''' </summary>
    Public CleanedFull(SpectrometerPixelCount) As Double
    ''' <summary>
    ''' Running mean of the raw frames without the baseline removed; column 3 of CurrentSpectrum is
    ''' subtracted only where the mean is plotted or stored.
    ''' </summary>
    Public AveragedFull(SpectrometerPixelCount) As Double
    ''' <summary>
    ''' Running sum of frames with the baseline removed, used instead of the mean when Phos is set.
    ''' </summary>
    Public SummedFull(SpectrometerPixelCount) As Double
    Public CumulatedFull(SpectrometerPixelCount) As Double
    ''' <summary>
    ''' Sized from the field MeasurementCount at construction, while that field still holds 0, so it
    ''' has one element; the parameter of the same name in AcquireSpectrum does not change it.
    ''' </summary>
    Public FullSpectrum(MeasurementCount) As Double
    Public XScaleNMFirst As Double
    Public XScaleNMLast As Double
    Public RamanScaleFirst As Double
    Public RamanScaleLast As Double
    ''' <summary>
    ''' Set only when AcquireSpectrum is called with Type "Phos"; it switches plotting and storage
    ''' from the mean to SummedFull.
    ''' </summary>
    Private Phos As Boolean = False
    Private spectralMath As New NETNumericalMethods
    ''' <summary>
    ''' Number of consecutive frames that passed DoNatDiamPLAnalysis; any failing frame resets it to
    ''' 0.
    ''' </summary>
    Private NatDiamCount As Integer = 0

    ' Hides close button
    Private Const CP_NOCLOSE_BUTTON As Integer = &H200
    ''' <summary>
    ''' Adds the flag to the window class style when the handle is created, so the user leaves a run
    ''' through Button1, which cancels the read and lets the completion handler close the shutter
    ''' and light sources.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim myCp As CreateParams = MyBase.CreateParams
            myCp.ClassStyle = myCp.ClassStyle Or CP_NOCLOSE_BUTTON
            Return myCp
        End Get
    End Property

    ''' <summary>
    ''' Entry point for a run, where MeasurementCount is the number of frames averaged after the
    ''' first read, which is dropped. Type "Source", "Sample" or "Phos" is written to TypeFlag,
    ''' which FullFinalize later reads to decide where a "UVN" result is stored. Any other value,
    ''' including the default, leaves TypeFlag's previous text in place.
    ''' </summary>
    Public Sub AcquireSpectrum(ByVal MeasurementCount As Integer, Optional Type As String = "Normal")
        If Type = "Source" Then
            TypeFlag.Text = "Source"
        End If
        If Type = "Sample" Then
            TypeFlag.Text = "Sample"
        End If
        ' Phos is reset on every call, so summing is enabled only by an explicit "Phos" request.
        If Type = "Phos" Then
            Phos = True
            TypeFlag.Text = "Phos"
        Else
            Phos = False
        End If

        '-locks the thread so it does not overlap
        Module1.TimerLocked = True

        If Module1.AutoScanIsInitiated = True Then
            Me.Text = "AutoScan Wizard: Step 4/5 - FullScan"
            Me.Refresh()
        End If

        Module1.CleanMatchPercentages()

        Me.Button1.Focus()

        ' MeasCount must be set before the first read completes, because the completion handler
        ' compares FullScanCounter with it.
        Me.MeasCount = MeasurementCount
        'This is to obtain the wavelength scale from the active spectrometer

        Me.wavelengths = Scan.wrapper.getWavelengths(spectrometerIndex)

        ' The scale runs from the wavelength at FirstPixelOfTheSpectrometer to the last element of
        ' the wavelength array.
        XScaleNMFirst = wavelengths(FirstPixelOfTheSpectrometer)
        XScaleNMLast = wavelengths(UBound(wavelengths))

        If Module1.SoftwareMode = "Ram" Then
            Me.Label1.Text = "Acquiring spectrum for exposure time " & Scan.NumericUpDownIntTime.Value & " ms..."
        Else
            If Module1.SoftwareMode = "UVN" Then
                If Type = "Source" Then
                    Me.Label1.Text = "Acquiring light source spectrum for integration time " & Scan.NumericUpDownIntTime.Value & " ms..."
                End If
                If Type = "Sample" Then
                    Me.Label1.Text = "Acquiring sample spectrum for integration time " & Scan.NumericUpDownIntTime.Value & " ms..."
                End If
            End If
        End If
        Me.Label3.Text = "Waiting for next exposure time cycle..."

        If Module1.SoftwareMode = "UVN" Then
            Me.Label3.Text = "Stabilizing light source..."
        End If

        Me.Label3.Refresh()

        ' Tank2 is hidden for exposures under 1500 ms, although Timer1 still advances its value.
        If Scan.NumericUpDownIntTime.Value < 1500 Then
            Me.Tank2.Visible = False
        End If

        Me.ScatterGraph1.Refresh()
        Me.Refresh()

        ' In "Ram" mode the shutter, and optionally the 12 V output, are opened with
        ' ShutterOpenDelay unless TypeFlag reads "Phos", so a Phos run reads with the shutter
        ' closed. The test reads TypeFlag rather than the Type argument, so it relies on the text
        ' set above.
        If Module1.SoftwareMode = "Ram" Then
            If Not TypeFlag.Text = "Phos" Then
                OpenShutter(ShutterOpenDelay)

                If Module1.Open12VOutWithShutter = True Then
                    Open12VOut(ShutterOpenDelay)
                End If
            End If
        Else
            ' In "UVN" mode the long stabilization time is chosen only when the wizard window
            ' exists and that option is on. In every branch the UV lamp, if used, is opened before
            ' the halogen source.
            If Module1.SoftwareMode = "UVN" Then
                If UVNWiz.IsHandleCreated = True Then
                    If Module1.UseLongLightSourceStabilizationTime = True Then
                        If Module1.UseUVOption Then
                            OpenUV(1)
                        End If
                        OpenHalogen(UVVisNirLongLightSourceStabilizationTime)
                    Else
                        If Module1.UseUVOption Then
                            OpenUV(1)
                        End If
                        OpenHalogen(UVVisNirLightSourceStabilizationTime)
                    End If
                Else
                    If Module1.UseUVOption Then
                        OpenUV(1)
                    End If
                    OpenHalogen(UVVisNirLightSourceStabilizationTime)
                End If
            End If
        End If

        ' Strobe settings are applied before the first read. The strobe is turned off again in the
        ' "UVN" cancel path and, with the xenon button checked, in FullLast.
        Dim featureContinuousStrobe As OmniDriver.NETContinuousStrobe = Scan.wrapper.getFeatureControllerContinuousStrobe(spectrometerIndex)
        featureContinuousStrobe.setContinuousStrobeDelay(16000)
        '*****FULL SAMPLE READING*****
        Scan.wrapper.setStrobeEnable(spectrometerIndex, 1)

        ' If a read is already running, nothing new is started, and that read's completion
        ' continues the run with the state set above.
        If Not BackgroundWorker1.IsBusy = True Then
            BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and blocks in getSpectrum for one exposure. The spectrum becomes
    ''' e.Result, and an exception from the driver reaches the completion handler as e.Error.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'Return the Background spectrum

        e.Result = Scan.wrapper.getSpectrum(spectrometerIndex)

        ' Cancellation is seen only after the current read has finished, so Button1 takes effect
        ' at the end of the exposure in progress. The counter is written here on the worker thread
        ' and read on the UI thread in RunWorkerCompleted after this method returns.
        If BackgroundWorker1.CancellationPending Then
            If Module1.SoftwareMode = "UVN" Then
                Scan.wrapper.setScansToAverage(spectrometerIndex, 1)
            End If

            FullScanCounter = 999999
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the read started by AcquireSpectrum, whose spectrum is never copied into pixels and
    ''' so is dropped. Sets the counter to 1, sets the live graph axes for the current mode and
    ''' starts the first read that is averaged, so a run takes MeasCount + 1 exposures in all.
    ''' </summary>
    Private Sub FullFirst()
        Me.FullScanCounter += 1

        ' With the wizard open, each read already averages NumericUpDownSpecAve scans, so both
        ' counts are scaled by it: counter 3, 5 scans per read and 10 averages show "15/50".
        If UVNWiz.IsHandleCreated = True Then
            Me.Label3.Text = "Acquiring Spectrum: " & (Me.FullScanCounter * UVNWiz.NumericUpDownSpecAve.Value) & "/" & Scan.NumericUpDownAverages.Value * UVNWiz.NumericUpDownSpecAve.Value & "..."
        Else
            Me.Label3.Text = "Acquiring Spectrum: " & Me.FullScanCounter & "/" & Scan.NumericUpDownAverages.Value & "..."
        End If

        Me.Label3.Refresh()
        Me.Tank2.Value = 0

        wavelengths = Scan.wrapper.getWavelengths(spectrometerIndex)

        XScaleNMFirst = wavelengths(FirstPixelOfTheSpectrometer)
        XScaleNMLast = wavelengths(UBound(wavelengths))

        ' The shift limits come from the laser wavelength in NumericUpDown1, and the high end is
        ' capped at MaxShift so the axis stops where plotted points stop.
        RamanScaleFirst = GetRamanScale(Scan.NumericUpDown1.Value, XScaleNMFirst)
        RamanScaleLast = GetRamanScale(Scan.NumericUpDown1.Value, XScaleNMLast)

        If RamanScaleLast > MaxShift Then
            RamanScaleLast = MaxShift
        End If

        If Module1.SoftwareMode = "UVN" Or IntensityCalibrationMode = True Then
            If UVNWiz.IsHandleCreated = True Then
                Me.ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(UVNWiz.TrimMin.Value, UVNWiz.TrimMax.Value)
                ' Z is the height of the cutout line: the absorbance value as it is, or the
                ' matching transmission percentage 10^(2 − A). For A = 1 that is 10^1 = 10 %, and
                ' for A = 2 it is 1 %. If neither radio button is both visible and checked, Z
                ' stays 0.
                Dim Z As Double
                If RadioButton1.Visible = True And RadioButton1.Checked = True Then
                    Z = UVNWiz.NumericUpDownUVCutout.Value
                End If
                If RadioButton2.Visible = True And RadioButton2.Checked = True Then
                    Z = 10 ^ (2 - UVNWiz.NumericUpDownUVCutout.Value)
                End If
                Me.ScatterGraph1.Cursors(0).YPosition = Z
                Me.ScatterGraph1.Cursors(0).Visible = True
            Else
                Me.ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(UVNMinWavelenght, UVNMaxWavelenght)
            End If
            Me.ScatterGraph1.XAxes(0).Caption = "Wavelength (nm)"

            ' The sample flash count and integration time are recorded here because the absorbance
            ' and transmission formulas in FullMiddle divide by SampleIntegrationTime.
            SampleFlashCount = Scan.NumericUpDownStrobe.Value
            SampleIntegrationTime = Scan.NumericUpDownIntTime.Value
        End If

        If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
            Me.ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(RamanScaleFirst, RamanScaleLast)
        End If

        ' Pixel display overrides every range set above, so this check must stay last.
        If ShowXAxisAsPixels = True Then
            Me.ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(0, Me.wavelengths.Length - 1)
            Me.ScatterGraph1.XAxes(0).Caption = "Pixel"
        End If

        Me.Timer1.Start()

        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Handles frames 1 to MeasCount − 1: folds pixels into AveragedFull and SummedFull, redraws
    ''' the whole live plot, updates the progress bars, then increments FullScanCounter and starts
    ''' the next read. Only pixels from FirstPixelOfTheSpectrometer to LastPixelOfTheSpectrometer
    ''' are changed, and the others keep their earlier values.
    ''' </summary>
    Private Sub FullMiddle()

        Me.ScatterGraph1.Plots(0).ClearData()
        ' MaxCounts holds the highest raw count inside the shift window and is filled only in
        ' "Ram" mode, so it stays 0 in "UVN" mode.
        Dim MaxCounts As Double = 0
        Dim Z As Double
        ' Z is the largest raw count in this frame, and the stray-light correction below subtracts
        ' UVNStrayFactor × Z from every pixel.
        If Module1.SoftwareMode = "UVN" Then
            Dim VisNirAnalysis As New NETNumericalMethods
            Z = pixels(VisNirAnalysis.findLargestElement(pixels))
        End If

        For i As Integer = 0 To pixels.Length - 1
            If i >= Module1.FirstPixelOfTheSpectrometer And i <= Module1.LastPixelOfTheSpectrometer Then
                Me.b(i) = pixels(i)
                ' A count of 1, or photobleaching mode, restarts the average from this spectrum,
                ' so in photobleaching mode each frame is shown on its own. Later spectra are
                ' folded in as (old average × (FullScanCounter - 1) + new) / FullScanCounter. With
                ' counter 2, average 100 and new 130, that gives (100 + 130) / 2 = 115.
                If Me.FullScanCounter = 1 Or PhotoBleachingMode = True Then
                    Me.AveragedFull(i) = Me.b(i)
                    Me.SummedFull(i) = (Me.b(i) - CurrentSpectrum(i, 3))
                Else
                    'A weighted Average for every subsequent spectrum
                    Me.AveragedFull(i) = ((Me.AveragedFull(i) * (Me.FullScanCounter - 1)) + Me.b(i)) / Me.FullScanCounter
                    Me.SummedFull(i) = Me.SummedFull(i) + (Me.b(i) - CurrentSpectrum(i, 3))
                End If

                Me.Shift = GetRamanScale(Scan.NumericUpDown1.Value, Me.wavelengths(i))

                ' Pixels whose shift lies outside MinShift..MaxShift are neither plotted nor
                ' counted for saturation.
                If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
                    If Me.Shift <= Module1.MaxShift And Me.Shift >= Module1.MinShift Then
                        If pixels(i) > MaxCounts Then
                            MaxCounts = pixels(i)
                        End If

                        ' In Phos mode the plot shows the running sum, so the curve grows with
                        ' each frame instead of settling.
                        If Phos = True Then
                            Me.ScatterGraph1.Plots(0).PlotXYAppend(Me.Shift, Me.SummedFull(i))
                        Else
                            Me.ScatterGraph1.Plots(0).PlotXYAppend(Me.Shift, Me.AveragedFull(i) - CurrentSpectrum(i, 3))
                        End If

                        ' Photobleaching restarts the average on every frame, so Plots(1) keeps
                        ' the first frame as a fixed reference while Plots(0) shows the current
                        ' frame.
                        If PhotoBleachingMode = True And Me.FullScanCounter = 1 Then
                            Me.ScatterGraph1.Plots(1).PlotXYAppend(Me.Shift, Me.AveragedFull(i) - CurrentSpectrum(i, 3))
                        End If
                    End If
                End If
                ' In intensity calibration mode the X value is the wavelength, but the points are
                ' still filtered by the shift window.
                If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = True Then
                    If Me.Shift <= Module1.MaxShift And Me.Shift >= Module1.MinShift Then
                        If pixels(i) > MaxCounts Then
                            MaxCounts = pixels(i)
                        End If
                        Me.ScatterGraph1.Plots(0).PlotXYAppend(Me.wavelengths(i), Me.AveragedFull(i) - CurrentSpectrum(i, 3))
                    End If
                End If
                If Module1.SoftwareMode = "UVN" Then
                    ' Stray light: with a factor of 0.01 and Z = 50000, 500 counts are removed
                    ' from each pixel. A result below 0 is replaced by Z / 100000 = 0.5, a small
                    ' positive value that keeps the logarithm below finite.
                    If UVNStrayFactor > 0 Then
                        CleanedFull(i) = AveragedFull(i) - CurrentSpectrum(i, 3) - (UVNStrayFactor * Z)
                        If CleanedFull(i) < 0 Then
                            CleanedFull(i) = Z / 100000
                        End If
                    Else
                        CleanedFull(i) = AveragedFull(i) - CurrentSpectrum(i, 3)
                    End If


                    ' Absorbance is −log10 of the sample count rate over the source count rate
                    ' taken from UvVisNirSpectrum column 2. Sample 2000 counts at 100 ms gives 20
                    ' per ms, and source 4000 at 20 ms gives 200 per ms, so the ratio is 0.1 and
                    ' the absorbance is 1. A NaN result (negative ratio) or an infinite one (zero
                    ' sample or zero source) is stored as 1.
                    If UVNWizShowSampleType = 1 And UVNWizStage = 7 Then
                        If Double.IsNaN(-(Math.Log10(((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime))))) Then
                            CleanedFull(i) = 1
                        Else
                            If Double.IsInfinity(-(Math.Log10(((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime))))) Then
                                CleanedFull(i) = 1
                            Else
                                CleanedFull(i) = -(Math.Log10(((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime))))
                                ' The warning is tied to RadioButton1, the absorbance view. It is
                                ' shown when a point below UVCutoutWavelenght exceeds UVCutout,
                                ' and this branch hides it when another view is selected.
                                If wavelengths(i) < UVCutoutWavelenght Then
                                    If CleanedFull(i) > UVCutout Then
                                        If RadioButton1.Checked = True Then
                                            LabelSaturated.Text = "Absorption partially out of dynamic range"
                                            LabelSaturated.Visible = True
                                        Else
                                            LabelSaturated.Visible = False
                                        End If
                                    End If
                                End If
                                Me.ScatterGraph1.Cursors(0).YPosition = UVNWiz.NumericUpDownUVCutout.Value
                                Me.ScatterGraph1.Cursors(0).Visible = True
                            End If
                        End If
                    End If

                    ' Transmission in percent uses the same rate ratio times 100, so the example
                    ' above gives 10 %; NaN or infinite values again become 1.
                    If UVNWizShowSampleType = 2 And UVNWizStage = 7 Then
                        If Double.IsNaN(((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime)) * 100) Then
                            CleanedFull(i) = 1
                        Else
                            If Double.IsInfinity(CleanedFull(i) / SampleIntegrationTime / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime) * 100) Then
                                CleanedFull(i) = 1
                            Else
                                CleanedFull(i) = (((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime)) * 100)
                                If wavelengths(i) < UVCutoutWavelenght Then
                                    If CleanedFull(i) > UVCutout Then
                                        If RadioButton1.Checked = True Then
                                            LabelSaturated.Text = "Absorption partially out of dynamic range"
                                            LabelSaturated.Visible = True
                                        Else
                                            LabelSaturated.Visible = False
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' Moves the cutout line to the transmission that equals the absorbance
                        ' limit, 10^(2 − A) percent.
                        Me.ScatterGraph1.Cursors(0).YPosition = 10 ^ (2 - UVNWiz.NumericUpDownUVCutout.Value)
                        Me.ScatterGraph1.Cursors(0).Visible = True
                    End If

                    ' The raw view hides the cutout line.
                    If UVNWizShowSampleType = 0 And UVNWizStage = 7 Then
                        Me.ScatterGraph1.Cursors(0).Visible = False
                    End If

                End If
            End If
        Next

        ' In "UVN" mode the loop only fills CleanedFull, and the plot is drawn in one call from
        ' the whole arrays, including pixels outside the usable range.
        If Module1.SoftwareMode = "UVN" Then
            Me.ScatterGraph1.Plots(0).PlotXY(wavelengths, CleanedFull)
            ' The natural-diamond check runs only when the form title matches exactly, and it
            ' reads the points just plotted, so it must follow PlotXY.
            If Me.Text = "Natural Diamond Screening" Then
                DoNatDiamPLAnalysis()
            End If
        End If

        Me.ScatterGraph1.Refresh()

        ' Saturation compares raw counts with LinearityCorrectedSaturationLevel + 1000; once
        ' shown, the label is not hidden again by this method.
        If MaxCounts >= LinearityCorrectedSaturationLevel + 1000 Then
            Me.LabelSaturated.Visible = True
            Me.Refresh()
        End If

        ' Progress is frames done over MeasCount, so after frame 3 of 10 the bar reads 30 %. The
        ' counter is incremented only after this, so the frame just processed is counted.
        Me.Tank1.Value = (Me.FullScanCounter / Me.MeasCount * 100)
        Me.Label4.Text = "Total Progress: " & Math.Round(Me.FullScanCounter / Me.MeasCount * 100) & "%"
        Me.Tank1.Refresh()
        Me.Tank2.Value = 0
        Me.Timer1.Start()

        ' The increment must come before RunWorkerAsync, because the completion of that read
        ' compares the new value with MeasCount to decide on FullLast.
        Me.FullScanCounter += 1

        If UVNWiz.IsHandleCreated = True Then
            Me.Label3.Text = "Acquiring Spectrum: " & Me.FullScanCounter * UVNWiz.NumericUpDownSpecAve.Value & "/" & Scan.NumericUpDownAverages.Value * UVNWiz.NumericUpDownSpecAve.Value & "..."
        Else
            Me.Label3.Text = "Acquiring Spectrum: " & Me.FullScanCounter & "/" & Scan.NumericUpDownAverages.Value & "..."
        End If
        Me.Label3.Refresh()

        Dim AvSpecTimeCounter As Integer
        Dim AvSpecTimeMeasured As Integer
        Dim AvSpecTimeRemaining As Integer

        If Module1.SoftwareMode = "UVN" Then
            AvSpecTimeMeasured = (Scan.NumericUpDownIntTime.Value / 1000) * Scan.NumericUpDownAverages.Value
            AvSpecTimeCounter = (Me.FullScanCounter * (Scan.NumericUpDownIntTime.Value / 1000))
            AvSpecTimeRemaining = AvSpecTimeMeasured - AvSpecTimeCounter
        End If

        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Folds in the final frame like FullMiddle, but without the photobleaching reset, the
    ''' saturation check or the UV cutout warning. Then fills both progress bars, switches off the
    ''' light path, releases TimerLocked (set in AcquireSpectrum) and calls FullFinalize.
    ''' </summary>
    Private Sub FullLast()

        Dim Z As Double
        If Module1.SoftwareMode = "UVN" Then
            Dim VisNirAnalysis As New NETNumericalMethods
            Z = pixels(VisNirAnalysis.findLargestElement(pixels))
        End If

        Me.ScatterGraph1.Plots(0).ClearData()
        For i As Integer = 0 To pixels.Length - 1
            If i >= Module1.FirstPixelOfTheSpectrometer And i <= Module1.LastPixelOfTheSpectrometer Then
                Me.b(i) = pixels(i)
                ' With MeasCount 1 this is the only frame, so the average is that frame.
                If Me.FullScanCounter = 1 Then
                    Me.AveragedFull(i) = Me.b(i)
                    Me.SummedFull(i) = Me.b(i) - CurrentSpectrum(i, 3)
                Else
                    'A weighted Average for every subsequent spectrum
                    Me.AveragedFull(i) = ((Me.AveragedFull(i) * (Me.FullScanCounter - 1)) + Me.b(i)) / Me.FullScanCounter
                    Me.SummedFull(i) = Me.SummedFull(i) + (Me.b(i) - CurrentSpectrum(i, 3))
                End If

                Me.Shift = GetRamanScale(Scan.NumericUpDown1.Value, Me.wavelengths(i))

                If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
                    If Me.Shift <= Module1.MaxShift And Me.Shift >= Module1.MinShift Then
                        If Phos = True Then
                            Me.ScatterGraph1.Plots(0).PlotXYAppend(Me.Shift, Me.SummedFull(i))
                        Else
                            Me.ScatterGraph1.Plots(0).PlotXYAppend(Me.Shift, Me.AveragedFull(i) - CurrentSpectrum(i, 3))
                        End If
                    End If
                End If

                If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = True Then
                    If Me.Shift <= Module1.MaxShift And Me.Shift >= Module1.MinShift Then
                        Me.ScatterGraph1.Plots(0).PlotXYAppend(Me.wavelengths(i), Me.AveragedFull(i) - CurrentSpectrum(i, 3))
                    End If
                End If

                If Module1.SoftwareMode = "UVN" Then
                    If UVNStrayFactor > 0 Then
                        CleanedFull(i) = AveragedFull(i) - CurrentSpectrum(i, 3) - (UVNStrayFactor * Z)
                        If CleanedFull(i) < 0 Then
                            CleanedFull(i) = Z / 100000
                        End If
                    Else
                        CleanedFull(i) = AveragedFull(i) - CurrentSpectrum(i, 3)
                    End If

                    If UVNWizShowSampleType = 1 And UVNWizStage = 7 Then
                        If Double.IsNaN(-(Math.Log10(((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime))))) Then
                            CleanedFull(i) = 1
                        Else
                            If Double.IsInfinity(-(Math.Log10(((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime))))) Then
                                CleanedFull(i) = 1
                            Else
                                CleanedFull(i) = -(Math.Log10(((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime))))
                            End If
                        End If
                    End If
                    If UVNWizShowSampleType = 2 And UVNWizStage = 7 Then
                        If Double.IsNaN(((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime)) * 100) Then
                            CleanedFull(i) = 1
                        Else
                            If Double.IsInfinity(CleanedFull(i) / SampleIntegrationTime / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime) * 100) Then
                                CleanedFull(i) = 1
                            Else
                                CleanedFull(i) = (((CleanedFull(i) / SampleIntegrationTime) / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime)) * 100)
                            End If
                        End If
                    End If
                End If
            End If
        Next

        If Module1.SoftwareMode = "UVN" Then
            Me.ScatterGraph1.Plots(0).PlotXY(wavelengths, CleanedFull)
        End If

        Me.ScatterGraph1.Refresh()

        Me.Tank1.Value = 100
        Me.Tank1.Refresh()
        Me.Refresh()
        Me.Label4.Text = "Total Progress: 100%"
        Me.Tank2.Value = 100
        Me.Tank2.Refresh()
        Me.Refresh()

        If Module1.SoftwareMode = "Ram" Then
            Me.Label3.Text = "Processing data..."
        Else
            If Module1.SoftwareMode = "UVN" Then
                If Scan.btnXenon.Checked = True Then
                    Me.Label3.Text = "Stopping Xenon Strobe..."
                End If
                If Scan.btnHalogen.Checked = True Then
                    Me.Label3.Text = "Processing data..."
                End If
            End If
        End If

        Me.Refresh()

        ' With the xenon lamp the strobe is disabled and one more spectrum is read and discarded,
        ' which blocks for one more exposure before the lamps are closed.
        If Module1.SoftwareMode = "UVN" And Scan.btnXenon.Checked = True Then
            Scan.wrapper.setStrobeEnable(spectrometerIndex, 0)
            Scan.wrapper.getSpectrum(spectrometerIndex)
        End If

        ' Scans-to-average is set back to 1, as the "UVN" cancel path in DoWork also does.
        Scan.wrapper.setScansToAverage(spectrometerIndex, 1)

        Module1.TimerLocked = False
        If Module1.SoftwareMode = "Ram" Then
            CloseShutter()
            If Module1.Open12VOutWithShutter = True Then
                Close12VOut()
            End If
        Else
            If Module1.SoftwareMode = "UVN" Then
                If UseUVOption Then
                    CloseUV()
                End If
                CloseHalogen(1)
            End If
        End If

        ' Me.Close does not leave this method, so FullFinalize still runs after a photobleaching
        ' run closes the form.
        If PhotoBleachingMode = True Then
            PhotoBleachingMode = False
            Me.Close()
        End If

        FullFinalize()

    End Sub

    ''' <summary>
    ''' Turns the averaged arrays into rows of the shared CurrentSpectrum table and redraws the Scan
    ''' graph from them. Then applies optional post-processing, fills the metadata labels and
    ''' decides whether this form closes or passes control to the next AutoScan step. Columns: 0
    ''' pixel number (index + 1), 1 wavelength, 2 shift, 3 baseline subtracted from every frame, 5
    ''' raw mean, 6 mean minus baseline, 7 intensity factor, 8 final value, 9 saturation flag.
    ''' </summary>
    Private Sub FullFinalize()

        ' Plots 2 and 5 are not cleared here; the cleared plots are refilled in the loop below.
        Scan.ScatterGraph1.Plots(0).ClearData()
        Scan.ScatterGraph1.Plots(1).ClearData()
        Scan.ScatterGraph1.Plots(3).ClearData()
        Scan.ScatterGraph1.Plots(4).ClearData()
        Scan.ScatterGraph1.Plots(6).ClearData()
        Scan.ScatterGraph1.Plots(7).ClearData()
        Scan.ScatterGraph1.Plots(8).ClearData()

        Dim AveragedFullMax As Double = 0
        Dim MaxSignal As Double
        Dim StartIntensityCalibrationAtPixel As Integer
        ' For Phos, the offset is the size of the most negative summed value, added later so the
        ' lowest point becomes 0. With a minimum of −40, a pixel at −40 is stored as 0 and one at
        ' 60 as 100. If no value is negative the offset stays 0. The scan covers every element,
        ' including pixels outside the usable range.
        If Phos = True Then
            For i As Integer = 0 To UBound(SummedFull)
                If SummedFull(i) < AveragedFullMax Then
                    AveragedFullMax = SummedFull(i)
                End If
            Next
            AveragedFullMax = Math.Abs(AveragedFullMax)
        End If

        If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
            If Module1.IntensityCalibrationExists = True And UseIntensityCalibration = True Then
                ReadIntensityCalibrationFile()
            End If
        End If

        ' Ends with the index of the last pixel whose wavelength is at or below
        ' StartIntensityCorrectionAt, or 0 if there is none; pixels before it reuse that pixel's
        ' calibration factor.
        For i As Integer = 0 To UBound(Me.AveragedFull) - 1
            If wavelengths(i) <= StartIntensityCorrectionAt Then
                StartIntensityCalibrationAtPixel = i
            End If
        Next
        Dim PeakAnalysis As New NETNumericalMethods
        ' MaxSignal, the largest raw mean over the whole array, replaces the per-frame Z in the
        ' final "UVN" stray-light correction.
        MaxSignal = Me.AveragedFull(PeakAnalysis.findLargestElement(AveragedFull))

        For i As Integer = 0 To UBound(Me.AveragedFull) - 1
            If i >= Module1.FirstPixelOfTheSpectrometer And i <= Module1.LastPixelOfTheSpectrometer Then
                If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
                    Shift = GetRamanScale(Scan.NumericUpDown1.Value, Me.wavelengths(i))

                    ' Only pixels inside MinShift..MaxShift get new rows and points, and rows
                    ' outside the window keep their older contents.
                    If Shift <= Module1.MaxShift And Me.Shift >= Module1.MinShift Then

                        CurrentSpectrum(i, 0) = i + 1
                        CurrentSpectrum(i, 1) = Me.wavelengths(i)
                        CurrentSpectrum(i, 2) = Shift
                        CurrentSpectrum(i, 5) = Me.AveragedFull(i)
                        CurrentSpectrum(i, 6) = (Me.AveragedFull(i) - CurrentSpectrum(i, 3))

                        ' Phos overwrites both mean columns with the offset running sum, so
                        ' columns 5 and 6 hold the same value.
                        If Phos = True Then
                            CurrentSpectrum(i, 5) = (Me.SummedFull(i) + AveragedFullMax)
                        End If
                        If Phos = True Then
                            CurrentSpectrum(i, 6) = (Me.SummedFull(i) + AveragedFullMax)
                        End If

                        ' With a calibration, column 8 is column 6 times the factor in column 7,
                        ' so 1000 counts with a factor of 1.5 gives 1500. Before the start pixel
                        ' the factor is taken from the start pixel and also written into column 7,
                        ' and column 9 is left unchanged.
                        If Module1.IntensityCalibrationExists = True And UseIntensityCalibration = True Then
                            If CurrentSpectrum(i, 0) >= StartIntensityCalibrationAtPixel Then
                                CurrentSpectrum(i, 8) = (CurrentSpectrum(i, 6)) * CurrentSpectrum(i, 7)
                                If CurrentSpectrum(i, 5) > LinearityCorrectedSaturationLevel Then
                                    CurrentSpectrum(i, 9) = 1
                                Else
                                    CurrentSpectrum(i, 9) = 0
                                End If
                            Else
                                CurrentSpectrum(i, 8) = (CurrentSpectrum(i, 6)) * CurrentSpectrum(StartIntensityCalibrationAtPixel, 7)
                                CurrentSpectrum(i, 7) = CurrentSpectrum(StartIntensityCalibrationAtPixel, 7)
                            End If
                        Else
                            CurrentSpectrum(i, 8) = CurrentSpectrum(i, 6)
                            ' The saturation flag is 1 when the raw mean exceeds
                            ' LinearityCorrectedSaturationLevel and 0 otherwise; plots 6 and 8
                            ' draw it as a 0/1 trace.
                            If CurrentSpectrum(i, 5) > LinearityCorrectedSaturationLevel Then
                                CurrentSpectrum(i, 9) = 1
                            Else
                                CurrentSpectrum(i, 9) = 0
                            End If
                        End If

                        ' Plots 0 and 4 use shift or pixel number as X, depending on
                        ' ShowXAxisAsPixels, while plot 3 always uses wavelength.
                        If ShowXAxisAsPixels = False Then
                            Scan.ScatterGraph1.Plots(0).PlotXYAppend(Shift, CurrentSpectrum(i, 8))
                            Scan.ScatterGraph1.Plots(4).PlotXYAppend(Shift, CurrentSpectrum(i, 8))
                            Scan.ScatterGraph1.Plots(3).PlotXYAppend(CurrentSpectrum(i, 1), CurrentSpectrum(i, 8))
                            If CurrentSpectrum(i, 9) = 1 Then
                                Scan.ScatterGraph1.Plots(6).PlotXYAppend(Shift, 1)
                                Scan.ScatterGraph1.Plots(8).PlotXYAppend(Shift, 1)
                            Else
                                Scan.ScatterGraph1.Plots(6).PlotXYAppend(Shift, 0)
                                Scan.ScatterGraph1.Plots(8).PlotXYAppend(Shift, 0)
                            End If
                        Else
                            Scan.ScatterGraph1.Plots(0).PlotXYAppend(CurrentSpectrum(i, 0), CurrentSpectrum(i, 8))
                            Scan.ScatterGraph1.Plots(4).PlotXYAppend(CurrentSpectrum(i, 0), CurrentSpectrum(i, 8))
                            Scan.ScatterGraph1.Plots(3).PlotXYAppend(CurrentSpectrum(i, 1), CurrentSpectrum(i, 8))
                            If CurrentSpectrum(i, 9) = 1 Then
                                Scan.ScatterGraph1.Plots(6).PlotXYAppend(CurrentSpectrum(i, 0), 1)
                                Scan.ScatterGraph1.Plots(8).PlotXYAppend(CurrentSpectrum(i, 0), 1)
                            Else
                                Scan.ScatterGraph1.Plots(6).PlotXYAppend(CurrentSpectrum(i, 0), 0)
                                Scan.ScatterGraph1.Plots(8).PlotXYAppend(CurrentSpectrum(i, 0), 0)
                            End If
                        End If
                    End If


                Else
                    ' Calibration runs store only the mean minus baseline and plot it against
                    ' wavelength; no factor or saturation flag is written.
                    If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = True Then
                        CurrentSpectrum(i, 0) = i + 1
                        CurrentSpectrum(i, 1) = Me.wavelengths(i)
                        CurrentSpectrum(i, 2) = Shift
                        CurrentSpectrum(i, 5) = Me.AveragedFull(i)
                        CurrentSpectrum(i, 6) = (Me.AveragedFull(i) - CurrentSpectrum(i, 3))

                        Scan.ScatterGraph1.Plots(0).PlotXYAppend(CurrentSpectrum(i, 1), CurrentSpectrum(i, 6))
                    End If
                End If
                If Module1.SoftwareMode = "UVN" Then
                    ' Only pixels strictly between UVNMinWavelenght and UVNMaxWavelenght are
                    ' stored.
                    If wavelengths(i) > UVNMinWavelenght And wavelengths(i) < UVNMaxWavelenght Then
                        CurrentSpectrum(i, 0) = i + 1
                        CurrentSpectrum(i, 1) = Me.wavelengths(i)
                        CurrentSpectrum(i, 2) = Shift
                        CurrentSpectrum(i, 5) = Me.AveragedFull(i)
                        If UVNStrayFactor > 0 Then
                            CurrentSpectrum(i, 6) = AveragedFull(i) - CurrentSpectrum(i, 3) - (UVNStrayFactor * MaxSignal)
                            If CurrentSpectrum(i, 6) < 0 Then
                                CurrentSpectrum(i, 6) = MaxSignal / 100000
                            End If
                        Else
                            CurrentSpectrum(i, 6) = (Me.AveragedFull(i) - CurrentSpectrum(i, 3))
                        End If

                        ' When the wizard is at stage 7 with the same integration time for source
                        ' and sample, column 10 replaces column 3 as the baseline, and the
                        ' stray-light value computed above is overwritten.
                        If UVNWiz.IsHandleCreated = True Then
                            If UVNWiz.CheckBoxSameIntegrationTime.Checked = True And UVNWizStage = 7 Then
                                CurrentSpectrum(i, 6) = (Me.AveragedFull(i) - CurrentSpectrum(i, 10))
                            End If
                        End If

                        CurrentSpectrum(i, 8) = CurrentSpectrum(i, 6)
                        If CurrentSpectrum(i, 5) > LinearityCorrectedSaturationLevel Then
                            CurrentSpectrum(i, 9) = 1
                        Else
                            CurrentSpectrum(i, 9) = 0
                        End If

                        If ShowXAxisAsPixels = False Then
                            Scan.ScatterGraph1.Plots(0).PlotXYAppend(CurrentSpectrum(i, 1), CurrentSpectrum(i, 8))
                            Scan.ScatterGraph1.Plots(4).PlotXYAppend(CurrentSpectrum(i, 1), CurrentSpectrum(i, 8))
                        Else
                            Scan.ScatterGraph1.Plots(0).PlotXYAppend(CurrentSpectrum(i, 0), CurrentSpectrum(i, 8))
                            Scan.ScatterGraph1.Plots(4).PlotXYAppend(CurrentSpectrum(i, 0), CurrentSpectrum(i, 8))
                        End If
                    End If
                End If
            End If

        Next

        ' The graph type and CurrentSpectrumType tell later code whether X is shift or raw
        ' wavelength.
        If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
            Call Scan.ModifyGraphType("RAM")
            Module1.CurrentSpectrumType = enumSpectrum.Raman
        Else
            Call Scan.ModifyGraphType("RAW")
            Scan.ScatterGraph1.XAxes(1).Visible = False
            Module1.CurrentSpectrumType = enumSpectrum.RawSpectrometer
        End If

        Module1.CurrentSpectrumLaserWavelength = Scan.NumericUpDown1.Value
        Module1.CurrentSpectrumExists = True
        Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = False

        Scan.ToolStripButton17.Enabled = True
        Scan.SaveSpectrumToolStripMenuItem.Enabled = True

        ' PrimarySpectrum is set to 0 before GetMax and before the smoothing and trimming calls
        ' below, which take it as an argument.
        PrimarySpectrum = 0

        GetMax()

        ' ReferenceListsLocked stays true while both reference tables are refilled and the Scan
        ' form is updated, and is released further down.
        ReferenceListsLocked = True
        Scan.QuavaLiaDataSet.Clear()
        Scan.QuavaLiaDataSet2.Clear()
        Scan.List1TableAdapter.Fill(Scan.QuavaLiaDataSet.List1)
        Scan.DataGridView1.Columns(0).Visible = False
        Scan.DataGridView1.Columns(4).Visible = False

        Scan.List2TableAdapter.Fill(Scan.QuavaLiaDataSet2.List2)
        Scan.DataGridView2.Columns(0).Visible = False

        Dim IntensityCorrectionTextTrue As String

        ' Only "Ram" mode with an existing and enabled calibration is labelled corrected; every
        ' other case is labelled uncorrected.
        If Module1.SoftwareMode = "Ram" And Module1.IntensityCalibrationExists = True And UseIntensityCalibration = True Then
            IntensityCorrectionTextTrue = " - Intensity corrected"
        Else
            IntensityCorrectionTextTrue = " - Intensity uncorrected"
        End If

        If Module1.SoftwareMode = "Ram" Then
            If AutoScanIsInitiated = True Then
                Scan.ScatterGraph1.Caption = "AutoScan " & Now & " - Exposure time: " & Scan.NumericUpDownIntTime.Value & "ms - Averages: " & MeasCount & IntensityCorrectionTextTrue
            Else
                Scan.ScatterGraph1.Caption = "FullScan " & Now & " - Exposure time: " & Scan.NumericUpDownIntTime.Value & "ms - Averages: " & MeasCount & IntensityCorrectionTextTrue
            End If
        Else
            If Module1.SoftwareMode = "UVN" Then
                If UVNWiz.IsHandleCreated = True Then
                    ' With the wizard open, each frame already averages UVNWizLatestPreAveraging
                    ' scans, so the caption reports MeasCount times that: 10 frames of 5 scans
                    ' reads 50.
                    Scan.ScatterGraph1.Caption = "FullScan " & Now & " - Integration time: " & Scan.NumericUpDownIntTime.Value & "ms - Averages: " & (MeasCount * UVNWizLatestPreAveraging)
                Else
                    Scan.ScatterGraph1.Caption = "FullScan " & Now & " - Integration time: " & Scan.NumericUpDownIntTime.Value & "ms - Averages: " & MeasCount
                End If
            End If
        End If
        AnnotationTextSample = Scan.ScatterGraph1.Caption

        If Module1.AutoScanIsInitiated = True Then
            Scan.Label59.Text = "AutoScan"
        Else
            Scan.Label59.Text = "FullScan"
        End If

        ' The metadata labels are cleared and refilled from the current settings, and Label52 is
        ' overwritten with the scaled average count for wizard runs.
        CleanFileMetaData()
        Scan.Label44.Text = Now
        Scan.LabelHW.Text = Hardware
        Scan.LabelSN.Text = ConnectedSpectrometer
        Scan.LabelSWver.Text = Application.ProductVersion
        Scan.Label56.Text = Scan.NumericUpDownIntTime.Value
        Scan.Label52.Text = Scan.NumericUpDownAverages.Value

        If Module1.SoftwareMode = "UVN" And UVNWiz.IsHandleCreated = True Then
            Scan.Label52.Text = MeasCount * UVNWizLatestPreAveraging
        End If

        Scan.Label25.Text = Scan.NumericUpDownLaserPower.Value
        Scan.Label54.Text = Scan.NumericUpDownBoxCar.Value
        Scan.Label67.Text = Module1.CurrentSpectrumLaserWavelength

        If Module1.SoftwareMode = "Ram" Then
            If Module1.IntensityCalibrationExists = True And UseIntensityCalibration = True Then
                Scan.Label64.Text = "True"
                Scan.TextBoxPost.Text = Scan.TextBoxPost.Text & "IntensityCorr "
            Else
                Scan.Label64.Text = "False"
            End If
        Else
            Scan.Label64.Text = "False"
        End If

        Scan.Label67.Text = Module1.CurrentSpectrumLaserWavelength

        If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
            ' The tag written is twice the argument plus one: 3 gives SavGol7 here, and 5 gives
            ' SavGol11 in the "UVN" branch.
            If Module1.UseSavitzkyGolay = True Then
                Call SavGolSmooth(PrimarySpectrum, 3, False)
                Scan.Label69.Text = "True"
                Scan.TextBoxPost.Text = Scan.TextBoxPost.Text & "SavGol7 "
            Else
                Scan.Label69.Text = "False"
            End If
        End If

        If Module1.SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
            ' Plots 0, 4, 6 and 8 are each passed to SPAMSPline_to_RamanInteger, and only the
            ' first call passes True.
            If Module1.SplineAfterFull = True Then
                Call SPAMSPline_to_RamanInteger(0, 0, True)
                Call SPAMSPline_to_RamanInteger(4, 4, False)
                Call SPAMSPline_to_RamanInteger(6, 6, False)
                Call SPAMSPline_to_RamanInteger(8, 8, False)
                Scan.TextBoxPost.Text = Scan.TextBoxPost.Text & "SplineXInt "
            End If
        End If

        ' A source run stores its values (mean minus baseline) in UvVisNirSpectrum column 2
        ' together with its integration time, which the absorbance and transmission formulas later
        ' divide by. A sample run stores into column 3. The source run must therefore finish
        ' before the wizard's sample run, which reads column 2 on every frame.
        If Module1.SoftwareMode = "UVN" And IntensityCalibrationMode = False Then
            If TypeFlag.Text = "Source" Then
                SourceFlashCount = Scan.NumericUpDownStrobe.Value
                SourceIntegrationTime = Scan.NumericUpDownIntTime.Value
                For i As Integer = 0 To UBound(CurrentSpectrum) - 1
                    UvVisNirSpectrum(i, 0) = CurrentSpectrum(i, 0)
                    UvVisNirSpectrum(i, 1) = CurrentSpectrum(i, 1)
                    UvVisNirSpectrum(i, 2) = CurrentSpectrum(i, 6)
                Next
                UVNWizPreviousSourceSpectrumExists = True
                UVNWizPreviousSourceChecked = True
                If UVNWiz.IsHandleCreated = True Then
                    UVNWiz.CheckBoxUsePreviousSource.Checked = True
                End If
            End If
            If TypeFlag.Text = "Sample" Then
                SampleFlashCount = Scan.NumericUpDownStrobe.Value
                SampleIntegrationTime = Scan.NumericUpDownIntTime.Value
                For i As Integer = 0 To UBound(CurrentSpectrum) - 1
                    UvVisNirSpectrum(i, 0) = CurrentSpectrum(i, 0)
                    UvVisNirSpectrum(i, 1) = CurrentSpectrum(i, 1)
                    UvVisNirSpectrum(i, 3) = CurrentSpectrum(i, 6)
                Next
            End If

            ' At wizard stage 7 the view button matching the chosen mode is clicked, then
            ' smoothing, trimming and optional normalizing follow in that order, and finally the
            ' wizard is reset to stage 0 and closed.
            If UVNWizStage = 7 Then
                If UVNWiz.RadioButtonABS.Checked = True Then
                    Scan.ToolStripButton18.PerformClick()
                End If
                If UVNWiz.RadioButtonTRA.Checked = True Then
                    Scan.ToolStripButton10.PerformClick()
                End If
                If UseSavitzkyGolay = True Then
                    Call SavGolSmooth(PrimarySpectrum, 5, False)
                    Scan.Label69.Text = "True"
                    Scan.TextBoxPost.Text = Scan.TextBoxPost.Text & "SavGol11 "
                End If

                TrimX(UVNWizLatestTrimMin, UVNWizLatestTrimMax, PrimarySpectrum)
                TrimUVCutout(PrimarySpectrum)

                If UVNWizNormalizeAfterAutoScan = True Then
                    Call Normalize(0, 0, 0)
                End If

                UVNWizStage = 0
                UVNWiz.Close()

            End If
        End If

        Scan.ScatterGraph1.Cursors(0).Visible = False
        Scan.CursorLabel.Visible = False

        Scan.ScatterGraph1.Plots(5).Visible = False

        Call Scan.RefreshNMAxis(CurrentNMAxisColor, False)

        Call RefreshSaturationWarning()
        Call ClearPeakFinds()
        Call RefreshSnapShotAnnotations()

        Scan.ClearAllSnapshotsToolStripMenuItem1.PerformClick()

        Scan.ScatterGraph1.InteractionMode = CType(128, NationalInstruments.UI.GraphInteractionModes)
        Scan.ScatterGraph1.InteractionModeDefault = CType(3, NationalInstruments.UI.GraphDefaultInteractionMode)

        Scan.GroupBox1.Enabled = True
        Scan.ToolsToolStripMenuItem.Enabled = True
        ReferenceListsLocked = False

        Scan.TabControl1.SelectTab(0)

        ' Automatic saving happens in "UVN" mode only for sample runs, and in "Ram" mode for every
        ' run when it is enabled.
        If Module1.SoftwareMode = "UVN" Then
            If TypeFlag.Text = "Sample" Then
                If AutoSaveUvVisNir = True Then
                    AutoSave()
                End If
            End If
        End If

        If Module1.SoftwareMode = "Ram" Then
            If AutoSaveRaman = True Then
                AutoSave()
            End If
        End If

        ClearTmp()

        ' In an AutoScan, the next step is started by clicking a Scan menu item after this form is
        ' hidden; a PL scan without a follow-up search ends the AutoScan here.
        If AutoScanIsInitiated = True Then
            If AutoScanType = PreScanTypeRaman Then
                Me.Hide()
                Scan.TrimFingerprintZoneToolStripMenuItem1.PerformClick()
            End If

            If AutoScanType = PreScanTypePL Then
                Me.Hide()
                If RunSearchAfterPLAutoScan Then
                    Scan.SearchAgainstBroadScanLibraryToolStripMenuItem.PerformClick()
                Else : AutoScanIsInitiated = False
                End If
            End If
            Me.Close()
            Exit Sub
        End If

        If DarkAndFullIsInitiated = True Then
            DarkAndFullIsInitiated = False
            Me.Close()
            Exit Sub
        Else
            ' When UVNDiamondN3Wiz is open, this form, which Full_Load made fully transparent,
            ' stays open and the wizard's N3Calculate runs.
            If UVNDiamondN3Wiz.IsHandleCreated Then
                UVNDiamondN3Wiz.N3Calculate()
                Exit Sub
            Else : Me.Close()
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Chooses the next step for each finished read: counter 0 goes to FullFirst, the cancel marker
    ''' or an error goes to shutdown, a counter equal to MeasCount goes to FullLast, and anything
    ''' else goes to FullMiddle. With MeasCount 3 the order is FullFirst, FullMiddle (frame 1),
    ''' FullMiddle (frame 2), FullLast (frame 3).
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If Me.FullScanCounter = 0 Then
            FullFirst()
        Else
            ' 999999 is the cancel marker set in DoWork, and a failed read ends the run the same way.
            ' This test runs before the MeasCount test, so a MeasCount of 999999 would be taken as a
            ' cancel. This branch must not read e.Result, because that property throws when e.Cancel
            ' was set or the read failed.
            If Me.FullScanCounter = 999999 Or e.Error IsNot Nothing Then
                ' Shutdown clears the AutoScan and DarkAndFull flags and TimerLocked, then closes
                ' the light path for the current mode. In "UVN" mode the strobe is disabled and
                ' one more spectrum is read on the UI thread and discarded before the form closes.
                AutoScanIsInitiated = False
                DarkAndFullIsInitiated = False
                TimerLocked = False
                If Module1.SoftwareMode = "Ram" Then
                    CloseShutter()
                    If Module1.Open12VOutWithShutter = True Then
                        Close12VOut()
                    End If
                Else
                    If Module1.SoftwareMode = "UVN" Then
                        Scan.wrapper.setStrobeEnable(spectrometerIndex, 0)

                        If UseUVOption = True Then
                            CloseUV()
                        End If
                        CloseHalogen(1)

                        Scan.wrapper.getSpectrum(spectrometerIndex)
                    End If
                End If

                Me.Close()
            Else

                ' Hot pixels are removed before either method sees the frame, and both methods
                ' read pixels rather than e.Result.
                If Me.FullScanCounter = MeasCount Then
                    pixels = RemoveHotPixels(e.Result)
                    FullLast()
                Else
                    pixels = RemoveHotPixels(e.Result)
                    FullMiddle()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only requests cancellation: the flags are cleared at once, but the read in progress finishes
    ''' first, and the hardware is closed later by the completion handler once DoWork has set the
    ''' marker.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Label3.Text = "Cancellation pending..."
        Me.Label3.Refresh()

        DarkAndFullIsInitiated = False
        AutoScanIsInitiated = False
        PhotoBleachingMode = False

        If Module1.SoftwareMode = "UVN" Then
            If UVNWiz.IsHandleCreated Then
                ' At wizard stage 4 the stored source spectrum is marked as absent before the
                ' wizard closes.
                If UVNWizStage = 4 Then
                    UVNWizPreviousSourceSpectrumExists = False
                End If

                UVNWiz.Close()
            End If
        End If

        Me.BackgroundWorker1.CancelAsync()
    End Sub

    ''' <summary>
    ''' Advances the exposure bar by the tick interval over the exposure time. With a 100 ms
    ''' interval and a 2000 ms exposure, each tick adds 5 %, so the bar fills in about one exposure.
    ''' The value is capped at 100 and reset to 0 after each frame.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim NewValue As Double = Me.Tank2.Value + Timer1.Interval / Scan.NumericUpDownIntTime.Value * 100
        If NewValue <= 100 Then
            Me.Tank2.Value = NewValue
        Else
            Me.Tank2.Value = 100
        End If

        Me.Tank2.Refresh()
    End Sub

    ''' <summary>
    ''' Sets up the live graph before a run. The saturation cursor sits at
    ''' LinearityCorrectedSaturationLevel + 1000 − LatestDarkSpectrumAverage because plotted values
    ''' have the baseline removed; with a level of 60000 and a dark average of 2000 it sits at
    ''' 59000.
    ''' </summary>
    Private Sub Full_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If UVNDiamondN3Wiz.IsHandleCreated Then
            Me.Opacity = 0
        End If

        Me.ScatterGraph1.Cursors(0).YPosition = LinearityCorrectedSaturationLevel + 1000 - LatestDarkSpectrumAverage
        Me.ScatterGraph1.Cursors(0).Visible = True

        ' For this model the device data buffer is limited to one spectrum and emptied before
        ' reads begin.
        If Module1.ConnectedSpectrometerModel = "QE-PRO" Then
            Dim buffer As OmniDriver.NETDataBuffer = Scan.wrapper.getFeatureControllerDataBuffer(spectrometerIndex)
            buffer.setBufferCapacity(1)
            buffer.clearBuffer()
        End If

        If Module1.SoftwareMode = "UVN" Then
            Me.ScatterGraph1.YAxes(0).Mode = CType(5, NationalInstruments.UI.AxisMode)
        End If

        ' At wizard stage 7 the radio buttons mirror the wizard's absorbance or transmission
        ' choice and set UVNWizShowSampleType, which FullMiddle reads on every frame.
        If Module1.SoftwareMode = "UVN" And UVNWiz.IsHandleCreated = True And UVNWizStage = 7 Then

            If UVNWiz.RadioButtonABS.Checked = True Then
                Me.RadioButton1.Checked = True
                UVNWizShowSampleType = 1
            ElseIf UVNWiz.RadioButtonTRA.Checked = True Then
                Me.RadioButton2.Checked = True
                UVNWizShowSampleType = 2
            End If
            Me.RadioButton0.Visible = True
            Me.RadioButton1.Visible = True
            Me.RadioButton2.Visible = True
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' A new view takes effect on the next frame; because CleanedFull is rebuilt from AveragedFull
    ''' each time, switching views does not compound earlier conversions.
    ''' </summary>
    Private Sub RadioButton0_Click(sender As Object, e As EventArgs) Handles RadioButton0.Click
        UVNWizShowSampleType = 0
    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        UVNWizShowSampleType = 1
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        UVNWizShowSampleType = 2
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    ''' <summary>
    ''' Checks whether the plotted spectrum rises and falls in a fixed pattern between 418 and 462
    ''' on the X scale, and shows LabelID after three passing frames in a row. The plot's Y data
    ''' goes into wavelenghts and its X data into Intensities, so Intensities holds the X values
    ''' that define the grid.
    ''' </summary>
    Sub DoNatDiamPLAnalysis()
        If LabelID.Visible = True Then
            LabelID.Visible = False
            LabelID.Refresh()
        End If

        Dim wavelenghts As Double() = ScatterGraph1.Plots(0).GetYData
        Dim Intensities As Double() = ScatterGraph1.Plots(0).GetXData
        Dim StartWL, StopWL As Integer
        ' The X range is rounded to whole numbers and a grid with step 1 is built from StartWL to
        ' StopWL; spline holds the cubicSpline result for that grid and is read by position.
        StartWL = Math.Round(Intensities(spectralMath.findSmallestElement((Intensities))))
        StopWL = Math.Round(Intensities(spectralMath.findLargestElement((Intensities))))

        Dim cursor(StopWL - StartWL) As Double
        For i As Integer = 0 To StopWL - StartWL
            cursor(i) = StartWL + i
        Next

        Dim spline(StopWL - StartWL) As Double
        spline = spectralMath.cubicSpline(Intensities, wavelenghts, cursor)

        ' Each test point is a Case value plus the offset of 3, turned into a grid index by
        ' subtracting CursorStart: with CursorStart 350, Case3b gives 415 + 3 − 350 = 68. The X
        ' range must reach from at most 418 to at least 462, or an index falls outside spline.
        Dim offset As Integer = 3
        Dim Case3a, Case3b, Case3c, Case3d, Case3e, Case3f, Case3g, Case3h, Case3i As Integer
        Case3a = 413
        Case3b = 415
        Case3c = 418
        Case3d = 428
        Case3e = 432
        Case3f = 439
        Case3g = 447
        Case3h = 452
        Case3i = 459
        Dim LowerAndMidClear As Boolean = True
        Dim CursorStart As Integer = cursor(0)
        Dim dummy As Integer
        Dim previous As Double
        Dim Piks As String = ""

        dummy = (Case3b + offset) - CursorStart
        previous = spline(dummy)
        dummy = (Case3c + offset) - CursorStart

        ' Expected pattern: 418 to 421 not rising, 421 to 431 not falling, 431 to 442 not falling,
        ' 442 to 450 not rising, 450 to 455 not falling, 455 to 462 not rising. A failed step
        ' leaves previous unchanged, so the next step compares against the last point that passed.
        If spline(dummy) > previous Then
            LowerAndMidClear = False
            Piks = Piks & "0"
        Else
            previous = spline(dummy)
            Piks = Piks & "1"
        End If

        dummy = (Case3d + offset) - CursorStart

        If spline(dummy) < previous Then
            LowerAndMidClear = False
            Piks = Piks & "0"
        Else
            previous = spline(dummy)
            Piks = Piks & "1"
        End If

        ' The fourth mark is appended without a test.
        Piks = Piks & "1"

        dummy = (Case3f + offset) - CursorStart

        If spline(dummy) < previous Then
            LowerAndMidClear = False
            Piks = Piks & "0"
        Else
            previous = spline(dummy)
            Piks = Piks & "1"
        End If

        dummy = (Case3g + offset) - CursorStart

        If spline(dummy) > previous Then
            LowerAndMidClear = False
            Piks = Piks & "0"
        Else
            previous = spline(dummy)
            Piks = Piks & "1"
        End If

        dummy = (Case3h + offset) - CursorStart

        If spline(dummy) < previous Then
            LowerAndMidClear = False
            Piks = Piks & "0"

        Else
            previous = spline(dummy)
            Piks = Piks & "1"
        End If

        dummy = (Case3i + offset) - CursorStart

        If spline(dummy) > previous Then
            LowerAndMidClear = False
            Piks = Piks & "0"
        Else
            previous = spline(dummy)
            Piks = Piks & "1"
        End If

        ' Label2 shows seven marks, 1 for a step that passed and 0 for one that failed; for
        ' example, 1011111 means only the 421 to 431 step failed.
        Label2.Text = Piks
        Label2.Refresh()


        ' LabelID is hidden at the start of every call and shown again only while the run of
        ' passing frames is 3 or more; a failing frame resets the count.
        If LowerAndMidClear = True Then
            NatDiamCount = NatDiamCount + 1
            If NatDiamCount >= 3 Then
                If Not LabelID.Visible = True Then
                    LabelID.Visible = True
                    LabelID.Refresh()
                End If
            End If
        Else
            NatDiamCount = 0
        End If

    End Sub

    Private Sub ButtonMax_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' When maximized, the controls line up at the left and the graph fills the rest: at a width of
    ''' 1920 it becomes 1920 − 320 − 20 = 1580 wide. In any other state the fixed layout is
    ''' restored.
    ''' </summary>
    Private Sub Full_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Maximized Then
            Me.Label2.Left = 20
            Me.Label1.Left = 20
            Me.Label5.Left = 20
            Me.LabelSec.Left = 20
            Me.Label4.Left = 20
            Me.Tank1.Left = 20
            Me.Label3.Left = 20
            Me.Tank2.Left = 20
            Me.Button1.Left = 120
            Me.ScatterGraph1.Top = 20
            Me.ScatterGraph1.Left = 320

            Me.LabelSaturated.Left = 426
            Me.LabelSaturated.Top = 37

            Me.ScatterGraph1.Width = Me.Width - Me.ScatterGraph1.Left - 20
            Me.ScatterGraph1.Height = Me.Height - Me.ScatterGraph1.Top - 40

        Else
            Me.Label2.Left = 399
            Me.Label1.Left = 399
            Me.Label5.Left = 399
            Me.LabelSec.Left = 399
            Me.Label4.Left = 399
            Me.Tank1.Left = 399
            Me.Label3.Left = 399
            Me.Tank2.Left = 399
            Me.Button1.Left = 496

            Me.LabelSaturated.Left = 106
            Me.LabelSaturated.Top = 29

            Me.ScatterGraph1.Top = 12
            Me.ScatterGraph1.Left = 12

            Me.ScatterGraph1.Width = 381
            Me.ScatterGraph1.Height = 282

        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

    End Sub
End Class
