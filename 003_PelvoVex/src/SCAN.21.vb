' Finds peaks in a spectrum plot and labels them on the graph. The peak finder writes the chosen
' plot's Y values to Tools\tempA.txt, with a header of the first X value and step, then runs
' GETDIF on a thread and waits for it. It reads Tools\tempB.txt back into plot 5, scaled so its
' largest value is 1. Each place where that series falls from positive to negative becomes a peak,
' found by straight-line interpolation to zero and labelled with the source plot's intensity. The
' menu handler picks the scale from the current spectrum type, refuses nanometre spectra, and runs
' the search on the cursor's plot or on plot 0.
Imports System.IO
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Runtime
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Math


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Private f As Date

    'SPAM FIND PEAKS NEW (FASTER)

    Sub FindPeaksNew(ByVal ScaleType As Integer, Optional ByVal PlotNumber As Integer = 0)

        Dim WavelengthScale As Object
        Cursor = Cursors.WaitCursor

        Dim YData As Object = ScatterGraph1.Plots(PlotNumber).GetYData
        Dim XData As Object = ScatterGraph1.Plots(PlotNumber).GetXData
        Dim x As Integer

        ' For Raman-type scales (1 and 2) the X values are turned into wavelengths in place. The
        ' helper file and every crossing position below are then in wavelength units, and
        ' GetRamanScale converts them back when labels are placed.
        If ScaleType = 1 Or ScaleType = 2 Then  'also calculate wavelength scale, for easier peak finding
            For x = 0 To UBound(XData)
                XData(x) = GetWavelengthScale(Label67.Text, XData(x))
            Next
        End If

        ' A single negative Y value stops the search before any file is written or any earlier
        ' label is cleared.
        Dim Negative As Boolean = False
        For x = 0 To UBound(YData)
            If YData(x) < 0 Then Negative = True
        Next
        If Negative Then Cursor = Cursors.Default : MsgBox("Peak finding can not be performed for negative Y-axis values. Please drag & drop the spectrum vertically above the zero and try again.", MsgBoxStyle.Information, "Negative values detected") : Exit Sub

        ' The header line is "firstX,step", with the step taken from the first two X values only,
        ' so the plot needs at least two points. One Y value per line follows.
        Dim tempFile As StreamWriter = File.CreateText(App_Path() & "\Tools\tempA.txt")
        tempFile.WriteLine(XData(0) & "," & XData(1) - XData(0))
        For x = 0 To UBound(YData)
            tempFile.WriteLine(YData(x))
        Next
        tempFile.Close()


        Dim t As New Thread(AddressOf GETDIF)
        t.Start()
        ' Waits for the helper to finish. If the helper has not written tempB.txt, the
        ' block below is skipped.
        t.Join()


        If File.Exists(App_Path() & "\Tools\tempB.txt") Then

            ScatterGraph1.Plots(5).ClearData()

            Dim lines() As String = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")

            Dim counter As Integer = 0
            GetMax()

            ' The first line of tempB.txt is skipped, and line n (n of 1 or more) is paired with
            ' XData(n - 1). Plot 5 therefore reuses the source plot's X values, shifted by one
            ' line.
            For Each line As String In lines
                If counter > 0 Then ScatterGraph1.Plots(5).PlotXYAppend(XData(counter - 1), line)
                counter = counter + 1
            Next

            YData = ScatterGraph1.Plots(5).GetYData()
            XData = ScatterGraph1.Plots(5).GetXData()

            ' The series is divided by its largest value. For example, a maximum of 250 scales
            ' every point by 0.004, so plot 5 peaks at 1 and the fixed gradient limit below acts
            ' on a known scale.
            Dim scalar As Double = 0
            For x = 0 To UBound(YData)
                If YData(x) > scalar Then scalar = YData(x)
            Next

            Dim NewScale = 1 / scalar
            ScatterGraph1.Plots(5).ClearData()

            For x = 0 To UBound(YData)
                YData(x) = YData(x) * NewScale
                ScatterGraph1.Plots(5).PlotXYAppend(XData(x), YData(x))
            Next

        End If


        Dim path As String = App_Path() & "\Tools\tempB.txt"
        ' The existence of tempB.txt marks the helper's output, so it is removed
        ' to keep the next run from reading old output.
        If File.Exists(path) Then File.Delete(path) 'Delete the file if it exists


        ' Plot 5 is shown while peaks are measured against it, and the graph cursor, its label and
        ' the trim menu items are switched off.
        ScatterGraph1.Cursors.Item(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = True
        ScatterGraph1.InteractionMode = CType(128, GraphInteractionModes)
        ScatterGraph1.InteractionModeDefault = CType(3, GraphDefaultInteractionMode)

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False

        GetMax()

        Dim APluginSpikeThreshold As Double = 0
        Dim APluginCounter As Integer = 1

        ' These arrays are indexed in step with x, because the counter starts at 1 and rises once
        ' per pass. Entry k describes points k-1 and k, and entry 0 stays zero.
        Dim APluginThresholdsC(1) As Double
        Dim APluginThresholdsI(1) As Double
        Dim APluginThresholdsN(1) As Integer

        Dim max3 As Object = 0
        YData = ScatterGraph1.Plots(5).GetYData()
        For x = 0 To UBound(YData) - 1
            If YData(x) > max3 Then max3 = YData(x)
        Next


        YData = ScatterGraph1.Plots(5).GetYData()
        Dim YData2 As Object = ScatterGraph1.Plots(PlotNumber).GetYData()

        XData = ScatterGraph1.Plots(5).GetXData()

        For x = 1 To UBound(YData)
            ReDim Preserve APluginThresholdsC(APluginCounter)
            ReDim Preserve APluginThresholdsI(APluginCounter)
            ReDim Preserve APluginThresholdsN(APluginCounter)
            If YData(x) < 0 And YData(x - 1) > 0 Then
                APluginThresholdsC(APluginCounter) = XData(x)
                APluginThresholdsI(APluginCounter) = YData2(x - 1)
                APluginThresholdsN(APluginCounter) = APluginCounter
            Else
                APluginThresholdsC(APluginCounter) = 0
            End If
            APluginCounter = APluginCounter + 1
        Next

        'Graphing&Scaling&Colours
        YData = ScatterGraph1.Plots(5).GetYData()

        ' Pads a shorter YData with zeros up to index 10000.
        If UBound(YData) < 10000 Then ReDim Preserve YData(10000)

        ' This runs only after the helper output is read, so the negative-value exit above leaves
        ' earlier labels in place.
        Call ClearPeakFindsOfPlot(PlotNumber)

        ' The array holds up to 5001 labels, and each one is a clone of XyPointAnnotation1.
        Dim APlugin_XYPointAnnotationT() As XYPointAnnotation
        ReDim APlugin_XYPointAnnotationT(5000)
        Dim APluginThresholdCounter As Integer = 0
        Dim peakX As Double
        Dim peakI As Double
        Dim d1 As Double
        Dim d2 As Double
        Dim PeakPos As Integer
        Dim PeakIndex As Integer
        Dim max4 As Integer
        Dim m As Double
        Dim c As Double

        Dim intercept As Double
        Dim gradient As Double
        Dim d0 As Double

        ' The loop stops at UBound - 1, so the last entry of the threshold arrays is never
        ' visited.
        For x = 0 To UBound(APluginThresholdsC) - 1
            If APluginThresholdsC(x) <> 0 Then

                peakX = 0
                peakI = 0
                PeakPos = 0
                max4 = 0

                ' The crossing's X is found again by exact match, and with repeated X values the
                ' last match wins. If nothing matches, PeakIndex keeps its value from the previous
                ' peak.
                For y = 0 To UBound(XData) - 1
                    If XData(y) = APluginThresholdsC(x) Then PeakIndex = y
                Next

                peakX = XData(PeakIndex)
                PeakPos = PeakIndex
                d1 = XData(PeakPos - 1)

                max4 = PeakPos - 1
                If max4 < 0 Then max4 = 0


                ' The line through the points on either side of the crossing is solved for Y = 0.
                ' Example: (500, 0.2) and (501, -0.3) give a gradient of -0.5, an intercept of
                ' 250.2 and d0 = 500.4.
                gradient = (YData(PeakPos) - YData(max4)) / (peakX - d1)
                intercept = YData(max4) - (gradient * d1)
                d0 = (0 - intercept) / gradient

                ' A label is made only where the normalized series falls more steeply than -0.005
                ' per X unit and the source intensity is nonzero.
                If gradient < -0.005 And APluginThresholdsI(x) <> 0 Then
                    APlugin_XYPointAnnotationT(APluginThresholdCounter) = XyPointAnnotation1.Clone
                    APlugin_XYPointAnnotationT(APluginThresholdCounter).Visible = True
                    APlugin_XYPointAnnotationT(APluginThresholdCounter).Tag = "PeakFind" & PlotNumber

                    If CurrentColorTheme = "MAGI Black" Or CurrentColorTheme = "Steel Blue" Then
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).CaptionForeColor = Color.DarkGray
                    Else
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).CaptionForeColor = Color.Black
                    End If
                    APlugin_XYPointAnnotationT(APluginThresholdCounter).ToolTipMode = CType(0, AnnotationToolTipMode)

                    ' Scale 1 places and captions the peak at the Raman shift of d0, rounded to a
                    ' whole number. Scale 2 places it the same way but captions the wavelength in
                    ' nm. Scale 3 uses d0 unchanged for both.
                    If ScaleType = 1 Then
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).Caption = Format(Abs(GetRamanScale(d0, Label67.Text)), "0")
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).SetPosition(Abs(GetRamanScale(d0, Label67.Text)), APluginThresholdsI(x))
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).ToolTip = Abs(GetRamanScale(d0, Label67.Text)) & "," & APluginThresholdsI(x)

                    ElseIf ScaleType = 2 Then
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).Caption = Format(d0, "0.0") & "nm"
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).SetPosition(Abs(GetRamanScale(d0, Label67.Text)), APluginThresholdsI(x))
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).ToolTip = Abs(GetRamanScale(d0, Label67.Text)) & "," & APluginThresholdsI(x)
                    ElseIf ScaleType = 3 Then
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).Caption = Format(d0, "0.0") & "nm"
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).SetPosition(Abs(d0), APluginThresholdsI(x))
                        APlugin_XYPointAnnotationT(APluginThresholdCounter).ToolTip = Abs(d0) & "," & APluginThresholdsI(x)

                    End If

                    ScatterGraph1.Annotations.Add(APlugin_XYPointAnnotationT(APluginThresholdCounter))

                    ' Captions for intensities of 1000 or more are shifted 3 further left than
                    ' smaller ones.
                    If APluginThresholdsI(x) < 1000 Then APlugin_XYPointAnnotationT(APluginThresholdCounter).CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -15, -34) Else APlugin_XYPointAnnotationT(APluginThresholdCounter).CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -18, -34)
                    APluginThresholdCounter = APluginThresholdCounter + 1
                End If
            End If
        Next

        ' The input file is removed whether or not the helper produced output.
        path = App_Path() & "\Tools\tempA.txt"
        If File.Exists(path) Then File.Delete(path) 'Delete the file if it exists


        ' Plot 5 is hidden again, so only the labels stay visible on the graph.
        ScatterGraph1.Plots(5).Visible = False
        RefreshNMAxis(CurrentNMAxisColor, False)
        ScatterGraph1.Refresh()
        Cursor = Cursors.Default
    End Sub

    '   SPAM FIND PEAKS CALLER

    Sub FindPeaksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindPeaksToolStripMenuItem.Click

        Dim ScaleType As Integer

        ' Raman and the Fourier types use scale 1. Every other type gets scale 2 and is refused
        ' just below, so only scale 1 reaches the search.
        If CurrentSpectrumType = enumSpectrum.Raman Or CurrentSpectrumType = enumSpectrum.FourierAbsorbance Or CurrentSpectrumType = enumSpectrum.FourierTransmittance Or CurrentSpectrumType = enumSpectrum.FourierRaman Or CurrentSpectrumType = enumSpectrum.FourierTransform Then
            ScaleType = 1
        Else
            ScaleType = 2
        End If

        If ScaleType = 2 Then
            MsgBox("X-data scale of the spectrum is nanometers (nm). Conversion to Raman shift is not allowed.", , "Notice")
            Exit Sub
        End If

        ' While the cursor is shown, a cursor on plots 1 to 8 ends the handler without a message.
        ' Plot 0 and plots 9 and up are searched.
        If ScatterGraph1.Cursors.Item(0).Visible = True Then
            If LatestCursorPlotNumber <> 0 And LatestCursorPlotNumber < 9 Then
                Exit Sub
            End If

            ' Both branches make the same three calls and differ only in the plot number passed.
            Call StoreTmp()
            Call ClearPeakFindsOfPlot(LatestCursorPlotNumber)

            'SPAM FIND PEAKS NEW (FASTER)
            SPAMFindPeaks(LatestCursorPlotNumber, ScaleType, 1)

        Else
            Call StoreTmp()
            Call ClearPeakFindsOfPlot(0)

            'SPAM FIND PEAKS NEW (FASTER)
            SPAMFindPeaks(0, ScaleType, 1)

        End If

    End Sub


    Sub PeakSharpeningToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeakSharpeningToolStripMenuItem.Click

    End Sub

End Class
