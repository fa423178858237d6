' Runs a multi-scan FTIR acquisition in its own dialog and hands the result to the main Scan form.
' ScanFTIRSpectrumThreaded resets the accumulator, re-sends instrument settings from
' SelladexFtir.ini when FTIRAnyOfTheAcquisitionParametersHasChanged is set, and starts
' BackgroundWorker1. DoWork takes one scan and adds it to the accumulator; RunWorkerCompleted
' updates the live display and restarts the worker until FTAverages scans are done, or without end
' in height-adjustment mode (type 10). On the last scan a background becomes the reference
' spectrum, while a sample is fetched in the chosen result form and post-processed. Timer1 fills
' the per-scan tank in 5% steps, and cancellation is passed through CancelAsync and the
' FTAveragesPerformed sentinel 999999.
Imports System.ComponentModel
Imports NationalInstruments.UI
Imports System.Math

Public Class FTIRScan

    ''' <summary>
    ''' Target scan count, copied from Scan.NumericUpDownFTIRAverages; the value 1000000 marks
    ''' continuous height-adjustment mode and is tested as a sentinel throughout.
    ''' </summary>
    Public FTAverages As Integer = 0
    ''' <summary>
    ''' Scans completed so far in this run; DoWork sets it to 999999 on cancellation, which
    ''' RunWorkerCompleted checks before counting.
    ''' </summary>
    Public FTAveragesPerformed As Integer = 0
    ''' <summary>
    ''' Requested measurement type kept for this form; it only selects which status label and result
    ''' radio buttons are shown.
    ''' </summary>
    Public FTtype As Integer

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' spare button for closing the form
        Close()
    End Sub

    ''' <summary>
    ''' Starts an acquisition for FTIR_type 0 (background), 1 (sample) or 10 (height adjustment).
    ''' Device parameters are only re-sent when the global change flag is True, so on a plain repeat
    ''' FTIRCurrentResolution keeps the value from the earlier run.
    ''' </summary>
    Public Sub ScanFTIRSpectrumThreaded(ByVal FTIR_type As Integer) ' 0 = bkg, 1= sample
        If TipFTIRBkg.IsHandleCreated = True Then
            TipFTIRBkg.Close()
        End If
        If TipFTIRBkgCompletedAT.IsHandleCreated = True Then
            TipFTIRBkgCompletedAT.Close()
        End If

        ' Only the presence of the ini file is checked; if it is absent the form closes without
        ' touching the device.
        If Not My.Computer.FileSystem.FileExists(App_Path() & "\SelladexFtir.ini") Then
            MsgBox("FTIR license key not found.", MsgBoxStyle.OkOnly, "Notice!")
            Close()
        Else
            ' locate the FTIR wavenumber start/end, device direction
            FTIRLatestMeasurementType = FTIR_type ' 0=background, 1=sample
            FTtype = FTIR_type
            FTAverages = CType(Scan.NumericUpDownFTIRAverages.Value, Integer)
            ' Type 10 replaces the user's average count with the 1000000 sentinel, so the
            ' completion handler keeps looping until the user cancels.
            If FTIR_type = 10 Then
                ' Special value marking the continuous sample height adjustment mode
                FTAverages = 1000000
            End If
            FTAveragesPerformed = 0
            ' For a sample, the radio button matching Scan.ComboBoxFTIRResult picks how the live
            ' preview divides each scan by the stored background; specular reflectance reuses the
            ' ratio button, relabelled R%.
            If FTtype = 1 Then
                Label2.Text = "Acquiring sample spectrum"
                Label2.Refresh()
                ' Show the result type selection and check the one matching the requested result
                RadioButton0.Visible = True
                RadioButton1.Visible = True
                RadioButton2.Visible = True
                If Scan.ComboBoxFTIRResult.Text = "Absorption" Then
                    RadioButton1.Checked = True
                End If
                If Scan.ComboBoxFTIRResult.Text = "Transmission" Then
                    RadioButton2.Checked = True
                End If
                If Scan.ComboBoxFTIRResult.Text = "Specular reflectance" Then
                    RadioButton2.Checked = True
                    RadioButton2.Text = "R%"
                End If
                Refresh()
            ElseIf FTtype = 10 Then
                Label2.Text = "Sample height adjustment"
                Label2.Refresh()
            End If
            ' 0. Clear the current background from the spectrograph
            ' 1. Set up the spectrograph & measurement parameters
            dl_ResetAccumulator()
            ' Shared counters that mirror the accumulator: gAccumCount counts scans taken, while
            ' gSpCount and gRefCount hold the counts returned by the accumulation and reference
            ' DLL calls.
            gAccumCount = 0
            gSpCount = 0
            gRefCount = 0
            dl_SetSimulMode(0, 0)
            Dim result1 As Integer
            Threading.Thread.Sleep(200)
            dl_ResetAccumulator()
            ' Height adjustment always forces the re-initialisation branch below, so its fixed 32
            ' cm⁻¹ settings replace whatever was sent before.
            If FTIR_type = 10 Then
                ' set the FTIRAnyOfTheAcquisitionParametersHasChanged to true for this special operation
                FTIRAnyOfTheAcquisitionParametersHasChanged = True
            End If
            ' always re-initialize the spectrograph at least once after starting the spectrometry module
            Dim SelladexFTIRIni As New IniFile(App_Path() & "\SelladexFtir.ini")
            ' The ini strings are converted to Double implicitly; a non-numeric entry raises a
            ' conversion error here, and the defaults apply only when the key is missing.
            Dim FTIRMinWavenumber As Double = SelladexFTIRIni.GetString("FTIR", "MinWavenumber", "450")
            Dim FTIRMaxWavenumber As Double = SelladexFTIRIni.GetString("FTIR", "MaxWavenumber", "7000")
            If FTIRAnyOfTheAcquisitionParametersHasChanged = True Then
                LabelC.Text = "Initializing..."
                LabelC.Refresh()
                Refresh()
                Dim InterferoDir As Integer = SelladexFTIRIni.GetString("FTIR", "DirectionIdx", "2")
                Dim SampFreq As Double = SelladexFTIRIni.GetString("FTIR", "SampFreq", "6.3")
                ' Values above 19 are divided by ten, so an entry of 63 becomes 6.3, the same as
                ' the default; 19 or less is passed unchanged.
                If SampFreq > 19 Then
                    SampFreq /= 10
                End If
                ' CByte raises an overflow error for gain entries outside 0–255.
                Dim FTIRGain As Byte = CByte(SelladexFTIRIni.GetString("FTIR", "Gain", "0"))
                Dim FTIRCutPoints As Integer = SelladexFTIRIni.GetString("FTIR", "CutPoints", "2000")
                Dim FTIRcenterShift As Integer = SelladexFTIRIni.GetString("FTIR", "Centershift", "0")
                Dim LaserFill As Integer = SelladexFTIRIni.GetString("FTIR", "LaserFill", "2")
                Dim LaserWavelength As Integer = SelladexFTIRIni.GetString("FTIR", "LaserWavelenght", "6788")
                Dim LaserDbl As Double = LaserWavelength
                Dim ZeroFillingFactor As Integer = SelladexFTIRIni.GetString("FTIR", "ZeroFillingFactor", "1")
                Dim ApodNr As Integer = SelladexFTIRIni.GetString("FTIR", "ApodNr", "5")
                ' Maps the resolution text to the device index: 1→1, 2→2, 4→3, 8→4, 16→5, 32→6.
                ' Any other text leaves the index at 0.
                Dim ResolutionIdx As Integer
                If Scan.ComboBoxFTIRResolution.Text = "1" Then
                    ResolutionIdx = 1
                End If
                If Scan.ComboBoxFTIRResolution.Text = "2" Then
                    ResolutionIdx = 2
                End If
                If Scan.ComboBoxFTIRResolution.Text = "4" Then
                    ResolutionIdx = 3
                End If
                If Scan.ComboBoxFTIRResolution.Text = "8" Then
                    ResolutionIdx = 4
                End If
                If Scan.ComboBoxFTIRResolution.Text = "16" Then
                    ResolutionIdx = 5
                End If
                If Scan.ComboBoxFTIRResolution.Text = "32" Then
                    ResolutionIdx = 6
                End If
                ' CInt raises an error if the resolution text is empty or not numeric; this value
                ' also picks the stored per-resolution timer interval.
                FTIRCurrentResolution = CInt(Scan.ComboBoxFTIRResolution.Text)
                If FTIR_type = 10 Then
                    ' This is for the "height adjustment" function
                    ' It uses 32 resolution and no averaging whatsoever
                    ResolutionIdx = 6 '' Minimum resolution
                    FTIRCurrentResolution = 32
                End If
                ' Sends resolution index, interferogram direction, sampling frequency, gain, cut
                ' points, centre shift, laser fill and laser wavelength in one call.
                result1 = dl_SendParams(ResolutionIdx, InterferoDir, SampFreq, FTIRGain, FTIRCutPoints, FTIRcenterShift, LaserFill, LaserWavelength)
                Threading.Thread.Sleep(200)
                ' Same text-to-index mapping as above, kept as a Byte for the accumulator call,
                ' with the same type 10 override.
                Dim FTIRResIdx3 As Byte
                If Scan.ComboBoxFTIRResolution.Text = "1" Then
                    FTIRResIdx3 = 1
                End If
                If Scan.ComboBoxFTIRResolution.Text = "2" Then
                    FTIRResIdx3 = 2
                End If
                If Scan.ComboBoxFTIRResolution.Text = "4" Then
                    FTIRResIdx3 = 3
                End If
                If Scan.ComboBoxFTIRResolution.Text = "8" Then
                    FTIRResIdx3 = 4
                End If
                If Scan.ComboBoxFTIRResolution.Text = "16" Then
                    FTIRResIdx3 = 5
                End If
                If Scan.ComboBoxFTIRResolution.Text = "32" Then
                    FTIRResIdx3 = 6
                End If
                If FTIR_type = 10 Then
                    FTIRResIdx3 = 6
                End If
                Dim result2 As Integer
                ' Configures the accumulator with the laser wavelength as Double, the wavenumber
                ' window read above, and the zero-filling and apodization settings.
                result2 = dl_SetAccumulator(LaserDbl, FTIRMinWavenumber, FTIRMaxWavenumber, FTIRResIdx3, LaserFill, ZeroFillingFactor, ApodNr)
            End If
            ' define the x - axis range in the graph
            Me.ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(FTIRMinWavenumber, FTIRMaxWavenumber)
            ' The graph's x axis uses the ini wavenumber window whether or not the device was
            ' re-initialised.
            Threading.Thread.Sleep(600)
            ' 3. Update the progress display
            LabelC.Text = "Acquiring Spectrum 1/" & FTAverages & "..."
            ' Be sure that the update is immediately relayed to the interface & user
            LabelC.Refresh()
            ' 4. Rough estimation of the current spectrum acquisition time
            If FTIRCurrentResolution = 1 And FTIRScanTime1 > 0 Then
                ' Each FTIRScanTimeN is one twentieth of a scan's duration, stored when an earlier
                ' acquisition at that resolution finished; while it is still 0, Timer1 keeps its
                ' previous interval.
                Timer1.Interval = CInt(FTIRScanTime1)
            End If
            If FTIRCurrentResolution = 2 And FTIRScanTime2 > 0 Then
                Timer1.Interval = CInt(FTIRScanTime2)
            End If
            If FTIRCurrentResolution = 4 And FTIRScanTime4 > 0 Then
                Timer1.Interval = CInt(FTIRScanTime4)
            End If
            If FTIRCurrentResolution = 8 And FTIRScanTime8 > 0 Then
                Timer1.Interval = CInt(FTIRScanTime8)
            End If
            If FTIRCurrentResolution = 16 And FTIRScanTime16 > 0 Then
                Timer1.Interval = CInt(FTIRScanTime16)
            End If
            If FTIRCurrentResolution = 32 And FTIRScanTime32 > 0 Then
                Timer1.Interval = CInt(FTIRScanTime32)
            End If
            Timer1.Enabled = True
            ' The worker is only started when idle; FTIRScanStartTime is reset for every scan, so
            ' the timing in the completion handler covers one scan only.
            If Not (BackgroundWorker1.IsBusy) Then
                ' 0.5 Define the starting time for the current spectrum
                FTIRScanStartTime = Now
                BackgroundWorker1.RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requests cancellation; the worker finishes its current scan first. In height-adjustment mode
    ''' it also clears the running maximum line and forces re-initialisation on the next start.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' if the sample height adjustment is on, 
        If FTAverages = 1000000 Then
            ' and the current max is overriden
            FTIRAdjustmentMax = 0
            ' then restart the process
            FTIRAnyOfTheAcquisitionParametersHasChanged = True
        End If
        Label4.Text = "Cancellation pending..."
        Label4.Refresh()
        BackgroundWorker1.CancelAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread: takes one scan from the device, adds it to the accumulator and
    ''' records that scan's extreme values in shared globals for the UI thread to show.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim nPoints As Integer

        Dim ptDirection As Byte ' and their updated values after every spectrum acquisition
        Dim Spectrum() As Integer ' declare the settings array & it's other settings
        nPoints = dl_ScanOne(ptDirection)
        ' ReDim with nPoints gives nPoints + 1 elements, indices 0 to nPoints, and the min/max
        ' loop below covers all of them.
        ReDim Spectrum(nPoints)
        dl_getScanOne(Spectrum)
        ' always increase the accumulation count of the Dlcontrol module
        gAccumCount = gAccumCount + 1
        ' The accumulated point count returned here later sizes the buffer for
        ' dl_GetAccumulatedSpectra and dl_GetAccumulatedSPTransform.
        gSpCount = dl_AccumulateSpectra(ptDirection, nPoints, Spectrum)
        ' Both extremes start at zero, so gMaxSignal is never negative and gMinSignal never
        ' positive; a scan spanning −300 to 1200 gives 1200 and −300.
        gMaxSignal = 0
        gMinSignal = 0
        gDirection = ptDirection
        Dim SN As Integer
        For SN = 0 To UBound(Spectrum)
            If Spectrum(SN) > gMaxSignal Then
                gMaxSignal = Spectrum(SN)
            End If
            If Spectrum(SN) < gMinSignal Then
                gMinSignal = Spectrum(SN)
            End If
        Next
        ' Cancellation is checked only after the scan has been accumulated, so a cancel takes
        ' effect at the end of the scan in progress.
        If BackgroundWorker1.CancellationPending = True Then
            ' the scan has been canceled
            FTAveragesPerformed = 999999
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after each scan. It either stops on cancel, shows progress and the
    ''' live spectrum and starts the next scan, or, after the last scan, finishes the background or
    ''' sample and closes the form.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim CurrentNrCarPoints As Double
        Dim CurrentMinWavenumber As Double
        Dim CurrentMaxWavenumber As Double
        Dim CurrentWavenumberStep As Double
        Dim ConsumedTime As Double
        Dim CurrentSessWavenumber As Double ' workwave value 
        Dim WorkingSample As Double
        Dim FTCurrSpectrum() As Single ' the accumulated spectrum
        FTIRScanStopTime = Now
        FTIRScanElapsedTime = FTIRScanStopTime.Subtract(FTIRScanStartTime)
        ' Elapsed time of the scan just finished, in milliseconds; 4.2 s becomes 4200.
        Dim FTIRScanElapsedTimeInDouble As Double = CDbl(FTIRScanElapsedTime.TotalSeconds.ToString("0.000000")) * 1000 ' total time needed

        Timer1.Enabled = False ' Stop the main timer

        ' 3. Update the time needed for the scan to be completed
        Select Case FTIRCurrentResolution
            ' The interval is one twentieth of a scan so that 20 ticks of 5% fill Tank2; 4200 ms
            ' gives 210 ms. A stored value for the resolution takes precedence over the scan just
            ' timed.
            Case 1
                If FTIRScanTime1 > 0 Then
                    Timer1.Interval = CInt(FTIRScanTime1)
                Else
                    Timer1.Interval = CInt(Math.Ceiling(FTIRScanElapsedTimeInDouble / 20))
                End If
            Case 2
                If FTIRScanTime2 > 0 Then
                    Timer1.Interval = CInt(FTIRScanTime2)
                Else
                    Timer1.Interval = CInt(Math.Ceiling(FTIRScanElapsedTimeInDouble / 20))
                End If
            Case 4
                If FTIRScanTime4 > 0 Then
                    Timer1.Interval = CInt(FTIRScanTime4)
                Else
                    Timer1.Interval = CInt(Math.Ceiling(FTIRScanElapsedTimeInDouble / 20))
                End If
            Case 8
                If FTIRScanTime8 > 0 Then
                    Timer1.Interval = CInt(FTIRScanTime8)
                Else
                    Timer1.Interval = CInt(Math.Ceiling(FTIRScanElapsedTimeInDouble / 20))
                End If
            Case 16
                If FTIRScanTime16 > 0 Then
                    Timer1.Interval = CInt(FTIRScanTime16)
                Else
                    Timer1.Interval = CInt(Math.Ceiling(FTIRScanElapsedTimeInDouble / 20))
                End If
            Case 32
                If FTIRScanTime32 > 0 Then
                    Timer1.Interval = CInt(FTIRScanTime32)
                Else
                    Timer1.Interval = CInt(Math.Ceiling(FTIRScanElapsedTimeInDouble / 20))
                End If
        End Select

        Label2.Refresh()
        ' Reset the scan progress tank
        Tank2.Value = 0.0
        ' 4. If the procedure is canceled then stop
        If FTAveragesPerformed = 999999 Then
            ' Reset the cursor
            Cursor = Cursors.Default
            ' In reflection auto-scan a cancelled run goes straight on to the sample scan through
            ' the Scan menu item; in every other mode auto-scan is cleared and the form closes.
            If FTIRAutoScanMode = "refl" Then
                Scan.FTIRScanSampleToolStripMenuItem.PerformClick()
            Else
                FTIRAutoScanMode = "none"
                Close()
            End If
        Else
            ' Counts the scan just completed; the next branch runs while more scans remain, and
            ' always in height-adjustment mode.
            FTAveragesPerformed = FTAveragesPerformed + 1
            If FTAveragesPerformed < FTAverages Or FTAverages = 1000000 Then
                ' Progress is accumulated scans over the requested averages, capped at 100; 3 of
                ' 16 gives 18.75, shown as 19%. In height-adjustment mode gAccumCount is reset
                ' every loop, so this stays at one scan's share.
                Dim FinalProgress As Double = ((gAccumCount / Scan.NumericUpDownFTIRAverages.Value) * 100)
                If FinalProgress > 100 Then
                    FinalProgress = 100
                End If
                Tank1.Value = FinalProgress
                ' The tank does not always repaint the last value, so another value is written
                ' before it is set once more
                Tank1.Value = FinalProgress - 1
                Tank1.Value = FinalProgress
                ' 1. Update the moving tanks to display the current progress
                Tank1.Refresh()
                Label4.Text = "Total Progress: " & Math.Round(FinalProgress, 0) & "%"
                Label4.Refresh()
                ' 2. Update the averaging counter
                If FTAverages = 1000000 Then
                    ' Height adjustment has no total, so only the running scan number is shown.
                    LabelC.Text = "Acquiring Spectrum " & FTAveragesPerformed + 1 & "..."
                Else
                    LabelC.Text = "Acquiring Spectrum " & FTAveragesPerformed + 1 & "/" & Scan.NumericUpDownFTIRAverages.Value & "..."
                End If
                ' Be sure that the update is immediately relayed to the interface & user
                LabelC.Refresh()
                ' 3. Update the last spectrum scan direction
                If gDirection = 0 Then
                    LabelDir.Text = "Up"
                Else
                    LabelDir.Text = "Down"
                End If
                LabelDir.Refresh()
                ' 4. Update the minimum & the maximum signals
                LabelMin.Text = gMinSignal
                LabelMin.Refresh()
                LabelMax.Text = gMaxSignal
                LabelMax.Refresh()
                ' Peak-to-peak signal of the last scan; min −300 and max 1200 show 1500.
                Labeltot.Text = (Abs(gMinSignal) + gMaxSignal)
                Labeltot.Refresh()
                If gDirection = 0 Then
                    ' Plots the peak-to-peak value in millions against the scan number, with up
                    ' scans on plot 0 and down scans on plot 1.
                    Me.ScatterGraph3.Plots(0).PlotXYAppend(CDbl(FTAveragesPerformed), (Abs(gMinSignal) + gMaxSignal) / 1000000)
                ElseIf gDirection = 1 Then
                    Me.ScatterGraph3.Plots(1).PlotXYAppend(CDbl(FTAveragesPerformed), (Abs(gMinSignal) + gMaxSignal) / 1000000)
                End If
                ' 5. Get the accumulated spectrum
                ReDim FTCurrSpectrum(gSpCount)
                ' Fetches the running accumulated spectrum into a buffer of gSpCount + 1 elements;
                ' the call fills the start wavenumber and step used to build the x values below.
                dl_GetAccumulatedSpectra(CurrentSessWavenumber, CurrentNrCarPoints, CurrentMaxWavenumber, CurrentMinWavenumber, CurrentWavenumberStep, FTCurrSpectrum)
                ' 6. Call another run of the background worker 
                If Not (BackgroundWorker1.IsBusy) Then
                    ' The next scan is started before this scan is drawn, so the device works
                    ' while the UI thread plots. In height-adjustment mode the accumulator is
                    ' cleared only after the fetch above, so each preview shows a single scan.
                    If FTAverages = 1000000 Then
                        ' Clear the scan accumulator once the spectrum is drawn
                        dl_ResetAccumulator()
                        gAccumCount = 0
                    End If
                    ' 0.5 Define the starting time for the current spectrum
                    FTIRScanStartTime = Now
                    ' Let's start the main timer - ONE LOOP LATER
                    Timer1.Enabled = True
                    BackgroundWorker1.RunWorkerAsync()
                End If
                ' 7. Draw the waves in the actual graph
                ' Say Adieu to the old spectrum
                ScatterGraph1.Plots(0).ClearData()
                ' Start wavenumber is kept for drawing the maximum-signal line with the same x
                ' values.
                Dim SpecMaxSignal As Double = 0
                Dim saveCurrentSessWavenumber As Double = CurrentSessWavenumber
                Dim sn As Integer
                ' Draws gSpCount points, indices 0 to gSpCount − 1; the last buffer element is not
                ' plotted.
                For sn = 0 To UBound(FTCurrSpectrum) - 1
                    ' Only a sample preview is divided point by point by FTIRLatestBkgSpectrum,
                    ' the array filled when the last background finished; backgrounds and height
                    ' adjustment plot the raw accumulation.
                    If FTIRLatestMeasurementType = 1 Then
                        ' If any background present, then take it into consideration
                        If RadioButton1.Checked Then
                            ' If the result is NaN, make it 1 - to avoid an error in the computation
                            If Double.IsNaN(-Math.Log10(FTCurrSpectrum(sn) / FTIRLatestBkgSpectrum(sn))) Then
                                WorkingSample = 1
                            ElseIf Double.IsInfinity(-Math.Log10(FTCurrSpectrum(sn) / FTIRLatestBkgSpectrum(sn))) Then
                                WorkingSample = 1
                            Else
                                ' Absorbance is −log10(sample/background); 50 over 100 gives
                                ' 0.301. A zero or negative ratio gives infinity or NaN, which the
                                ' branches above replace with 1.
                                WorkingSample = -Math.Log10(FTCurrSpectrum(sn) / FTIRLatestBkgSpectrum(sn))
                            End If
                        End If
                        If RadioButton2.Checked = True Then
                            If Double.IsNaN(FTCurrSpectrum(sn) / FTIRLatestBkgSpectrum(sn)) Then
                                WorkingSample = 1
                            ElseIf Double.IsInfinity(FTCurrSpectrum(sn) / FTIRLatestBkgSpectrum(sn)) Then
                                WorkingSample = 1
                            Else
                                ' Ratio in percent; 50 over 100 gives 50. NaN or infinite ratios,
                                ' such as a zero background point, are shown as 1.
                                WorkingSample = FTCurrSpectrum(sn) / FTIRLatestBkgSpectrum(sn) * 100
                            End If
                        End If
                        ' Checked after the other two, so the raw choice wins if several buttons
                        ' are checked.
                        If RadioButton0.Checked Then
                            WorkingSample = FTCurrSpectrum(sn)
                        End If
                        ScatterGraph1.Plots(0).PlotXYAppend(CurrentSessWavenumber, WorkingSample)
                    Else
                        ScatterGraph1.Plots(0).PlotXYAppend(CurrentSessWavenumber, FTCurrSpectrum(sn))
                    End If
                    ' The maximum is taken from the raw accumulated values whatever form is
                    ' plotted, and starts at 0.
                    If FTCurrSpectrum(sn) > SpecMaxSignal Then
                        SpecMaxSignal = FTCurrSpectrum(sn)
                    End If
                    ' Increase the current wavenumber
                    CurrentSessWavenumber += CurrentWavenumberStep
                Next
                ' Horizontal Line indicating max signal reached
                If FTAverages = 1000000 Then
                    ' Plot 1 is a horizontal line at the highest peak seen since FTIRAdjustmentMax
                    ' was last cleared; it is redrawn only when a scan exceeds that peak.
                    ScatterGraph1.Plots(1).Visible = True
                    If SpecMaxSignal > FTIRAdjustmentMax Then
                        FTIRAdjustmentMax = SpecMaxSignal
                        ScatterGraph1.Plots(1).ClearData()
                        Dim sno As Integer
                        For sno = 0 To UBound(FTCurrSpectrum) - 1
                            ScatterGraph1.Plots(1).PlotXYAppend(saveCurrentSessWavenumber, FTIRAdjustmentMax)
                            saveCurrentSessWavenumber += CurrentWavenumberStep
                        Next
                    End If
                End If
                ScatterGraph1.Refresh()
                ' Make the max signal visible in the window
                LabelSig.Text = FormatNumber(SpecMaxSignal, 2,,,)
                ' LabelSig shows the peak with two decimals.
                LabelMax.Refresh()
                ' A background's peak is stored as the reference for the level display of later
                ' sample and height-adjustment scans.
                If FTIRLatestMeasurementType = 0 Then
                    FTIRLatestBackgroundMaxSignal = SpecMaxSignal
                    LabelLevel.Text = "-"
                    LabelLevel.Refresh()
                Else
                    ' Avoid dividing by 0
                    If FTIRLatestBackgroundMaxSignal = 0 Then
                        LabelLevel.Text = "-"
                    Else
                        ' Level is this scan's peak over the last background's peak; 8000 over
                        ' 10000 shows 80.0%.
                        LabelLevel.Text = FormatNumber(((SpecMaxSignal / FTIRLatestBackgroundMaxSignal) * 100), 1,,,) & "%"
                    End If
                    LabelLevel.Refresh()
                End If
            Else
                ' Final background: the accumulated spectrum becomes the device reference, and its
                ' settings are recorded so Scan can show what background is in use.
                If FTIRLatestMeasurementType = 0 Then
                    Tank1.Value = 100
                    Tank1.Refresh()
                    LabelC.Text = "Processing data..."
                    LabelC.Refresh()
                    Label4.Text = "Total progress: 100%"
                    Label4.Refresh()
                    Tank2.Value = 100
                    Tank2.Refresh()

                    ReDim FTCurrSpectrum(gSpCount)
                    dl_GetAccumulatedSpectra(CurrentSessWavenumber, CurrentNrCarPoints, CurrentMaxWavenumber, CurrentMinWavenumber, CurrentWavenumberStep, FTCurrSpectrum)
                    ' Registers the accumulated spectrum as the device reference that the sample
                    ' transforms are computed against.
                    gRefCount = dl_SetReference(gSpCount, CurrentSessWavenumber, CurrentNrCarPoints, FTCurrSpectrum)
                    Scan.StatusDark.Text = "Current Background: " & CType(Scan.NumericUpDownFTIRAverages.Value, String) & " x " & Scan.ComboBoxFTIRResolution.Text & "cmˉ¹"
                    FTIRLatestBackgroundAverages = CInt(Scan.NumericUpDownFTIRAverages.Value)
                    FTIRLatestBackgroundResolution = CInt(Scan.ComboBoxFTIRResolution.Text)
                    FTIRLatestBackgroundGain = CInt(Scan.ComboBoxFTIRGain.Text)
                    ' Clearing the flag means the next run skips re-sending the device parameters.
                    FTIRAnyOfTheAcquisitionParametersHasChanged = False
                    ' Now that the background is captured & set, plot the new spectrum :)
                    Scan.ToolStripButton11.PerformClick()
                    ' Plots the background on the main graph and copies each point into
                    ' FTIRLatestBkgSpectrum for the live sample ratios.
                    Scan.ScatterGraph1.Plots(0).ClearData()
                    Dim sn As Integer
                    For sn = 0 To UBound(FTCurrSpectrum) - 1
                        Scan.ScatterGraph1.Plots(0).PlotXYAppend(CurrentSessWavenumber, CDbl(FTCurrSpectrum(sn)))
                        CurrentSessWavenumber += CurrentWavenumberStep
                        FTIRLatestBkgSpectrum(sn) = CDbl(FTCurrSpectrum(sn))
                    Next
                    ' Refresh the graph
                    Scan.ScatterGraph1.Refresh()
                    ' Reset the accumulator
                    gAccumCount = 0
                    ' Counters are zeroed here, but the DLL accumulator itself is reset at the
                    ' next start.
                    gSpCount = 0
                    gRefCount = 0
                    ' Reset the flag
                    FTIRAnyOfTheAcquisitionParametersHasChanged = False
                ElseIf FTIRLatestMeasurementType = 1 Then
                    Tank1.Value = 100
                    Tank1.Refresh()
                    LabelC.Text = "Processing data..."
                    LabelC.Refresh()
                    Label4.Text = "Total progress: 100%"
                    Label4.Refresh()
                    Tank2.Value = 100
                    Tank2.Refresh()

                    ReDim FTCurrSpectrum(gSpCount)
                    ' The sample is fetched through the transform call, with 8 passed for
                    ' absorption and 4 for both transmission and specular reflectance; the raw
                    ' choice reads the plain accumulation.
                    If Scan.ComboBoxFTIRResult.Text = "Absorption" Then
                        dl_GetAccumulatedSPTransform(8, CurrentSessWavenumber, CurrentNrCarPoints, CurrentMaxWavenumber, CurrentMinWavenumber, CurrentWavenumberStep, FTCurrSpectrum)
                    End If
                    If Scan.ComboBoxFTIRResult.Text = "Transmission" Then
                        dl_GetAccumulatedSPTransform(4, CurrentSessWavenumber, CurrentNrCarPoints, CurrentMaxWavenumber, CurrentMinWavenumber, CurrentWavenumberStep, FTCurrSpectrum)
                    End If
                    If Scan.ComboBoxFTIRResult.Text = "Specular reflectance" Then
                        dl_GetAccumulatedSPTransform(4, CurrentSessWavenumber, CurrentNrCarPoints, CurrentMaxWavenumber, CurrentMinWavenumber, CurrentWavenumberStep, FTCurrSpectrum)
                    End If
                    If Scan.ComboBoxFTIRResult.Text = "Raw Spectrum" Then
                        dl_GetAccumulatedSpectra(CurrentSessWavenumber, CurrentNrCarPoints, CurrentMaxWavenumber, CurrentMinWavenumber, CurrentWavenumberStep, FTCurrSpectrum)
                    End If
                    ' Plot the new sample spectrum
                    Scan.ScatterGraph1.Plots(0).ClearData()
                    Scan.ToolStripButton11.PerformClick()
                    Dim sn As Integer
                    For sn = 0 To UBound(FTCurrSpectrum) - 1
                        Scan.ScatterGraph1.Plots(0).PlotXYAppend(CurrentSessWavenumber, CDbl(FTCurrSpectrum(sn)))
                        CurrentSessWavenumber += CurrentWavenumberStep
                    Next
                    ' Refresh the graph
                    Scan.ScatterGraph1.Refresh()
                End If
                ' Say everyone that the CurrentSpectrum exists :)
                CurrentSpectrumExists = True
                ' Marks the first plot as the primary spectrum for the Scan form's later
                ' operations.
                PrimarySpectrum = 0
                ' If measuring background, update the data to display this info
                If FTIRLatestMeasurementType = 0 Then
                    ' Write "background" in the Scan.statusbar's FTIR spectrum type label
                    CurrentSpectrumType = enumSpectrum.FourierRaman
                    ' Backgrounds are labelled with the same type and graph code as a raw sample
                    ' spectrum.
                    Scan.ModifyGraphType("FTR")
                End If
                If FTIRLatestMeasurementType = 1 Then
                    ' Write "sample" in the Scan.statusbar's FTIR spectrum type label
                    If Scan.ComboBoxFTIRResult.Text = "Absorption" Then
                        CurrentSpectrumType = enumSpectrum.FourierAbsorbance
                        Scan.ModifyGraphType("FTA")
                    End If
                    If Scan.ComboBoxFTIRResult.Text = "Transmission" Then
                        CurrentSpectrumType = enumSpectrum.FourierTransmittance
                        Scan.ModifyGraphType("FTT")
                    End If
                    If Scan.ComboBoxFTIRResult.Text = "Raw Spectrum" Then
                        CurrentSpectrumType = enumSpectrum.FourierRaman
                        Scan.ModifyGraphType("FTR")
                    End If
                    If Scan.ComboBoxFTIRResult.Text = "Specular reflectance" Then
                        CurrentSpectrumType = enumSpectrum.FourierTransform
                        Scan.ModifyGraphType("FTS")
                        ' Specular reflectance is always normalised here, independent of the
                        ' Normalize ini setting below.
                        Normalize(0, 0, 0)
                    End If
                End If
                ' Post-processing of the FTIR spectra, skipped for the background
                If FTIRLatestMeasurementType <> 0 Then
                    ' read the settings
                    Dim ProcessingIni As New IniFile(App_Path() & "\SelladexFTIR.ini")
                    ' Each step runs only when its ini value is exactly the string True; smoothing
                    ' and spline default to on, normalisation to off.
                    Dim SavGolSetting As String = ProcessingIni.GetString("FTIR", "SavitzkyGolay", "True")
                    If SavGolSetting = "True" Then
                        SavGolSmooth(0, 5, True)
                        PostProcessingLog += "SavGol11 " '' 1 initial smoothing
                    End If
                    Dim Spline As String = ProcessingIni.GetString("FTIR", "Spline", "True")
                    If Spline = "True" Then
                        SPAMSPline_to_FTIRInteger(0, 0, True)
                        PostProcessingLog += "SplineXInt " '' 2 trust binning
                    End If
                    Dim NormalizeSetting As String = ProcessingIni.GetString("FTIR", "Normalize", "False")
                    If NormalizeSetting = "True" Then
                        Normalize(0, 0, 0)
                    End If
                End If
                Scan.ScatterGraph1.Refresh()
                Scan.ScatterGraph1.XAxes(1).Visible = False ' Auto-make invisible the conversion axis
                Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = False
                Scan.ToolStripButton17.Enabled = True
                Scan.SaveSpectrumToolStripMenuItem.Enabled = True
                ' Always make sure that at least the first plot can be retrieved as the primary one
                PrimarySpectrum = 0
                ' The Scan form is reset for a fresh spectrum: undo disabled, saving enabled,
                ' cursors, peak finds and snapshots cleared, and zoom mode restored.
                GetMax()
                If FTIRLatestMeasurementType = 0 Then
                    Scan.ScatterGraph1.Caption = "FTIR Background Spectrum (" & Scan.NumericUpDownFTIRAverages.Value & " x " & Scan.ComboBoxFTIRResolution.Text & "cmˉ¹) " & Now
                End If
                If FTIRLatestMeasurementType = 1 Then
                    Scan.ScatterGraph1.Caption = "FTIR Sample Spectrum (" & Scan.NumericUpDownFTIRAverages.Value & " x " & Scan.ComboBoxFTIRResolution.Text & "cmˉ¹) " & Now
                End If
                AnnotationTextSample = Scan.ScatterGraph1.Caption
                CleanFileMetaData()
                Scan.Label44.Text = Now
                Scan.LabelSWver.Text = Application.ProductVersion
                Scan.Label52.Text = Scan.NumericUpDownFTIRAverages.Value
                Scan.LabelFTIRRes.Text = Scan.ComboBoxFTIRResolution.Text
                Scan.LabelFTIRGain.Text = Scan.ComboBoxFTIRGain.Text
                Scan.Label64.Text = "False"
                Scan.Label69.Text = "False"
                ' Make the cursors & differential cursor invisible
                Scan.ScatterGraph1.Cursors(0).Visible = False
                Scan.CursorLabel.Visible = False
                Scan.ScatterGraph1.Plots(5).Visible = False
                ClearPeakFinds()
                RefreshSnapShotAnnotations()
                Scan.ClearAllSnapshotsToolStripMenuItem1.PerformClick()
                GetMax()
                Scan.ScatterGraph1.InteractionMode = GraphInteractionModes.EditRange
                Scan.ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomXY

                Scan.GroupBox1.Enabled = True
                Scan.ToolsToolStripMenuItem.Enabled = True
                ReferenceListsLocked = False
                Scan.TabControl1.SelectTab(0)

                ' Store the progress timer interval estimated for the current resolution
                Select Case FTIRCurrentResolution
                    Case 1
                        ' Stores one twentieth of the last scan's time for this resolution, so
                        ' later runs at the same resolution start Timer1 with that interval.
                        FTIRScanTime1 = Math.Ceiling(FTIRScanElapsedTimeInDouble / 20)
                    Case 2
                        FTIRScanTime2 = Math.Ceiling(FTIRScanElapsedTimeInDouble / 20)
                    Case 4
                        FTIRScanTime4 = Math.Ceiling(FTIRScanElapsedTimeInDouble / 20)
                    Case 8
                        FTIRScanTime8 = Math.Ceiling(FTIRScanElapsedTimeInDouble / 20)
                    Case 16
                        FTIRScanTime16 = Math.Ceiling(FTIRScanElapsedTimeInDouble / 20)
                    Case 32
                        FTIRScanTime32 = Math.Ceiling(FTIRScanElapsedTimeInDouble / 20)
                End Select
                Scan.ToolsToolStripMenuItem.Enabled = True
                If FTIRLatestMeasurementType = 1 Then
                    ' If in the autoSave mode, then
                    If AutoSaveFTIR = True Then
                        ' Save the spectrum which was just captured
                        AutoSave()
                    End If
                End If
                ' The form closes before the auto-scan tip is shown, so after a background the tip
                ' for the next step appears with Scan as its owner; after a sample, auto-scan mode
                ' is cleared.
                ClearTmp()
                Close()
                If FTIRLatestMeasurementType = 0 Then
                    If FTIRAutoScanMode = "abs" Then
                        TipFTIRBkgCompletedAT.Owner = Scan
                        TipFTIRBkgCompletedAT.Show()
                        TipFTIRBkgCompletedAT.Text = "FTIR AutoScan - Absorption"
                    End If
                    If FTIRAutoScanMode = "trans" Then
                        TipFTIRBkgCompletedAT.Owner = Scan
                        TipFTIRBkgCompletedAT.Show()
                        TipFTIRBkgCompletedAT.Text = "FTIR AutoScan - Transmission"
                    End If
                    If FTIRAutoScanMode = "refl" Then
                        TipFTIRBkgCompletedAT.Owner = Scan
                        TipFTIRBkgCompletedAT.Show()
                        TipFTIRBkgCompletedAT.Text = "FTIR AutoScan - Specular reflection"
                        TipFTIRBkgCompletedAT.LabelAT.Visible = False
                        TipFTIRBkgCompletedAT.LabelRefl.Left = TipFTIRBkgCompletedAT.LabelAT.Left
                        TipFTIRBkgCompletedAT.LabelRefl.Top = TipFTIRBkgCompletedAT.LabelAT.Top
                        TipFTIRBkgCompletedAT.LabelRefl.Visible = True
                    End If
                Else
                    FTIRAutoScanMode = "none"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the wizard and the background-completed tip if either is open, so only this dialog
    ''' drives the acquisition.
    ''' </summary>
    Private Sub FTIRScan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Make sure the FTIRWizard is closed when this form is called
        If FTIRWizard.IsHandleCreated Then
            FTIRWizard.Close()
        End If
        If TipFTIRBkgCompletedAT.IsHandleCreated Then
            TipFTIRBkgCompletedAT.Close()
        End If
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    ''' <summary>
    ''' Enlarges the form to show the lower charts, including the per-scan peak-to-peak plot.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Show the hidden charts at the bottom
        Me.Height = 555
        Refresh()
    End Sub

    ''' <summary>
    ''' Each tick adds 5% to the per-scan tank and stops at 100; RunWorkerCompleted sets it back to
    ''' 0 after each scan. Setting a value, then one less, then the value again makes the tank
    ''' repaint.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' This timer updates the progress bar of the tank object
        Dim TankVal As Integer = Tank2.Value + 5
        ' Increase it by the above specified value
        If TankVal <= 100 Then
            ' The above value is below the hardcoded limit
            ' So, update the tank's value
            Tank2.Value = TankVal
            ' The tank does not always repaint the value, so set it again
            Tank2.Value = TankVal - 1
            Tank2.Value = TankVal
        Else
            ' The new value would exceed 100%
            Tank2.Value = 100
        End If
        Tank2.Refresh()
    End Sub

    Private Sub ScatterGraph1_PlotDataChanged(sender As Object, e As XYPlotDataChangedEventArgs) Handles ScatterGraph1.PlotDataChanged

    End Sub
End Class
