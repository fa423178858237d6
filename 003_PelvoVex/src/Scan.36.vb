' Sets up the FTIR scatter graph for reading alexandrite spectra. Each routine clears snapshots
' and peak finds, calls SPAMSPline_to_FTIRInteger with plots 0 and 5, then reads plot 5's points
' and finds the lowest and highest y inside a fixed wavenumber window. That range drives a ZoomXY
' on plot 0's axes. A single pass over the x values then draws labels wherever x equals one of a
' set of exact wavenumbers. FTIR_AlexNat also opens two reference curves and widens the y range
' with the natural one before zooming, while FTIR_AlexSynth works on the sample curve alone.
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: the sample range is found first, and both references are opened with the
    ''' yMax taken from the sample alone.
    ''' </summary>
    Public Sub FTIR_AlexNat()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        ' Plot 5 is read right after this call, so the window scan sees whatever this call leaves
        ' in plot 5.
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim dataY
        Dim dataX
        dataY = DirectCast(ScatterGraph1.Plots.Item(5), NationalInstruments.UI.XYPlot).GetYData 'Retrieves data smoothed by Spam
        dataX = DirectCast(ScatterGraph1.Plots.Item(5), NationalInstruments.UI.XYPlot).GetXData
        ' yMax ends up holding the largest y in the x window and yMin the smallest. If no point
        ' falls in the window, both keep their starting values.
        Dim yMax, yMin As Double 'use this instead of .GetYAxisAutoRange because this will provide a smaller range
        Dim xMin, xMax As Integer
        yMax = 0
        yMin = 1000000000

        xMin = 1900
        xMax = 4200
        Dim init, size As Integer
        Dim i As Integer

        'find the lowest and highest value
        For i = 0 To UBound(dataX)
            ' The window is inclusive at both ends, so points at exactly 1900 and 4200 count.
            If dataX(i) <= xMax And dataX(i) >= xMin Then
                If yMax < dataY(i) Then
                    yMax = dataY(i)
                End If
                If dataY(i) < yMin Then
                    yMin = dataY(i)
                End If
            End If
        Next

        Dim AlexSyntID As Integer = FTIR_OpenRef(716, "Ref: Alexandrite, synthetic", "#ffa500", 0, yMax, 0, 15000)

        Dim AlexNatID As Integer = FTIR_OpenRef(572, "Ref: Alexandrite, natural", "#008000", 0, yMax, 0, 15000) 'DO NOT open green first because algorithm for locating the peaks, 'require lowest point for synthetic

        'Find the lowest and highest value for the plot
        dataY = DirectCast(ScatterGraph1.Plots.Item(AlexNatID), NationalInstruments.UI.XYPlot).GetYData 'Retrieves data smoothed by Spam
        ' From here on dataX and dataY hold the natural reference plot, so the labels below are
        ' placed on that curve, not on the sample.
        dataX = DirectCast(ScatterGraph1.Plots.Item(AlexNatID), NationalInstruments.UI.XYPlot).GetXData
        ' yMax and yMin are not reset, so the final range spans the sample and the natural
        ' reference together; the synthetic reference is never scanned.
        For i = 0 To UBound(dataX)
            If dataX(i) <= xMax And dataX(i) >= xMin Then
                If yMax < dataY(i) Then
                    yMax = dataY(i)
                End If
                If dataY(i) < yMin Then
                    yMin = dataY(i)
                End If
            End If
        Next

        ' Animation is switched on only for this one zoom and turned off again right after it.
        ScatterGraph1.ZoomAnimation = True
        ' The zoom is 4200 - 1900 = 2300 wide from xMin, and its height is the y span times 1.2
        ' from yMin: for yMin 0.2 and yMax 1.2 the view runs from 0.2 up to 1.4, leaving 20% of
        ' the span as space above the highest point.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots.Item(0), xMin, yMin, xMax - xMin, (yMax - yMin) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        For i = 0 To UBound(dataX)
            ' Each test needs an x value exactly equal to the wavenumber; a curve with no point at
            ' that integer gets no label there.
            If dataX(i) = 2160 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "A peak or shoulder at 2160 cmˉ¹ is seen in all" & vbNewLine & "natural alexandrite but not in synthetic stones.", FTIRAnnotationColor, 1, -290, -220, True)
            End If
            If dataX(i) = 2403 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2403 cmˉ¹ peak is seen in all natural alexandrite" & vbNewLine & "but not in synthetic stones.", FTIRAnnotationColor, 1, -160, -80, True)
            End If
            If dataX(i) = 2415 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "2415", FTIRAnnotationColor, 1, -120, -50, True)
            End If
            If dataX(i) = 2775 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2775", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 3115 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "3105 - 3130", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2840 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2830 - 2850", FTIRAnnotationColor, 1, -40, -45, True)
            End If
            If dataX(i) = 3230 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "3230", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 3397 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "3397 Common in natural alexandrite", FTIRAnnotationColor, 1, -150, -70, True)
            End If
            If dataX(i) = 4147 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "4147 cmˉ¹ peak (usually very small) is seen in all" & vbNewLine & "natural alexandrite but not in synthetic stones.", FTIRAnnotationColor, 1, -10, -70, True)
            End If
            ' 4146 and 4147 each draw their own label, so both notes appear when the curve has
            ' points at both x values.
            If dataX(i) = 4146 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "The green reference line illustrates a typical spectrum of natural alexandrite." & vbNewLine & "Natural alexandrites invariably exhibit absorption features centered" & vbNewLine & "at about 2160, 2403 and 4150 cmˉ¹ that are not observed in any synthetics." & vbNewLine & "In addition, the absorption features between 2800 and 3300 cmˉ¹ are always" & vbNewLine & "stronger in the natural stones.", FTIRAnnotationColor, 1, -10, -500, False)
            End If
        Next
    End Sub

    Public Sub FTIR_AlexSynth()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim dataY
        Dim dataX
        ' Only the sample plot is scanned here and no reference curves are opened, so the zoom
        ' follows the sample alone.
        dataY = DirectCast(ScatterGraph1.Plots.Item(5), NationalInstruments.UI.XYPlot).GetYData 'Retrieves data smoothed by Spam
        dataX = DirectCast(ScatterGraph1.Plots.Item(5), NationalInstruments.UI.XYPlot).GetXData
        Dim yMax, yMin As Double 'use this instead of .GetYAxisAutoRange because this will provide a smaller range
        Dim xMin, xMax As Integer
        yMax = 0
        yMin = 1000000000

        xMin = 2000
        xMax = 4200
        Dim init, size, i As Integer

        'find the lowest and highest value for the current Y plot
        For init = 0 To UBound(dataX)
            If dataX(init) <= xMax And dataX(init) >= xMin Then
                If yMax < dataY(init) Then
                    yMax = dataY(init)
                End If
                If dataY(init) < yMin Then
                    yMin = dataY(init)
                End If
            End If
        Next

        ScatterGraph1.ZoomAnimation = True
        ' Here the width is 4200 - 2000 = 2200, with the same 1.2 times y span for the height.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots.Item(0), xMin, yMin, xMax - xMin, (yMax - yMin) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        For i = 0 To UBound(dataX)
            ' The S marks use this red; the two skin oil marks at 2849 and 2918 use
            ' FTIRFingerprintColor instead.
            Dim PlotColor As Color = Color.Red
            Dim TextColor As Color = Color.Yellow
            ' S* labels go through FTIR_DrawAnnotationMinor and S** labels through
            ' FTIR_DrawAnnotation.
            If dataX(i) = 2510 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "S*", PlotColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2601 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "S**", PlotColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2973 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "S*", PlotColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2968 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "S**", PlotColor, 1, 0, 0, True)
            End If
            If dataX(i) = 3080 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "S*", PlotColor, 1, 0, 0, True)
            End If
            If dataX(i) = 3226 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "S*", PlotColor, 1, 0, 0, True)
            End If

            If dataX(i) = 3254 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "S*", PlotColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2849 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2918 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If
        Next
    End Sub

End Class
