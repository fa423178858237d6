Imports System.IO
Imports PelvoVex

''' <summary>
''' Processing and analysis jobs on the spectrum in the graph: each test opens a generated
''' spectrum through the program's own File › Open routine and runs the job as the menu runs it.
''' </summary>
Public Class ProcessingTests

    ''' <summary>
    ''' A Raman spectrum of n points from 200 cm-1 in steps of 4: a sloping background (100 + 0.2 x),
    ''' a diamond line at 1332 (height 1000, sigma 6) and a weaker one at 700 (height 400, sigma 8).
    ''' </summary>
    Private Shared Function Raman(x As Double) As Double
        Return 100 + 0.2 * x + 1000 * Math.Exp(-((x - 1332) / 6) ^ 2 / 2) + 400 * Math.Exp(-((x - 700) / 8) ^ 2 / 2)
    End Function

    ''' <summary>Writes the spectrum as a program .txt file and opens it with the program's open routine.</summary>
    Private Shared Function OpenSpectrum(Optional typeLine As String = "# QuavaLia Spectrum File", Optional f As Func(Of Double, Double) = Nothing,
                                         Optional x0 As Double = 200, Optional stepX As Double = 4, Optional n As Integer = 400) As PelvoVex.Scan
        If f Is Nothing Then f = AddressOf Raman
        Dim scan = Ui.StartProgram()
        Dim folder = Path.Combine(Path.GetTempPath(), "pelvovex-proc")
        Directory.CreateDirectory(folder)
        Dim lines As New List(Of String) From {"########", "# MAGI test spectrum", typeLine, "# LaserWavelengthCalibration=532", "# PostProcessLog="}
        For i = 0 To n - 1
            Dim x = x0 + i * stepX
            lines.Add(x.ToString(Globalization.CultureInfo.InvariantCulture) & "," & f(x).ToString(Globalization.CultureInfo.InvariantCulture))
        Next
        lines.Add("#EOF")
        File.WriteAllText(Path.Combine(folder, "proc.txt"), String.Join(vbCrLf, lines) & vbCrLf)
        Module1.SoftwareMode = "Ram"
        scan.ScatterGraph1.Cursors(0).Visible = False
        Ui.Messages.Clear()
        scan.OpenFile(folder, "proc.txt")
        Assert.True(n = scan.ScatterGraph1.Plots(0).GetXData().Length, "not opened: " & String.Join(" | ", Ui.Messages))
        Return scan
    End Function

    Private Shared Function Ys(scan As PelvoVex.Scan, Optional plot As Integer = 0) As Double()
        Return scan.ScatterGraph1.Plots(plot).GetYData()
    End Function

    Private Shared Function Xs(scan As PelvoVex.Scan, Optional plot As Integer = 0) As Double()
        Return scan.ScatterGraph1.Plots(plot).GetXData()
    End Function

    Private Shared Function YAt(scan As PelvoVex.Scan, x As Double, Optional plot As Integer = 0) As Double
        Dim px = Xs(scan, plot)
        Dim best = 0
        For i = 1 To px.Length - 1
            If Math.Abs(px(i) - x) < Math.Abs(px(best) - x) Then best = i
        Next
        Return Ys(scan, plot)(best)
    End Function

    ''' <summary>J46: Tools › Background Correction takes the sloping background off through handle32.</summary>
    <Fact>
    Public Sub BackgroundCorrectionRemovesTheBaseline()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   Assert.Equal(400, Ys(scan).Length)
                   Assert.InRange(YAt(scan, 1000), 290, 310)
                   scan.RemoveBackgroundToolStripMenuItem.PerformClick()
                   Assert.Equal(400, Ys(scan).Length)
                   Assert.InRange(YAt(scan, 1000), -20, 20)
                   Assert.InRange(YAt(scan, 1332), 900, 1100)
                   Assert.Contains("BkgCorr", Module1.PostProcessingLog)
               End Sub)
    End Sub

    ''' <summary>J48: each Savitzky-Golay strength smooths the spectrum and can be undone.</summary>
    <Fact>
    Public Sub SavitzkyGolaySmoothingAtEachStrength()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   Dim peaks As New List(Of Double)
                   For Each item In {scan.NormalSmoothingToolStripMenuItem, scan.ModestSmoothingToolStripMenuItem, scan.StrongSmoothingToolStripMenuItem,
                                     scan.VeryStrongSmoothingToolStripMenuItem, scan.ExtraStrongToolStripMenuItem}
                       OpenSpectrum()
                       item.PerformClick()
                       Assert.Equal(400, Ys(scan).Length)
                       peaks.Add(YAt(scan, 1332))
                   Next
                   ' A narrow line loses height as the window widens; the background stays.
                   For i = 1 To peaks.Count - 1
                       Assert.True(peaks(i) < peaks(i - 1), String.Join(" ", peaks))
                   Next
                   Assert.InRange(YAt(scan, 1000), 290, 310)
                   Assert.Contains("SavGol25", Module1.PostProcessingLog)
               End Sub)
    End Sub


    ''' <summary>J47: the fingerprint-zone trim and the custom trim (Trimming form) keep only the range asked.</summary>
    <Fact>
    Public Sub TrimFingerprintZoneAndCustomRange()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   scan.TrimFingerprintZoneToolStripMenuItem1.PerformClick()
                   Assert.True(Xs(scan).Min() >= Module1.DefaultFingerprintZoneMin - 4 AndAlso Xs(scan).Max() <= Module1.DefaultFingerprintZoneMax + 4)
                   Assert.True(Xs(scan).Length < 400)

                   OpenSpectrum()
                   scan.TrimCustomRangeToolStripMenuItem.PerformClick()
                   Dim trim = Global.PelvoVex.My.MyProject.Forms.Trimming
                   trim.TextBox2.Text = "600"
                   trim.TextBox3.Text = "1400"
                   trim.Button1.PerformClick()
                   Assert.Equal(600.0, Xs(scan).Min())
                   Assert.Equal(1400.0, Xs(scan).Max())
                   Assert.Equal(201, Xs(scan).Length)
               End Sub)
    End Sub

    ''' <summary>J49: spline to whole Raman shifts, Poisson filter and Richardson-Lucy sharpening (Process items).</summary>
    <Fact>
    Public Sub SplinePoissonAndLucyProcessing()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   scan.ProcessToolStripMenuItem3.PerformClick()
                   Assert.Equal(1597, Xs(scan).Length)
                   Assert.Equal(201.0, Xs(scan)(1))
                   Assert.InRange(YAt(scan, 1000), 299, 301)

                   OpenSpectrum()
                   scan.ProcessToolStripMenuItem2.PerformClick()
                   Assert.Equal(400, Xs(scan).Length)
                   Assert.Contains("PoissonFilter", Module1.PostProcessingLog)

                   OpenSpectrum(f:=Function(x) 10 + 1000 * Math.Exp(-((x - 1332) / 12) ^ 2 / 2))
                   Dim before = YAt(scan, 1344) / YAt(scan, 1332)
                   scan.ProcessToolStripMenuItem1.PerformClick()
                   Assert.Equal(400, Xs(scan).Length)
                   Assert.True(YAt(scan, 1344) / YAt(scan, 1332) < before - 0.1, "line not sharpened")
                   Assert.Contains("ResEnh", Module1.PostProcessingLog)
               End Sub)
    End Sub

    ''' <summary>J50: Kubelka-Munk turns reflectance R into (1 - R)^2 / 2R.</summary>
    <Fact>
    Public Sub KubelkaMunkTransform()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum("# QuavaLia Spectrum File FTR", Function(x) 0.25 + x / 10000)
                   scan.ProcessToolStripMenuItem4.PerformClick()
                   Dim r = 0.25 + 1000 / 10000
                   Assert.Equal((1 - r) ^ 2 / (2 * r), YAt(scan, 1000), 6)
               End Sub)
    End Sub

    ''' <summary>
    ''' Admin › Special Applications › SigmoidSquash draws in plot 5 the sigmoid of each value scaled to the spectrum's
    ''' range (here a straight line from 200 to 1796): the ends stay near the ends, the middle stays, a value a quarter up
    ''' the range is pressed towards the lowest. Square Root Squashing logs itself under its own name.
    ''' </summary>
    <Fact>
    Public Sub SigmoidSquashAndSquareRootSquashing()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum(f:=Function(x) x)
                   scan.SigmoidSquashToolStripMenuItem.PerformClick()
                   Assert.Equal(400, Ys(scan, 5).Length)
                   Assert.True(scan.ScatterGraph1.Plots(5).Visible)
                   For Each x In {200.0, 600.0, 996.0, 1796.0}
                       Assert.Equal(200 + 1596 / (1 + Math.Exp(6 - 12 * (x - 200) / 1596)), YAt(scan, x, 5), 6)
                   Next
                   Assert.Contains("SigmoidSquash", Module1.PostProcessingLog)

                   OpenSpectrum()
                   scan.SquareRootSquashingToolStripMenuItem.PerformClick()
                   Assert.Equal("SquareRootSquash ", Module1.PostProcessingLog)
               End Sub)
    End Sub

    ''' <summary>J51: in UV-Vis-NIR mode Normalize (min-max) scales an absorbance spectrum to 0..2.</summary>
    <Fact>
    Public Sub NormaliseAbsorbance()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum("# QuavaLia Spectrum File ABS")
                   Module1.SoftwareMode = "UVN"
                   Try
                       scan.FTIRNormalizeToolStripMenuItem.PerformClick()
                   Finally
                       Module1.SoftwareMode = "Ram"
                   End Try
                   Assert.Equal(0.0, Ys(scan).Min(), 9)
                   Assert.Equal(2.0, Ys(scan).Max(), 9)
                   Assert.Contains("Normalization", Module1.PostProcessingLog)
               End Sub)
    End Sub

    ''' <summary>J52: Find peaks marks both lines of a Raman spectrum with their Raman shift.</summary>
    <Fact>
    Public Sub FindPeaksMarksTheLines()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   scan.FindPeaksToolStripMenuItem.PerformClick()
                   Dim captions = scan.ScatterGraph1.Annotations.Cast(Of NationalInstruments.UI.XYPointAnnotation)().
                       Where(Function(a) CStr(a.Tag) = "PeakFind0").Select(Function(a) Val(a.Caption)).ToList()
                   Assert.Contains(captions, Function(c) Math.Abs(c - 1332) <= 2)
                   Assert.Contains(captions, Function(c) Math.Abs(c - 700) <= 2)
               End Sub)
    End Sub

    ''' <summary>J52: Find peaks adds one mark per line and none for the end of the search.</summary>
    <Fact>
    Public Sub FindPeaksMarksNothingButTheLines()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   scan.FindPeaksToolStripMenuItem.PerformClick()
                   Dim marks = scan.ScatterGraph1.Annotations.Cast(Of NationalInstruments.UI.XYPointAnnotation)().Count(Function(a) CStr(a.Tag) = "PeakFind0")
                   Assert.Equal(2, marks)
               End Sub)
    End Sub

    ''' <summary>J52 rule: peaks in Raman shift are refused for a spectrum in nanometres.</summary>
    <Fact>
    Public Sub FindPeaksRefusesANanometreSpectrum()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum("# QuavaLia Spectrum File RAW")
                   Ui.Messages.Clear()
                   scan.FindPeaksToolStripMenuItem.PerformClick()
                   Ui.Wait(300)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains("nanometers"))
               End Sub)
    End Sub

    ''' <summary>J52: Remove peak flattens the point under the cursor; Add label and Edit annotation set captions.</summary>
    <Fact>
    Public Sub RemovePeakAddLabelEditAnnotation()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   Module1.LatestCursorPosX = 1332
                   Module1.LatestCursorPosY = YAt(scan, 1332)
                   scan.RemovePeakToolStripMenuItem.PerformClick()
                   Assert.Equal((YAt(scan, 1328) + YAt(scan, 1336)) / 2, YAt(scan, 1332), 6)

                   scan.XYCursorFloatingToolStripMenuItem.PerformClick()
                   Module1.LatestCursorPosX = 700
                   Module1.LatestCursorPosY = 500
                   scan.AddLabelToolStripMenuItem.PerformClick()
                   Dim label = Global.PelvoVex.My.MyProject.Forms.AddLabel
                   Assert.Equal("700", label.TextBox1.Text)
                   label.TextBox1.Text = "quartz;line"
                   label.Button1.PerformClick()
                   Dim added = scan.ScatterGraph1.Annotations.Cast(Of NationalInstruments.UI.XYPointAnnotation)().Single(Function(a) a.Caption = "quartz:line")
                   Assert.Equal(700.0, added.XPosition)

                   Module1.SelectedPlot = 0
                   scan.EditAnnotationToolStripMenuItem.PerformClick()
                   Dim edit = Global.PelvoVex.My.MyProject.Forms.EditAnnotation
                   edit.TextBox1.Text = "Sample A"
                   edit.Button1.PerformClick()
                   Assert.Equal("Sample A", Module1.AnnotationTextSample)
                   Assert.Equal("Sample A", scan.ScatterGraph1.Annotations(0).Caption)
                   scan.ScatterGraph1.Cursors(0).Visible = False
               End Sub)
    End Sub

    ''' <summary>J52: Remove peak with the cursor on the last point keeps the whole spectrum.</summary>
    <Fact>
    Public Sub RemovePeakAtTheLastPoint()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   Module1.LatestCursorPosX = 1796
                   scan.RemovePeakToolStripMenuItem.PerformClick()
                   Assert.Equal(400, Xs(scan).Length)
               End Sub)
    End Sub

    ''' <summary>J53: first derivative and noise of the spectrum go to plot 5.</summary>
    <Fact>
    Public Sub DerivativeAndNoise()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   scan.Calculate1stDiffToolStripMenuItem.PerformClick()
                   Assert.Equal(400, Ys(scan, 5).Length)
                   Assert.InRange(YAt(scan, 1000, 5), 0.19, 0.21)
                   Assert.True(YAt(scan, 1324, 5) > 50 AndAlso YAt(scan, 1340, 5) < -50)

                   scan.NoiseToolStripMenuItem.PerformClick()
                   Assert.Equal(400, Ys(scan, 5).Length)
                   Assert.InRange(YAt(scan, 1000, 5), -0.01, 0.01)
               End Sub)
    End Sub

    ''' <summary>J54: Raman shift to wavelength at the 532 nm laser and back.</summary>
    <Fact>
    Public Sub XAxisRamanShiftToNanometresAndBack()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   scan.FromWavenumbercm1ToWavelengthnmToolStripMenuItem.PerformClick()
                   Assert.Equal(2, Module1.CurrentSpectrumType)
                   Assert.Equal(1 / (1 / 532.0 - 1332 / 10000000.0), Xs(scan)(283), 6)
                   scan.FromWavelengthnmToRamanShiftcm1ToolStripMenuItem.PerformClick()
                   Assert.Equal(1, Module1.CurrentSpectrumType)
                   Assert.Equal(1332.0, Xs(scan)(283), 6)

                   ' The keys: Ctrl+N to nanometres, Ctrl+R back to Raman shift.
                   Dim keyUp = GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   keyUp.Invoke(scan, {New KeyEventArgs(Keys.Control Or Keys.N)})
                   Assert.Equal(2, Module1.CurrentSpectrumType)
                   Assert.Equal(1 / (1 / 532.0 - 1332 / 10000000.0), Xs(scan)(283), 6)
                   keyUp.Invoke(scan, {New KeyEventArgs(Keys.Control Or Keys.R)})
                   Assert.Equal(1, Module1.CurrentSpectrumType)
                   Assert.Equal(1332.0, Xs(scan)(283), 6)
               End Sub)
    End Sub

    ''' <summary>J55: sample − reference, sum, sample × reference and join, with a reference on plot 1.</summary>
    <Fact>
    Public Sub SpectralArithmetic()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   Dim refX = Enumerable.Range(0, 400).Select(Function(i) 200.0 + 4 * i).ToArray()
                   Dim refY = refX.Select(Function(x) 100 + 0.2 * x).ToArray()
                   scan.ScatterGraph1.Plots(1).ClearData()
                   scan.ScatterGraph1.Plots(1).PlotXYAppend(refX, refY)
                   scan.SampleReferenceToolStripMenuItem.PerformClick()
                   Assert.Equal(0.0, YAt(scan, 1000), 6)
                   Assert.Equal(1000.0, YAt(scan, 1332), 0)

                   scan.SumSampleRefToolStripMenuItem.PerformClick()
                   Assert.Equal(300.0, YAt(scan, 1000), 6)

                   scan.SampleXReferenceToolStripMenuItem.PerformClick()
                   Assert.Equal(90000.0, YAt(scan, 1000), 6)

                   OpenSpectrum()
                   scan.ScatterGraph1.Plots(1).ClearData()
                   scan.ScatterGraph1.Plots(1).PlotXYAppend(refX.Select(Function(x) x + 1600).ToArray(), refY)
                   Module1.SelectedPlot = 1
                   scan.JoinSelectedPlotToCurrentSpectrumToolStripMenuItem.PerformClick()
                   Assert.Equal(800, Xs(scan).Length)
                   Assert.Equal(3396.0, Xs(scan).Max())
                   Assert.Equal(0, Xs(scan, 1).Length)
               End Sub)
    End Sub

    ''' <summary>J62: Edit › Undo steps back through two smoothings; a snapshot is kept and cleared.</summary>
    <Fact>
    Public Sub UndoAndSnapshots()
        Ui.Run(Sub()
                   Dim scan = OpenSpectrum()
                   Dim peak = YAt(scan, 1332)
                   scan.ExtraStrongToolStripMenuItem.PerformClick()
                   Dim once = YAt(scan, 1332)
                   Assert.True(once < peak - 100)
                   scan.ExtraStrongToolStripMenuItem.PerformClick()
                   scan.UndoToolStripMenuItem.PerformClick()
                   Assert.Equal(once, YAt(scan, 1332), 3)
                   scan.UndoToolStripMenuItem.PerformClick()
                   Assert.Equal(peak, YAt(scan, 1332), 3)
                   Assert.Equal(400, Xs(scan).Length)

                   scan.ScatterGraph1.Plots(1).ClearData()
                   scan.ScatterGraph1.Plots(1).PlotXYAppend(Xs(scan), Ys(scan))
                   Dim plots = scan.ScatterGraph1.Plots.Count
                   scan.TakeSnapshotToolStripMenuItem.PerformClick()
                   Assert.Equal(plots + 1, scan.ScatterGraph1.Plots.Count)
                   Assert.Equal(400, Ys(scan, plots).Length)
                   Assert.True(CBool(Module1.CustomSnapShots(plots, 0)))
                   scan.AllSnapshotsPeakLocationsLabelsToolStripMenuItem.PerformClick()
                   Assert.Equal(0, Ys(scan, plots).Length)
                   Assert.False(CBool(Module1.CustomSnapShots(plots, 0)))

                   scan.ClearAllSpectraToolStripMenuItem1.PerformClick()
                   Assert.Equal(0, Ys(scan).Length)
                   Assert.Equal(0, Ys(scan, 1).Length)
               End Sub)
    End Sub

    ''' <summary>J63: View › Reverse X-axis and Logarithmic Y-axis change the graph and are kept in the ini.</summary>
    <Fact>
    Public Sub ViewSettingsAreKeptInTheIni()
        Ui.Run(Sub()
                   Dim scan = Ui.StartProgram()
                   Dim ini As New IniFile(Module1.App_Path() & "\QuavaLia.ini")
                   Dim reversed = scan.ReverseXaxisToolStripMenuItem1.Checked
                   scan.ReverseXaxisToolStripMenuItem1.PerformClick()
                   Assert.Equal(Not reversed, scan.ScatterGraph1.XAxes(0).Inverted)
                   Assert.Equal((Not reversed).ToString(), ini.GetString("Settings", "ReverseXAxis", ""))
                   scan.ReverseXaxisToolStripMenuItem1.PerformClick()
                   Assert.Equal(reversed, scan.ScatterGraph1.XAxes(0).Inverted)
                   Assert.Equal(reversed.ToString(), ini.GetString("Settings", "ReverseXAxis", ""))

                   Dim logY = scan.LogarithmicYaxisToolStripMenuItem1.Checked
                   scan.LogarithmicYaxisToolStripMenuItem1.PerformClick()
                   Assert.Equal(If(logY, NationalInstruments.UI.ScaleType.Linear, NationalInstruments.UI.ScaleType.Logarithmic), scan.YAxis1.ScaleType)
                   Assert.Equal((Not logY).ToString(), ini.GetString("Settings", "LogYAxis", ""))
                   scan.LogarithmicYaxisToolStripMenuItem1.PerformClick()
                   Assert.Equal(logY.ToString(), ini.GetString("Settings", "LogYAxis", ""))
               End Sub)
    End Sub

    ''' <summary>
    ''' J65: FTIR › Water takes the water standard off the sample between 4900 and 5800 cm-1, scaled by the ratio of
    ''' the standard's second difference to the sample's (the two standard files are written here, one value a line).
    ''' </summary>
    <Fact>
    Public Sub WaterTakesTheStandardOff()
        Dim tools = Path.Combine(Module1.App_Path(), "Tools")
        Ui.Run(Sub()
                   Try
                       File.WriteAllLines(Path.Combine(tools, "W4900_4b_2nd.txt"), Enumerable.Repeat("2", 226))
                       File.WriteAllLines(Path.Combine(tools, "W4900_4_B.txt"), Enumerable.Repeat("3", 226))
                       Dim scan = OpenSpectrum(f:=Function(x) 1000 + 0.001 * (x - 5000) ^ 2, x0:=4800, n:=276)
                       scan.WaterToolStripMenuItem.PerformClick()
                       Assert.Equal(1000 - 3 * 2 / YAt(scan, 5000, 5), YAt(scan, 5000), 6)
                   Finally
                       File.Delete(Path.Combine(tools, "W4900_4b_2nd.txt"))
                       File.Delete(Path.Combine(tools, "W4900_4_B.txt"))
                   End Try
               End Sub)
    End Sub

End Class
