Imports System.IO
Imports PelvoVex

''' <summary>
''' Raman and PL acquisition with the simulated spectrometer (QE-PRO, serial QEP00001). There is no licence
''' key for it, so the licence check in InitializeSpectrometer opens the License form; the jobs behind the
''' check start from the state the check leaves after a good key (Connected below), and no key is written.
''' </summary>
Public Class AcquisitionTests

    ''' <summary>
    ''' A Raman spectrum in counts per second of exposure: a sloping fluorescence background and the diamond
    ''' line at 1332 cm-1 (572.6 nm with the 532 nm laser), written to a temp file the simulated spectrometer
    ''' reads.
    ''' </summary>
    Private Shared Function SpectrumFile() As String
        ' The file name is fixed, so each call overwrites the same temp file. Connected calls this
        ' function every time it runs.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "acq-raman.txt")
        Dim lines As New List(Of String)
        ' 400 points at 0.45 nm steps cover 530 to 709.55 nm (530 + 399 × 0.45).
        For i = 0 To 399
            Dim nm = 530 + i * 0.45
            ' The background rises 40 counts per nm, so at 600 nm it is 20000 + 40 × 70 = 22800.
            ' The line is a Gaussian with a 1/e half-width of 0.4 nm. The grid misses 572.6
            ' itself; the nearest points are 572.3 and 572.75. At 572.75 the line adds 100000 ×
            ' exp(−0.375²) ≈ 86900, so the highest point still sits on the line.
            Dim counts = 20000 + 40 * (nm - 530) + 100000 * Math.Exp(-((nm - 572.6) / 0.4) ^ 2)
            ' Invariant culture always writes '.' as the decimal mark, whatever the machine's
            ' regional settings, and a tab separates the two columns.
            lines.Add(nm.ToString(Globalization.CultureInfo.InvariantCulture) & vbTab & counts.ToString(Globalization.CultureInfo.InvariantCulture))
        Next
        File.WriteAllLines(path, lines)
        Return path
    End Function

    ''' <summary>
    ''' The program started, the simulated spectrometer opened and the state InitializeSpectrometer sets after a
    ''' good key (Scan.6.vb, after the licence check) for a QE-PRO on a QuavaLia-532SG: 100 ms exposure, 3 averages,
    ''' laser at 532 nm, cooling on, calibration done. Electric dark correction is off (the ini setting
    ''' ElectricDarkCorrection=False), so the dark level is taken off by the dark spectrum alone.
    ''' </summary>
    Private Shared Function Connected() As Scan
        ' The variable is set first, so the file path is already in place when
        ' openAllSpectrometers runs further down.
        Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", SpectrumFile())
        Dim main = Ui.StartProgram()
        ' If a License form is still open, it is closed here. It then neither blocks the UI nor
        ' answers later OpenForm(Of License) checks, such as the one in
        ' FindSpectrometerStopsAtTheLicenceForm.
        If Ui.OpenForm(Of License)() IsNot Nothing Then Ui.OpenForm(Of License)().Close()
        SoftwareMode = "Ram"
        Scan.wrapper.openAllSpectrometers()
        spectrometerIndex = 0
        ' Serial and model are read from device 0, the same index stored in spectrometerIndex just
        ' above.
        ConnectedSpectrometer = Scan.wrapper.getSerialNumber(0)
        ConnectedSpectrometerModel = Scan.wrapper.getName(0)
        Hardware = "PelvoVexSG"
        DefaultFingerprintZoneMin = 200 : DefaultFingerprintZoneMax = 1600
        MinShift = 245 : MaxShift = 4500
        PreScanMaxTimeRaman = 6000 : PreScanMaxTimePL = 6000
        PreScanMaxCountRaman = 52000 : PreScanMaxCountPL = 52000 : PreScanTimeRaman = 250
        main.NumericUpDown1.Value = 532
        UseIntensityCalibration = False
        main.NumericUpDownIntTime.Minimum = 8
        main.NumericUpDownAverages.Value = 3
        main.NumericUpDownIntTime.Value = 100
        ' The exposure is passed to the wrapper in microseconds: 100000 µs is the 100 ms in
        ' NumericUpDownIntTime.
        Scan.wrapper.setIntegrationTime(0, 100000)
        Scan.wrapper.setCorrectForElectricalDark(0, 0)
        LinearityCorrectedSaturationLevelSafetyFactor = 0.87
        CalculateSaturationTreshold()
        FirstPixelOfTheSpectrometer = 1 : LastPixelOfTheSpectrometer = 1023
        SpectrometerScale = Scan.wrapper.getWavelengths(0)
        ' UBound gives the highest index of the wavelength array, not its element count, and that
        ' index is what is stored here.
        SpectrometerPixelCount = UBound(SpectrometerScale)
        EnableAllSpectrometerRelatedControls()
        main.ThermoelectricCoolingToolStripMenuItem.Enabled = True
        ' Cooling is switched on with a −20 °C setpoint. CloseConnectionStopsCooling later checks
        ' that closing the connection disables the cooling menu item again.
        Scan.wrapper.getFeatureControllerThermoElectric(0).setTECEnable(True)
        Scan.wrapper.getFeatureControllerThermoElectric(0).setDetectorSetPointCelsius(-20)
        CalibrationDone = True
        Return main
    End Function

    ''' <summary>
    ''' Closes the modal dialog of the given type as soon as it shows (as a user clicks it away), so a
    ''' ShowDialog in the code under test returns. The function returned stops this and tells how many it closed.
    ''' </summary>
    Private Shared Function DismissDialogs(Of T As Form)() As Func(Of Integer)
        ' closed is captured by both lambdas below, so the Tick handler and the returned function
        ' share one counter.
        Dim closed = 0
        ' Tick is raised on the UI thread's message loop. A ShowDialog in the code under test runs
        ' its own modal loop, so ticks keep arriving while that code is blocked, and the dialog is
        ' closed from inside that loop.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f = Ui.OpenForm(Of T)()
                                   ' Only a form shown modally is closed; a modeless instance of
                                   ' the same type is left open. Each close adds one to the count.
                                   If f IsNot Nothing AndAlso f.Modal Then f.Close() : closed += 1
                               End Sub
        timer.Start()
        ' The caller must call the returned function: it stops the timer and reads the count.
        ' Until then, the timer keeps closing dialogs of type T.
        Return Function()
                   timer.Stop()
                   Return closed
               End Function
    End Function

    ''' <summary>Waits until the form of the type is closed (or the time is over).</summary>
    Private Shared Sub WaitClosed(Of T As Form)(seconds As Integer)
        ' This first pause gives the job time to open its form. Without it, OpenForm could still
        ' return Nothing, and the wait below would end before the form even appears.
        Ui.Wait(200)
        ' A form that is closed and a form that is only hidden both count as done. The Boolean
        ' result is ignored, so a timeout does not fail here; the assertions that follow catch it.
        Ui.WaitFor(Function() Ui.OpenForm(Of T)() Is Nothing OrElse Not Ui.OpenForm(Of T)().Visible, seconds)
    End Sub

    ''' <summary>The spectrum in the graph is a full one with its highest point on the diamond line (1332 cm-1).</summary>
    Private Shared Sub AssertTheRamanLine(main As Scan)
        Dim x = main.ScatterGraph1.Plots(0).GetXData()
        Dim y = main.ScatterGraph1.Plots(0).GetYData()
        ' The failure message joins everything in Ui.Messages, so a failed check shows what the
        ' program reported.
        Assert.True(x.Length > 500, String.Join("|", Ui.Messages))
        ' Array.IndexOf returns the first index holding the highest count. For 572.6 nm with a 532
        ' nm laser, the shift is 1e7/532 − 1e7/572.6 ≈ 18797.0 − 17464.2 = 1332.8 cm-1, inside
        ' 1325–1340.
        Assert.InRange(x(Array.IndexOf(y, y.Max())), 1325, 1340)
    End Sub

    <Fact>
    Public Sub DarkThenFullShowsTheDarkCorrectedSpectrum()
        Ui.Run(Sub()
                   Dim main = Connected()
                   ' with 3 averages, and with 1 (the dark is then the one spectrum taken)
                   For Each averages In {3, 1}
                       main.NumericUpDownAverages.Value = averages
                       ' Each pass takes a fresh dark at the current number of averages before the
                       ' full scan that uses it.
                       main.DarkSpectrumToolStripMenuItem.PerformClick()
                       WaitClosed(Of Dark)(20)
                       ' The dark's exposure must match the 100 ms integration time.
                       ' FullScanRefusesAStaleDark shows that a mismatch keeps the Full form from
                       ' opening.
                       Assert.Equal(100, LatestDarkSpectrumIntegrationtime)
                       main.FullScanToolStripMenuItem.PerformClick()
                       WaitClosed(Of Full)(20)
                       AssertTheRamanLine(main)
                       ' away from the line, the counts are the file's background for 100 ms with the dark taken off
                       Dim nm = main.ScatterGraph1.Plots(3).GetXData()
                       Dim counts = main.ScatterGraph1.Plots(3).GetYData()
                       For i = 0 To nm.Length - 1
                           ' The file holds counts per second, so 100 ms gives 0.1 × background.
                           ' At 600 nm that is 0.1 × 22800 = 2280, accepted from 2265 to 2295.
                           ' Points within 3 nm of 572.6 are skipped, because the line itself lies
                           ' there.
                           If Math.Abs(nm(i) - 572.6) > 3 Then Assert.InRange(counts(i), 0.1 * (20000 + 40 * (nm(i) - 530)) - 15, 0.1 * (20000 + 40 * (nm(i) - 530)) + 15)
                       Next
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' The spectrum a full scan keeps is the plain mean of the spectra it takes: here the light doubles and halves
    ''' from one read to the next, so every spectrum differs from the one before it.
    ''' </summary>
    <Fact>
    Public Sub FullScanAveragesTheSpectraItTakes()
        Ui.Run(Sub()
                   Dim main = Connected()
                   ' once keeps the path that Connected set, so it can be restored and compared
                   ' against.
                   Dim once = Environment.GetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE")
                   Dim twice = Path.Combine(Path.GetTempPath(), "acq-raman-2.txt")
                   ' The second file has the same wavelengths with every count doubled. Val always
                   ' reads '.' as the decimal mark, which matches the invariant writing.
                   File.WriteAllLines(twice, File.ReadAllLines(once).Select(Function(l) l.Split(vbTab)(0) & vbTab & (2 * Val(l.Split(vbTab)(1))).ToString(Globalization.CultureInfo.InvariantCulture)))
                   Try
                       main.DarkSpectrumToolStripMenuItem.PerformClick()
                       WaitClosed(Of Dark)(20)
                       main.FullScanToolStripMenuItem.PerformClick()
                       Dim full = Ui.OpenForm(Of Full)()
                       Dim taken As New List(Of Double())
                       ' Each DoWork swaps the variable between the two files, so consecutive
                       ' reads alternate between single and double light.
                       AddHandler full.BackgroundWorker1.DoWork, Sub() Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", If(Environment.GetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE") = once, twice, once))
                       ' A copy of full.pixels is stored after each read completes. Only the last
                       ' three are compared below, which matches the 3 averages Connected sets.
                       AddHandler full.BackgroundWorker1.RunWorkerCompleted, Sub() taken.Add(full.pixels)
                       WaitClosed(Of Full)(20)
                       Dim last3 = taken.Skip(taken.Count - 3).ToList()
                       ' Differing values at pixel 500 prove that the alternation took effect;
                       ' otherwise the mean check below would pass even with identical reads.
                       Assert.NotEqual(last3(0)(500), last3(1)(500))
                       For i = FirstPixelOfTheSpectrometer To LastPixelOfTheSpectrometer
                           ' The check is a per-pixel arithmetic mean, to 6 decimal places, over
                           ' the pixel range 1 to 1023 set by Connected.
                           Assert.Equal((last3(0)(i) + last3(1)(i) + last3(2)(i)) / 3, full.AveragedFull(i), 6)
                       Next
                   Finally
                       ' The original path is put back even when an assertion throws.
                       Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", once)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ScanOnceTakesOneDarkCorrectedSpectrum()
        Ui.Run(Sub()
                   Dim main = Connected()
                   main.DarkSpectrumToolStripMenuItem.PerformClick()
                   WaitClosed(Of Dark)(20)
                   ' This item, not PreScanToolStripMenuItem1, runs the single scan, and it works
                   ' through the Full form waited on below.
                   main.PreScanToolStripMenuItem.PerformClick()
                   WaitClosed(Of Full)(20)
                   AssertTheRamanLine(main)
               End Sub)
    End Sub

    <Fact>
    Public Sub FindSpectrometerStopsAtTheLicenceForm()
        Ui.Run(Sub()
                   Dim main = Connected()
                   main.FindSpectrometerToolStripMenuItem.PerformClick()
                   ' A fixed pause is used because the licence form stays open; there is no
                   ' closing form to poll.
                   Ui.Wait(500)
                   Dim lic = Ui.OpenForm(Of License)()
                   Assert.NotNull(lic)
                   Assert.Equal("QEP00001", lic.LabelSN.Text)
                   ' The test expects the search to clear the connection: no serial, and the LED
                   ' off.
                   Assert.Equal("", ConnectedSpectrometer)
                   Assert.False(main.Led1.Value)
                   lic.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseConnectionStopsCooling()
        Ui.Run(Sub()
                   Dim main = Connected()
                   main.CloseSpectrometerConnectionToolStripMenuItem.PerformClick()
                   Assert.Equal("", ConnectedSpectrometer)
                   ' After closing, the wrapper itself reports an empty serial for device 0.
                   Assert.Equal("", Scan.wrapper.getSerialNumber(0))
                   Assert.False(main.ThermoelectricCoolingToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub PreScanFindsTheExposure()
        Ui.Run(Sub()
                   Dim main = Connected()
                   main.PreScanToolStripMenuItem1.PerformClick()
                   Dim pre = Ui.OpenForm(Of PreScan)()
                   ' Button2 on the PreScan form starts the search for an exposure.
                   pre.Button2.PerformClick()
                   WaitClosed(Of PreScan)(30)
                   Assert.True(CurrentSpectrumExists, String.Join("|", Ui.Messages))
                   ' The exposure found must lie between the starting 100 ms and
                   ' PreScanMaxTimeRaman (6000).
                   Assert.InRange(CInt(main.NumericUpDownIntTime.Value), 100, 6000)
                   Dim x = main.ScatterGraph1.Plots(0).GetXData()
                   Dim y = main.ScatterGraph1.Plots(0).GetYData()
                   Assert.InRange(x(Array.IndexOf(y, y.Max())), 1325, 1340)
               End Sub)
    End Sub

    <Fact>
    Public Sub DarkAndFullInOneGo()
        Ui.Run(Sub()
                   Dim main = Connected()
                   main.DarkFullToolStripMenuItem.PerformClick()
                   WaitClosed(Of Dark)(20)
                   ' The Dark form closes before the Full form of the same job, so the two waits
                   ' run in that order.
                   WaitClosed(Of Full)(20)
                   Dim y = main.ScatterGraph1.Plots(0).GetYData()
                   Assert.True(y.Length > 500, String.Join("|", Ui.Messages))
                   ' The flag must be cleared once the combined job ends.
                   Assert.False(DarkAndFullIsInitiated)
               End Sub)
    End Sub

    ''' <summary>Runs an AutoScan from the PreScan form's button (Raman or PL) until the chain is over.</summary>
    Private Shared Sub AutoScan(main As Scan, button As Func(Of PreScan, Button), folder As String)
        ' ReadDir and AutoSaveRaman are changed for the scan, and the Finally block puts them
        ' back, so later tests save nowhere new.
        Dim readDirBefore = ReadDir
        ReadDir = folder
        AutoSaveRaman = True
        Try
            main.AutoScanToolStripMenuItem.PerformClick()
            button(Ui.OpenForm(Of PreScan)()).PerformClick()
            ' Polling stops after 60 s, so a chain that never finishes cannot hang the run; the
            ' caller then asserts on AutoScanIsInitiated.
            Dim until = Now.AddSeconds(60)
            While AutoScanIsInitiated AndAlso Now < until
                Ui.Wait(200)
            End While
        Finally
            ReadDir = readDirBefore
            AutoSaveRaman = False
        End Try
    End Sub

    <Fact>
    Public Sub RamanAutoScanTrimsRemovesBackgroundSavesAndSearches()
        Ui.Run(Sub()
                   Dim main = Connected()
                   Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "acq-autosave-raman")
                   ' The folder is emptied first, so Assert.Single counts only the file saved by
                   ' this run.
                   If Directory.Exists(folder) Then Directory.Delete(folder, True)
                   Directory.CreateDirectory(folder)
                   ' TextBoxPost is cleared, so EndsWith sees only the processing steps added by
                   ' this scan.
                   main.TextBoxPost.Text = ""
                   AutoScan(main, Function(f) f.Button2, folder)
                   Assert.False(AutoScanIsInitiated, String.Join("|", Ui.Messages))
                   Assert.EndsWith("TrimFP BkgCorr ", main.TextBoxPost.Text)
                   Assert.Single(Directory.GetFiles(folder, "AutoSave *.txt"))
                   Dim x = main.ScatterGraph1.Plots(0).GetXData()
                   Dim y = main.ScatterGraph1.Plots(0).GetYData()
                   ' The trimmed spectrum must lie entirely inside 200–1600 cm-1, the fingerprint
                   ' zone set by Connected.
                   Assert.InRange(x.Min(), DefaultFingerprintZoneMin, DefaultFingerprintZoneMax)
                   Assert.InRange(x.Max(), DefaultFingerprintZoneMin, DefaultFingerprintZoneMax)
                   Assert.InRange(x(Array.IndexOf(y, y.Max())), 1325, 1340)
                   ' the fluorescence background is gone: away from the line the counts are near zero
                   Assert.InRange(y(Array.FindIndex(x, Function(v) v > 800)), -0.05 * y.Max(), 0.05 * y.Max())
                   ' the search ran last; the library has no reference yet, so it ends with the no-result tip
                   Dim tip = Ui.OpenForm(Of TipNoResult)()
                   Assert.NotNull(tip)
                   tip.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PLAutoScanSearchesTheBroadScanLibrary()
        Ui.Run(Sub()
                   Dim main = Connected()
                   Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "acq-autosave-pl")
                   If Directory.Exists(folder) Then Directory.Delete(folder, True)
                   Directory.CreateDirectory(folder)
                   ' The dismisser starts before the scan, because the PL tip appears in the
                   ' middle of it as a modal dialog.
                   Dim tips = DismissDialogs(Of TipPL)()
                   AutoScan(main, Function(f) f.Button3, folder)
                   ' Exactly one tip is expected per PL AutoScan.
                   Assert.Equal(1, tips())
                   Assert.False(AutoScanIsInitiated, String.Join("|", Ui.Messages))
                   Assert.Single(Directory.GetFiles(folder, "AutoSave *.txt"))
                   ' A PL scan is expected to end with tab index 2 selected.
                   Assert.Equal(2, main.TabControl1.SelectedIndex)
                   Dim x = main.ScatterGraph1.Plots(0).GetXData()
                   Dim y = main.ScatterGraph1.Plots(0).GetYData()
                   Assert.InRange(x(Array.IndexOf(y, y.Max())), 1325, 1340)
               End Sub)
    End Sub

    <Fact>
    Public Sub FullScanRefusesAStaleDark()
        Ui.Run(Sub()
                   Dim main = Connected()
                   ' A 50 ms dark against the 100 ms integration time makes the dark stale.
                   LatestDarkSpectrumIntegrationtime = 50
                   ' Messages are cleared, so Contains matches only what this click reports.
                   Ui.Messages.Clear()
                   main.FullScanToolStripMenuItem.PerformClick()
                   Ui.Wait(300)
                   Assert.Null(Ui.OpenForm(Of Full)())
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("Please acquire DarkScan first"))
               End Sub)
    End Sub

    ''' <summary>A flat background with the diamond line (1331.8 cm-1) as a laser at laserNm puts it.</summary>
    Private Shared Function DiamondFile(laserNm As Double) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "acq-diamond.txt")
        ' This converts the 1331.8 cm-1 shift into a wavelength. For 532.25 nm: 1e7/532.25 ≈
        ' 18788.16, minus 1331.8 gives 17456.36, and 1e7/17456.36 ≈ 572.86 nm.
        Dim line = 10000000.0 / (10000000.0 / laserNm - 1331.8)
        Dim lines As New List(Of String)
        For i = 0 To 501
            ' Index 0 and index 501 put lone points at 530 and 710 nm. The others run at 0.05 nm
            ' steps from 560.05 to 585, densely around the line.
            Dim nm = If(i = 0, 530, If(i = 501, 710, 560 + i * 0.05))
            Dim counts = 2000 + 200000 * Math.Exp(-((nm - line) / 0.4) ^ 2)
            lines.Add(nm.ToString(Globalization.CultureInfo.InvariantCulture) & vbTab & counts.ToString(Globalization.CultureInfo.InvariantCulture))
        Next
        File.WriteAllLines(path, lines)
        Return path
    End Function

    <Fact>
    Public Sub LaserCalibrationFindsTheLaserWavelength()
        Ui.Run(Sub()
                   Dim main = Connected()
                   ' This overrides the Raman file that Connected chose, for this test only.
                   Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", DiamondFile(532.25))
                   ' Clearing the flag first means the later assertion proves the calibration set
                   ' it.
                   CalibrationDone = False
                   main.CalibrationToolStripMenuItem.PerformClick()
                   Ui.OpenForm(Of Calibration1)().Button1.PerformClick()
                   Dim calib = Ui.OpenForm(Of Calibration2)()
                   ' If Button3 stays disabled, the failure message shows the form's error text.
                   Assert.True(calib.Button3.Enabled, calib.LabelError.Text)
                   Dim tips = DismissDialogs(Of CalibrationReady)()
                   calib.Button3.PerformClick()
                   Assert.Equal(1, tips())
                   Assert.True(CalibrationDone)
                   ' The laser value must come back within ±0.03 nm of the 532.25 nm used to build
                   ' the file.
                   Assert.InRange(CDbl(main.NumericUpDown1.Value), 532.22, 532.28)
                   Assert.Null(Ui.OpenForm(Of Calibration2)())
               End Sub)
    End Sub

    <Fact>
    Public Sub LaserCalibrationWithoutTheDiamondIsRefused()
        Ui.Run(Sub()
                   Dim main = Connected()
                   ' Setting Nothing removes the variable, so no spectrum file is named for this
                   ' test.
                   Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", Nothing)
                   main.CalibrationToolStripMenuItem.PerformClick()
                   Ui.OpenForm(Of Calibration1)().Button1.PerformClick()
                   Dim calib = Ui.OpenForm(Of Calibration2)()
                   Assert.True(calib.LabelError.Visible)
                   Assert.False(calib.Button3.Enabled)
                   ' Button1 leaves the refused calibration.
                   calib.Button1.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub IntensityCalibrationWritesTheResponseFile()
        Ui.Run(Sub()
                   Dim main = Connected()
                   ' The response file name includes the spectrometer serial, QEP00001.
                   Dim calibFile = Path.Combine(App_Path(), "Tools", "ICALIB_BC0_QEP00001.txt")
                   ' Ui.Answer is Yes while this job runs and is set back to OK in Finally.
                   Ui.Answer = DialogResult.Yes
                   Try
                       main.UnitResponseCalibrationModeToolStripMenuItem.PerformClick()
                       Assert.True(IntensityCalibrationMode)
                       main.DarkSpectrumToolStripMenuItem.PerformClick()
                       WaitClosed(Of Dark)(20)
                       main.FullScanToolStripMenuItem.PerformClick()
                       WaitClosed(Of Full)(20)
                       main.SaveSpectrumToolStripMenuItem.PerformClick()
                       main.UnitResponseCalibrationModeToolStripMenuItem.PerformClick()
                       Assert.False(IntensityCalibrationMode)
                       ' Lines starting with '#' are header lines; only data lines are counted,
                       ' one per point of plot 0.
                       Dim data = File.ReadAllLines(calibFile).Where(Function(l) Not l.StartsWith("#")).ToArray()
                       Assert.Equal(main.ScatterGraph1.Plots(0).GetXData().Length, data.Length)
                       ' The factor is the second comma-separated field.
                       Dim factors = data.Select(Function(l) Val(l.Split(","c)(1))).ToArray()
                       ' The smallest factor is expected to be exactly 1.
                       Assert.Equal(1.0, factors.Min(), 6)
                       ReadIntensityCalibrationFile()
                       Assert.True(IntensityCalibrationExists)
                       ' After the file is read back, column 7 of CurrentSpectrum at the first
                       ' pixel must hold the first data line's factor.
                       Assert.Equal(factors(0), CurrentSpectrum(FirstPixelOfTheSpectrometer, 7), 6)
                   Finally
                       Ui.Answer = DialogResult.OK
                       IntensityCalibrationMode = False
                       ' The file and both flags are cleared, so later tests run without intensity
                       ' calibration.
                       If File.Exists(calibFile) Then File.Delete(calibFile)
                       IntensityCalibrationExists = False
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub PhotoBleachingRunsAndShowsTheLastSpectrum()
        Ui.Run(Sub()
                   Dim main = Connected()
                   ' A 300 ms exposure is set before bleaching starts.
                   main.NumericUpDownIntTime.Value = 300
                   main.PhotoBleachingToolStripMenuItem.PerformClick()
                   ' Up to 60 s is allowed, longer than the 20 s the other scans get.
                   WaitClosed(Of Full)(60)
                   Assert.False(PhotoBleachingMode)
                   AssertTheRamanLine(main)
               End Sub)
    End Sub

    <Fact>
    Public Sub ThermoSendsTheSetpointAndReadsTheTemperature()
        Ui.Run(Sub()
                   Dim main = Connected()
                   ' The connection is closed and rebuilt, so the cooling dialog opens on a fresh
                   ' connection.
                   main.CloseSpectrometerConnectionToolStripMenuItem.PerformClick()
                   main = Connected()
                   main.ThermoelectricCoolingToolStripMenuItem.PerformClick()
                   Dim thermo = Ui.OpenForm(Of Thermo)()
                   thermo.CheckBox1.Checked = True
                   thermo.NumericUpDownTemp.Value = -10
                   ' The 4.5 s pause gives the setpoint time to be sent and the temperature to be
                   ' read.
                   Ui.Wait(4500)
                   Assert.Equal(-10.0, TECSetpointCelsius)
                   Assert.True(UseTEC)
                   ' the detector cools from the 25 °C ambient towards the setpoint
                   Assert.InRange(thermo.Thermometer1.Value, -10.0, 15.0)
                   thermo.Button1.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub AutoScanWaitsForTheRequiredCalibration()
        Ui.Run(Sub()
                   Dim main = Connected()
                   RequireCalibration = True
                   CalibrationDone = False
                   Ui.Messages.Clear()
                   Try
                       main.AutoScanToolStripMenuItem.PerformClick()
                       Ui.Wait(300)
                   Finally
                       ' RequireCalibration is reset in Finally, before the assertions, so it
                       ' cannot leak into other tests even if the click throws.
                       RequireCalibration = False
                   End Try
                   ' The calibration check must stop AutoScan before its PreScan form opens.
                   Assert.Null(Ui.OpenForm(Of PreScan)())
                   Assert.Contains("Please perform calibration first.", Ui.Messages)
               End Sub)
    End Sub

End Class
