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

    ''' <summary>A bench source file: flat 1.0 from 400 to 7500 cm-1, times the given transmittance in the band.</summary>
    Private Shared Function WriteSource(name As String, bandFrom As Double, bandTo As Double, transmittance As Double) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "ftirtest-" & name & ".txt")
        Dim lines As New List(Of String)
        For x As Double = 400 To 7500 Step 10
            lines.Add(x.ToString(Globalization.CultureInfo.InvariantCulture) & " " &
                      If(x >= bandFrom And x <= bandTo, transmittance, 1.0).ToString(Globalization.CultureInfo.InvariantCulture))
        Next
        File.WriteAllLines(path, lines)
        Return path
    End Function

    ''' <summary>Behind the licence check: FTIR mode as the mode menu sets it once the key has enabled the item.</summary>
    Private Shared Sub EnterFtirMode(main As Scan)
        main.FTIRToolStripMenuItem2.Enabled = True
        main.FTIRToolStripMenuItem2.PerformClick()
    End Sub

    Private Shared Sub LeaveFtirMode(main As Scan)
        main.RamanToolStripMenuItem1.PerformClick()
    End Sub

    Private Shared Sub WaitWhile(condition As Func(Of Boolean), seconds As Integer)
        Dim until = Now.AddSeconds(seconds)
        While condition()
            If Now > until Then Throw New TimeoutException()
            Ui.Wait(100)
        End While
    End Sub

    ''' <summary>J6: Settings › Software mode › FTIR loads the FTIR library and skin; Raman switches back.</summary>
    <Fact>
    Public Sub SwitchesModeToFtirAndBack()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   EnterFtirMode(main)
                   Try
                       Assert.Equal("FTIR", Module1.SoftwareMode)
                       Assert.Equal("SelladexFtir.accdb", Module1.DatabaseName)
                       Assert.Contains("SelladexFtir.accdb", CStr(Global.PelvoVex.My.Settings("QuavaLiaDB1")))
                       Assert.Equal("Diamond Type Analysis", main.Button6.Text)
                   Finally
                       LeaveFtirMode(main)
                   End Try
                   Assert.Equal("Ram", Module1.SoftwareMode)
                   Assert.Equal("QuavaLia.accdb", Module1.DatabaseName)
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
    Private Shared Sub OnTheBench(body As Action(Of Scan))
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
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
                   End Try
               End Sub)
    End Sub

    ''' <summary>Mean of plot 0 of the main graph over the wavenumbers between lo and hi.</summary>
    Private Shared Function MeanBetween(main As Scan, lo As Double, hi As Double) As Double
        Dim xs = CType(main.ScatterGraph1.Plots(0).GetXData(), Double())
        Dim ys = CType(main.ScatterGraph1.Plots(0).GetYData(), Double())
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
                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("bkg", 0, 0, 1))
                       main.FTIRScanBackgroundToolStripMenuItem.PerformClick()
                       WaitWhile(Function() Forms.FTIRScan.IsHandleCreated, 60)
                       Assert.StartsWith("Current Background: 2 x 4", main.StatusDark.Text)
                       Assert.Equal(7, Module1.CurrentSpectrumType)

                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("sample", 2800, 3000, 0.5))
                       main.FTIRScanSampleToolStripMenuItem.PerformClick()
                       WaitWhile(Function() Forms.FTIRScan.IsHandleCreated, 60)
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
                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("bkg", 0, 0, 1))
                       main.ToolStripButton1.PerformClick()
                       Dim wizard = Ui.OpenForm(Of FTIRWizard)()
                       Assert.NotNull(wizard)
                       wizard.RadioButtonTrans.Checked = True
                       wizard.Button1.PerformClick()
                       WaitWhile(Function() Ui.OpenForm(Of TipFTIRBkgCompletedAT)() Is Nothing, 60)
                       Assert.Null(Ui.OpenForm(Of FTIRWizard)())
                       Assert.Null(Ui.OpenForm(Of FTIRScan)())
                       Dim tip = Ui.OpenForm(Of TipFTIRBkgCompletedAT)()
                       Assert.Equal("FTIR AutoScan - Transmission", tip.Text)

                       Environment.SetEnvironmentVariable("PELVOVEX_FTIR_SPECTRUM_FILE", WriteSource("sample", 2800, 3000, 0.5))
                       tip.Button1.PerformClick()
                       Assert.Null(Ui.OpenForm(Of TipFTIRBkgCompletedAT)())
                       WaitWhile(Function() Forms.FTIRScan.IsHandleCreated, 60)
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
                       WaitWhile(Function() scan.FTAveragesPerformed < 3, 30)
                       Assert.Equal(32, Module1.FTIRCurrentResolution)
                       Assert.True(scan.ScatterGraph1.Plots(0).HistoryCount > 100)
                       scan.Button4.PerformClick()
                       WaitWhile(Function() scan.IsHandleCreated, 30)
                   End Sub)
    End Sub

End Class
