' This form measures a spectrum against a stored dark reference and a calibration level, with an
' optional Raman check first. UVAloita reads settings and triggers
' AcquireUVTransparencyDarkSpectrum, which averages dark readings into AveragedCalibrationDark and
' then calls AcquireUVSignal(True) to store MaxLevel. Later clicks on Button2 call AcquireUVSignal
' with SetMaxLevel False, so that order must come first. Each test click either runs
' DiamondRamantest, which calls AcquireUVSignal only on a positive Raman result, or calls
' AcquireUVSignal directly. A separate BackgroundWorker chain, driven by Counter, reads spectra
' repeatedly into the same pixels, wavelengths and Full arrays.
Imports System.ComponentModel
Imports NationalInstruments.UI


Public Class UVTransparency
    ''' <summary>
    ''' Counter drives the BackgroundWorker chain. At 0 the completion handler only fetches
    ''' wavelengths, at 2 it stores MaxLevel, and DoWork sets it to 999999 on cancellation so the
    ''' chain shuts down.
    ''' </summary>
    Public Counter As Integer = 0
    Public wavelengths() As Double
    Public pixels() As Double
    ''' <summary>
    ''' Dark-subtracted counts, written only for pixels inside the acquisition's wavelength window.
    ''' Entries outside the window keep their values from earlier runs and are still plotted.
    ''' </summary>
    Public Full(SpectrometerPixelCount) As Double
    Public LatestAveCount As Double
    ''' <summary>
    ''' Fixed size 15000. Only indexes from FirstPixelOfTheSpectrometer to
    ''' LastPixelOfTheSpectrometer are written.
    ''' </summary>
    Public Dark(15000) As Double
    ''' <summary>
    ''' Declared without a type and starting at 2000. Calibration replaces it with the summed band
    ''' level, and it is then the divisor for every percentage shown.
    ''' </summary>
    Dim MaxLevel = 2000


    ''' <summary>
    ''' Makes two passes. Pass 0 reads wavelengths and a spectrum that is not used further. Pass 1
    ''' reads a hot-pixel-filtered spectrum and examines pixels whose Raman shift lies between 300
    ''' and 4000.
    ''' </summary>
    Public Sub DiamondRamantest()
        Dim Raman(SpectrometerPixelCount) As Double
        Dim RamanSignal As Double
        Dim RamanIntensity1332 As Double
        Dim XValue() As Double
        Dim YValue() As Double
        Dim XFirst, XLast, RamanFirst, RamanLast, RamanY As Double
        Dim LevelOK As Boolean = False
        ' Peak counts must exceed this value for the level check to pass.
        Dim MaxLevelD As Double = 2000

        Dim DiamondFound As Boolean = False
        Me.Refresh()

        OpenShutter(ShutterOpenDelay)

        For i As Integer = 0 To 1
            If i = 0 Then
                XValue = Scan.wrapper.getWavelengths(spectrometerIndex)
                YValue = Scan.wrapper.getSpectrum(spectrometerIndex)

                XFirst = XValue(FirstPixelOfTheSpectrometer)
                XLast = XValue(UBound(XValue))
                RamanFirst = GetRamanScale(Scan.NumericUpDown1.Value, XFirst)
                RamanLast = GetRamanScale(Scan.NumericUpDown1.Value, XLast)
                If RamanLast > MaxShift Then RamanLast = MaxShift
            Else
                ' If the form has been hidden, the shutter is closed and the method leaves without
                ' any verdict.
                If Not Me.Visible Then
                    CloseShutter()
                    Exit Sub
                End If

                YValue = RemoveHotPixels(Scan.wrapper.getSpectrum(spectrometerIndex))

                ScatterGraph1.Plots(0).ClearData()

                For j As Integer = 0 To YValue.Length - 1

                    If j >= FirstPixelOfTheSpectrometer And j <= LastPixelOfTheSpectrometer Then
                        Raman(j) = YValue(j)
                        RamanY = GetRamanScale(Scan.NumericUpDown1.Value, XValue(j))

                        If RamanY > 300 And RamanY < 4000 Then
                            ScatterGraph2.Plots(0).PlotXYAppend(RamanY, Raman(j))
                            ' Every pixel whose shift falls in 1325–1335 overwrites the peak value
                            ' and LevelOK, so the last pixel in that band decides both.
                            If RamanY >= 1325 And RamanY <= 1335 Then
                                RamanIntensity1332 = Raman(j)
                                If Raman(j) > MaxLevelD Then
                                    LevelOK = True
                                Else
                                    LevelOK = False
                                End If
                                LabelResult.Text = RamanY & ": " & Raman(j)
                            End If
                            ' The last pixel in the 1225–1235 band serves as the baseline that is
                            ' subtracted from the peak.
                            If RamanY >= 1225 And RamanY <= 1235 Then
                                RamanSignal = Raman(j)
                            End If
                        End If
                    End If

                Next

                ScatterGraph1.Refresh()
                CloseShutter()
            End If

        Next i


        ' Example: peak 3500 and baseline 2200 give 1300, which is above 1000; with 3500 above
        ' 2000, a diamond is reported. Peak 2500 and baseline 2000 give 500, which fails.
        RamanIntensity1332 = RamanIntensity1332 - RamanSignal
        RamanSignal = 0

        If LevelOK Then
            If RamanIntensity1332 > 1000 Then
                DiamondFound = True
                PanelRaman.BackColor = Color.LightGreen
                LabelDiamond.Visible = True
                PictureBoxRamanYes.Visible = True
                PanelRamanOK.Visible = True
            Else
                DiamondFound = False
                PanelRaman.BackColor = Color.LightPink
                LabelNotDiamond.Visible = True
                PictureBoxRamanNo.Visible = True
                PanelRamanFail.Visible = True
            End If
        Else
            DiamondFound = False
            PanelRaman.BackColor = Color.LightPink
            LabelNotDiamond.Visible = True
            PictureBoxRamanNo.Visible = True
            PanelRamanFail.Visible = True

        End If

        Me.Refresh()

        ' The UV measurement runs only after a positive Raman result. It is scored against the
        ' stored MaxLevel and does not recalibrate it.
        If DiamondFound Then
            AcquireUVSignal(False)
        Else
            LabelNotPerfomed.Visible = True
            PanelSkipped.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads three settings from spotter.ini, falling back to defaults. Only the UV exposure is
    ''' applied, multiplied by 1000, before dark acquisition starts the calibration chain.
    ''' </summary>
    Public Sub UVAloita()
        If Scan.AdministratorToolsToolStripMenuItem.Visible = True Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If

        UVTransStart.Close()


        Dim objInifile As New IniFile(App_Path() & "\spotter.ini")

        SpotterIndicator = objInifile.GetString("Settings", "Indicator", "LLG9")
        SpotterRamanExposureTime = objInifile.GetInteger("Settings", "RamanExposuretime", 250)
        SpotterUVExposuretime = objInifile.GetInteger("Settings", "UVExposuretime", 250)

        Scan.wrapper.setIntegrationTime(spectrometerIndex, SpotterUVExposuretime * 1000)
        Scan.wrapper.setCorrectForElectricalDark(spectrometerIndex, 1)
        System.Threading.Thread.Sleep(100)
        Refresh()
        System.Threading.Thread.Sleep(100)

        AcquireUVTransparencyDarkSpectrum()

    End Sub

    Private Sub UVTransparency_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Calls Close12VOut first so the reference is taken without the light source. It then discards
    ''' 21 readings to flush old data.
    ''' </summary>
    Public Sub AcquireUVTransparencyDarkSpectrum()
        Refresh()
        Me.Cursor = Cursors.WaitCursor


        Close12VOut()

        Dim AverageIterations As Integer = 3
        Dim UVSpectrum(AverageIterations) As Double

        Dim YValue() As Double
        ' emptying
        For j As Integer = 0 To 20
            YValue = Scan.wrapper.getSpectrum(spectrometerIndex)
        Next
        ' Pass 0 is discarded. Passes 1–3 keep a running mean, avg_i = (avg_(i-1)·(i-1) + x)/i;
        ' for example, readings 100, 110 and 120 give 100, 105 and 110.
        For i As Integer = 0 To AverageIterations
            If i = 0 Then
                YValue = Scan.wrapper.getSpectrum(spectrometerIndex)
            Else
                pixels = RemoveHotPixels(Scan.wrapper.getSpectrum(spectrometerIndex))
                wavelengths = Scan.wrapper.getWavelengths(spectrometerIndex)

                ScatterGraph1.Plots(0).ClearData()


                For j As Integer = 0 To pixels.Length - 1

                    If j >= FirstPixelOfTheSpectrometer And j <= LastPixelOfTheSpectrometer Then
                        Dark(j) = pixels(j)

                        If i = 1 Then
                            AveragedCalibrationDark(j) = Dark(j)
                        Else
                            AveragedCalibrationDark(j) = ((AveragedCalibrationDark(j) * (i - 1) + Dark(j)) / i)
                        End If

                        ScatterGraph1.Plots(0).PlotXYAppend(wavelengths(j), AveragedCalibrationDark(j))
                    End If

                Next

                ScatterGraph1.Refresh()

            End If

        Next
        ' Continues straight into calibration, so the first signal read after the dark spectrum
        ' sets MaxLevel.
        AcquireUVSignal(True)
    End Sub

    ''' <summary>
    ''' Reads one spectrum, subtracts the dark reference and sums three bands into CalibrationLevel.
    ''' With SetMaxLevel True, that sum becomes MaxLevel. Otherwise it is shown as a percentage of
    ''' MaxLevel with a pass/fail verdict.
    ''' </summary>
    Public Sub AcquireUVSignal(Optional SetMaxLevel As Boolean = False)
        Open12VOut(ShutterOpenDelay)
        Dim AveragePixelOfUVsignal As Integer = 0
        Dim CalibrationAverageLevel As Double = 0
        Dim IntensityLevel1333Counts As Double = 0
        Dim CalibrationLevelOK As Boolean = False
        Dim CalibrationLevel As Double = 0
        Dim UVTransparency As Boolean = False

        ScatterGraph1.Plots(0).ClearData()
        ScatterGraph1.Plots(1).ClearData()
        wavelengths = Scan.wrapper.getWavelengths(spectrometerIndex)

        ' The first reading is discarded. The second is kept, unless the form has been hidden, in
        ' which case the method exits after restoring the dark-correction setting.
        For i As Integer = 0 To 1
            If i = 0 Then
                ' emptying
                pixels = RemoveHotPixels(Scan.wrapper.getSpectrum(spectrometerIndex))
            Else
                If Not Me.Visible Then
                    Scan.wrapper.setCorrectForElectricalDark(spectrometerIndex, 0)

                    Close12VOut()
                    Exit Sub
                End If
                IntensityLevel1333Counts = 0 : AveragePixelOfUVsignal = 0 : CalibrationAverageLevel = 0
                CalibrationLevelOK = False
                pixels = RemoveHotPixels(Scan.wrapper.getSpectrum(spectrometerIndex))


            End If

        Next

        For j As Integer = 0 To pixels.Length - 1
            ' Builds the dark-subtracted signal and its mean over the pixels between 539 and 700.
            If wavelengths(j) > 539 And wavelengths(j) < 700 Then

                Full(j) = pixels(j) - AveragedCalibrationDark(j)

                IntensityLevel1333Counts = IntensityLevel1333Counts + Full(j)
                AveragePixelOfUVsignal += 1

            End If
            ' For the LLG9 indicator, pixels in the three bands (540–558, 578–598 and 615–630) are
            ' summed and drawn on plot 0; all others go to plot 1. For any other indicator,
            ' CalibrationLevel stays 0.
            If SpotterIndicator = "LLG9" Then
                If wavelengths(j) > 540 And wavelengths(j) < 558 Or wavelengths(j) > 578 And wavelengths(j) < 598 Or wavelengths(j) > 615 And wavelengths(j) < 630 Then
                    CalibrationLevel += Full(j)
                    ScatterGraph1.Plots(0).PlotXYAppend(wavelengths(j), Full(j))
                Else
                    ScatterGraph1.Plots(1).PlotXYAppend(wavelengths(j), Full(j))
                    If wavelengths(j) > 697 And wavelengths(j) < 700 Then
                        If Full(j) > 400 Then
                            UVTransparency = True
                        End If
                    End If
                End If

                If Scan.wrapper.isSaturated(spectrometerIndex) Then
                    CalibrationLevelOK = True
                End If



            End If

        Next

        ' If no pixel falls inside the window, this is 0/0 on Double values and yields NaN rather
        ' than an exception.
        CalibrationAverageLevel = IntensityLevel1333Counts / AveragePixelOfUVsignal
        LabelResult.Text = CalibrationLevel

        LatestAveCount = CalibrationAverageLevel
        If SetMaxLevel Then

            MaxLevel = CalibrationLevel
            LabelResult.Text = MaxLevel
        Else
            ' Example: with MaxLevel 200000, a level of 3000 gives 1.5%, and the gauge reads 1.5,
            ' which passes because it is under 2. A level of 5000 gives 2.5% and fails.
            LabelResult.Text = FormatNumber(CalibrationLevel / MaxLevel * 100, 1) & "%"
            ''' writing the gauge here 
            If CalibrationLevel < 0 Then
                Gauge1.Value = 0
            ElseIf CalibrationLevel > MaxLevel Then
                Gauge1.Value = 100
            Else
                Gauge1.Value = CalibrationLevel / MaxLevel * 100
            End If
            ''' writting the UV transparency label  here 
            If Gauge1.Value < 2 Then
                PanelUV.BackColor = Color.LightGreen
                LabelUVPass.Text = "Pass: " & FormatNumber(CalibrationLevel / MaxLevel * 100, 1) & "%"
                If CalibrationLevel < 0 Then
                    LabelUVPass.Text = "Pass: 0.0%"
                End If
                LabelUVPass.Visible = True
                PictureBoxUVYes.Visible = True
                PanelUVIa.Visible = True
            Else
                PanelUV.BackColor = Color.LightPink
                LabelUVFail.Text = "Fail: " & FormatNumber(CalibrationLevel / MaxLevel * 100, 1) & "%"
                LabelUVFail.Visible = True
                PictureBoxUVNo.Visible = True
                PanelUVII.Visible = True
            End If
        End If

        Refresh()

        Close12VOut()

        LabelInitial.Text = "Ready for testing"
        LabelInitial.ForeColor = Color.Green
        Button2.Enabled = True
        ' After calibration, a MaxLevel below 100000 counts as failure and disables testing.
        ' Without administrator tools visible, both forms are closed.
        If SetMaxLevel Then
            PictureBox1.Visible = False
            If MaxLevel < 100000 Then
                LabelInitial.Text = "Autocalibration failed."
                LabelInitial.ForeColor = Color.Red
                Button2.Enabled = False
                MsgBox("Calibration failed. Please make sure you have inserted the bottom piece to the sample stage, and that the plug is inserted to the power outlet.", 0 + 0, "Notice!")
                Me.Cursor = Cursors.Default
                If Scan.AdministratorToolsToolStripMenuItem.Visible = False Then
                    Me.Close()
                    UVTransStart.Close()
                End If
            End If

        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts the worker only when it is idle, so repeated calls do not raise an error for a worker
    ''' that is already running.
    ''' </summary>
    Public Sub AcquireUVTransparencySpectrum()
        If BackgroundWorker1.IsBusy <> True Then
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub


    ''' <summary>
    ''' Reads the spectrum on the worker thread and leaves all processing to the completion handler.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        e.Result = Scan.wrapper.getSpectrum(spectrometerIndex)


        If BackgroundWorker1.CancellationPending Then
            Counter = 999999
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after each read and always restarts the worker, making a continuous
    ''' loop. It ends only through cancellation (Counter 999999), which does one more read and
    ''' closes the form, or when the form is hidden.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim AveragePixelOfUVsignal As Integer = 0
        Dim CalibrationAverageLevel As Double = 0
        Dim IntensityLevel1333Counts As Double = 0
        Dim LevelOK As Boolean = False
        Dim CalibrationLevel As Double = 0


        ' The first completion discards its spectrum, caching wavelengths before restarting.
        If Counter = 0 Then
            Counter += 1

            wavelengths = Scan.wrapper.getWavelengths(spectrometerIndex)
            BackgroundWorker1.RunWorkerAsync()
        ElseIf Counter = 999999 Then
            Scan.wrapper.getSpectrum(spectrometerIndex)
            Close12VOut()
            Me.Close()
        Else


            If Not Me.Visible Then
                Scan.wrapper.setCorrectForElectricalDark(spectrometerIndex, 0)

                Close12VOut()
                Exit Sub
            End If

            CalibrationLevel = 0
            IntensityLevel1333Counts = 0 : AveragePixelOfUVsignal = 0 : CalibrationAverageLevel = 0
            LevelOK = False
            pixels = RemoveHotPixels(e.Result)
            wavelengths = Scan.wrapper.getWavelengths(spectrometerIndex)

            ScatterGraph1.Plots(0).ClearData()


            For j As Integer = 0 To pixels.Length - 1


                ' The window here stops at 690, not 700 as in AcquireUVSignal. The bands are
                ' summed without any check of SpotterIndicator.
                If wavelengths(j) > 539 And wavelengths(j) < 690 Then

                    Full(j) = pixels(j) - AveragedCalibrationDark(j)
                    IntensityLevel1333Counts = IntensityLevel1333Counts + Full(j)
                    AveragePixelOfUVsignal += 1

                End If
                If wavelengths(j) > 540 And wavelengths(j) < 558 Then
                    CalibrationLevel += Full(j)
                End If
                If wavelengths(j) > 578 And wavelengths(j) < 598 Then
                    CalibrationLevel += Full(j)
                End If
                If wavelengths(j) > 615 And wavelengths(j) < 630 Then
                    CalibrationLevel += Full(j)
                End If


                ' Every pixel is plotted, including those whose Full value was not refreshed on
                ' this pass.
                ScatterGraph1.Plots(0).PlotXYAppend(wavelengths(j), Full(j))

                If Scan.wrapper.isSaturated(spectrometerIndex) Then
                    LevelOK = True
                End If
            Next

            CalibrationAverageLevel = IntensityLevel1333Counts / AveragePixelOfUVsignal
            LabelResult.Text = CalibrationLevel
            LatestAveCount = CalibrationAverageLevel

            ' Counter reaches 2 on the second processed spectrum, which is the third read. That
            ' sum becomes MaxLevel for later percentages.
            If Counter = 2 Then


                MaxLevel = CalibrationLevel
            End If


            LabelResult.Refresh()
            ' Reads the gauge value left by the last AcquireUVSignal call, since this handler
            ' never updates Gauge1.
            If Gauge1.Value < 2 Then
                LabelPass.Visible = True
            Else
                LabelPass.Visible = False
            End If
            ScatterGraph1.Refresh()


            Counter += 1
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ScatterGraph1_PlotDataChanged(sender As Object, e As NationalInstruments.UI.XYPlotDataChangedEventArgs) Handles ScatterGraph1.PlotDataChanged

    End Sub

    Private Sub Panel14_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelRaman.Paint

    End Sub

    ''' <summary>
    ''' Clears every Raman and UV result indicator and the gauge before the test, so no verdict from
    ''' the previous run stays visible.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        LabelInitial.Text = "Testing..."
        Refresh()

        ScatterGraph2.Plots(0).ClearData()
        PanelRaman.BackColor = Color.LightGray
        LabelDiamond.Visible = False
        LabelNotDiamond.Visible = False
        PictureBoxRamanYes.Visible = False
        PictureBoxRamanNo.Visible = False
        PanelRamanOK.Visible = False
        PanelRamanFail.Visible = False

        PanelUV.BackColor = Color.LightGray
        LabelUVFail.Visible = False
        LabelUVPass.Visible = False
        PictureBoxUVYes.Visible = False
        PictureBoxUVNo.Visible = False
        LabelUVFail.Text = "Fail"
        LabelUVPass.Text = "Pass"

        Gauge1.Value = 0
        PanelUVIa.Visible = False
        PanelUVII.Visible = False

        LabelNotPerfomed.Visible = False

        LabelNotPerfomed.Visible = False
        PanelSkipped.Visible = False
        Refresh()

        Threading.Thread.Sleep(100)
        ' Skip checked runs only the UV measurement. Otherwise the Raman check decides whether the
        ' UV measurement runs at all.
        If CheckBoxSkip.Checked = False Then
            DiamondRamantest()
        Else
            Me.Cursor = Cursors.WaitCursor
            AcquireUVSignal()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub RectangleShape1_Click(sender As System.Object, e As System.EventArgs) Handles RectangleShape1.Click

    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomAroundPoint
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomAroundPoint
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' Besides setting the zoom mode, this button also restores the graph's full view with
        ' ResetZoomPan.
        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomAroundPoint
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomAroundPoint
        ScatterGraph1.ResetZoomPan()
    End Sub
End Class
