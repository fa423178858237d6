Imports System.IO
Imports PelvoVex

''' <summary>
''' Raman and PL acquisition with the simulated spectrometer (QE-PRO, serial QEP00001). There is no licence
''' key for it, so the licence check in InitializeSpectrometer opens the License form; the jobs behind the
''' check start from the state the check leaves after a good key (Connected below), and no key is written.
''' </summary>
Public Class AcquisitionTests

    Private Shared ReadOnly Forms As Global.PelvoVex.My.MyProject.MyForms = Global.PelvoVex.My.MyProject.Forms

    ''' <summary>
    ''' A Raman spectrum in counts per second of exposure: a sloping fluorescence background and the diamond
    ''' line at 1332 cm-1 (572.6 nm with the 532 nm laser), written to a temp file the simulated spectrometer
    ''' reads.
    ''' </summary>
    Private Shared Function SpectrumFile() As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "acq-raman.txt")
        Dim lines As New List(Of String)
        For i = 0 To 399
            Dim nm = 530 + i * 0.45
            Dim counts = 20000 + 40 * (nm - 530) + 300000 * Math.Exp(-((nm - 572.6) / 0.4) ^ 2)
            lines.Add(nm.ToString(Globalization.CultureInfo.InvariantCulture) & vbTab & counts.ToString(Globalization.CultureInfo.InvariantCulture))
        Next
        File.WriteAllLines(path, lines)
        Return path
    End Function

    ''' <summary>
    ''' The program started, the simulated spectrometer opened and the state InitializeSpectrometer sets after a
    ''' good key (Scan.6.vb, after the licence check) for a QE-PRO on a QuavaLia-532SG, with a fresh dark
    ''' spectrum unless told otherwise.
    ''' </summary>
    Private Shared Function Connected() As Scan
        Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", SpectrumFile())
        Dim main = Ui.StartProgram()
        If Ui.OpenForm(Of License)() IsNot Nothing Then Ui.OpenForm(Of License)().Close()
        SoftwareMode = "Ram"
        Scan.wrapper.openAllSpectrometers()
        spectrometerIndex = 0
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
        Scan.wrapper.setIntegrationTime(0, 100000)
        Scan.wrapper.setCorrectForElectricalDark(0, 1)
        LinearityCorrectedSaturationLevelSafetyFactor = 0.87
        CalculateSaturationTreshold()
        FirstPixelOfTheSpectrometer = 1 : LastPixelOfTheSpectrometer = 1023
        SpectrometerScale = Scan.wrapper.getWavelengths(0)
        SpectrometerPixelCount = UBound(SpectrometerScale)
        EnableAllSpectrometerRelatedControls()
        CalibrationDone = True
        Return main
    End Function

    ''' <summary>Waits until the form of the type is closed (or the time is over).</summary>
    Private Shared Sub WaitClosed(Of T As Form)(seconds As Integer)
        Dim until = Now.AddSeconds(seconds)
        Ui.Wait(200)
        While Ui.OpenForm(Of T)() IsNot Nothing AndAlso Ui.OpenForm(Of T)().Visible AndAlso Now < until
            Ui.Wait(100)
        End While
    End Sub

    <Fact>
    Public Sub DarkThenFullShowsTheDarkCorrectedSpectrum()
        Ui.Run(Sub()
                   Dim main = Connected()
                   main.DarkSpectrumToolStripMenuItem.PerformClick()
                   WaitClosed(Of Dark)(20)
                   Assert.Equal(100, LatestDarkSpectrumIntegrationtime)
                   main.FullScanToolStripMenuItem.PerformClick()
                   WaitClosed(Of Full)(20)
                   Dim x = main.ScatterGraph1.Plots(0).GetXData()
                   Dim y = main.ScatterGraph1.Plots(0).GetYData()
                   Assert.True(x.Length > 500, String.Join("|", Ui.Messages))
                   Dim top = Array.IndexOf(y, y.Max())
                   Assert.InRange(x(top), 1325, 1340)
               End Sub)
    End Sub

End Class
