''' <summary>
''' Runs an exposure-time probe on the spectrometer and hands the result to the main Scan form.
''' PreScanWizard takes a dark spectrum, turns on the light source, then sums dark-subtracted frames
''' at one fixed exposure until the peak count or the summed time reaches a limit. The summed time
''' then becomes Scan's integration time, together with an averages count, and the summed spectrum
''' is shown on Scan. Button2 starts a Raman probe and Button3 a PL probe, each with its own
''' starting exposure and cap. The form and Scan share module-level state such as SoftwareMode,
''' FastMode, AutoScanIsInitiated, TimerLocked and the saturation limits.
''' </summary>
Public Class PreScan

    ''' <summary>
    ''' ScanType selects the Raman or PL rules below. ProbedITime is the per-frame exposure in ms
    ''' and MaximumProbedTime is the cap on the summed exposure. The method can recurse once for
    ''' Raman and can jump back to Sets for PL, and every exit path ends by closing this form.
    ''' </summary>
    Public Sub PreScanWizard(ByVal ScanType As Integer, ByVal ProbedITime As Integer, ByVal MaximumProbedTime As Integer)
        Dim RawDarkSpectrum(5000) As Double
        Dim DarkSpectrum(5000) As Double
        ' AverageOf sets how many dark frames are averaged: 7 by default and 2 for the two QE
        ' model strings. WorkArray is sized from it.
        Dim AverageOf As Integer = 7

        If ConnectedSpectrometerModel = "QE65000" Then
            AverageOf = 2
        End If

        If ConnectedSpectrometerModel = "QE-PRO" Then
            AverageOf = 2
        End If

        Dim WorkArray(AverageOf) As Double

        ' LocalAcqType starts at 1, or at 2 for the QE models, and is used as a stage counter.
        ' Starting at 2 skips the first PL stage and the first-frame abort checks that require a
        ' value of 1.
        Dim LocalAcqType As Integer = 1

        If ConnectedSpectrometerModel = "QE65000" Then
            LocalAcqType = 2
        End If

        If ConnectedSpectrometerModel = "QE-PRO" Then
            LocalAcqType = 2
        End If

        Dim PLSat As Boolean = False
        Dim ManualStop As Boolean = False
        Dim NMFinder As New SPAM.NETNumericalMethods

        Dim raw_im(SpectrometerPixelCount) As Double
        Dim im(SpectrometerPixelCount) As Double
        Dim f() As Double
        Dim IntegrationTimeMultiplier As Double = 1
        Dim xtotal As Double

        Dim MyTime As Integer

        Me.Cursor = Cursors.WaitCursor
        Button4.Visible = False
        Label2.Text = "PreScan"
        Label3.Visible = True

        If AutoScanIsInitiated = True Then
            Me.Text = "AutoScan Wizard: Step 2/5 - PreScan"
        End If

        Me.Refresh()
        ' TimerLocked stays True while the probe runs and is set False on each path that closes
        ' the light or finishes.
        TimerLocked = True
