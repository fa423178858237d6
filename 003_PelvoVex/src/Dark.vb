Imports NationalInstruments.UI
Imports System.Threading
Imports NationalInstruments.UI.WindowsForms

''' <summary>
''' Drives the dark acquisition loop. Each worker run fetches one spectrum, and RunWorkerCompleted
''' picks the next step from DarkScanCounter, then restarts the worker. A run makes MeasurementCount
''' + 1 acquisitions; for example, 3 averages means 4 spectra, and the first is thrown away.
''' </summary>
Public Class Dark

    'Contains the Variables and Subs of the DarkScan

    'Valid for Ram and UVN
    Public DarkScanCounter As Integer = 0
    'Global variables for the graph part
    Public XScaleNMFirst As Double
    Public XScaleNMlast As Double
    Public RamanScaleFirst As Double
    Public RamanScaleLast As Double
    Public pixels As Double()
    Public wavelengths As Double()
    Public Shift As Double
    'Defines the array Dark Spectrum with the length of the total pixels
    Public a(SpectrometerPixelCount) As Double 'A solo vale para DarkSpectrum, AveragedDark para Average y DarkAverage
    'Define an additional array for in AverageDarkSpectrum Sub
    Public AveragedDark(SpectrometerPixelCount) As Double
    'These receive the values from Scan.vb
    Public MeasurementCount As Integer
    Public IntegrationTime As Double

    'Initiates the DarkScan
    Public Sub AcquireDarkSpectrum()
        'Locks the main timer while the DarkScan is running
        TimerLocked = True
        'These two lines retrieve from Scan.vb the Integration Time and the Pre-Average
        IntegrationTime = CDbl(Scan.NumericUpDownIntTime.Value)
        MeasurementCount = CInt(Scan.NumericUpDownAverages.Value)

        'AutoScanwizard
        If (AutoScanIsInitiated = True) Then
            Me.Text = "AutoScan Wizard: Step 3/5 - DarkScan"
        End If

        'Removes the focus from the textbox so that the Enter key can't interfere
        Button1.Focus()

        ' Tank2 is hidden for exposures under 1500 ms. Timer1 still runs and updates it.
        If IntegrationTime < 1500 Then ' We add the regulation so that the Bar progression is not delated
            Tank2.Visible = False
        End If

        'Communicates to the user the exposure parameters
        If SoftwareMode = "Ram" Then
            Label1.Text = "Acquiring dark spectrum for exposure time " & IntegrationTime & " ms..."
        ElseIf SoftwareMode = "UVN" Then
            Label1.Text = "Acquiring dark spectrum for integration time " & IntegrationTime & " ms..."
        End If

        Label3.Text = "Waiting for next exposure time cycle..."
        'Refresh is used to show the changes to the user in an instant
        Label3.Refresh()
        ScatterGraph1.Refresh()
        Me.Refresh()

        'Initiates the background acquisition of the DarkScan
        If (BackgroundWorker1.IsBusy <> True) Then
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. Cancellation is checked only after getSpectrum returns, so a
    ''' cancel waits for the current exposure to finish.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'This sub initiates the driver which fetches the spectrum
        e.Result = Scan.wrapper.getSpectrum(spectrometerIndex)
        'Permits the cancellation of the measurement
        If BackgroundWorker1.CancellationPending = True Then
            'In case uses cancels the measuring all the proceses are stopped returning to the original software mode.

            'Reset settings to their original mode
            If SoftwareMode = "UVN" Then
                ' In UVN mode, the device's scans-to-average is reset to one before leaving.
                Scan.wrapper.setScansToAverage(spectrometerIndex, 1)
            End If

            'Cancels the repetition of the BackgroundWorker and important subs related to the RunWorkerCompleted
            DarkScanCounter = 999999
            e.Cancel = True

        Else

        End If
    End Sub


    'This Sub works on cuatro conditions, for the first time the measuremnt is initiated,
    'for the second time while the counter is minor than the max measurements amount,
    'the third condiction when the measurements reaches the last measurement/sample
    'and the forth when the measuremtn was cancelled or a read failed
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        'Checks if the measurement requested is the first
        If (DarkScanCounter = 0) Then

            ' The first spectrum's e.Result is never used. This pass only reads the wavelengths,
            ' sets the axes and starts the next acquisition.
            DarkFirst()
            '---------------------------------------------FIRST------------------------------------------------
        ElseIf (DarkScanCounter = 999999) Or e.Error IsNot Nothing Then
            'In case uses cancels the measuring all the proceses are stopped returning to the original software mode.
            AutoScanIsInitiated = False
            ' This branch must not read e.Result, because reading it after a cancelled run throws
            ' InvalidOperationException, and after a failed read rethrows the read's error.
            DarkAndFullIsInitiated = False
            TimerLocked = False
            Me.Close()
            '-----------------------------------------------END------------------------------------------------
        ElseIf (DarkScanCounter = MeasurementCount) Then
            'Scan are added up and average by the Iteration Time

            'Removal of the hot pixel
            pixels = RemoveHotPixels(e.Result)

            DarkLast()

        Else
            'Scan are added up and average by the Iteration Time

            'Removal of the hot pixel
            pixels = RemoveHotPixels(e.Result)

            DarkMiddle()

        End If


    End Sub

    'Restarts the DarkScan
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        AcquireDarkSpectrum()
    End Sub

    'Cancels the DarkScan and restarts the spectrometer
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Label3.Text = "Cancellation pending..."
        Label3.Refresh()

        DarkAndFullIsInitiated = False
        AutoScanIsInitiated = False

        If SoftwareMode = "UVN" Then
            If (UVNWiz.IsHandleCreated) Then
                UVNWiz.Close()
            End If
        End If

        ' This only sets CancellationPending. The form closes later, in RunWorkerCompleted, once
        ' the running acquisition returns.
        BackgroundWorker1.CancelAsync()
    End Sub

    'Changes the bar status while it is expiring the exposure time 
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Each tick adds Interval / IntegrationTime of the bar. With 50 ms and 1000 ms, that is 5%
        ' per tick, so the bar fills after 20 ticks, and the value is capped at 100.
        Dim CurrentStatus As Double = Tank2.Value + (Timer1.Interval / IntegrationTime) * 100

        If CurrentStatus <= 100 Then
            Tank2.Value = CurrentStatus

        Else
            Tank2.Value = 100
        End If
        Tank2.Refresh()

    End Sub

    'Begins the application initializing the Dark control
    Private Sub Dark_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays fully transparent while that wizard is open, but it still runs the scan.
        If UVNDiamondN3Wiz.IsHandleCreated Then
            Me.Opacity = 0
        End If


        'Disables internal averaging for QEPro
        If ConnectedSpectrometerModel = "QE-PRO" Then
            'Empties the buffer to erase all spectra stored
            'Gets the FeatureControllerDataBuffer
            Dim FCBuff As OmniDriver.NETDataBuffer = Scan.wrapper.getFeatureControllerDataBuffer(spectrometerIndex)
            'Sets the capacity of the buffer to 1
            FCBuff.setBufferCapacity(1)
            'Empties the buffer
            FCBuff.clearBuffer()
        End If

    End Sub

    ''' <summary>
    ''' DarkScanCounter goes from 0 to 1 here, so the "= 1" checks below always pass on this path.
    ''' </summary>
    Private Sub DarkFirst()

        DarkScanCounter = DarkScanCounter + 1

        'Gets the wavelenght response of the spectrometer's pixels
        wavelengths = Scan.wrapper.getWavelengths(spectrometerIndex)


        'Communicates to the user the progression of the darkscan
        If (UVNWiz.IsHandleCreated) Then
            ' Counts are scaled by the wizard's spectra averaging. For example, counter 2, 5
            ' measurements and 10 averages shows "20/50...".
            Label3.Text = "Acquiring Spectrum: " & (DarkScanCounter * UVNWiz.NumericUpDownSpecAve.Value) & "/" & (MeasurementCount * UVNWiz.NumericUpDownSpecAve.Value) & "..."
        Else
            Label3.Text = "Acquiring Spectrum: " & DarkScanCounter & "/" & MeasurementCount & "..."
        End If
        Label3.Refresh()


        Tank2.Value = 0
        'Defines the X Scale
        XScaleNMFirst = wavelengths(FirstPixelOfTheSpectrometer)
        XScaleNMlast = wavelengths(UBound(wavelengths))

        'The GetRaman Scale sub is in charge of rescale X scale
        RamanScaleFirst = GetRamanScale(CDbl(Scan.NumericUpDown1.Value), XScaleNMFirst)
        RamanScaleLast = GetRamanScale(CDbl(Scan.NumericUpDown1.Value), XScaleNMlast)

        If SoftwareMode = "Ram" And IntensityCalibrationMode = True Then
            If DarkScanCounter = 1 Then
                ScatterGraph1.XAxes(0).Range = New Range(XScaleNMFirst, XScaleNMlast)
                ScatterGraph1.XAxes(0).Caption = "Wavelength (nm)"
            End If

        End If

        If SoftwareMode = "Ram" And IntensityCalibrationMode = False Then
            If DarkScanCounter = 1 Then
                ScatterGraph1.XAxes(0).Range = New Range(RamanScaleFirst, RamanScaleLast)
                ScatterGraph1.XAxes(0).Caption = "Raman shift (cmˉ¹)"
            End If
        End If
        If SoftwareMode = "UVN" Then
            If DarkScanCounter = 1 Then
                If UVNWiz.IsHandleCreated Then 'Changes to trimming range
                    ScatterGraph1.XAxes(0).Range = New Range(CDbl(UVNWiz.TrimMin.Value), CDbl(UVNWiz.TrimMax.Value))
                Else 'Default range
                    ScatterGraph1.XAxes(0).Range = New Range(UVNMinWavelenght, UVNMaxWavelenght)
                End If

                ScatterGraph1.XAxes(0).Caption = "Wavelength (nm)"
            End If
        End If


        Me.Refresh()
        'Starts the countdown for the exposure time
        Timer1.Start()

        'Begins the next scan
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub DarkMiddle()


        ' The plot is rebuilt from scratch on every pass, showing the running average so far.
        ScatterGraph1.Plots(0).ClearData()

        For i = 0 To pixels.Length - 1
            If (i >= FirstPixelOfTheSpectrometer And i <= LastPixelOfTheSpectrometer) Then
                a(i) = pixels(i)

                ' The first kept spectrum seeds AveragedDark, and later passes merge into it.
                If (DarkScanCounter = 1) Then
                    AveragedDark(i) = a(i)
                Else : AveragedDark(i) = (AveragedDark(i) * (DarkScanCounter - 1) + a(i)) / DarkScanCounter
                End If

                ' Raman mode appends points one by one, keeping only shifts between MinShift and
                ' MaxShift. UVN mode plots the whole arrays after the loop.
                If SoftwareMode = "Ram" Then 'Modification to improve drawing time

                    If (RamanScaleLast > MaxShift) Then
                        RamanScaleLast = MaxShift
                    End If
                    Shift = GetRamanScale(CDbl(Scan.NumericUpDown1.Value), wavelengths(i))

                    If (Shift <= MaxShift And Shift >= MinShift) Then
                        If IntensityCalibrationMode = False Then
                            ScatterGraph1.Plots(0).PlotXYAppend(Shift, AveragedDark(i))
                        Else
                            ScatterGraph1.Plots(0).PlotXYAppend(wavelengths(i), AveragedDark(i))
                        End If
                    End If
                End If
            End If
        Next

        If SoftwareMode = "UVN" Then
            ScatterGraph1.Plots(0).PlotXY(wavelengths, AveragedDark)
        End If
        ScatterGraph1.Refresh()
        ' The counter has not been incremented yet. Math.Round uses banker's rounding, so 1 of 8
        ' gives 12.5 and shows "12%".
        Label4.Text = "Total Progress: " & Math.Round((DarkScanCounter / MeasurementCount) * 100) & "%"
        Tank1.Value = (DarkScanCounter / (MeasurementCount)) * 100
        Tank1.Refresh()
        DarkScanCounter = DarkScanCounter + 1
        ' The per-exposure bar restarts from zero for the next acquisition.
        Tank2.Value = 0
        Timer1.Start()

        If (UVNWiz.IsHandleCreated) Then
            Label3.Text = "Acquiring Spectrum: " & (DarkScanCounter * UVNWiz.NumericUpDownSpecAve.Value) & "/" & (MeasurementCount * UVNWiz.NumericUpDownSpecAve.Value) & "..."
        Else
            Label3.Text = "Acquiring Spectrum: " & DarkScanCounter & "/" & MeasurementCount & "..."
        End If

        Label3.Refresh()

        If SoftwareMode = "UVN" Then
            Dim TotalTime As Integer = (IntegrationTime / 1000) * (MeasurementCount)
            Dim Progress As Integer = DarkScanCounter * (IntegrationTime / 1000)
            Dim RemainingTime As Integer = TotalTime - Progress
        End If

        ' Calling this from RunWorkerCompleted is allowed, because the worker is no longer busy at
        ' that point.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' This merges the final spectrum into AveragedDark, or seeds it when it is the only one.
    ''' </summary>
    Private Sub DarkLast()

        ScatterGraph1.Plots(0).ClearData()


        For i = 0 To pixels.Length - 1
            If (i >= FirstPixelOfTheSpectrometer And i <= LastPixelOfTheSpectrometer) Then
                a(i) = pixels(i)

                If (DarkScanCounter = 1) Then
                    AveragedDark(i) = a(i)
                Else : AveragedDark(i) = (AveragedDark(i) * (DarkScanCounter - 1) + a(i)) / DarkScanCounter
                End If

                If SoftwareMode = "Ram" Then 'Modification to improve drawing time
                    If (RamanScaleLast > MaxShift) Then
                        RamanScaleLast = MaxShift
                    End If
                    Shift = GetRamanScale(CDbl(Scan.NumericUpDown1.Value), wavelengths(i))
                    If (Shift <= MaxShift And Shift >= MinShift) Then
                        If IntensityCalibrationMode = False Then
                            ScatterGraph1.Plots(0).PlotXYAppend(Shift, AveragedDark(i))
                        Else
                            ScatterGraph1.Plots(0).PlotXYAppend(wavelengths(i), AveragedDark(i))
                        End If
                    End If

                End If

            End If
        Next

        If SoftwareMode = "UVN" Then
            ScatterGraph1.Plots(0).PlotXY(wavelengths, AveragedDark)
        End If
        ScatterGraph1.Refresh()
        Tank1.Value = 100
        Tank1.Refresh()
        Label4.Text = "Total Progress: 100%"
        Me.Refresh()

        Dim AverageOfTheUsedPixels As Double = 0
        Dim TotalUsedPixels As Integer = 0

        ' Indices run from 0 to SpectrometerPixelCount - 1, so the extra declared element is
        ' skipped.
        For i As Integer = 0 To UBound(AveragedDark) - 1

            If (i >= FirstPixelOfTheSpectrometer And i <= LastPixelOfTheSpectrometer) Then
                'Transfers the values to the CurrentSpectrum(i,3) array
                CurrentSpectrum(i, 3) = AveragedDark(i)
                ' Column 0 holds the 1-based pixel number, so index 0 is stored as pixel 1.
                CurrentSpectrum(i, 0) = (i + 1)

                If (i >= FirstPixelOfTheSpectrometer And i <= LastPixelOfTheSpectrometer) Then
                    AverageOfTheUsedPixels += AveragedDark(i)
                End If
                TotalUsedPixels += 1
            End If

        Next

        'Average of the used pixels
        LatestDarkSpectrumAverage = AverageOfTheUsedPixels / TotalUsedPixels

        'Store the integration time of the SP
        LatestDarkSpectrumIntegrationtime = CInt(IntegrationTime)

        'Store the boxcar properties for the DSP
        LatestDarkSpectrumBoxCar = CInt(Scan.NumericUpDownBoxCar.Value)

        Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = False

        'Displays to the user the status of the measurement in the main window (Scan.vb Form)
        If SoftwareMode = "Ram" Then
            Scan.StatusDark.Text = "Dark spectrum: " & MeasurementCount & "x" & IntegrationTime & " ms"
        ElseIf SoftwareMode = "UVN" Then
            If UVNWiz.IsHandleCreated Then
                ' The shown count includes the wizard pre-averaging. For example, 5 measurements
                ' with 10 pre-averages shows "50x".
                Scan.StatusDark.Text = "Dark spectrum: " & MeasurementCount * UVNWizLatestPreAveraging & "x" & IntegrationTime & " ms"
            Else : Scan.StatusDark.Text = "Dark spectrum: " & MeasurementCount & "x" & IntegrationTime & " ms"
            End If
        End If



        'AutoScanwizard
        If (AutoScanIsInitiated = True) Then
            ' Hands over to the full scan through the menu item's click handler, then this form
            ' closes.
            Scan.FullScanToolStripMenuItem.PerformClick()
            Me.Close()
        ElseIf (DarkAndFullIsInitiated = True) Then
            Scan.FullScanToolStripMenuItem.PerformClick()
            Me.Close()

            '-----------------------------------------------END------------------------------------------------
        Else
            If (UVNWiz.IsHandleCreated) Then
                If (HyperScanMode = False) Then
                    ' Outside HyperScan mode, the UVN wizard is advanced through its Button2.
                    UVNWiz.Button2.PerformClick()
                End If
            End If
            Me.Close()
        End If

    End Sub

End Class
