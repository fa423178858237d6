''' <summary>
''' Runs a laser-calibration dialog. Aloita checks power, reads the exposure time, averages a dark
''' spectrum and opens the shutter; GetCalib then takes dark-subtracted spectra, plots them against
''' Knob1's scale and decides whether the calibration piece is present. GetFirstDifference passes
''' the plotted curve to an external helper through tempA.txt and tempB.txt, finds a sign change in
''' the curve it returns, and moves Knob1 by the resulting offset. Applying, by hand or
''' automatically, copies Knob1 back to Scan and marks the calibration done, while cancel, closing
''' and Timer1 restore Scan's integration time and close the shutter. The steps share state kept
''' outside this class, such as AveragedCalibrationDark, LaserCalibrationStandardExposureTime and
''' NumericUpDownExpLocked.
''' </summary>
Public Class Calibration2
    Private Sub Calibration2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Public Sub Aloita()
        Calibration1.Close()

        ' A result of 0 from TestPower is treated as a power failure, and the dialog closes before
        ' any spectrometer or shutter call is made.
        Dim GeneralTestForError As Integer = ModuleGPIO.TestPower()

        If GeneralTestForError = 0 Then
            MsgBox("Power failure detected. Please verify the system is powered and try again.", MsgBoxStyle.Critical, "Measurement aborted")
            Me.Close()
            Exit Sub
        End If

        ' Knob1 starts from Scan's current value, and the apply buttons write it back to the same
        ' control, so a cancelled calibration leaves Scan unchanged.
        Knob1.Value = Scan.NumericUpDown1.Value
        ' The lock stays set while NumericUpDownExp is set in code, so its ValueChanged handler
        ' neither writes the ini file nor starts GetCalib. The lock is released only after the
        ' value has been set and a short pause.
        NumericUpDownExpLocked = True
        Dim MyTempIniFile As IniFile = New IniFile("")

        ' A spectrometer-specific ini in Tools wins over QuavaLia.ini. GetCalib and
        ' NumericUpDownExp_ValueChanged repeat this choice and must stay in step with it.
        SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
        If SpectrometerSpesificIniFileExists = True Then
            MyTempIniFile.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
        Else
            MyTempIniFile.SetFileName(App_Path() & "\QuavaLia.ini")
        End If

        ' The exposure is kept in milliseconds, as Label1 shows, and it is multiplied by 1000
        ' before it goes to setIntegrationTime, so the default of 80 is sent as 80000.
        LaserCalibrationStandardExposureTime = CDbl(MyTempIniFile.GetString("Settings", "LaserCalibrationStandardExposureTime", "80"))
        NumericUpDownExp.Value = LaserCalibrationStandardExposureTime

        Threading.Thread.Sleep(200)
        NumericUpDownExpLocked = False
        Refresh()

        Dim CurrentSpectrum() As Double

        Dim AveragedCurrentSpectrum(SpectrometerPixelCount) As Double
        Dim CurrentSpectrum0(SpectrometerPixelCount) As Double
        Dim Spectrums As Integer = 3
        Dim SpectrumWavelenghts As Double()
        Dim CurrentSpectrumCorrWavel As Double
        Dim Spectrum As [Double]()
        Dim ConversionFactor As Double = 1


        ReDim Spectrum(0 To 5000)
        ReDim CurrentSpectrum(0 To Spectrums)

        Scan.wrapper.setIntegrationTime(spectrometerIndex, LaserCalibrationStandardExposureTime * 1000)
        Label1.Text = "Acquiring dark spectrum for exposure time " & LaserCalibrationStandardExposureTime & " ms..."
        Label1.Refresh()

        Label3.Text = "Waiting for next exposure time cycle..."
        Label3.Refresh()

        ScatterGraph1.Refresh()
        Refresh()

        ' Read 0 is taken just after the integration time changes and is thrown away, and any
        ' error from it is ignored. Only reads 1 to 3 enter the average.
        For x = 0 To Spectrums
            If x = 0 Then
                Try
                    CurrentSpectrum = Scan.wrapper.getSpectrum(spectrometerIndex)
                Catch
                End Try
            Else
                Label3.Text = "Acquiring Dark Spectrum: " & x & "/" & Spectrums & "..."
                Label3.Refresh()

                CurrentSpectrum = RemoveHotPixels(Scan.wrapper.getSpectrum(spectrometerIndex))
                SpectrumWavelenghts = Scan.wrapper.getWavelengths(spectrometerIndex)
                ScatterGraph1.Plots(0).ClearData()

                For j = 0 To CurrentSpectrum.Length - 1
                    If j >= FirstPixelOfTheSpectrometer And j <= LastPixelOfTheSpectrometer Then
                        Spectrum(j) = CurrentSpectrum(j)

                        If x = 1 Then

                            AveragedCalibrationDark(j) = Spectrum(j)

                        Else
                            ' This is a running mean over the reads so far. For one pixel that
                            ' reads 10, 20 and 30, the stored value becomes 10, then (10*1+20)/2 =
                            ' 15, then (15*2+30)/3 = 20. Pixels outside
                            ' FirstPixelOfTheSpectrometer to LastPixelOfTheSpectrometer keep
                            ' whatever they held before.
                            AveragedCalibrationDark(j) = (AveragedCalibrationDark(j) * (x - 1) + Spectrum(j)) / x
                        End If

                    End If
                Next j

                ScatterGraph1.Refresh()
            End If
        Next

        ' The shutter opens only after the dark average is complete, so the dark reads contain no
        ' laser light. Timer1 then starts the idle timeout, and the knob and button handlers
        ' switch it off.
        OpenShutter(ShutterOpenDelay)
        GetCalib(True)
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Finds where the helper's output curve crosses from positive to negative inside an x window,
    ''' interpolates the crossing point, and shifts Knob1 by the scale difference between that point
    ''' and 1331.8. With CalibAfter = 1 it acquires again at the new knob value.
    ''' </summary>
    Public Sub GetFirstDifference(ByVal CalibAfter As Integer)
        ScatterGraph1.Plots(1).ClearData()

        Dim yData() As Double = ScatterGraph1.Plots(0).GetYData
        Dim xData() As Double = ScatterGraph1.Plots(0).GetXData

        ' tempA.txt holds a header line with the first x value and the spacing taken from the
        ' first two points, then one y value per line. This assumes plot 0 has evenly spaced x
        ' values and at least two points.
        Dim MyFileWriter As System.IO.TextWriter = System.IO.File.CreateText(App_Path() & "\Tools\tempA.txt")
        MyFileWriter.WriteLine(xData(0) & "," & xData(1) - xData(0))

        Dim MaxY As Double = 0

        For j = 0 To UBound(yData)
            MyFileWriter.WriteLine(yData(j))
            If yData(j) > MaxY Then MaxY = yData(j)
        Next
        MyFileWriter.Close()

        ' The old tempB.txt is deleted before the helper starts, so a file left over from an
        ' earlier pass can't be read as this pass's result.
        System.IO.File.Delete(App_Path() & "\Tools\tempB.txt")
        Dim backgroundCorThread As New System.Threading.Thread(AddressOf GET1STDIFF)
        backgroundCorThread.Start()
        ' The caller sleeps for the same BackgroundCorrectionDelay that GET1STDIFF waits before it
        ' kills the helper, so tempB.txt is present only if the helper wrote it within that time.
        ' If it is missing, plot 1 stays empty.
        Threading.Thread.Sleep(BackgroundCorrectionDelay)

        If System.IO.File.Exists(App_Path() & "\Tools\tempB.txt") = True Then
            Dim linesB() As String = System.IO.File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            Dim count As Integer = 0
            GetMax()

            For Each sB As String In linesB
                If count > 0 Then
                    ' The first line of tempB.txt is skipped, and line n is paired with
                    ' xData(n-1), so the returned values line up one-to-one with the x values of
                    ' plot 0.
                    ScatterGraph1.Plots(1).PlotXYAppend(xData(count - 1), sB)
                End If
                count += 1
            Next
        End If

        ScatterGraph1.Refresh()

        SPAMSPline_for_calib()

        Dim yData1() As Double = ScatterGraph1.Plots(1).GetYData
        Dim xData1() As Double = ScatterGraph1.Plots(1).GetXData
        Dim iii As Integer
        Dim y1 As Double
        Dim y2 As Double
        Dim x1 As Double
        Dim x2 As Double
        Dim isa As Double
        Dim a As Double
        Dim RamanPeak As Double

        ' The scan stops at the first point inside the window 1316 to 1347 whose value is
        ' negative, and it uses that point and the one before it as the two ends of a line.
        For iii = 1 To UBound(xData1)
            If xData1(iii) > 1316 And xData1(iii) < 1347 Then
                If yData1(iii) < 0 Then
                    y1 = yData1(iii - 1)
                    y2 = yData1(iii)
                    x1 = xData1(iii - 1)
                    x2 = xData1(iii)
                    Exit For
                End If
            End If
        Next
        ' y = kx + a 
        isa = (y2 - y1) / (x2 - x1)
        ' If no negative value is found, x1, x2, y1 and y2 all stay 0, so the slope is 0/0 = NaN
        ' and every later result is NaN. Example: (1330, 2) and (1332, -2) give slope -2, a =
        ' 2662, and a crossing at 1331.
        a = y1 - isa * x1

        ' 0 = k * x + a
        RamanPeak = (0 - a) / isa
        Dim CorrectedWavelength As Double = GetWavelengthScale(Knob1.Value, 1331.8)
        Dim PreviousWavelength As Double = GetWavelengthScale(Knob1.Value, RamanPeak)
        Dim DifferenceInNM As Double = CorrectedWavelength - PreviousWavelength

        ' Both scale values use the current knob value, and their difference moves the knob.
        ' Example: results of 100.4 and 100.1 give a difference of 0.3, so a knob value of 50
        ' becomes 49.7.
        Dim targetKnobValue As Double = Knob1.Value - DifferenceInNM
        If targetKnobValue > Knob1.Range.Maximum Then targetKnobValue = Knob1.Range.Maximum
        If targetKnobValue < Knob1.Range.Minimum Then targetKnobValue = Knob1.Range.Minimum

        ' The cursor marks the crossing at half the largest y value in plot 0, but only when the
        ' crossing lies within the graph's current x range.
        If (RamanPeak > ScatterGraph1.XAxes(0).Range.Minimum) And (RamanPeak < ScatterGraph1.XAxes(0).Range.Maximum) Then
            ScatterGraph1.Cursors(1).XPosition = RamanPeak
            ScatterGraph1.Cursors(1).YPosition = MaxY / 2
            ScatterGraph1.Cursors(1).Visible = True
        End If

        ScatterGraph1.Refresh()

        ' The clamp above leaves NaN as it is, because every comparison with NaN is false. That is
        ' why NaN needs its own branch here.
        If Double.IsNaN(targetKnobValue) Then
            ' No sign change was found in the window, so the knob stays where it is.
        ElseIf (targetKnobValue > Knob1.Range.Minimum) And (targetKnobValue < Knob1.Range.Maximum) Then
            Knob1.Value = targetKnobValue
        Else
            If targetKnobValue > Knob1.Range.Maximum Then
                Knob1.Value = Knob1.Range.Maximum
            Else
                Knob1.Value = Knob1.Range.Minimum
            End If
        End If

        ' GetCalib(False) takes a new spectrum at the moved knob position, so the next call of
        ' this method works on up-to-date data in plot 0.
        If CalibAfter = 1 Then
            GetCalib(False)
        Else
            Threading.Thread.Sleep(300)
            ScatterGraph1.Cursors(1).Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Runs on a background thread. It starts handle32.exe in the Tools folder with its console
    ''' redirected and sends command lines naming tempA.txt as input and tempB.txt as output. After
    ''' BackgroundCorrectionDelay it kills the process whether or not the process has finished.
    ''' </summary>
    Public Sub GET1STDIFF()

        Dim NewProcess As New System.Diagnostics.Process
        Dim RedirectStandardOutput As System.IO.StreamReader
        Dim ProcessInputWriter As System.IO.StreamWriter
        Dim startInfo As New System.Diagnostics.ProcessStartInfo
        startInfo.FileName = App_Path() & "\Tools\handle32.exe"
        startInfo.WorkingDirectory = App_Path() & "/Tools/"
        startInfo.RedirectStandardInput = True
        startInfo.RedirectStandardOutput = True
        startInfo.UseShellExecute = False

        startInfo.CreateNoWindow = True
        NewProcess.StartInfo = startInfo

        NewProcess.Start()

        RedirectStandardOutput = NewProcess.StandardOutput
        ProcessInputWriter = NewProcess.StandardInput
        ProcessInputWriter.WriteLine("DIF")
        ProcessInputWriter.WriteLine("tempA.txt")
        ProcessInputWriter.WriteLine("tempA.txt")
        ProcessInputWriter.WriteLine("1")
        ProcessInputWriter.WriteLine(Chr(13))
        ProcessInputWriter.WriteLine("SAV")
        ProcessInputWriter.WriteLine("tempB.txt")
        ProcessInputWriter.WriteLine(Chr(13))

        Threading.Thread.Sleep(BackgroundCorrectionDelay)
        NewProcess.Kill()
        NewProcess.Close()

    End Sub

    ''' <summary>
    ''' Takes reads 1 to 3 at Knob1's current value and keeps a running mean of each raw value times
    ''' ConversionFactor minus the dark average. The mean goes to plots 0 and 2. Plot 0 is cleared
    ''' on each pass, while plot 2 is not cleared here.
    ''' </summary>
    Public Sub GetCalib(ByVal CheckForDiamond As Boolean)
        Dim MinValue As Double

        Dim ScaledSignal As Double

        Dim Max_Raman As Double
        Dim CurrentSpectrum As Double()
        Dim CurrentSpectrum0(SpectrometerPixelCount) As Double
        Dim CalibratedSpectrum(SpectrometerPixelCount) As Double


        Dim SpectrumWavelenghts As Double()
        Dim ConversionFactor As Double = 1


        LabelID.Visible = False
        LabelError.Visible = False

        Scan.wrapper.setIntegrationTime(spectrometerIndex, LaserCalibrationStandardExposureTime * 1000)
        Label1.Text = "Acquiring calibration spectrum..."
        ScatterGraph1.Refresh()
        Refresh()

        ' In a WinForms label, && shows as a single ampersand.
        Label3.Text = "Opening shutter && waiting for next exposure cycle..."
        Label3.Refresh()

        Dim MyTempIniFile As IniFile = New IniFile("")

        SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
        If SpectrometerSpesificIniFileExists = True Then
            MyTempIniFile.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
        Else
            MyTempIniFile.SetFileName(App_Path() & "\QuavaLia.ini")
        End If

        ' A nonzero LaserCalibrationStandardMinSignal in the ini overrides the default threshold,
        ' which is a thirtieth of LinearityCorrectedSaturationLevel. For example, a level of 60000
        ' gives 2000.
        Dim MinSignalLevel As Integer = MyTempIniFile.GetInteger("Settings", "LaserCalibrationStandardMinSignal", "0")
        If MinSignalLevel <> 0 Then
            MinValue = MinSignalLevel
        Else
            MinValue = LinearityCorrectedSaturationLevel / 30
        End If
        ' The threshold and where it came from are shown only when Mode matches this exact string.
        If Mode = "ADM3ei2fa" Then
            If MinSignalLevel <> 0 Then
                LabelMinimumSignalValue.Text = MinValue & "(ini-file)"
            Else
                LabelMinimumSignalValue.Text = MinValue & "(calculated)"
            End If

            LabelMinimumSignalValue.Visible = True
            LabelMinimumSignal.Visible = True
        End If

        Dim DiamondDetected As Boolean = False

        For x = 0 To 3
            If x = 0 Then
                CurrentSpectrum = Scan.wrapper.getSpectrum(spectrometerIndex)
            Else
                Label3.Text = "Acquiring spectrum " & x
                Label3.Refresh()
                CurrentSpectrum = RemoveHotPixels(Scan.wrapper.getSpectrum(spectrometerIndex))
                SpectrumWavelenghts = Scan.wrapper.getWavelengths(spectrometerIndex)

                Dim CurrentSpectrumCorrWavel As Double

                ScatterGraph1.Cursors(1).Visible = False

                ScatterGraph1.Plots(0).ClearData()

                For j = 0 To CurrentSpectrum.Length - 1
                    If j >= FirstPixelOfTheSpectrometer And j <= LastPixelOfTheSpectrometer Then
                        CurrentSpectrumCorrWavel = GetRamanScale(Knob1.Value, SpectrumWavelenghts(j))
                        CurrentSpectrum0(j) = CurrentSpectrum(j)

                        If x = 1 Then

                            CalibratedSpectrum(j) = CurrentSpectrum0(j) * ConversionFactor - AveragedCalibrationDark(j)

                        Else
                            CalibratedSpectrum(j) = CalibratedSpectrum(j) * (x - 1) + (ConversionFactor * CurrentSpectrum0(j) - AveragedCalibrationDark(j))
                            CalibratedSpectrum(j) = CalibratedSpectrum(j) / x

                        End If

                        ScatterGraph1.Plots(0).PlotXYAppend(CurrentSpectrumCorrWavel, CalibratedSpectrum(j))
                        ScatterGraph1.Plots(2).PlotXYAppend(CurrentSpectrumCorrWavel, CalibratedSpectrum(j))


                        If CheckForDiamond = True Then
                            ' The peak check uses raw values that are not dark-subtracted, within
                            ' 1300.8 to 1363.8 on Knob1's scale. Max_Raman keeps the largest value
                            ' over all three reads, and any one value above MinValue counts as
                            ' detection.
                            If CurrentSpectrumCorrWavel >= 1300.8 And CurrentSpectrumCorrWavel <= 1363.8 Then
                                If CurrentSpectrum0(j) > Max_Raman Then
                                    Max_Raman = CurrentSpectrum0(j)
                                End If

                                If CurrentSpectrum0(j) > MinValue Then
                                    DiamondDetected = True
                                End If
                            End If

                            ' ScaledSignal keeps the raw value of the last pixel between 555 and
                            ' 560 on the wavelength axis in the last read. It is the reference for
                            ' the 4x ratio test below.
                            If SpectrumWavelenghts(j) >= 555 And SpectrumWavelenghts(j) <= 560 Then
                                ScaledSignal = CurrentSpectrum0(j)
                            End If
                        End If
                    End If
                Next j
            End If
        Next

        SPAMSPline_for_calib()

        Dim maxDataVal As Double = 0
        For i As Integer = 0 To UBound(CalibratedSpectrum) - 1
            If CalibratedSpectrum(i) > maxDataVal Then maxDataVal = CalibratedSpectrum(i)
        Next

        If CheckForDiamond = True Then
            If DiamondDetected = True Then
                ' Both the threshold and the ratio test must pass. For example, Max_Raman 5000
                ' against ScaledSignal 1000 passes, since 5000 > 4000. On failure both apply
                ' buttons are disabled and the method returns before the status text changes.
                If Max_Raman > 4 * (ScaledSignal) Then
                    LabelID.Visible = True
                    Button3.Enabled = True
                    Button2.Enabled = True
                    Refresh()
                Else
                    LabelID.Visible = False
                    LabelError.Text = "Diamond calibration piece was not detected."
                    LabelError.Visible = True
                    Button3.Enabled = False
                    Button2.Enabled = False
                    Refresh()
                    Exit Sub
                End If
            Else
                LabelID.Visible = False
                LabelError.Text = "Diamond calibration piece was not detected"
                LabelError.Visible = True
                Button3.Enabled = False
                Button2.Enabled = False
                Refresh()
                Exit Sub
            End If
        End If

        Label3.Text = "Please check spectrum..."
        Label3.Refresh()

        ScatterGraph1.Refresh()
    End Sub

    'CALIB MAN
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        GetCalib(False)
    End Sub

    'CALIB APPLY
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Timer1.Enabled = False


        CloseShutter()
        ' The knob value becomes Scan's setting before the form closes. Close also raises
        ' FormClosing, which sets the integration time and closes the shutter once more.
        Scan.NumericUpDown1.Value = Knob1.Value

        NumericUpDownExpLocked = True

        CalibrationDone = True
        LatestCalibration = 0
        Scan.LabelCalibration.Text = "Laser calibration: " & LatestCalibration & " minutes ago"
        WarningGiven = False

        Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)

        Me.Hide()


        ' The tip dialog is modal and owned by Scan. Close runs only after the user dismisses it.
        Dim MyIniFile As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        ' The tip setting is always read from QuavaLia.ini, never from the
        ' spectrometer-specific file.
        Dim ShowCalibTipVal As String = MyIniFile.GetString("Tips", "ShowTipCalibSuccess", "True")

        If ShowCalibTipVal = "True" Then
            CalibrationReady.Owner = Scan
            CalibrationReady.ShowDialog()
            CalibrationReady.Activate()
        End If

        Close()
    End Sub

    ''' <summary>
    ''' Releasing the knob switches off the idle timeout and takes a new spectrum at the new value
    ''' with the diamond check.
    ''' </summary>
    Private Sub Knob1_MouseUp(sender As Object, e As MouseEventArgs) Handles Knob1.MouseUp
        Label17.Text = "clicking the AutoCalibration- button."
        Label17.Refresh()
        AcceptButton = Button2
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        ScatterGraph1.Annotations(0).Visible = False
        GetCalib(True)
        Cursor = Cursors.Default
    End Sub

    'CANCEL
    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)
        CloseShutter()
        NumericUpDownExpLocked = True
        Close()
    End Sub

    Private Sub NumericUpDownExp_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownExp.ValueChanged
        ' This runs only when the user changes the value. The new exposure is saved to the ini
        ' file that Aloita chose and then used at once for a new acquisition.
        If NumericUpDownExpLocked = False Then
            LaserCalibrationStandardExposureTime = NumericUpDownExp.Value

            Dim MyTempIniFile As IniFile = New IniFile("")
            SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
            If SpectrometerSpesificIniFileExists = True Then
                MyTempIniFile.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
            Else
                MyTempIniFile.SetFileName(App_Path() & "\QuavaLia.ini")
            End If

            MyTempIniFile.WriteInteger("Settings", "LaserCalibrationStandardExposureTime", NumericUpDownExp.Value)
            Cursor = Cursors.WaitCursor
            GetCalib(True)
            Cursor = Cursors.Default
        End If
    End Sub

    'AUTOCALIB
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        GetFirstDifference(1)
        GetFirstDifference(1)
        GetFirstDifference(1)
        ScatterGraph1.Annotations(0).Visible = True
        CloseShutter()

        Scan.NumericUpDown1.Value = Knob1.Value
        NumericUpDownExpLocked = True

        'calibration done:
        CalibrationDone = True
        LatestCalibration = 0
        Scan.LabelCalibration.Text = "Laser calibration: " & LatestCalibration & " minutes ago"
        WarningGiven = False


        Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)
        Cursor = Cursors.Default
        Me.Hide()


        Dim MyIniFile As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        Dim ShowCalibTipVal As String = MyIniFile.GetString("Tips", "ShowTipCalibSuccess", "True")

        If ShowCalibTipVal = "True" Then
            CalibrationReady.Owner = Scan
            CalibrationReady.ShowDialog()
            CalibrationReady.Activate()
        End If

        Close()
    End Sub

    Private Sub Label5_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub Panel12_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel12.Paint

    End Sub

    ''' <summary>
    ''' Runs on every way the form closes, including the title bar, so Scan's integration time is
    ''' restored and the shutter is closed even when no button was used.
    ''' </summary>
    Private Sub Calibration2_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)
        CloseShutter()
        NumericUpDownExpLocked = True
    End Sub

    ''' <summary>
    ''' Idle timeout: the form is hidden before the message box, so the message appears on its own,
    ''' and closing afterwards again runs the FormClosing cleanup.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)
        CloseShutter()
        NumericUpDownExpLocked = True
        Me.Hide()
        MsgBox("Calibration procedure was aborted after being idle for 60 seconds.", MsgBoxStyle.OkOnly, "Calibration aborted")
        Close()
    End Sub

    Private Sub GroupBox1_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub ScatterGraph1_PlotDataChanged(sender As Object, e As NationalInstruments.UI.XYPlotDataChangedEventArgs) Handles ScatterGraph1.PlotDataChanged
    End Sub

    Private Sub Knob1_AfterChangeValue(sender As Object, e As NationalInstruments.UI.AfterChangeNumericValueEventArgs) Handles Knob1.AfterChangeValue

    End Sub
End Class