' GoTo Sets re-enters here with a new ProbedITime. The exposure is reset, the dark spectrum is
' retaken at that exposure, and the frame loop restarts from counter 0.
Sets:
        ' The exposure is in ms, so it is multiplied by 1000 for the wrapper. This is the only
        ' place the probe sets the hardware exposure, so every frame in one pass uses the same
        ' exposure.
        Call Scan.wrapper.setIntegrationTime(spectrometerIndex, ProbedITime * 1000)
        Dim lWavelength() As Double = Scan.wrapper.getWavelengths(spectrometerIndex)

        ' The X axis is in wavelength for Ram intensity calibration and for UVN mode. Otherwise it
        ' is in Raman shift, computed by GetRamanScale from the laser value in Scan.NumericUpDown1
        ' and capped at MaxShift.
        If SoftwareMode = "Ram" And IntensityCalibrationMode = True Then
            Dim xmini As Double = lWavelength(FirstPixelOfTheSpectrometer)
            Dim xmax As Double = lWavelength(UBound(lWavelength))
            ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(xmini, xmax)
            ScatterGraph1.XAxes(0).Caption = "Wavelength (nm)"
        ElseIf SoftwareMode = "UVN" Then
            ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(UVNMinWavelenght, UVNMaxWavelenght)
            ScatterGraph1.XAxes(0).Caption = "Wavelength (nm)"
        Else
            Dim xmini As Double = lWavelength(FirstPixelOfTheSpectrometer)
            Dim xmax As Double = lWavelength(UBound(lWavelength))
            Dim xrama As Double = GetRamanScale(Scan.NumericUpDown1.Value, xmini)
            Dim xramb As Double = GetRamanScale(Scan.NumericUpDown1.Value, xmax)
            If xramb > MaxShift Then xramb = MaxShift
            ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(xrama, xramb)
            ScatterGraph1.XAxes(0).Caption = "Raman shift (cmˉ¹)"
        End If

        ' MyTime keeps the exposure of a single frame. ProbedITime then grows by MyTime per frame,
        ' so it becomes a running total of the summed exposure.
        MyTime = ProbedITime

        Label1.Text = "Acquiring dark spectrum for exposure time " & ProbedITime & "ms..."
        Label1.Refresh()
        Label3.Text = "Waiting for next exposure time cycle..."
        Label3.Refresh()
        ScatterGraph1.Refresh()
        Me.Refresh()

        ' Take the dark reference spectrum, averaged according to the AverageOf parameter
        For counter As Integer = 0 To AverageOf
            ' The first reading is discarded, so only counters 1..AverageOf are averaged. For
            ' example, with AverageOf 7 the loop reads 8 spectra and averages 7.
            If counter = 0 Then
                Dim dummy() As Double = Scan.wrapper.getSpectrum(spectrometerIndex)
            Else
                Label3.Text = "Acquiring Dark Spectrum: " & counter & "/" & AverageOf & "..."
                Label3.Refresh()
                Dim spectrum() As Double = Scan.wrapper.getSpectrum(spectrometerIndex)
                spectrum = RemoveHotPixels(Scan.wrapper.getSpectrum(spectrometerIndex))
                ScatterGraph1.Plots(0).ClearData()
                For xcounter As Integer = 0 To spectrum.Length - 1
                    If xcounter >= FirstPixelOfTheSpectrometer And xcounter <= LastPixelOfTheSpectrometer Then
                        RawDarkSpectrum(xcounter) = spectrum(xcounter)  'averaging of the dark spectrum
                        ' This is a running mean: mean_n = (mean_(n-1)·(n−1) + x_n)/n. For
                        ' example, pixel readings 100 then 120 give 100 after frame 1 and
                        ' (100·1+120)/2 = 110 after frame 2.
                        If counter = 1 Then DarkSpectrum(xcounter) = RawDarkSpectrum(xcounter) Else _
                        DarkSpectrum(xcounter) = (DarkSpectrum(xcounter) * (counter - 1) + RawDarkSpectrum(xcounter)) / counter

                        Dim RScale As Double = GetRamanScale(Scan.NumericUpDown1.Value, lWavelength(xcounter))

                        ' In Ram mode the dark spectrum is plotted against Raman shift; in other
                        ' modes it is plotted against wavelength.
                        If SoftwareMode = "Ram" Then
                            ScatterGraph1.Plots(0).PlotXYAppend(RScale, DarkSpectrum(xcounter))
                        Else
                            ScatterGraph1.Plots(0).PlotXYAppend(lWavelength(xcounter), DarkSpectrum(xcounter))
                        End If

                    End If
                Next
                ScatterGraph1.Refresh()
            End If
        Next

        Label1.Text = "Finding exposure time for the sample..."

        If SoftwareMode = "UVN" And Scan.btnHalogen.Checked = True Then
            Label1.Text = "Finding integration time..."
        End If

        ScatterGraph1.Refresh()
        Me.Refresh()
        Label3.Text = "Opening shutter && waiting for next exposure time cycle..."
        Label3.Refresh()

        ' Counter 0 turns on the light and discards one spectrum. Counter 20001 turns it off.
        ' Counters 1..20000 are probe frames. Every Exit For skips counter 20001, so each of those
        ' paths turns the light off itself.
        For counter As Integer = 0 To 20000 + 1
            If counter = 0 Then

                If SoftwareMode = "Ram" Then
                    ' In Ram mode the laser shutter opens, and the 12 V output too when
                    ' Open12VOutWithShutter is set. In UVN mode the halogen lamp opens, and the UV
                    ' source too when UseUVOption is set.
                    OpenShutter(ShutterOpenDelay)                    ' Open the laser shutter
                    If Open12VOutWithShutter = True Then Open12VOut(ShutterOpenDelay)
                ElseIf SoftwareMode = "UVN" Then
                    If UseUVOption = True Then OpenUV(1)       ' Open the UV shutter
                    OpenHalogen(ShutterOpenDelay)                    ' Open the Halogen lamp
                End If

                Dim dummy() As Double = Scan.wrapper.getSpectrum(spectrometerIndex)
            ElseIf counter = 20000 + 1 Then
                Label3.Text = "Closing the shutter..."
                Label3.Refresh()
                TimerLocked = False

                If SoftwareMode = "Ram" Then
                    CloseShutter()                  ' Close the laser shutter
                    If Open12VOutWithShutter = True Then Close12VOut()
                ElseIf SoftwareMode = "UVN" Then
                    If UseUVOption = True Then CloseUV()              ' Close the UV shutter
                    CloseHalogen(1)       ' Close the Halogen lamp
                End If
            Else
                If SoftwareMode = "UVN" And Scan.btnHalogen.Checked = True Then
                    Label1.Text = "Finding integration time: " & ProbedITime & " ms..."
                    Label1.Refresh()
                End If

                Label3.Text = "Checking spectrum for exposure time: " & ProbedITime & " ms..."
                Label3.Refresh()
                Dim spectrum() As Double = RemoveHotPixels(Scan.wrapper.getSpectrum(spectrometerIndex))
                ScatterGraph1.Plots(0).ClearData()

                For xcounter As Integer = 0 To (spectrum.Length - 1)
                    If xcounter >= FirstPixelOfTheSpectrometer And xcounter <= LastPixelOfTheSpectrometer Then

                        raw_im(xcounter) = spectrum(xcounter)
                        If counter = 1 Then
                            ' The first frame starts a new sum and later frames add to it, so im
                            ' holds the sum of n dark-subtracted frames. For example, a steady
                            ' signal of 50 above dark at a 10 ms exposure reaches 150 after 3
                            ' frames, the same as a single 30 ms exposure.
                            im(xcounter) = raw_im(xcounter) * IntegrationTimeMultiplier - DarkSpectrum(xcounter)
                        Else
                            im(xcounter) = im(xcounter) + (IntegrationTimeMultiplier * raw_im(xcounter) - DarkSpectrum(xcounter))
                        End If

                        If SoftwareMode = "Ram" Then
                            Dim RScale As Double = GetRamanScale(Scan.NumericUpDown1.Value, lWavelength(xcounter))
                            If RScale <= MaxShift And RScale >= MinShift Then ScatterGraph1.Plots(0).PlotXYAppend(RScale, im(xcounter))
                        ElseIf SoftwareMode = "UVN" Then
                            ' In UVN mode only pixels inside a wavelength window are plotted. The
                            ' window comes from UVNWiz's trim limits while that form has a handle,
                            ' and from UVNMin/MaxWavelenght otherwise. Because the non-Ram peak is
                            ' read back from the plot, this window also limits which pixels count
                            ' toward xtotal.
                            If UVNWiz.IsHandleCreated = True Then
                                If lWavelength(xcounter) >= UVNWizLatestTrimMin And lWavelength(xcounter) <= UVNWizLatestTrimMax Then _
                    ScatterGraph1.Plots(0).PlotXYAppend(lWavelength(xcounter), im(xcounter))
                            Else
                                If lWavelength(xcounter) >= UVNMinWavelenght And lWavelength(xcounter) <= UVNMaxWavelenght Then _
                    ScatterGraph1.Plots(0).PlotXYAppend(lWavelength(xcounter), im(xcounter))
                            End If
                        End If
                    End If
                Next

                ' xtotal becomes the largest value of im in the band that matters. It starts at 0,
                ' so a spectrum that is negative everywhere gives 0.
                xtotal = 0

                ' In Ram mode a Raman probe uses the band strictly between
                ' DefaultFingerprintZoneMin and DefaultFingerprintZoneMax. A PL probe uses the
                ' band strictly between MinShift and MaxShift.
                If SoftwareMode = "Ram" Then
                    For xcounter As Integer = 0 To UBound(im) - 1
                        If ScanType = PreScanTypeRaman And GetRamanScale(Scan.NumericUpDown1.Value, lWavelength(xcounter)) < DefaultFingerprintZoneMax And GetRamanScale(Scan.NumericUpDown1.Value, lWavelength(xcounter)) > DefaultFingerprintZoneMin Then
                            If im(xcounter) > xtotal Then xtotal = im(xcounter)
                        End If
                        If ScanType = PreScanTypePL And GetRamanScale(Scan.NumericUpDown1.Value, lWavelength(xcounter)) < MaxShift And GetRamanScale(Scan.NumericUpDown1.Value, lWavelength(xcounter)) > MinShift Then
                            If im(xcounter) > xtotal Then xtotal = im(xcounter)
                        End If
                    Next
                Else
                    ' Outside Ram mode the peak is taken from the Y data just plotted, not from im
                    ' directly.
                    f = ScatterGraph1.Plots(0).GetYData
                    Dim wvl() As Double = ScatterGraph1.Plots(0).GetXData
                    For xcounter As Integer = 0 To UBound(wvl)
                        If f(xcounter) > xtotal Then xtotal = f(xcounter)
                    Next
                End If

                ScatterGraph1.Refresh()

                If SoftwareMode = "Ram" Then
                    If LocalAcqType = 1 Then
                        ' A Ram-mode PL probe stops with a message when the peak exceeds
                        ' LinearityCorrectedSaturationLevel·LinearityCorrectedSaturationLevelSafetyFactor.
                        ' This check applies only while LocalAcqType is 1, which means the first
                        ' PL stage on the non-QE models.
                        If ScanType = PreScanTypePL And (xtotal > LinearityCorrectedSaturationLevel * LinearityCorrectedSaturationLevelSafetyFactor) Then
                            Label3.Text = "Stopping...."
                            Label3.Refresh()
                            TimerLocked = False

                            If SoftwareMode = "Ram" Then
                                CloseShutter()                  ' Close the laser shutter
                                If Open12VOutWithShutter = True Then Close12VOut()
                            ElseIf SoftwareMode = "UVN" Then
                                If UseUVOption = True Then CloseUV()              ' Close the UV shutter
                                CloseHalogen(1)       ' Close the Halogen lamp
                            End If

                            ' ManualStop sends BreakOut down the branch that clears
                            ' AutoScanIsInitiated and closes the form without applying a result.
                            ManualStop = True

                            MsgBox("Measurement was aborted due to very high photoluminescence detected. Try to relocate the sample out of laser focus point or use neutral density filter.", vbOKOnly, "Notice")

                            GoTo BreakOut
                        End If
                    End If
                End If


                ' The total is raised after each frame, so after n frames ProbedITime =
                ' (n+1)·MyTime. BreakOut therefore applies ProbedITime − MyTime, which is the
                ' summed exposure n·MyTime.
                If SoftwareMode = "Ram" Then
                    ProbedITime += MyTime
                ElseIf SoftwareMode = "UVN" Then
                    ProbedITime += MyTime
                End If

                If ScanType = PreScanTypeRaman Then
                    ' A Raman probe that saturates at an exposure other than the spectrometer
                    ' minimum turns off the light and restarts this method at the minimum
                    ' exposure, converted back to ms. Exit Sub follows because the nested call
                    ' completes the work and closes the form. The Else below raises LocalAcqType
                    ' each frame, so this check runs on the first two frames for non-QE models and
                    ' only on the first frame for the QE models.
                    If (LocalAcqType = 1 Or LocalAcqType = 2) And (MyTime * 1000 <> Scan.wrapper.getMinimumIntegrationTime(spectrometerIndex)) And xtotal > LinearityCorrectedSaturationLevel Then
                        If SoftwareMode = "Ram" Then
                            CloseShutter() ' Close the laser shutter
                            If Open12VOutWithShutter = True Then Close12VOut()
                        Else
                            If UseUVOption = True Then CloseUV() ' Close the UV shutter
                            CloseHalogen(1) ' Close the Halogen lamp
                        End If
                        PreScanWizard(PreScanTypeRaman, Scan.wrapper.getMinimumIntegrationTime(spectrometerIndex) / 1000, PreScanMaxTimeRaman)
                        Exit Sub
                    ElseIf LocalAcqType = 1 And (MyTime * 1000 = Scan.wrapper.getMinimumIntegrationTime(spectrometerIndex)) And xtotal > LinearityCorrectedSaturationLevel / 3 Then
                        Label3.Text = "Stopping..."
                        Label3.Refresh()
                        TimerLocked = False

                        If SoftwareMode = "Ram" Then
                            CloseShutter()                  ' Close the laser shutter
                            If Open12VOutWithShutter = True Then Close12VOut()
                        Else
                            If UseUVOption = True Then CloseUV()              ' Close the UV shutter
                            CloseHalogen(1)       ' Close the Halogen lamp
                        End If

                        ManualStop = True

                        MsgBox("Measurement was aborted due to very high photoluminescence detected. Try to relocate the sample out of laser focus point or use neutral density filter. These actions prevent acquiring Raman signal, thus PL-type measurement is recommended.", vbOKOnly + vbInformation, "Notice!")
                        Exit For
                    Else
                        LocalAcqType += 1

                        ' The Raman probe stops when n·MyTime ≥ MaximumProbedTime or the peak
                        ' reaches PreScanMaxCountRaman. For example, with MyTime 10 and a cap of
                        ' 100, it stops after 10 frames and applies 100 ms.
                        If ProbedITime >= MaximumProbedTime + MyTime Or xtotal >= PreScanMaxCountRaman Then
                            Label3.Text = "Closing the shutter..."
                            Label3.Refresh()

                            If SoftwareMode = "Ram" Then
                                CloseShutter()                  ' Close the laser shutter
                                If Open12VOutWithShutter = True Then Close12VOut()
                            Else
                                If UseUVOption = True Then CloseUV()              ' Close the UV shutter
                                CloseHalogen(1)       ' Close the Halogen lamp
                            End If

                            TimerLocked = False
                            Exit For
                        End If

                    End If
                End If

                ' In UVN PL mode the count limit is first set to saturation × safety factor, and
                ' reaching it ends the probe with the current total. Once the total passes a
                ' positive UVVisNirPreScanTreshold while the peak is still under a tenth of the
                ' limit, PLSat is set and BreakOut reports low light instead of applying a time.
                If ScanType = PreScanTypePL And SoftwareMode = "UVN" Then
                    PreScanMaxCountPL = LinearityCorrectedSaturationLevel * LinearityCorrectedSaturationLevelSafetyFactor
                    If xtotal >= PreScanMaxCountPL Then
                        Label3.Text = "Closing light source..."
                        Label3.Refresh()
                        If UseUVOption = True Then CloseUV()              ' Close the UV shutter
                        CloseHalogen(1)       ' Close the Halogen lamp
                        TimerLocked = False
                        Exit For
                    ElseIf UVVisNirPreScanTreshold > 0 Then
                        If ProbedITime > UVVisNirPreScanTreshold Then
                            If xtotal < (PreScanMaxCountPL / 10) Then
                                If UseUVOption = True Then CloseUV()              ' Close the UV shutter
                                CloseHalogen(1)       ' Close the Halogen lamp
                                TimerLocked = False
                                PLSat = True
                                Exit For
                            End If
                        End If
                    End If

                End If

                ' The Ram-mode PL probe moves through up to four stages via GoTo Sets. On a non-QE
                ' model starting at 1 ms with a cap of 10, two weak frames make ProbedITime 3,
                ' which moves it to 10 ms with a cap of 100. Two more weak frames make 30, which
                ' moves it to 100 ms with a cap of 1000. Then 300 moves it to 250 ms with a cap of
                ' PreScanMaxTimePL. "Weak" means a peak under PreScanMaxCountPL/7. The stop test
                ' runs first in each frame.
                If ScanType = PreScanTypePL And SoftwareMode = "Ram" Then
                    If ProbedITime >= MaximumProbedTime + MyTime Or xtotal >= PreScanMaxCountPL Then
                        Label3.Text = "Closing the shutter..."
                        Label3.Refresh()

                        If SoftwareMode = "Ram" Then
                            CloseShutter()
                            If Open12VOutWithShutter = True Then Close12VOut()
                        Else
                            Close12VOut()
                        End If

                        TimerLocked = False
                        Exit For
                    End If
                    If ProbedITime >= 3 And xtotal < (PreScanMaxCountPL / 7) Then
                        If LocalAcqType = 1 Then
                            ProbedITime = 10
                            MaximumProbedTime = 100
                            Label3.Text = "Closing the shutter..."
                            Label3.Refresh()

                            If SoftwareMode = "Ram" Then
                                CloseShutter()
                                If Open12VOutWithShutter = True Then Close12VOut()
                            Else
                                Close12VOut()
                            End If

                            LocalAcqType += 1
                            GoTo Sets
                        End If
                    End If
                    If ProbedITime >= 30 And xtotal < (PreScanMaxCountPL / 7) Then
                        If LocalAcqType = 2 Then
                            ProbedITime = 100
                            MaximumProbedTime = 1000

                            Label3.Text = "Closing the shutter..."
                            Label3.Refresh()

                            If SoftwareMode = "Ram" Then
                                CloseShutter()
                                If Open12VOutWithShutter = True Then Close12VOut()
                            Else
                                Close12VOut()
                            End If

                            LocalAcqType += 1
                            GoTo Sets
                        End If
                    End If
                    If ProbedITime >= 300 And xtotal < (PreScanMaxCountPL / 7) Then
                        If LocalAcqType = 3 Then

                            ProbedITime = 250
                            MaximumProbedTime = PreScanMaxTimePL
                            Label3.Text = "Closing the shutter..."
                            Label3.Refresh()

                            If SoftwareMode = "Ram" Then
                                CloseShutter()
                                If Open12VOutWithShutter = True Then Close12VOut()
                            Else
                                Close12VOut()
                            End If

                            LocalAcqType += 1
                            GoTo Sets
                        End If
                    End If
                End If

            End If
        Next


