Imports PelvoVex

''' <summary>Colour and UV-Vis-NIR jobs, run through the program's own menus, forms and routines.</summary>
Public Class ColourTests

    ''' <summary>The program's default form instances (they belong to the UI thread, so they are fetched there).</summary>
    Private Shared ReadOnly Property Forms As Global.PelvoVex.My.MyProject.MyForms
        Get
            ' My.Forms is read again on each use. A default instance that was closed and disposed
            ' is replaced by a new one the next time it is read.
            Return Global.PelvoVex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Puts a spectrum (x from, to, step; y of x) into plot 0 of the main graph as the current spectrum.</summary>
    Friend Shared Sub ShowSpectrum(main As PelvoVex.Scan, type As Integer, first As Double, last As Double, stepNm As Double, y As Func(Of Double, Double))
        Dim xs As New List(Of Double)
        Dim ys As New List(Of Double)
        Dim x = first
        ' The 1e-6 tolerance keeps the last point despite rounding as steps add up. For example,
        ' 360 to 800 in steps of 2 gives 221 points, ending at 800.
        While x <= last + 0.000001
            xs.Add(x)
            ys.Add(y(x))
            x += stepNm
        End While
        ' Old data is cleared first, so only the new points remain in plot 0.
        main.ScatterGraph1.Plots(0).ClearData()
        main.ScatterGraph1.Plots(0).PlotXY(xs.ToArray(), ys.ToArray())
        ' In these tests, 1 is passed for a Raman spectrum, 3 for absorbance and 4 for
        ' transmission.
        Module1.CurrentSpectrumType = type
        Module1.CurrentSpectrumExists = True
        Module1.PrimarySpectrum = 0
    End Sub

    ''' <summary>J56: a transmission spectrum that lets little blue through is yellow: L*a*b* on CIEForm.</summary>
    <Fact>
    Public Sub ColourAnalysisShowsLabOfTheSpectrum()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim oldType = Module1.CurrentSpectrumType
                   Try
                       ' 20 % transmission below 490 nm and 90 % above means blue is absorbed, so
                       ' the colour should read yellow: high L and positive b.
                       ShowSpectrum(main, 4, 360, 800, 2, Function(x) If(x < 490, 20.0, 90.0))
                       main.ColorAnalysisToolStripMenuItem1.PerformClick()
                       Ui.Wait(300)
                       Dim f = Ui.OpenForm(Of PelvoVex.CIEForm)()
                       Assert.NotNull(f)
                       Dim L = CDbl(f.LabelL.Text), a = CDbl(f.Labela.Text), b = CDbl(f.Labelb.Text)
                       Assert.InRange(L, 80, 99)
                       Assert.InRange(b, 30, 120)
                       ' Chroma must equal √(a² + b²) of the shown a and b, to 2 decimal places.
                       Assert.Equal(Math.Sqrt(a * a + b * b), CDbl(f.LabelC.Text), 2)
                       ' The hue angle must lie between 70° and 110°, the range around yellow.
                       Assert.InRange(CDbl(f.LabelH.Text), 70, 110)
                       Assert.Contains("Yellow", f.LabelHWord.Text)
                       f.Close()
                   Finally
                       ' The spectrum type is restored, because ShowSpectrum changed it for this
                       ' test.
                       Module1.CurrentSpectrumType = oldType
                   End Try
               End Sub)
    End Sub

    ''' <summary>J56 rule: a Raman spectrum is refused with the code's message.</summary>
    <Fact>
    Public Sub ColourAnalysisRefusesARamanSpectrum()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim oldType = Module1.CurrentSpectrumType
                   Try
                       ' A flat Raman spectrum (type 1) is shown, so only the type check can
                       ' refuse it.
                       ShowSpectrum(main, 1, 200, 2000, 10, Function(x) 100)
                       Ui.Messages.Clear()
                       main.ColorAnalysisToolStripMenuItem1.PerformClick()
                       Ui.Wait(300)
                       Assert.Contains("Color Analysis requires absorption or transmission spectrum.", Ui.Messages)
                   Finally
                       Module1.CurrentSpectrumType = oldType
                   End Try
               End Sub)
    End Sub

    ''' <summary>The transmittance button turns an absorbance of 1 into 10 % and an absorbance of 0 into 100 %.</summary>
    <Fact>
    Public Sub TransmittanceOfZeroAbsorbanceIsAHundredPercent()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim oldType = Module1.CurrentSpectrumType
                   Try
                       ' The absorbance is 1 from 530 to 570 nm and 0 everywhere else.
                       ShowSpectrum(main, 3, 400, 800, 2, Function(x) If(Math.Abs(x - 550) <= 20, 1.0, 0.0))
                       ' The button's handler is called directly instead of through a click.
                       main.ToolStripButton10_Click_1(main, EventArgs.Empty)
                       ' 10^(−1) × 100 gives 10 % at 550 nm, and 10^0 × 100 gives 100 % at 750 nm.
                       Assert.Equal(10.0, PlotValueAt(main, 550), 6)
                       Assert.Equal(100.0, PlotValueAt(main, 750), 6)
                   Finally
                       Module1.CurrentSpectrumType = oldType
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' J57: a new master set is made and saved in DiaColorMasterSets/DiaColorMasterSet; two stones of the master set
    ''' the library ships (E to K) get their spectra imported from the graph, and DiaColor grades the spectrum in the
    ''' graph between them.
    ''' </summary>
    <Fact>
    Public Sub DiamondColourGradingAgainstAMasterSet()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim oldDb = Module1.DiaColorDatabase
                   ' A new Guid in "N" form (32 hex digits) gives each run its own copy, so the
                   ' shipped database is never written to.
                   Dim db = IO.Path.Combine(IO.Path.GetTempPath(), "pv-diacolor-" & Guid.NewGuid().ToString("N") & ".accdb")
                   IO.File.Copy(IO.Path.Combine(Module1.App_Path(), "SelladexSphere.accdb"), db)
                   ' The copy is put in DiaColorDatabase before any grading form is opened.
                   Module1.DiaColorDatabase = db
                   Try
                       main.DiamondColorGradingToolStripMenuItem2.PerformClick()
                       Ui.Wait(300)
                       ' Button3 on the grading form leads on to the master set list used below.
                       Forms.DiaColor.Button3.PerformClick()
                       Ui.Wait(300)
                       Forms.DiaColorMasterSets.btnNew.PerformClick()
                       Ui.Wait(300)
                       Forms.DiaColorMasterSet.txtMasterSetName.Text = "Test masters"
                       Forms.DiaColorMasterSet.Button1.PerformClick()
                       Ui.Wait(300)
                       Dim sets = Forms.DiaColorMasterSets
                       ' Set names are read from column 1 of the grid.
                       Dim names = sets.MasterSetListGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToList()
                       Assert.Contains("Test masters", names)

                       ' Stones E (row 0) and H (row 3); the set's ranges are trim 380-725 and normalise 695-705 nm.
                       For Each stone In {(0, 0.1), (3, 0.5)}
                           ' The shipped set is found by its name, not by a fixed row position,
                           ' and is reselected on every pass.
                           sets.MasterSetListGrid.CurrentCell = sets.MasterSetListGrid.Rows(names.IndexOf("Master set E-K")).Cells(1)
                           sets.btnEdit.PerformClick()
                           Ui.Wait(300)
                           Dim editor = Forms.DiaColorMasterSet
                           Assert.Equal(7, editor.MasterStoneList.Rows.Count)
                           editor.MasterStoneList.CurrentCell = editor.MasterStoneList.Rows(stone.Item1).Cells(1)
                           ' The stone's spectrum is put into the graph before Button2 imports it.
                           ShowSpectrum(main, 3, 380, 800, 5, Function(x) If(x <= 460, stone.Item2, 0.05))
                           editor.Button2.PerformClick()
                           editor.Button6.PerformClick()
                           Ui.Wait(200)
                       Next
                       sets.Button6.PerformClick()
                       Ui.Wait(300)

                       Dim grading = Forms.DiaColor
                       grading.ComboBoxMasterSet.SelectedItem = "Master set E-K"
                       Assert.Equal(7, grading.ListView1.Items.Count)
                       ' Only stone E shows a value in the list; stones without an imported
                       ' spectrum show "no spectrum".
                       Assert.Equal("0.0121", grading.ListView1.Items(0).SubItems(3).Text)
                       Assert.Equal("no spectrum", grading.ListView1.Items(1).SubItems(3).Text)
                       ' 0.2 below 460 nm lies between stone E's 0.1 and stone H's 0.5, so the
                       ' grade should fall between E and H.
                       ShowSpectrum(main, 3, 380, 800, 5, Function(x) If(x <= 460, 0.2, 0.05))
                       grading.Button1.PerformClick()
                       Assert.Contains("Color value 0.0364", grading.LabelResult.Text)
                       Assert.Contains("Grade: E (between E and H)", grading.LabelResult.Text)
                       grading.Close()
                   Finally
                       ' The program is pointed back to the original database even if an assertion
                       ' fails.
                       Module1.DiaColorDatabase = oldDb
                   End Try
               End Sub)
    End Sub

    ''' <summary>J57: once the only master set is deleted, Delete and Edit on the empty list do nothing.</summary>
    <Fact>
    Public Sub DeletingTheLastMasterSetLeavesAnEmptyList()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim oldDb = Module1.DiaColorDatabase
                   Dim db = IO.Path.Combine(IO.Path.GetTempPath(), "pv-diacolor-" & Guid.NewGuid().ToString("N") & ".accdb")
                   IO.File.Copy(IO.Path.Combine(Module1.App_Path(), "SelladexSphere.accdb"), db)
                   Module1.DiaColorDatabase = db
                   ' Yes answers the delete confirmation.
                   Ui.Answer = DialogResult.Yes
                   Try
                       main.DiamondColorGradingToolStripMenuItem2.PerformClick()
                       Ui.Wait(300)
                       Forms.DiaColor.Button3.PerformClick()
                       Ui.Wait(300)
                       Dim sets = Forms.DiaColorMasterSets
                       ' Row 0 is the only master set in the copied database.
                       sets.MasterSetListGrid.CurrentCell = sets.MasterSetListGrid.Rows(0).Cells(1)
                       sets.btnDelete.PerformClick()
                       Assert.Equal(0, sets.MasterSetListGrid.Rows.Count)
                       ' On the now empty list, Delete and Edit must do nothing. The test passes
                       ' if these clicks raise no exception.
                       sets.btnDelete.PerformClick()
                       sets.btnEdit.PerformClick()
                       sets.Button6.PerformClick()
                       Forms.DiaColor.Close()
                   Finally
                       Ui.Answer = DialogResult.OK
                       Module1.DiaColorDatabase = oldDb
                   End Try
               End Sub)
    End Sub

    ''' <summary>J57 rule: grading with no spectrum open gives the code's message.</summary>
    <Fact>
    Public Sub DiamondColourGradingNeedsASpectrum()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim old = Module1.CurrentSpectrumExists
                   Try
                       main.DiamondColorGradingToolStripMenuItem2.PerformClick()
                       Ui.Wait(300)
                       ' The flag is cleared only after the form is open, so opening the form does
                       ' not depend on it.
                       Module1.CurrentSpectrumExists = False
                       Ui.Messages.Clear()
                       Forms.DiaColor.Button1.PerformClick()
                       Assert.Contains("Open or acquire an absorption spectrum first and then try again.", Ui.Messages)
                       Forms.DiaColor.Close()
                   Finally
                       Module1.CurrentSpectrumExists = old
                   End Try
               End Sub)
    End Sub

    ''' <summary>A two-column spectrum file (nm, counts per second) in a temp folder.</summary>
    Friend Shared Function SpectrumFile(name As String, y As Func(Of Double, Double)) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "pv-colour-" & name & ".txt")
        Dim lines As New List(Of String)
        ' 0.5 is exact in binary, so the loop lands on 1100 exactly and writes 1601 lines. The "R"
        ' format writes values that read back exactly, separated by a space.
        For nm = 300.0 To 1100.0 Step 0.5
            lines.Add(nm.ToString(Globalization.CultureInfo.InvariantCulture) & " " & y(nm).ToString("R", Globalization.CultureInfo.InvariantCulture))
        Next
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    ''' <summary>Lamp light reaching the detector with the sample chamber empty: a smooth hump, counts per second.</summary>
    Friend Shared Function Lamp(nm As Double) As Double
        ' The lamp curve peaks at 200000 at 650 nm and is 178970 at 550 nm, since exp(−(100/300)²)
        ' ≈ 0.895. At 350 and 950 nm it falls to 200000/e ≈ 73576.
        Return 200000 * Math.Exp(-((nm - 650) / 300) ^ 2)
    End Function

    ''' <summary>
    ''' GetField without binding flags finds public fields only. GetValue(Nothing) below shows that
    ''' wrapper is Shared.
    ''' </summary>
    Private Shared ReadOnly WrapperField As Reflection.FieldInfo = GetType(PelvoVex.Scan).GetField("wrapper")

    ''' <summary>
    ''' Runs body in UV-Vis-NIR mode with a simulated MAGA spectrometer (USB2000+), connected as InitializeSpectrometer
    ''' leaves it after a good licence key (the key check itself stays in force and is not run), then puts the
    ''' Raman state back.
    ''' </summary>
    Friend Shared Sub InUvnMode(body As Action(Of PelvoVex.Scan))
        Dim main = Ui.StartProgram()
        ' The Raman wrapper is kept, so Finally can put it back.
        Dim oldWrapper = WrapperField.GetValue(Nothing)
        Dim old = (Module1.SoftwareMode, Module1.ConnectedSpectrometer, Module1.ConnectedSpectrometerModel, Module1.Hardware,
                   Module1.FirstPixelOfTheSpectrometer, Module1.LastPixelOfTheSpectrometer, main.NumericUpDownAverages.Value, main.NumericUpDownIntTime.Value)
        ' A variable that was unset is kept as Nothing.
        Dim oldEnv = {"PELVOVEX_SPECTROMETER_MODEL", "PELVOVEX_SPECTROMETER_SERIAL", "PELVOVEX_SPECTRUM_FILE"}.Select(Function(v) Environment.GetEnvironmentVariable(v)).ToArray()
        Try
            ' Model and serial are set before the wrapper is created and opened, so the simulated
            ' spectrometer it opens is the one named here.
            Environment.SetEnvironmentVariable("PELVOVEX_SPECTROMETER_MODEL", "USB2000+")
            Environment.SetEnvironmentVariable("PELVOVEX_SPECTROMETER_SERIAL", "MAGA00001")
            ' w is declared As Object, so the wrapper's methods below are late-bound calls.
            Dim w As Object = Activator.CreateInstance(WrapperField.FieldType)
            w.openAllSpectrometers()
            ' Replacing the Shared field makes the program's code use the new wrapper.
            WrapperField.SetValue(Nothing, w)
            Module1.SoftwareMode = "UVN"
            Module1.spectrometerIndex = 0
            Module1.ConnectedSpectrometer = CStr(w.getSerialNumber(0))
            Module1.ConnectedSpectrometerModel = CStr(w.getName(0))
            Module1.Hardware = "MAGI SelladexSphere"
            Module1.UVNMinWavelenght = 360
            Module1.UVNMaxWavelenght = 1000
            ' Pixels 25 to 2047 form the range of the spectrum used.
            Module1.FirstPixelOfTheSpectrometer = 25
            Module1.LastPixelOfTheSpectrometer = 2047
            Module1.UVOption = False
            Module1.UseUVOption = False
            Module1.UVVisNirPreScanTreshold = 200
            Module1.UVVisNirLightSourceStabilizationTime = 10
            Module1.UVVisNirLongLightSourceStabilizationTime = 10
            Module1.UVCutout = 2.1
            main.NumericUpDownIntTime.Minimum = 1
            main.NumericUpDownIntTime.Value = 10
            main.NumericUpDownAverages.Value = 3
            ' 10000 µs is the 10 ms set in NumericUpDownIntTime.
            w.setIntegrationTime(0, 10000)
            w.setScansToAverage(0, 1)
            Module1.LinearityCorrectedSaturationLevelSafetyFactor = 0.87
            Module1.CalculateSaturationTreshold()
            Module1.SpectrometerScale = w.getWavelengths(0)
            Module1.SpectrometerPixelCount = UBound(Module1.SpectrometerScale)
            Module1.EnableAllSpectrometerRelatedControls()
            ' body runs inside Try, so the state is restored even when an assertion fails.
            body(main)
        Finally
            ' The old wrapper and the values saved in old are put back, in the order they were
            ' saved.
            WrapperField.SetValue(Nothing, oldWrapper)
            Module1.SoftwareMode = old.Item1
            Module1.ConnectedSpectrometer = old.Item2
            Module1.ConnectedSpectrometerModel = old.Item3
            Module1.Hardware = old.Item4
            Module1.FirstPixelOfTheSpectrometer = old.Item5
            Module1.LastPixelOfTheSpectrometer = old.Item6
            main.NumericUpDownAverages.Value = old.Item7
            main.NumericUpDownIntTime.Value = old.Item8
            For i = 0 To 2
                ' Restoring Nothing removes a variable that was unset before.
                Environment.SetEnvironmentVariable({"PELVOVEX_SPECTROMETER_MODEL", "PELVOVEX_SPECTROMETER_SERIAL", "PELVOVEX_SPECTRUM_FILE"}(i), oldEnv(i))
            Next
        End Try
    End Sub

    ''' <summary>The value of plot 0 of the main graph nearest the wavelength.</summary>
    Private Shared Function PlotValueAt(main As PelvoVex.Scan, nm As Double) As Double
        Dim xs As Double() = main.ScatterGraph1.Plots(0).GetXData()
        Dim ys As Double() = main.ScatterGraph1.Plots(0).GetYData()
        Dim best = 0
        ' This is a linear search for the nearest x. The strict < keeps the earlier point when two
        ' points are equally near.
        For i = 1 To xs.Length - 1
            If Math.Abs(xs(i) - nm) < Math.Abs(xs(best) - nm) Then best = i
        Next
        Return ys(best)
    End Function

    ''' <summary>
    ''' J22/J23: the AutoScan wizard takes the light source (pre-scan, dark, source scan), then the sample (a filter
    ''' that lets 10 % through around 550 nm), and shows the sample's absorbance: 1 at 550 nm, 0 where it lets all through.
    ''' </summary>
    <Fact>
    Public Sub UvnAutoScanShowsTheSampleAbsorbance()
        Ui.Run(Sub()
                   InUvnMode(Sub(main)
                                 ' With the flag cleared, the wizard has to scan the light source
                                 ' before it scans the sample.
                                 Module1.UVNWizPreviousSourceSpectrumExists = False
                                 Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", SpectrumFile("lamp", AddressOf Lamp))
                                 main.AutoScanUVVisNirToolStripMenuItem.PerformClick()
                                 Ui.Wait(300)
                                 Dim wiz = Forms.UVNWiz
                                 wiz.TrimMin.Value = 400
                                 wiz.TrimMax.Value = 900
                                 wiz.RadioButtonABS.Checked = True
                                 ' The first click must move the wizard to stage 1, and the second
                                 ' starts the source pre-scan, dark and source scan.
                                 wiz.Button2.PerformClick()
                                 Assert.Equal(1, Module1.UVNWizStage)
                                 wiz.Button2.PerformClick()
                                 ' The wait ends at stage 5 or when the wizard's window is gone.
                                 ' The failure message reports the stage reached.
                                 Assert.True(Ui.WaitFor(Function() Module1.UVNWizStage = 5 OrElse Not wiz.IsHandleCreated, 60), "stage " & Module1.UVNWizStage)
                                 Assert.True(Module1.UVNWizPreviousSourceSpectrumExists)
                                 ' The sample passes 10 % of the lamp between 530 and 570 nm and
                                 ' all of it elsewhere.
                                 Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", SpectrumFile("sample", Function(nm) Lamp(nm) * If(Math.Abs(nm - 550) <= 20, 0.1, 1.0)))
                                 wiz.Button2.PerformClick()
                                 Assert.True(Ui.WaitFor(Function() Not wiz.IsHandleCreated, 60), "stage " & Module1.UVNWizStage)
                                 Assert.Equal(3, Module1.CurrentSpectrumType)
                                 ' −log10(0.1) = 1 at 550 nm, and −log10(1) = 0 at 750 nm, checked
                                 ' to 1 decimal place.
                                 Assert.Equal(1.0, PlotValueAt(main, 550), 1)
                                 Assert.Equal(0.0, PlotValueAt(main, 750), 1)
                             End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' J23 and J20: the light source is scanned (Scan source), then colourless diamond screening runs the pre-scan,
    ''' dark and sample scans of a stone with the N3 absorption line at 415 nm and finds it.
    ''' </summary>
    <Fact>
    Public Sub N3ScreeningFindsTheN3Line()
        Ui.Run(Sub()
                   InUvnMode(Sub(main)
                                 Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", SpectrumFile("lamp", AddressOf Lamp))
                                 Module1.UVNWizPreviousSourceSpectrumExists = False
                                 ' The menu handler is called directly.
                                 main.ScanSourceToolStripMenuItem_Click(main, EventArgs.Empty)
                                 ' Once the scan's Full form is closed, Forms.Full returns a fresh
                                 ' default instance without a handle; that marks the scan as done.
                                 Assert.True(Ui.WaitFor(Function() Module1.UVNWizPreviousSourceSpectrumExists AndAlso Not Forms.Full.IsHandleCreated, 30))
                                 ' The stored source spectrum must hold a non-zero value, so a
                                 ' light source has really been recorded.
                                 Assert.True(Module1.UvVisNirSpectrum(1000, 2) > 0)
                                 ' The N3 dip removes 60 % of the lamp at 415.2 nm, with a 1/e
                                 ' half-width of 2.5 nm.
                                 Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", SpectrumFile("n3", Function(nm) Lamp(nm) * (1 - 0.6 * Math.Exp(-((nm - 415.2) / 2.5) ^ 2))))
                                 main.ColorlessDiamondScreeningToolStripMenuItem.PerformClick()
                                 Dim wiz = Forms.UVNDiamondN3Wiz
                                 ' The wizard enables Button1 when it is done. The failure message
                                 ' shows its result text.
                                 Assert.True(Ui.WaitFor(Function() wiz.Button1.Enabled, 60), wiz.LabelResult.Text)
                                 Assert.StartsWith("N3 absorption peak at 415 nm detected.", wiz.LabelResult.Text)
                                 ' The absorbance at 415.2 nm is −log10(0.4) ≈ 0.40; at 405 nm the
                                 ' dip term is exp(−4.08²), which is negligible, so the difference
                                 ' is about 0.40.
                                 Assert.InRange(PlotValueAt(main, 415.2) - PlotValueAt(main, 405), 0.25, 0.5)
                                 wiz.Close()
                             End Sub)
               End Sub)
    End Sub

    ''' <summary>J20 rule: screening needs a recorded light source spectrum.</summary>
    <Fact>
    Public Sub N3ScreeningNeedsALightSourceSpectrum()
        Ui.Run(Sub()
                   InUvnMode(Sub(main)
                                 Module1.UVNWizPreviousSourceSpectrumExists = False
                                 main.ColorlessDiamondScreeningToolStripMenuItem.PerformClick()
                                 ' With no recorded source, the wizard refuses and says why.
                                 Assert.StartsWith("No light source spectrum has been recorded.", Forms.UVNDiamondN3Wiz.LabelResult.Text)
                                 Forms.UVNDiamondN3Wiz.Close()
                             End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' J21: DiaGuard shows its instructions (UVTransStart); Start calibrates on the empty stage, and a stone that
    ''' lets 1 % of the indicator light through passes the UV transparency test.
    ''' </summary>
    <Fact>
    Public Sub DiaGuardPassesAUvTransparentStone()
        Ui.Run(Sub()
                   InUvnMode(Sub(main)
                                 Dim ini As New PelvoVex.IniFile(Module1.App_Path() & "\QuavaLia.ini")
                                 ' The current tip setting is saved, with "True" as the default
                                 ' when the key is absent.
                                 Dim oldTip = ini.GetString("Tips", "ShowTipDiaGuard", "True")
                                 ' The indicator light has three bands, 540–558, 578–598 and
                                 ' 615–630 nm, each at 100000 counts per second.
                                 Dim indicator = Function(nm As Double) If((nm > 540 And nm < 558) Or (nm > 578 And nm < 598) Or (nm > 615 And nm < 630), 100000.0, 0.0)
                                 Try
                                     ' Forcing the tip on makes the menu show the instruction form
                                     ' instead of starting the test directly.
                                     ini.WriteString("Tips", "ShowTipDiaGuard", "True")
                                     Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", SpectrumFile("indicator", indicator))
                                     main.DiaGuardTypeIIDiamondScreeningToolStripMenuItem.PerformClick()
                                     Ui.Wait(300)
                                     Assert.True(Forms.UVTransStart.Visible)
                                     Forms.UVTransStart.Button1.PerformClick()
                                     Dim test = Forms.UVTransparency
                                     ' Button2 becomes enabled after the empty-stage calibration.
                                     ' LabelInitial's text explains a failure.
                                     Assert.True(Ui.WaitFor(Function() test.Button2.Enabled, 30), test.LabelInitial.Text)
                                     ' Start closes the instruction form. Its default instance is
                                     ' then replaced, and the new one has no handle.
                                     Assert.False(Forms.UVTransStart.IsHandleCreated)
                                     ' The stone lets 1 % of every indicator band through.
                                     Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", SpectrumFile("stone", Function(nm) indicator(nm) * 0.01))
                                     test.Button2.PerformClick()
                                     Assert.Equal("Pass: 1.0%", test.LabelUVPass.Text)
                                     test.Close()
                                 Finally
                                     ' The saved tip setting is written back to the ini file.
                                     ini.WriteString("Tips", "ShowTipDiaGuard", oldTip)
                                 End Try
                             End Sub)
               End Sub)
    End Sub

End Class
