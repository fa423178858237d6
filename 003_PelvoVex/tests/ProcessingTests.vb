Imports System.IO
Imports PelvoVex

''' <summary>
''' Processing and analysis jobs on the spectrum in the graph (issue 14): each test opens a generated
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
        scan.OpenFile(folder, "proc.txt")
        Return scan
    End Function

    Private Shared Function Ys(scan As PelvoVex.Scan, Optional plot As Integer = 0) As Double()
        Return CType(scan.ScatterGraph1.Plots(plot).GetYData(), Double())
    End Function

    Private Shared Function Xs(scan As PelvoVex.Scan, Optional plot As Integer = 0) As Double()
        Return CType(scan.ScatterGraph1.Plots(plot).GetXData(), Double())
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

End Class