BreakOut:
        ' BreakOut is reached by GoTo, by every Exit For, or after all frames. Only the last
        ' branch applies the probed time to Scan.
        If ManualStop = True Then

            AutoScanIsInitiated = False

            Close()
        ElseIf PLSat = True Then
            AutoScanIsInitiated = False


            ' The low-light branch also disposes UVNWiz when it has a handle, before showing the
            ' message.
            If UVNWiz.IsHandleCreated Then
                UVNWiz.Dispose()
                UVNWiz.Close()
            End If

            MsgBox("Too low light level was detected." & vbNewLine & vbNewLine & _
        "Troubleshooting tips:" & vbNewLine & vbNewLine & _
        "- Verify the spectrometer is powered ON." & vbNewLine & _
        "- Verify the sample chamber is closed." & vbNewLine & _
        "- Verify the light source is operational." & vbNewLine & _
        "- Possible sample in the chamber to too opaque to be measured.", MsgBoxStyle.Critical Or vbOKOnly, "Too low light level")

            Close()

        Else

            TimerLocked = False

            ' The applied exposure is the summed time, ProbedITime − MyTime. It is set both on
            ' Scan's control and on the spectrometer.
            Scan.NumericUpDownIntTime.Value = ProbedITime - MyTime

            Call Scan.wrapper.setIntegrationTime(spectrometerIndex, (ProbedITime - MyTime) * 1000)

            If SoftwareMode = "Ram" Then

                ' Each later If overwrites the earlier one, so the smallest threshold the time
                ' falls under decides the averages count. For example, a summed time of 150 ms
                ' falls under 499 and 199 but not 99, which gives 20 averages, or 10 in fast mode.
                If ConnectedSpectrometerModel = "USB2000+" Then
                    Scan.NumericUpDownAverages.Value = 3

                    If ((ProbedITime - MyTime) < 12999) Then Scan.NumericUpDownAverages.Value = 3
                    If ((ProbedITime - MyTime) < 4999) Then Scan.NumericUpDownAverages.Value = 4
                    If ((ProbedITime - MyTime) < 3999) Then Scan.NumericUpDownAverages.Value = 6
                    If ((ProbedITime - MyTime) < 2999) Then Scan.NumericUpDownAverages.Value = 8

                    If ((ProbedITime - MyTime) < 999) Then Scan.NumericUpDownAverages.Value = 12
                    If ((ProbedITime - MyTime) < 499) Then Scan.NumericUpDownAverages.Value = 16
                    If ((ProbedITime - MyTime) < 199) Then Scan.NumericUpDownAverages.Value = 20
                    If ((ProbedITime - MyTime) < 99) Then Scan.NumericUpDownAverages.Value = 30
                    If ((ProbedITime - MyTime) < 19) Then Scan.NumericUpDownAverages.Value = 50

                    Call Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)

                    If FastMode = True Then

                        Scan.NumericUpDownAverages.Value = 2

                        If ((ProbedITime - MyTime) < 12999) Then Scan.NumericUpDownAverages.Value = 2
                        If ((ProbedITime - MyTime) < 4999) Then Scan.NumericUpDownAverages.Value = 2
                        If ((ProbedITime - MyTime) < 3999) Then Scan.NumericUpDownAverages.Value = 3
                        If ((ProbedITime - MyTime) < 2999) Then Scan.NumericUpDownAverages.Value = 4

                        If ((ProbedITime - MyTime) < 999) Then Scan.NumericUpDownAverages.Value = 6
                        If ((ProbedITime - MyTime) < 499) Then Scan.NumericUpDownAverages.Value = 8
                        If ((ProbedITime - MyTime) < 199) Then Scan.NumericUpDownAverages.Value = 10
                        If ((ProbedITime - MyTime) < 99) Then Scan.NumericUpDownAverages.Value = 15
                        If ((ProbedITime - MyTime) < 19) Then Scan.NumericUpDownAverages.Value = 25

                        ' Fast mode halves the exposure and truncates it with Int, so 150 ms
                        ' becomes 75 ms. The spectrometer is then set to the halved value.
                        Scan.NumericUpDownIntTime.Value = Int(Scan.NumericUpDownIntTime.Value / 2)
                        Call Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)

                    End If

                End If

                ' The same overwrite rule applies to the QE models. For example, 150 ms gives 12
                ' averages, or 6 in fast mode.
                If ConnectedSpectrometerModel = "QE65000" Or ConnectedSpectrometerModel = "QE-PRO" Then
                    Scan.NumericUpDownAverages.Value = 3

                    If ((ProbedITime - MyTime) < 12999) Then Scan.NumericUpDownAverages.Value = 2
                    If ((ProbedITime - MyTime) < 9999) Then Scan.NumericUpDownAverages.Value = 3
                    If ((ProbedITime - MyTime) < 7999) Then Scan.NumericUpDownAverages.Value = 3
                    If ((ProbedITime - MyTime) < 4999) Then Scan.NumericUpDownAverages.Value = 4
                    If ((ProbedITime - MyTime) < 3999) Then Scan.NumericUpDownAverages.Value = 4
                    If ((ProbedITime - MyTime) < 2999) Then Scan.NumericUpDownAverages.Value = 4
                    If ((ProbedITime - MyTime) < 999) Then Scan.NumericUpDownAverages.Value = 6
                    If ((ProbedITime - MyTime) < 499) Then Scan.NumericUpDownAverages.Value = 8
                    If ((ProbedITime - MyTime) < 199) Then Scan.NumericUpDownAverages.Value = 12
                    If ((ProbedITime - MyTime) < 99) Then Scan.NumericUpDownAverages.Value = 30
                    If ((ProbedITime - MyTime) < 19) Then Scan.NumericUpDownAverages.Value = 50

                    Call Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)

                    If FastMode = True Then

                        Scan.NumericUpDownAverages.Value = 2

                        If ((ProbedITime - MyTime) < 12999) Then Scan.NumericUpDownAverages.Value = 2
                        If ((ProbedITime - MyTime) < 9999) Then Scan.NumericUpDownAverages.Value = 2
                        If ((ProbedITime - MyTime) < 7999) Then Scan.NumericUpDownAverages.Value = 2
                        If ((ProbedITime - MyTime) < 4999) Then Scan.NumericUpDownAverages.Value = 2
                        If ((ProbedITime - MyTime) < 3999) Then Scan.NumericUpDownAverages.Value = 2
                        If ((ProbedITime - MyTime) < 2999) Then Scan.NumericUpDownAverages.Value = 2
                        If ((ProbedITime - MyTime) < 999) Then Scan.NumericUpDownAverages.Value = 3
                        If ((ProbedITime - MyTime) < 499) Then Scan.NumericUpDownAverages.Value = 4

                        If ((ProbedITime - MyTime) < 199) Then Scan.NumericUpDownAverages.Value = 6
                        If ((ProbedITime - MyTime) < 99) Then Scan.NumericUpDownAverages.Value = 15
                        If ((ProbedITime - MyTime) < 19) Then Scan.NumericUpDownAverages.Value = 25

                        Scan.NumericUpDownIntTime.Value = Int(Scan.NumericUpDownIntTime.Value / 2)
                        Call Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)

                    End If

                End If

            End If

            Scan.Refresh()
            Scan.ScatterGraph1.Plots(0).ClearData()

            Scan.ScatterGraph1.Plots(4).ClearData()


            ' The summed spectrum is copied into CurrentSpectrum: column 0 holds the 1-based pixel
            ' number, column 2 the Raman shift and column 5 the intensity. The same values go to
            ' Scan's plots 0 and 4. A Raman probe keeps only pixels below the fingerprint upper
            ' limit, while PL keeps all pixels from the first to the last configured pixel.
            For a As Integer = 0 To UBound(im) - 1
                If a >= FirstPixelOfTheSpectrometer And a <= LastPixelOfTheSpectrometer Then
                    Dim RScale As Double = GetRamanScale(Scan.NumericUpDown1.Value, lWavelength(a))
                    If ScanType = PreScanTypePL Or (ScanType = PreScanTypeRaman And RScale < DefaultFingerprintZoneMax) Then
                        CurrentSpectrum(a, 5) = im(a)  ' Save data from im() to CurrentSpectrum() so that we can detect & remove leftover spikes from the 2nd derivative method spike detection algorithm after closing the wizard
                        CurrentSpectrum(a, 0) = a + 1
                        CurrentSpectrum(a, 2) = RScale
                        If SoftwareMode = "UVN" Then
                            If lWavelength(a) >= UVNMinWavelenght And lWavelength(a) <= UVNMaxWavelenght Then
                                Scan.ScatterGraph1.Plots(0).PlotXYAppend(lWavelength(a), im(a))
                                Scan.ScatterGraph1.Plots(4).PlotXYAppend(lWavelength(a), im(a))
                            End If
                        Else
                            If RScale <= MaxShift And RScale >= MinShift Then
                                Scan.ScatterGraph1.Plots(0).PlotXYAppend(RScale, im(a))
                                Scan.ScatterGraph1.Plots(4).PlotXYAppend(RScale, im(a))
                            End If
                        End If
                    End If

                End If
            Next

            CurrentSpectrumLaserWavelength = Scan.NumericUpDown1.Value
            CurrentSpectrumExists = True

            ' Only Ram mode without intensity calibration switches Scan to the Raman graph type.
            ' Every other case switches it to a raw wavelength graph and hides the second X axis.
            If SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
                Scan.ModifyGraphType("RAM")
                CurrentSpectrumType = enumSpectrum.Raman
            Else
                Scan.ModifyGraphType("RAW")
                Scan.ScatterGraph1.XAxes(0).Caption = "Wavelength (nm)"
                Scan.ScatterGraph1.XAxes(1).Visible = False
                CurrentSpectrumType = enumSpectrum.RawSpectrometer
            End If

            CurrentSpectrumLaserWavelength = Scan.NumericUpDown1.Value
            Scan.ToolStripButton17.Enabled = True
            Scan.SaveSpectrumToolStripMenuItem.Enabled = True

            PrimarySpectrum = 0

            GetMax()

            Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = False
            ' ReferenceListsLocked is held True while both reference lists are cleared and
            ' refilled from their table adapters, and is cleared afterwards.
            ReferenceListsLocked = True
            Scan.QuavaLiaDataSet.Clear()
            Scan.QuavaLiaDataSet2.Clear()
            Scan.List1TableAdapter.Fill(Scan.QuavaLiaDataSet.List1)
            Scan.DataGridView1.Columns(0).Visible = False
            Scan.DataGridView1.Columns(4).Visible = False

            Scan.List2TableAdapter.Fill(Scan.QuavaLiaDataSet2.List2)
            Scan.DataGridView2.Columns(0).Visible = False

            If SoftwareMode = "UVN" Then
                ' The caption records the applied exposure. AnnotationTextSample copies it, so any
                ' caption change must be made before that line.
                Scan.ScatterGraph1.Caption = "PreScan " & Now & " - Exposure time: " & Scan.NumericUpDownIntTime.Value & "ms"
            Else
                Scan.ScatterGraph1.Caption = "PreScan " & Now & " - Exposure time: " & Scan.NumericUpDownIntTime.Value & "ms - Intensity uncorrected"
            End If

            AnnotationTextSample = Scan.ScatterGraph1.Caption


            Call CleanFileMetaData()

            Scan.Label59.Text = "PreScan"
            Scan.Label44.Text = Now
            Scan.LabelHW.Text = Hardware
            Scan.LabelSN.Text = ConnectedSpectrometer
            Scan.LabelSWver.Text = Application.ProductVersion
            Scan.Label56.Text = Scan.NumericUpDownIntTime.Value
            Scan.Label52.Text = Scan.NumericUpDownAverages.Value
            Scan.Label25.Text = Scan.NumericUpDownLaserPower.Value
            Scan.Label54.Text = Scan.NumericUpDownBoxCar.Value
            Scan.Label67.Text = CurrentSpectrumLaserWavelength
            Scan.ScatterGraph1.Cursors(0).Visible = False
            Scan.CursorLabel.Visible = False
            Scan.ScatterGraph1.Plots(5).Visible = False
            Scan.RefreshNMAxis(CurrentNMAxisColor, False)
            Call ClearPeakFinds()  ' Clear ALL Peak Finds
            Scan.ClearAllSnapshotsToolStripMenuItem1.PerformClick()

            Scan.ScatterGraph1.Plots(6).ClearData()
            Scan.ScatterGraph1.Plots(8).ClearData()

            Call RefreshSaturationWarning()
            Call RefreshSnapShotAnnotations()
            Scan.ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.DragRectangleCursor
            Scan.ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.DragRectangleCursor
            Scan.GroupBox1.Enabled = True

            Scan.ToolsToolStripMenuItem.Enabled = True
            ReferenceListsLocked = False
            Scan.TabControl1.SelectTab(0)
            Me.Cursor = Cursors.Default

            ' During AutoScan the dark-spectrum menu action on Scan is triggered before this form
            ' closes. Outside AutoScan the form just closes.
            If AutoScanIsInitiated = True Then

                Scan.DarkSpectrumToolStripMenuItem.PerformClick()

                Me.Close()

            Else

                Me.Close()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Cancelling clears AutoScanIsInitiated so the AutoScan sequence does not continue, then
    ''' closes the form.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        AutoScanIsInitiated = False
        Me.Close()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Starts a Raman probe. It sets up the panel, shows an annotation box spanning
    ''' 0..PreScanMaxCountRaman in counts and 0..DefaultFingerprintZoneMax in shift, and draws
    ''' cursors at the saturation level and the Raman count limit. AutoScanType is recorded before
    ''' the probe blocks the UI thread.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PanelR.Visible = True
        Button4.Enabled = False
        Label4.BackColor = Color.LightSteelBlue
        Label6.BackColor = Color.LightSteelBlue
        Label7.BackColor = Color.LightSteelBlue
        Label8.BackColor = Color.LightSteelBlue
        Label1.Visible = False
        Label5.Visible = False
        Label3.Left = Label1.Left
        Label3.Top = Label1.Top
        Annotation.YRange = New NationalInstruments.UI.Range(0, PreScanMaxCountRaman)
        Annotation.XRange = New NationalInstruments.UI.Range(0, DefaultFingerprintZoneMax)
        Annotation.Visible = True
        ScatterGraph1.Cursors(0).YPosition = LinearityCorrectedSaturationLevel
        ScatterGraph1.Cursors(0).Visible = True
        ScatterGraph1.Cursors(1).YPosition = PreScanMaxCountRaman
        ScatterGraph1.Cursors(1).Visible = True
        ScatterGraph1.Refresh()
        Me.Refresh()
        AutoScanType = PreScanTypeRaman
        Call PreScanWizard(PreScanTypeRaman, PreScanTimeRaman, PreScanMaxTimeRaman)
    End Sub

    ''' <summary>
    ''' Starts a PL probe. The QE models begin at 10 ms with a 100 ms cap, and other models at 1 ms
    ''' with a 10 ms cap, which matches the first stage of the PL staging in PreScanWizard.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PanelP.Visible = True
        Button4.Enabled = False
        Label9.BackColor = Color.LightSteelBlue
        Label10.BackColor = Color.LightSteelBlue
        Label11.BackColor = Color.LightSteelBlue
        Label13.BackColor = Color.LightSteelBlue
        Label1.Visible = False
        Label5.Visible = False
        Label3.Left = Label1.Left
        Label3.Top = Label1.Top
        ScatterGraph1.Cursors(0).YPosition = LinearityCorrectedSaturationLevel
        ScatterGraph1.Cursors(0).Visible = True
        ScatterGraph1.Cursors(1).YPosition = PreScanMaxCountPL
        ScatterGraph1.Cursors(1).Visible = True
        ScatterGraph1.Refresh()
        Me.Refresh()
        AutoScanType = PreScanTypePL
        If ConnectedSpectrometerModel = "QE65000" Or ConnectedSpectrometerModel = "QE-PRO" Then
            Call PreScanWizard(PreScanTypePL, 10, 100)
        Else
            Call PreScanWizard(PreScanTypePL, 1, 10)
        End If
    End Sub

    ''' <summary>
    ''' The form is made fully transparent while UVNDiamondN3Wiz has a handle. The Y axis leaves
    ''' 20000 counts of headroom above saturation. UVN mode shows the two limit cursors at once,
    ''' while other modes sync the fast checkbox and label the fingerprint zone.
    ''' </summary>
    Private Sub PreScan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If UVNDiamondN3Wiz.IsHandleCreated = True Then Me.Opacity = 0
        ScatterGraph1.YAxes(0).Range = New NationalInstruments.UI.Range(0, LinearityCorrectedSaturationLevel + 20000)

        If SoftwareMode = "UVN" Then
            ScatterGraph1.Cursors(0).YPosition = LinearityCorrectedSaturationLevel
            ScatterGraph1.Cursors(0).Visible = True
            ScatterGraph1.Cursors(1).YPosition = LinearityCorrectedSaturationLevel * LinearityCorrectedSaturationLevelSafetyFactor
            ScatterGraph1.Cursors(1).Visible = True
            ScatterGraph1.Refresh()
        Else
            If FastMode = True Then CheckBoxFast.Checked = True Else CheckBoxFast.Checked = False
            Label8.Text = "Raman Fingerprint Zone: " & DefaultFingerprintZoneMin & "-" & DefaultFingerprintZoneMax & " cmˉ¹"
            If AutoScanIsInitiated = True Then
                Me.Text = "AutoScan Wizard: Step 1/5 - Experiment type selection"
                Label2.Text = "AutoScan Wizard"
            End If
        End If

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the shared FastMode flag equal to the checkbox. PreScanWizard reads that flag when it
    ''' picks averages and halves the exposure.
    ''' </summary>
    Private Sub CheckBoxFast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxFast.CheckedChanged
        If CheckBoxFast.Checked = True Then FastMode = True Else FastMode = False
    End Sub
End Class
