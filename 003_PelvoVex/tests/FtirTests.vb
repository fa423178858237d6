Imports System.Data
Imports System.IO
Imports PelvoVex

''' <summary>
''' The FTIR jobs: mode switch, connect, background and sample scans on the simulated bench (IspInpDl/IspMath),
''' the FTIR wizard, the diamond and emerald analyses. The FTIR licence stays in force: without a key the program
''' leaves the FTIR menu disabled, so the tests start behind the check with the state it leaves (the menu item
''' enabled, or the connected spectrometer set), never with a key.
''' </summary>
Public Class FtirTests

    ''' <summary>The program's default forms; VB keeps them per thread, so they are read on the UI thread.</summary>
    Private Shared ReadOnly Property Forms As Global.PelvoVex.My.MyProject.MyForms
        Get
            Return Global.PelvoVex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The FTIR settings file without a licence key: the bench parameters only.</summary>
    Private Shared Function WriteFtirIni() As String
        Dim path = App_Path() & "/SelladexFtir.ini"
        File.WriteAllText(path, "[USB]" & vbLf & "Device_Serial_Number=FT00001" & vbLf &
                          "[FTIR]" & vbLf & "MinWavenumber=450" & vbLf & "MaxWavenumber=7000" & vbLf &
                          "SavitzkyGolay=False" & vbLf & "Spline=False" & vbLf)
        Return path
    End Function

    ''' <summary>A bench source file, 400-7500 cm-1 in 2 cm-1 steps: intensity(wavenumber) relative to the source.</summary>
    Private Shared Function WriteSource(name As String, intensity As Func(Of Double, Double)) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "ftirtest-" & name & ".txt")
        Dim inv = Globalization.CultureInfo.InvariantCulture
        File.WriteAllLines(path, Enumerable.Range(0, 3551).Select(Function(i) (400 + 2 * i).ToString(inv) & " " & intensity(400 + 2 * i).ToString(inv)))
        Return path
    End Function

    ''' <summary>The source itself, and a sample that lets half the light through in 2800-3000 cm-1.</summary>
    Private Shared ReadOnly Open As Func(Of Double, Double) = Function(x) 1.0
    Private Shared ReadOnly HalfIn2800To3000 As Func(Of Double, Double) = Function(x) If(x >= 2800 And x <= 3000, 0.5, 1.0)

    ''' <summary>Behind the licence check: FTIR mode as the mode menu sets it once the key has enabled the item.</summary>
    Private Shared Sub EnterFtirMode(main As Scan)
        main.FTIRToolStripMenuItem2.Enabled = True
        main.FTIRToolStripMenuItem2.PerformClick()
    End Sub

    Private Shared Sub LeaveFtirMode(main As Scan)
        main.RamanToolStripMenuItem1.PerformClick()
        main.FTIRToolStripMenuItem2.Enabled = False
    End Sub

    ''' <summary>
    ''' J6: without the FTIR key the FTIR mode item stays disabled; behind the check, Settings › Software mode › FTIR
    ''' loads the FTIR library and skin (the library search hidden without its switch); Raman switches back.
    ''' </summary>
    <Fact>
    Public Sub SwitchesModeToFtirAndBack()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Assert.False(main.FTIRToolStripMenuItem2.Enabled)
                   EnterFtirMode(main)
                   Try
                       Assert.Equal("FTIR", Module1.SoftwareMode)
                       Assert.Equal("SelladexFtir.accdb", Module1.DatabaseName)
                       Assert.Contains("SelladexFtir.accdb", CStr(Global.PelvoVex.My.Settings("QuavaLiaDB1")))
                       Assert.Equal("Diamond Type Analysis", main.Button6.Text)
                       Assert.False(main.SearchAgainstBroadScanLibraryToolStripMenuItem.Available)
                   Finally
                       LeaveFtirMode(main)
                   End Try
                   Assert.Equal("Ram", Module1.SoftwareMode)
                   Assert.Equal("QuavaLia.accdb", Module1.DatabaseName)
               End Sub)
    End Sub

    ''' <summary>J6: back in Raman mode the Acquire menu no longer offers the FTIR background and sample scans.</summary>
    <Fact>
    Public Sub RamanModeHidesTheFtirScanItems()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   EnterFtirMode(main)
                   Try
                       Assert.True(main.FTIRScanSampleToolStripMenuItem.Available)
                   Finally
                       LeaveFtirMode(main)
                   End Try
                   Assert.False(main.FTIRScanBackgroundToolStripMenuItem.Available)
                   Assert.False(main.FTIRScanSampleToolStripMenuItem.Available)
               End Sub)
    End Sub

    ''' <summary>J5: FTIRApp's Connect runs the FTIR connection, which stops at the licence check without a key.</summary>
    <Fact>
    Public Sub ConnectStopsAtTheFtirKeyCheck()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim ini = WriteFtirIni()
                   Try
                       Ui.Messages.Clear()
                       Forms.FTIRApp.Owner = main
                       Forms.FTIRApp.Show()
                       Forms.FTIRApp.Button1.PerformClick()
                       Ui.Wait(300)
                       Assert.Contains("FTIR license key not found.", Ui.Messages)
                       Assert.Equal("", Module1.ConnectedSpectrometer)
                       Assert.Null(Ui.OpenForm(Of FTIRApp)())
                       Assert.Null(Ui.OpenForm(Of Connecting)())
                   Finally
                       File.Delete(ini)
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Runs body in FTIR mode with the spectrometer connected (the state the key check leaves) on the bench with
    ''' instant scans, 2 averages at 4 cm-1, and puts the Raman mode back.
    ''' </summary>
    Private Shared Sub OnTheBench(body As Action(Of Scan), Optional subLibrary As String = Nothing, Optional searchAllowed As Boolean = False)
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   If subLibrary IsNot Nothing Then SetLibraryRows(subLibrary, Nothing)
                   Module1.FTIRSearchAllowed = searchAllowed
                   Dim ini = WriteFtirIni()
                   Environment.SetEnvironmentVariable("PELVOVEX_FTIR_NOWAIT", "1")
                   EnterFtirMode(main)
                   Try
                       Module1.ConnectedSpectrometer = "FT00001"
                       Module1.EnableAllSpectrometerRelatedControls()
                       main.NumericUpDownFTIRAverages.Value = 2
                       main.ComboBoxFTIRResolution.Text = "4"
                       Ui.Messages.Clear()
                       body(main)
                   Finally
                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", Nothing)
                       Module1.FTIRAutoScanMode = "none"
                       Module1.ConnectedSpectrometer = ""
                       LeaveFtirMode(main)
                       File.Delete(ini)
                       If subLibrary IsNot Nothing Then SetLibraryRows(Nothing, subLibrary)
                       Module1.FTIRSearchAllowed = False
                   End Try
               End Sub)
    End Sub

    ''' <summary>Mean of plot 0 of the main graph over the wavenumbers between lo and hi.</summary>
    Private Shared Function MeanBetween(main As Scan, lo As Double, hi As Double) As Double
        Dim xs = main.ScatterGraph1.Plots(0).GetXData()
        Dim ys = main.ScatterGraph1.Plots(0).GetYData()
        Return Enumerable.Range(0, xs.Length).Where(Function(i) xs(i) > lo And xs(i) < hi).Select(Function(i) ys(i)).Average()
    End Function

    ''' <summary>
    ''' J24: Acquisition › Scan Background, then Scan Sample as absorbance; the sample absorbs half the light in
    ''' 2800-3000 cm-1.
    ''' </summary>
    <Fact>
    Public Sub BackgroundThenSampleGivesTheAbsorbance()
        OnTheBench(Sub(main)
                       main.ComboBoxFTIRResult.SelectedItem = "Absorption"
                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("bkg", Open))
                       main.FTIRScanBackgroundToolStripMenuItem.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Not Forms.FTIRScan.IsHandleCreated, 60))
                       Assert.StartsWith("Current Background: 2 x 4", main.StatusDark.Text)
                       Assert.Equal(7, Module1.CurrentSpectrumType)

                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("sample", HalfIn2800To3000))
                       main.FTIRScanSampleToolStripMenuItem.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Not Forms.FTIRScan.IsHandleCreated, 60))
                       Assert.Equal(5, Module1.CurrentSpectrumType)
                       Assert.InRange(MeanBetween(main, 2850, 2950), 0.25, 0.35)
                       Assert.InRange(MeanBetween(main, 4000, 5000), -0.03, 0.03)
                   End Sub)
    End Sub

    ''' <summary>A sample scan before any background scan is refused with the code's notice.</summary>
    <Fact>
    Public Sub SampleWithoutBackgroundIsRefused()
        OnTheBench(Sub(main)
                       Dim kept = Module1.FTIRLatestBackgroundAverages
                       Module1.FTIRLatestBackgroundAverages = 0
                       Try
                           main.FTIRScanSampleToolStripMenuItem.PerformClick()
                           Assert.Contains("No background spectrum recorded. Please remove the sample from the sample stage and perform a BkgScan.", Ui.Messages)
                           Assert.Null(Ui.OpenForm(Of FTIRScan)())
                       Finally
                           Module1.FTIRLatestBackgroundAverages = kept
                       End Try
                   End Sub)
    End Sub

    ''' <summary>
    ''' J24: the AutoScan toolbar button opens FTIRWizard; Transmission + Start scans the background, then
    ''' TipFTIRBkgCompletedAT's Scan sample scans the sample as transmittance.
    ''' </summary>
    <Fact>
    Public Sub WizardScansBackgroundThenTransmission()
        OnTheBench(Sub(main)
                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("bkg", Open))
                       main.ToolStripButton1.PerformClick()
                       Dim wizard = Ui.OpenForm(Of FTIRWizard)()
                       Assert.NotNull(wizard)
                       wizard.RadioButtonTrans.Checked = True
                       wizard.Button1.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Ui.OpenForm(Of TipFTIRBkgCompletedAT)() IsNot Nothing, 60))
                       Assert.Null(Ui.OpenForm(Of FTIRWizard)())
                       Assert.Null(Ui.OpenForm(Of FTIRScan)())
                       Dim tip = Ui.OpenForm(Of TipFTIRBkgCompletedAT)()
                       Assert.Equal("FTIR AutoScan - Transmission", tip.Text)

                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("sample", HalfIn2800To3000))
                       tip.Button1.PerformClick()
                       Assert.Null(Ui.OpenForm(Of TipFTIRBkgCompletedAT)())
                       Assert.True(Ui.WaitFor(Function() Not Forms.FTIRScan.IsHandleCreated, 60))
                       Assert.Equal(6, Module1.CurrentSpectrumType)
                       Assert.InRange(MeanBetween(main, 2850, 2950), 45, 55)
                       Assert.InRange(MeanBetween(main, 4000, 5000), 97, 103)
                   End Sub)
    End Sub

    ''' <summary>
    ''' J24: the Adjust toolbar button scans continuously at 32 cm-1 until Stop. The scans take their real time
    ''' here (0.3 s), so that Stop falls during a scan as it does for a user.
    ''' </summary>
    <Fact>
    Public Sub AdjustScansUntilStopped()
        OnTheBench(Sub(main)
                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_NOWAIT", "0")
                       main.ToolStripButtonFTIRAdjust.PerformClick()
                       Dim scan = Ui.OpenForm(Of FTIRScan)()
                       Assert.True(Ui.WaitFor(Function() scan.FTAveragesPerformed >= 3, 30))
                       Assert.Equal(32, Module1.FTIRCurrentResolution)
                       Assert.True(scan.ScatterGraph1.Plots(0).HistoryCount > 100)
                       scan.Button4.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Not scan.IsHandleCreated, 30))
                   End Sub)
    End Sub

    ''' <summary>Scans a background, then a sample of the given absorbance(wavenumber) as absorbance.</summary>
    Private Shared Sub ScanAbsorbance(main As Scan, absorbance As Func(Of Double, Double))
        main.ComboBoxFTIRResult.SelectedItem = "Absorption"
        Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("bkg", Open))
        main.FTIRScanBackgroundToolStripMenuItem.PerformClick()
        Assert.True(Ui.WaitFor(Function() Not Forms.FTIRScan.IsHandleCreated, 60))
        Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("sample", Function(x) 10 ^ -absorbance(x)))
        main.FTIRScanSampleToolStripMenuItem.PerformClick()
        Assert.True(Ui.WaitFor(Function() Not Forms.FTIRScan.IsHandleCreated, 60))
    End Sub

    Private Shared Function Band(x As Double, centre As Double, width As Double, height As Double) As Double
        Return height * Math.Exp(-(x - centre) ^ 2 / (2 * width * width))
    End Function

    ''' <summary>
    ''' J58: the panel's Diamond Type Analysis on the absorbance of a diamond (the intrinsic two- and three-phonon
    ''' bands, a weak band near 3200 cm-1) with a nitrogen A-centre band at 1282 cm-1: DiaN reports type IaA with
    ''' moderate nitrogen.
    ''' </summary>
    <Fact>
    Public Sub DiamondAnalysisFindsNitrogen()
        OnTheBench(Sub(main)
                       ScanAbsorbance(main, Function(x) 0.1 + Band(x, 2000, 120, 1.2) + Band(x, 2160, 80, 1.0) + Band(x, 2500, 60, 0.4) +
                                                        Band(x, 3200, 300, 0.05) + Band(x, 1282, 40, 1.0))
                       main.Button6.PerformClick()
                       Dim report = Ui.OpenForm(Of DiaN)()
                       Assert.NotNull(report)
                       Assert.Equal("IaA", report.LabelType.Text)
                       Assert.Equal("Moderate", report.LabelN.Text)
                       Assert.Equal("Yes", report.ListView1.Items(0).SubItems(4).Text)
                       report.Close()
                   End Sub)
    End Sub

    ''' <summary>J58: Admin › Diamond FTIR Analysis on the same diamond tells its identity and type.</summary>
    <Fact>
    Public Sub DiamondFtirAnalysisTellsTheIdentity()
        OnTheBench(Sub(main)
                       ScanAbsorbance(main, Function(x) 0.1 + Band(x, 2000, 120, 1.2) + Band(x, 2160, 80, 1.0) + Band(x, 2490, 60, 0.4) +
                                                        Band(x, 3204, 100, 0.3) + Band(x, 1282, 40, 0.5))
                       main.DiamondFTIRAnalysisToolStripMenuItem.PerformClick()
                       Ui.Wait(300)
                       Assert.Contains("Identity: Diamond" & vbCrLf & "Type I - low-moderate nitrogen", Ui.Messages)
                   End Sub)
    End Sub

    ''' <summary>J58: an absorbance without the diamond's intrinsic bands opens the NotDiamond notice.</summary>
    <Fact>
    Public Sub NonDiamondIsTold()
        OnTheBench(Sub(main)
                       ScanAbsorbance(main, Function(x) 0.2 + Band(x, 2300, 60, 0.8))
                       main.Button6.PerformClick()
                       Assert.Null(Ui.OpenForm(Of DiaN)())
                       Dim notice = Ui.OpenForm(Of NotDiamond)()
                       Assert.NotNull(notice)
                       notice.Close()

                       ' Two-phonon bands whose absorbance at 2490 cm-1 stays below that at 2300 cm-1.
                       ScanAbsorbance(main, Function(x) 0.1 + Band(x, 2000, 120, 1.2) + Band(x, 2160, 80, 1.0) + Band(x, 2500, 80, 0.2) +
                                                        Band(x, 3200, 300, 0.05) + Band(x, 1282, 40, 1.0))
                       main.Button6.PerformClick()
                       Assert.Null(Ui.OpenForm(Of DiaN)())
                       notice = Ui.OpenForm(Of NotDiamond)()
                       Assert.NotNull(notice)
                       notice.Close()
                   End Sub)
    End Sub

    ''' <summary>
    ''' The analysis needs an absorbance: after a background scan (raw spectrum) the code says so. So does Go for an
    ''' application whose required spectrum type the raw spectrum is not (the shipped turquoise application:
    ''' specular reflectance, or absorbance), and it draws no reference.
    ''' </summary>
    <Fact>
    Public Sub AnalysisOfARawSpectrumIsRefused()
        OnTheBench(Sub(main)
                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("bkg", Open))
                       main.FTIRScanBackgroundToolStripMenuItem.PerformClick()
                       Assert.True(Ui.WaitFor(Function() Not Forms.FTIRScan.IsHandleCreated, 60))
                       main.Button6.PerformClick()
                       Assert.Contains("Current spectrum type must be FTIR Absorption spectrum before executing this tool.", Ui.Messages)
                       Assert.Null(Ui.OpenForm(Of DiaN)())

                       main.ComboBoxDRIFT.SelectedItem = "Turquoise"
                       Assert.Equal("Natural turquoise, polymer-impregnated", main.ComboBoxFTIRApplication.Text)
                       main.TabControl1.SelectTab(main.TabPage3)
                       Dim plots = main.ScatterGraph1.Plots.Count
                       main.ButtonFTIRApplication.PerformClick()
                       Assert.Contains("Current spectrum must be FTIR Specular Reflectance Spectrum before executing this tool.", Ui.Messages)
                       Assert.Equal(plots, main.ScatterGraph1.Plots.Count)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Adds to the FTIR library (or takes out of it) a test sub-library of the given name (group 100, DBID 950);
    ''' taking out also removes the library spectra a test put in that sub-library. The SQL takes its values as
    ''' parameters.
    ''' </summary>
    Private Shared Sub SetLibraryRows(add As String, remove As String)
        Dim con As New ADODB.Connection
        con.ConnectionString = "Data Source=" & App_Path() & "/SelladexFtir.accdb"
        con.Open()
        Dim cmd As New ADODB.Command With {.ActiveConnection = con}
        For Each statement In {"DELETE FROM DBID WHERE DBID = ?",
                               "DELETE FROM RamanSearchDataBS WHERE SpectrumID IN (SELECT id FROM RamanSpectras WHERE DBID = ?)",
                               "DELETE FROM RamanDataBS WHERE SpectrumID IN (SELECT id FROM RamanSpectras WHERE DBID = ?)",
                               "DELETE FROM RamanSpectras WHERE DBID = ?"}
            cmd.CommandText = statement
            cmd.Execute(, New Object() {950})
        Next
        If add IsNot Nothing Then
            cmd.CommandText = "INSERT INTO DBID (DBID, DBIDName, [Group], Published) VALUES (?, ?, 100, -1)"
            cmd.Execute(, New Object() {950, add})
        End If
        con.Close()
    End Sub

    ''' <summary>
    ''' J59: with the Emerald sub-library chosen, the panel's Emerald Clarity Enhancement Analysis on the absorbance
    ''' of an emerald filled with a resin (C-H bands at 2870, 2930, 2965 cm-1): EmeOil lists the library's epoxy
    ''' resin first and reports a significant enhancement; on an untreated emerald (water and CO2 bands only) it
    ''' reports none.
    ''' </summary>
    <Fact>
    Public Sub EmeraldOilAnalysisFindsTheResin()
        OnTheBench(Sub(main)
                       main.ComboBoxDRIFT.SelectedItem = "Emerald"
                       Assert.Equal("Emerald Clarity Enhancement Analysis", main.Button6.Text)
                       ScanAbsorbance(main, Function(x) 0.3 + Band(x, 2870, 12, 0.3) + Band(x, 2930, 12, 0.5) + Band(x, 2965, 10, 0.4))
                       main.Button6.PerformClick()
                       Dim report = Ui.OpenForm(Of EmeOil)()
                       Assert.NotNull(report)
                       Assert.Equal("Epoxy resin", report.ListView1.Items(0).SubItems(2).Text)
                       Assert.Equal("Detected", report.LabelR2.Text)
                       Assert.Equal("Significant", report.LabelR3.Text)
                       report.Close()

                       ScanAbsorbance(main, Function(x) 0.3 + Band(x, 3597, 15, 0.8) + Band(x, 3694, 15, 0.6) + Band(x, 2358, 10, 0.2))
                       main.Button6.PerformClick()
                       report = Ui.OpenForm(Of EmeOil)()
                       Assert.Equal("Not detected", report.LabelR2.Text)
                       Assert.Equal("None", report.LabelR3.Text)
                       report.Close()
                   End Sub)
    End Sub

    ''' <summary>
    ''' The FTIR library search (behind its switch, FTIRSearchAllowed, which the ini's hash sets): two library
    ''' spectra in the test sub-library, one of the sample's own shape and one of another; the search ranks the
    ''' sample's own first with a score near 100.
    ''' </summary>
    <Fact>
    Public Sub LibrarySearchRanksTheMatchingSpectrumFirst()
        Dim sample As Func(Of Double, Double) = Function(x) 0.2 + Band(x, 1100, 60, 1.5) + Band(x, 3000, 80, 0.8)
        Dim other As Func(Of Double, Double) = Function(x) 0.2 + Band(x, 1800, 60, 1.5) + Band(x, 4500, 80, 0.8)
        OnTheBench(Sub(main)
                       Dim con As New ADODB.Connection
                       con.ConnectionString = "Data Source=" & App_Path() & "/SelladexFtir.accdb"
                       con.Open()
                       Dim cmd As New ADODB.Command With {.ActiveConnection = con}
                       For Each entry In {Tuple.Create(9151, "Test sample-like", sample), Tuple.Create(9152, "Test other", other)}
                           cmd.CommandText = "INSERT INTO RamanSpectras (id, Published, Gem, Type, Color, SpectrumType, SampleNo, DBID, Spectra1File) VALUES (?, -1, ?, 1, 'colourless', 'FTA', 'T1', 950, 'test.txt')"
                           cmd.Execute(, New Object() {entry.Item1, entry.Item2})
                           For Each table In {"RamanSearchDataBS (SpectrumID, WaveNumber, AU)", "RamanDataBS (SpectrumID, WaveNumber, [Count])"}
                               cmd.CommandText = "INSERT INTO " & table & " VALUES (?, ?, ?)"
                               For w = 451 To 6991 Step 10
                                   cmd.Execute(, New Object() {entry.Item1, w, entry.Item3(w)})
                               Next
                           Next
                       Next
                       con.Close()
                       main.ComboBoxDRIFT.SelectedItem = "Show All"
                       Assert.True(main.SearchAgainstBroadScanLibraryToolStripMenuItem.Available)

                       ScanAbsorbance(main, sample)
                       main.SearchAgainstBroadScanLibraryToolStripMenuItem.PerformClick()
                       Dim best = CType(main.List2BindingSource(0), DataRowView)
                       Assert.Equal(9151, CInt(best("id")))
                       Assert.InRange(CDbl(best("M%BS")), 95, 100.01)
                   End Sub, "Test FTIR", searchAllowed:=True)
    End Sub

    ''' <summary>
    ''' J60: in Raman mode, Special App › Emerald PL on an opened emerald photoluminescence spectrum (the chromium
    ''' R lines at 4102 and 4166 cm-1 Raman shift from 532 nm): the reference spectrum of the application (as the
    ''' library ships it) is drawn beside it as a coloured snapshot and the R lines are marked.
    ''' </summary>
    <Fact>
    Public Sub EmeraldPhotoluminescenceOverlaysTheReference()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Assert.Equal("Ram", Module1.SoftwareMode)
                   Dim dir = IO.Path.GetTempPath()
                   File.WriteAllText(IO.Path.Combine(dir, "ftirtest-emerald-pl.txt"), "##NAMES=Test emerald" & vbCrLf & "# LaserWavelengthCalibration=532" & vbCrLf &
                       String.Join("", Enumerable.Range(3900, 501).Select(Function(w) w & "," & (100 + Band(w, 4102, 8, 1000) + Band(w, 4166, 8, 700)).ToString(Globalization.CultureInfo.InvariantCulture) & vbCrLf)) & "#EOF" & vbCrLf)
                   Dim plots = main.ScatterGraph1.Plots.Count
                   Try
                       main.OpenFile(dir, "ftirtest-emerald-pl.txt")
                       main.EmeraldPhotolumToolStripMenuItem.PerformClick()
                       Assert.Equal(plots + 1, main.ScatterGraph1.Plots.Count)
                       Dim reference = main.ScatterGraph1.Plots(plots)
                       Assert.Equal(251, reference.HistoryCount)
                       Assert.Equal(System.Drawing.Color.FromArgb(0, 255, 0).ToArgb(), reference.LineColor.ToArgb())
                       Assert.Equal("Natural emerald", CStr(Module1.CustomSnapShots(plots, 2)))
                       Dim marks = main.ScatterGraph1.Annotations.OfType(Of NationalInstruments.UI.XYPointAnnotation)().Where(Function(a) (CStr(a.Tag) & "").StartsWith("PeakFind")).Select(Function(a) a.XPosition).ToList()
                       Assert.Contains(marks, Function(x) Math.Abs(x - 4102) < 3)
                       Assert.Contains(marks, Function(x) Math.Abs(x - 4166) < 3)
                   Finally
                       main.ClearAllSpectraToolStripMenuItem1.PerformClick()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' J24's FTIR applications, as the library ships them: choosing a sub-library lists its applications; on the
    ''' Library tab Go runs the chosen one (here the diamond nitrogen centres) on the absorbance, which marks the
    ''' A-centre band at 1282 cm-1 on its top.
    ''' </summary>
    <Fact>
    Public Sub ApplicationOfTheSubLibraryMarksTheSpectrum()
        OnTheBench(Sub(main)
                       main.ComboBoxDRIFT.SelectedItem = "Diamond - Colorless to near colorless"
                       Assert.True(main.ButtonFTIRApplication.Enabled)
                       main.ComboBoxFTIRApplication.SelectedItem = "Nitrogen: IaA, IaB, Ib, N+, platelets"
                       ScanAbsorbance(main, Function(x) 0.1 + Band(x, 2000, 120, 1.2) + Band(x, 2160, 80, 1.0) + Band(x, 1282, 40, 1.0))
                       main.TabControl1.SelectTab(main.TabPage3)
                       main.ButtonFTIRApplication.PerformClick()
                       Dim marks = main.ScatterGraph1.Annotations.OfType(Of NationalInstruments.UI.XYPointAnnotation)().Where(Function(a) CStr(a.Tag) & "" = "FTIRApplication1").ToList()
                       Dim centre = marks.Single(Function(a) a.XPosition = 1282 And a.Caption = "IaA")
                       Assert.InRange(centre.YPosition, 1.0, 1.2)
                   End Sub)
    End Sub

    ''' <summary>
    ''' An application that draws its marks on a reference spectrum of the library (the CVD diamond's, spectrum 466,
    ''' which the FTIR library ships): Go draws the reference over 400-7000 cm-1 and puts each mark on one of its points.
    ''' </summary>
    <Fact>
    Public Sub ReferenceApplicationMarksTheReference()
        OnTheBench(Sub(main)
                       main.ComboBoxDRIFT.SelectedItem = "Diamond - Colorless to near colorless"
                       main.ComboBoxFTIRApplication.SelectedItem = "Synthetic (CVD) diamond, Gemesis"
                       ScanAbsorbance(main, Function(x) 0.1 + Band(x, 2000, 120, 1.2) + Band(x, 2160, 80, 1.0))
                       main.TabControl1.SelectTab(main.TabPage3)
                       main.ButtonFTIRApplication.PerformClick()
                       Dim last = main.ScatterGraph1.Plots.Count - 1
                       Assert.Equal("Ref: Synthetic (CVD) diamond, colorless, Gemesis", CStr(Module1.CustomSnapShots(last, 2)))
                       Dim xs = main.ScatterGraph1.Plots(last).GetXData()
                       Dim ys = main.ScatterGraph1.Plots(last).GetYData()
                       Assert.Equal(6601, xs.Length)
                       Dim marks = main.ScatterGraph1.Annotations.OfType(Of NationalInstruments.UI.XYPointAnnotation)().Where(Function(a) CStr(a.Tag) & "" = "FTIRApplication1").ToList()
                       Assert.Equal(8, marks.Count)
                       For Each mark In marks
                           Dim i = Array.IndexOf(xs, mark.XPosition)
                           Assert.True(i >= 0, "mark at " & mark.XPosition)
                           Assert.Equal(ys(i), mark.YPosition)
                       Next
                       Assert.Empty(Ui.Messages)
                   End Sub)
    End Sub

End Class
