' Handles the scan form's toolbar and menu actions for the spectrum graph. It converts the plotted
' spectrum between raw counts, percent transmittance and absorbance, and relabels the axes to
' match. It also exports a restyled snapshot of the graph, switches the spectrometer's continuous
' strobe on and off, and keeps the counts versus counts-per-second choice consistent. Each
' conversion handler reads the shared CurrentSpectrumType to choose a formula, rewrites plot 0 of
' ScatterGraph1, then calls ModifyGraphType and updates CurrentSpectrumType so the next click
' knows what is on screen. Raw conversions rebuild each point from the shared UvVisNirSpectrum
' table. They normalize sample and source counts by flash count for the xenon lamp or by
' integration time for the halogen lamp, while other conversions transform the data already
' plotted.
Imports VB = Microsoft.VisualBasic
Imports OmniDriver
Imports ThomsonWindowsTestCommon
Imports System.Deployment.Application
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ties integration time to the strobe setting while the xenon button is checked: integration
    ''' time becomes 16 times the strobe value, with minimum and step 16, so a strobe value of 3
    ''' gives 48. Otherwise only the minimum and step go back to 1, and the current integration time
    ''' is left as it is.
    ''' </summary>
    Private Sub NumericUpDownStrobe_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownStrobe.ValueChanged
        If btnXenon.Checked Then
            NumericUpDownIntTime.Value = NumericUpDownStrobe.Value * 16
            NumericUpDownIntTime.Minimum = 16
            NumericUpDownIntTime.Increment = 16
        Else
            NumericUpDownIntTime.Minimum = 1
            NumericUpDownIntTime.Increment = 1
        End If
    End Sub

    ''' <summary>
    ''' Converts what is plotted to percent transmittance, with the route chosen by
    ''' CurrentSpectrumType. Raw detector data is recomputed from UvVisNirSpectrum, and Fourier
    ''' absorbance or any other remaining type is inverted with 10^(2 − A). Data already in
    ''' transmittance or Fourier transform form is left alone.
    ''' </summary>
    Sub ToolStripButton10_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton10.Click
        Cursor = Cursors.WaitCursor

        If CurrentSpectrumType = enumSpectrum.RawSpectrometer Then
            ' The primary plot is emptied first because PlotXYAppend below adds to whatever data
            ' the plot already holds.
            CType(ScatterGraph1.Plots(PrimarySpectrum), NationalInstruments.UI.Plot).ClearData()

            ' A row is kept only when column 0 lies between the spectrometer's first and last
            ' pixel and column 1 lies within the UVN wavelength limits. The loop stops one row
            ' short of UBound.
            For i = 0 To UBound(UvVisNirSpectrum, VB.DimNum.FirstDimension) - 1
                If UvVisNirSpectrum(i, 0) >= FirstPixelOfTheSpectrometer And UvVisNirSpectrum(i, 0) <= LastPixelOfTheSpectrometer Then
                    If UvVisNirSpectrum(i, 1) >= UVNMinWavelenght And UvVisNirSpectrum(i, 1) <= UVNMaxWavelenght Then

                        If btnXenon.Checked Then
                            ' Transmittance is the per-flash sample count in column 3 over the
                            ' per-flash source count in column 2, times 100. For example, 500
                            ' sample counts over 10 flashes and 1000 source counts over 20 flashes
                            ' give 50/50 × 100 = 100%. The result goes in column 4, so the raw
                            ' columns stay intact.
                            UvVisNirSpectrum(i, 4) = UvVisNirSpectrum(i, 3) / SampleFlashCount / (UvVisNirSpectrum(i, 2) / SourceFlashCount) * 100
                        End If
                        If btnHalogen.Checked Then
                            ' Same ratio for the halogen lamp, except that each count is divided
                            ' by its integration time instead of a flash count.
                            UvVisNirSpectrum(i, 4) = UvVisNirSpectrum(i, 3) / SampleIntegrationTime / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime) * 100
                        End If

                        ' Only rows that pass both filters are appended, so the curve covers the
                        ' pixel and wavelength window rather than the whole table.
                        ScatterGraph1.Plots(0).PlotXYAppend(UvVisNirSpectrum(i, 1), UvVisNirSpectrum(i, 4))
                    End If
                End If
            Next
            ModifyGraphType("TRA")
            CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).Visible = False
            ' Recording the new type sends a second click into the no-op branch below instead of
            ' converting again.
            CurrentSpectrumType = enumSpectrum.Transmittance 'Point current spectrum type to something than Ft transmittance for consistency.
        ElseIf CurrentSpectrumType = enumSpectrum.Transmittance Or CurrentSpectrumType = enumSpectrum.FourierTransform Then
            'Don't duplicate
            Cursor = Cursors.Default
        ElseIf CurrentSpectrumType = enumSpectrum.FourierAbsorbance Then
            ' The plotted Fourier absorbance is read back before clearing because the new curve is
            ' built from these values.
            Dim YData = CType(ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData()
            Dim XData = CType(ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetXData()

            CType(ScatterGraph1.Plots(PrimarySpectrum), NationalInstruments.UI.Plot).ClearData()

            For i = 0 To UBound(YData, VB.DimNum.FirstDimension)
                ' Absorbance becomes percent transmittance via 10^(2 − A): A = 1 gives 10^1 = 10%,
                ' and A = 0 gives 100%. The x values are reused unchanged.
                ScatterGraph1.Plots(0).PlotXYAppend(XData(i), 10 ^ (2 - YData(i)))
            Next

            ' FTT keeps the wavenumber x axis and switches the y caption to percent transmittance.
            ModifyGraphType("FTT")
            CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).Visible = False
            CurrentSpectrumType = enumSpectrum.FourierTransmittance 'Point current spectrum type to something than Ft transmittance for consistency.
        ElseIf CurrentSpectrumType = enumSpectrum.FourierTransmittance Then
            'Don't duplicate
            Cursor = Cursors.Default
            Exit Sub
        Else
            ' Any other type, such as plain absorbance, is treated as absorbance values. The whole
            ' Y array is converted into a new array of the same length, and the plot is replaced
            ' in one PlotXY call.
            Dim YData = CType(ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData()
            Dim XData = CType(ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetXData()

            CType(ScatterGraph1.Plots(PrimarySpectrum), NationalInstruments.UI.Plot).ClearData()

            Dim YDataExp(UBound(YData, VB.DimNum.FirstDimension)) As Double

            For i = 0 To UBound(YData, VB.DimNum.FirstDimension)
                YDataExp(i) = 10 ^ (2 - YData(i))
            Next

            ScatterGraph1.Plots(0).PlotXY(XData, YDataExp)
            ModifyGraphType("TRA")
            CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).Visible = False
            CurrentSpectrumType = enumSpectrum.Transmittance 'Point current spectrum type to something than Ft transmittance for consistency.

        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Raises the pre-scan menu item's Click, so the toolbar button and the menu run the same
    ''' handler.
    ''' </summary>
    Public Sub ToolStripButton19_Click(sender As Object, e As EventArgs) Handles ToolStripButton19.Click
        PreScanuvvisnirToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Converts what is plotted to absorbance, asking for confirmation first when the plot holds a
    ''' Fourier spectrum. Raw detector data is recomputed from UvVisNirSpectrum, other plotted data
    ''' is converted with log10(100/T), and data already in absorbance form is returned unchanged.
    ''' </summary>
    Public Sub ToolStripButton18_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton18.Click
        If CurrentSpectrumType = enumSpectrum.FourierTransform Then
            Dim text = MessageBox.Show("Advice: Calculating absorption spectrum directly from specular reflection data may produce erroneus results due to abnormal dispersion effect." + vbCrLf + vbCrLf + "Do you want to proceed?", "Notice", MessageBoxButtons.YesNo)
            ' Choosing No leaves the plot and CurrentSpectrumType untouched; the cursor has not
            ' been changed yet at this point.
            If text = DialogResult.No Then Return
            If text = DialogResult.Yes Then
            End If
        End If
        Cursor = Cursors.WaitCursor

        If CurrentSpectrumType = enumSpectrum.RawSpectrometer Then
            CType(ScatterGraph1.Plots(PrimarySpectrum), NationalInstruments.UI.Plot).ClearData()

            For i = 0 To UBound(UvVisNirSpectrum, VB.DimNum.FirstDimension) - 1
                If UvVisNirSpectrum(i, 0) >= FirstPixelOfTheSpectrometer And UvVisNirSpectrum(i, 0) <= LastPixelOfTheSpectrometer Then
                    If UvVisNirSpectrum(i, 1) >= UVNMinWavelenght And UvVisNirSpectrum(i, 1) <= UVNMaxWavelenght Then

                        If btnXenon.Checked Then
                            ' Absorbance is −log10 of the same per-flash sample/source ratio used
                            ' for transmittance and is stored in column 5; for example, a ratio of
                            ' 0.1 gives 1.
                            UvVisNirSpectrum(i, 5) = -Math.Log10(UvVisNirSpectrum(i, 3) / SampleFlashCount / (UvVisNirSpectrum(i, 2) / SourceFlashCount))
                        End If
                        If btnHalogen.Checked Then
                            ' When the logarithm is NaN, such as for a negative ratio or 0/0, the
                            ' point is stored as 0 so the plot receives a finite value. A zero
                            ' ratio alone yields positive infinity, not NaN, and is stored as is.
                            If Double.IsNaN(-Math.Log10(UvVisNirSpectrum(i, 3) / SampleIntegrationTime / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime))) Then
                                UvVisNirSpectrum(i, 5) = 0
                            Else
                                UvVisNirSpectrum(i, 5) = -Math.Log10(UvVisNirSpectrum(i, 3) / SampleIntegrationTime / (UvVisNirSpectrum(i, 2) / SourceIntegrationTime))
                            End If

                        End If

                        ScatterGraph1.Plots(0).PlotXYAppend(UvVisNirSpectrum(i, 1), UvVisNirSpectrum(i, 5))
                    End If
                End If
            Next

        Else
            ' Already absorbance: nothing is converted, and both the type and the axis labels stay
            ' as they are.
            If CurrentSpectrumType = enumSpectrum.Absorbance Or CurrentSpectrumType = enumSpectrum.FourierAbsorbance Then
                Cursor = Cursors.Default
                Exit Sub
            End If
            Dim YData = CType(ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData()
            Dim XData = CType(ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetXData()

            CType(ScatterGraph1.Plots(PrimarySpectrum), NationalInstruments.UI.Plot).ClearData()

            Dim YDataExp(UBound(YData, VB.DimNum.FirstDimension)) As Double
            For i = 0 To UBound(YData, VB.DimNum.FirstDimension)
                ' The plotted values are treated as percent: T = 10 gives log10(10) = 1, and T =
                ' 100 gives 0. A Fourier transform spectrum goes through this same formula before
                ' Normalize runs below.
                YDataExp(i) = Math.Log10(100 / YData(i))
            Next

            ScatterGraph1.Plots(0).PlotXY(XData, YDataExp)
        End If
        ' CurrentSpectrumType still holds the pre-conversion type here, so these checks choose the
        ' new type and labels. Raw or transmittance data becomes Absorbance, and either Fourier
        ' type becomes FourierAbsorbance. Each branch sets a type that the later checks do not
        ' match, so at most one of them runs.
        If CurrentSpectrumType = enumSpectrum.RawSpectrometer Or CurrentSpectrumType = enumSpectrum.Transmittance Then
            ModifyGraphType("ABS")
            CurrentSpectrumType = enumSpectrum.Absorbance
        End If
        If CurrentSpectrumType = enumSpectrum.FourierTransform Then
            ' Normalize runs on the freshly converted plot only in the Fourier transform case,
            ' before the type is switched.
            Normalize(0, 0, 0)
            CurrentSpectrumType = enumSpectrum.FourierAbsorbance
            ModifyGraphType("FTA")
        End If
        If CurrentSpectrumType = enumSpectrum.FourierTransmittance Then
            CurrentSpectrumType = enumSpectrum.FourierAbsorbance
            ModifyGraphType("FTA")
        End If

        ' The secondary x axis is hidden after every conversion that reaches this point.
        CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).Visible = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets the primary x-axis caption, the y-axis caption and the y label format for a short code.
    ''' ABS, TRA and RAW use a wavelength axis, and FTA, FTT, FTR and FTS use wavenumber. Absorbance
    ''' codes get two decimals (F2) and all others get whole numbers (F0). Any code that matches
    ''' none of these falls to the last branch, a Raman shift axis with counts.
    ''' </summary>
    Sub ModifyGraphType(ByRef GraphType As String)

        If GraphType = "ABS" Then
            CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).Caption = "Wavelength (nm)"
            CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).Caption = "Absorbance"
            CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F2")
        ElseIf GraphType = "TRA" Then
            CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).Caption = "Wavelength (nm)"
            CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).Caption = "%Transmittance"
            CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F0")
        ElseIf GraphType = "RAW" Then
            CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).Caption = "Wavelength (nm)"
            CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).Caption = "Intensity (Count)"
            CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F0")
        ElseIf GraphType = "FTA" Then
            CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).Caption = "Wavenumber (cmˉ¹)"
            CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).Caption = "Absorbance"
            CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F2")
        ElseIf GraphType = "FTT" Then
            CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).Caption = "Wavenumber (cmˉ¹)"
            CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).Caption = "%Transmittance"
            CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F0")
        ElseIf GraphType = "FTR" Then
            CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).Caption = "Wavenumber (cmˉ¹)"
            CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).Caption = "Intensity (Count)"
            CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F0")
        ElseIf GraphType = "FTS" Then
            CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).Caption = "Wavenumber (cmˉ¹)"
            CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).Caption = "%Reflectance"
            CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F0")
        Else
            CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).Caption = "Raman shift (cmˉ¹)"
            CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).Caption = "Intensity (Count)"
            CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelFormat = New NationalInstruments.UI.FormatString(NationalInstruments.UI.FormatStringMode.Numeric, "F0")
        End If

    End Sub

    ''' <summary>
    ''' Temporarily restyles the graph with a light background, black text and a caption built from
    ''' LinkLabel1 and Label14. It then copies the graph to the clipboard, saves it as a PNG and
    ''' puts each saved setting back. Any property changed for the export must also be read into a
    ''' local above and restored at the end, or the on-screen graph keeps the export style.
    ''' </summary>
    Private Sub MakeImageForWebsiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MakeImageForWebsiteToolStripMenuItem.Click

        Dim backgroundColor As Color = ScatterGraph1.BackColor
        Dim headertextcolor As Color = ScatterGraph1.CaptionForeColor
        Dim yaxiscolor As Color = CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).CaptionForeColor
        Dim yaxiscolorbg As Color = CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).CaptionBackColor
        Dim xaxiscolor As Color = CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).CaptionForeColor
        Dim xaxiscolorbg As Color = CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).CaptionBackColor

        Dim ylabelcolorbg As Color = CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor
        Dim ylabelcolor As Color = CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor
        Dim xlabelcolorbg As Color = CType(CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor
        Dim xlabelcolor As Color = CType(CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor
        Dim xlabelcolor2bg As Color = CType(CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor
        Dim xlabelcolor2 As Color = CType(CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor
        Dim spectrumcolor As Color = CType(ScatterGraph1.Plots(1), NationalInstruments.UI.Plot).LineColor
        Dim headercaption As String = ScatterGraph1.Caption
        Dim headervisible As Boolean = ScatterGraph1.CaptionVisible

        ScatterGraph1.BackColor = Color.WhiteSmoke
        ScatterGraph1.CaptionForeColor = Color.Black
        ' The caption is forced visible for the export even when hidden on screen; its earlier
        ' visibility is restored after saving.
        ScatterGraph1.CaptionVisible = True

        Dim myhead As String


        myhead = "QuavaLia-532 - Ref#:"
        ' The caption joins a fixed prefix, the reference text from LinkLabel1, a fixed scan
        ' description and the text of Label14.
        myhead = myhead & LinkLabel1.Text
        myhead = myhead & " - Raman/PL Broad Scan with spectral artifacts - "
        myhead = myhead & Label14.Text


        ScatterGraph1.Caption = myhead
        CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).CaptionForeColor = Color.Black
        CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).CaptionBackColor = Color.WhiteSmoke
        CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).CaptionForeColor = Color.Black
        CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).CaptionBackColor = Color.WhiteSmoke
        CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor = Color.WhiteSmoke
        CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor = Color.Black
        CType(CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor = Color.WhiteSmoke
        CType(CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor = Color.Black
        CType(CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor = Color.WhiteSmoke
        CType(CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor = Color.Black



        ' The clipboard copy and the saved file are both taken while the export styling is
        ' applied, before anything is restored.
        ScatterGraph1.ToClipboard()
        ' The file is written to an images subfolder of MySpectraFolder, named BS plus the
        ' reference text. Backslashes in the folder path become forward slashes before the parts
        ' are joined.
        ScatterGraph1.ToImage.Save(Replace(MySpectraFolder, "\", "/") + "/images/BS" + LinkLabel1.Text + ".png")
        CType(ScatterGraph1.Plots(1), NationalInstruments.UI.Plot).LineColor = spectrumcolor
        ScatterGraph1.BackColor = backgroundColor
        ScatterGraph1.CaptionForeColor = headertextcolor
        ScatterGraph1.Caption = headercaption
        ScatterGraph1.CaptionVisible = headervisible
        CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).CaptionForeColor = yaxiscolor
        CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).CaptionBackColor = yaxiscolorbg
        CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).CaptionForeColor = xaxiscolor
        CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).CaptionBackColor = xaxiscolorbg
        CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor = ylabelcolorbg
        CType(CType(ScatterGraph1.YAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor = ylabelcolor
        CType(CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor = xlabelcolorbg
        CType(CType(ScatterGraph1.XAxes(0), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor = xlabelcolor
        CType(CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelBackColor = xlabelcolor2bg
        CType(CType(ScatterGraph1.XAxes(1), NationalInstruments.UI.Axis).MajorDivisions, NationalInstruments.UI.ScaleLabeledDivisions).LabelForeColor = xlabelcolor2

    End Sub

    Private Sub UVVISNIRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UVVISNIRToolStripMenuItem.Click

    End Sub

    Private Sub StartStrobe16msRateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartStrobe16msRateToolStripMenuItem.Click
        ''Turn the continuous strobe on.
        Dim strobe As NETContinuousStrobe = wrapper.getFeatureControllerContinuousStrobe(spectrometerIndex)
        ' The delay is written to the continuous strobe controller before the strobe is enabled.
        ' The 50 ms handler below follows the same order with a different delay value.
        strobe.setContinuousStrobeDelay(16000)
        wrapper.setStrobeEnable(spectrometerIndex, 1)
        'do a throw away read, to eat one spectrum, to assure the strobe state changed
        wrapper.getSpectrum(spectrometerIndex)
    End Sub

    Private Sub StartStrobe50msRateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartStrobe50msRateToolStripMenuItem.Click
        ''Turn the continuous strobe on.
        Dim strobe As NETContinuousStrobe = wrapper.getFeatureControllerContinuousStrobe(spectrometerIndex)
        strobe.setContinuousStrobeDelay(50000)

        wrapper.setStrobeEnable(spectrometerIndex, 1)
        'do a throw away read, to eat one spectrum, to assure the strobe state changed
        wrapper.getSpectrum(spectrometerIndex)
    End Sub

    ''' <summary>
    ''' Disabling only clears the enable flag; no delay value is written here.
    ''' </summary>
    Private Sub StopStrobeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopStrobeToolStripMenuItem.Click
        ''turn the "continuous strobe" off
        wrapper.setStrobeEnable(spectrometerIndex, 0)
        'do a throw away read, to eat one spectrum, to assure the strobe state changed
        wrapper.getSpectrum(spectrometerIndex)
    End Sub

    ''' <summary>
    ''' Makes Counts and Counts per second act as a radio pair: selecting Counts unchecks the CPS
    ''' item and clears CheckBoxCPS. Clicking an item that is already checked changes nothing.
    ''' </summary>
    Private Sub CountsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CountsToolStripMenuItem.Click
        If CountsToolStripMenuItem.Checked = False Then
            CountsToolStripMenuItem.Checked = True
            CountsPerSecondCPSToolStripMenuItem.Checked = False

            CheckBoxCPS.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the Counts handler by checking CPS, unchecking Counts and setting CheckBoxCPS, so
    ''' the menu and the checkbox agree after either click.
    ''' </summary>
    Private Sub CountsPerSecondCPSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CountsPerSecondCPSToolStripMenuItem.Click

        If CountsPerSecondCPSToolStripMenuItem.Checked = False Then
            CountsPerSecondCPSToolStripMenuItem.Checked = True
            CountsToolStripMenuItem.Checked = False
            CheckBoxCPS.Checked = True
        End If

    End Sub
End Class
