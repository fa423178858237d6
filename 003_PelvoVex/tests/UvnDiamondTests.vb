Imports PelvoVex

''' <summary>UV-Vis-NIR diamond tests (J61) and the xenon Probe wizard, run through the program's own menus and forms.</summary>
Public Class UvnDiamondTests

    Private Shared ReadOnly Property Forms As Global.PelvoVex.My.MyProject.MyForms
        Get
            Return Global.PelvoVex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Probe: with the xenon source, the UV-Vis-NIR pre-scan doubles the flash count until the lamp's peak
    ''' (200000 counts/s at 650 nm, 3200 counts per 16 ms flash over a dark level of 1000) passes 87 % of
    ''' saturation: 16 flashes (52200 counts) is the last below it, so strobe 16 and 256 ms.
    ''' </summary>
    <Fact>
    Public Sub ProbeFindsTheXenonFlashCount()
        Ui.Run(Sub()
                   ColourTests.InUvnMode(Sub(main)
                                             Try
                                                 Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", ColourTests.SpectrumFile("lamp", AddressOf ColourTests.Lamp))
                                                 main.btnXenon.Checked = True
                                                 Probe.Succeeded = False
                                                 main.PreScanuvvisnirToolStripMenuItem_Click(main, EventArgs.Empty)
                                                 Assert.True(Probe.Succeeded)
                                                 Assert.False(Forms.Probe.IsHandleCreated)
                                                 Assert.Equal(16D, main.NumericUpDownStrobe.Value)
                                                 Assert.Equal(256D, main.NumericUpDownIntTime.Value)
                                             Finally
                                                 main.btnHalogen.Checked = True
                                             End Try
                                         End Sub)
               End Sub)
    End Sub

    ''' <summary>J61 Cape test: an absorbance spectrum higher in the blue (435 nm) than at 605 nm is a cape series stone.</summary>
    <Fact>
    Public Sub CapeTestFindsACapeStone()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   ColourTests.ShowSpectrum(main, 3, 380, 820, 2, Function(x) If(x < 520, 0.5, 0.2))
                   Ui.Messages.Clear()
                   main.DiamondCapeTestToolStripMenuItem.PerformClick()
                   Assert.Contains(Ui.Messages, Function(m) m.StartsWith("CapeRatio: -0.0019") AndAlso m.EndsWith("Cape series stone: True"))
               End Sub)
    End Sub

    ''' <summary>
    ''' J61 Natural diamond PL: the screening scan runs until aborted and marks the stone natural once three frames
    ''' in a row show the N3 emission shape (415 nm line and its bands at 431, 442 and 455 nm).
    ''' </summary>
    <Fact>
    Public Sub NaturalDiamondPlFindsN3Emission()
        Ui.Run(Sub()
                   ColourTests.InUvnMode(Sub(main)
                                             Dim g = Function(nm As Double, c As Double, w As Double) Math.Exp(-((nm - c) / w) ^ 2)
                                             Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", ColourTests.SpectrumFile("pl",
                                                 Function(nm) 100000.0 + 1000000.0 * g(nm, 415, 2) + 500000.0 * g(nm, 431, 3) + 1500000.0 * g(nm, 442, 3) + 1200000.0 * g(nm, 455, 3)))
                                             ' A simulated read is instant unless it averages many scans; a real one lasts its exposure, and
                                             ' Abort is taken only while a read is in progress (the next RunWorkerAsync clears it).
                                             main.wrapper.setScansToAverage(Module1.spectrometerIndex, 2000)
                                             main.NatDiamondPLToolStripMenuItem.PerformClick()
                                             Dim full = Forms.Full
                                             Assert.True(Ui.WaitFor(Function() full.LabelID.Visible, 30), "no N3 shape: " & full.Label2.Text & " " & full.Label3.Text)
                                             Assert.Equal("1111111", full.Label2.Text)
                                             ' Like a user, the test clicks Abort again until the run stops.
                                             Assert.True(Ui.WaitFor(Function()
                                                                                 If full.IsHandleCreated Then full.Button1.PerformClick()
                                                                                 Return Not full.IsHandleCreated
                                                                             End Function, 30), "not closed: " & full.Label3.Text)
                                             Assert.False(Module1.PhotoBleachingMode)
                                         End Sub)
               End Sub)
    End Sub

    ''' <summary>
    ''' J61 X-axis as pixels: with the item on, the toolbar's Scan Sample button (F7) runs the sample scan to its end
    ''' on a pixel axis.
    ''' </summary>
    <Fact>
    Public Sub XAxisAsPixelsScanSampleFromTheToolbar()
        Ui.Run(Sub()
                   ColourTests.InUvnMode(Sub(main)
                                             Environment.SetEnvironmentVariable("PELVOVEX_SPECTRUM_FILE", ColourTests.SpectrumFile("lamp", AddressOf ColourTests.Lamp))
                                             main.XaxisAsPixelsToolStripMenuItem.PerformClick()
                                             Try
                                                 main.ToolStripbuttonScanSample.PerformClick()
                                                 Dim full = Forms.Full
                                                 Assert.True(Ui.WaitFor(Function() Not full.IsHandleCreated, 30), full.Label3.Text)
                                                 Assert.Equal("Pixel", full.ScatterGraph1.XAxes(0).Caption)
                                             Finally
                                                 main.XaxisAsPixelsToolStripMenuItem.PerformClick()
                                             End Try
                                         End Sub)
               End Sub)
    End Sub

    ''' <summary>J61 −10 nm: the spectrum in the graph moves 10 nm down the wavelength axis, its values unchanged.</summary>
    <Fact>
    Public Sub Minus10nmShiftsTheSpectrum()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   ColourTests.ShowSpectrum(main, 3, 400, 800, 5, Function(x) x / 1000)
                   main.Minus10nmToolStripMenuItem.PerformClick()
                   Dim xs As Double() = main.ScatterGraph1.Plots(0).GetXData()
                   Dim ys As Double() = main.ScatterGraph1.Plots(0).GetYData()
                   Assert.Equal(81, xs.Length)
                   Assert.Equal(390.0, xs(0), 6)
                   Assert.Equal(0.4, ys(0), 6)
                   Assert.Equal(790.0, xs(80), 6)
               End Sub)
    End Sub

End Class
