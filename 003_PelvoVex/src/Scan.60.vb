' Two routines on the Scan form set up an absorption view for a named gem reference. Each one
' clears snapshots and peak finds, loads the SPAM spline background into plot 5, and finds the Y
' range of that plot inside a fixed X window. It then zooms the graph to the window and labels
' features at hard-coded X positions. The sapphire routine also opens a reference plot through
' ABS_Openref and uses the returned plot index. The range must be found before ZoomXY, because the
' zoom uses it.
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.UI
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Drawing2D
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the old state before plot 5 is reloaded, so stale peak marks and snapshots do not
    ''' stay on the new view.
    ''' </summary>
    Sub ABS_Sapph_Blue_Met()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()

        'SPAM background
        SPAMSPline_to_FTIRInteger(0, 5, False)

        ' dataX and dataY are Object, so each element is late-bound and compared as whatever
        ' numeric type the plot returns.
        Dim dataY, dataX As Object, iRef, startindex, startindex2 As Integer
        dataY = ScatterGraph1.Plots(5).GetYData

        dataX = ScatterGraph1.Plots(5).GetXData
        ' maxYstart ends up holding the largest Y and minYstart the smallest. Starting at 0 keeps
        ' the upper bound at least 0. If no point lies in range, minYstart stays 100000000000.
        Dim maxYstart As Double = 0
        Dim minYstart As Double = 100000000000
        'FEATURES OF INTEREST

        startindex2 = 370

        ' startindex is the upper X bound and startindex2 the lower one, so the window is 370 to
        ' 1000 and its width is 630.
        startindex = 1000

        ' Assumes dataY has at least as many points as dataX.
        For i As Integer = 0 To UBound(dataX)
            If (dataX(i) <= startindex And dataX(i) >= startindex2) Then
                If (maxYstart < dataY(i)) Then
                    maxYstart = dataY(i)
                End If
                If (dataY(i) < minYstart) Then
                    minYstart = dataY(i)
                End If
            End If
        Next i

        'references are in the top graph so that they scale separately
        iRef = ABS_Openref(233, "Ref: Natural sapphire, blue, metamorphic origin", "#008000", 0, maxYstart, startindex2, startindex)
        ' From here on, dataX and dataY hold the reference plot, so the annotation loop below
        ' scans the reference points, not plot 5.
        dataY = ScatterGraph1.Plots(iRef).GetYData
        dataX = ScatterGraph1.Plots(iRef).GetXData

        ' maxYstart and minYstart are not reset, so after this pass they cover both plot 5 and the
        ' reference.
        For i As Integer = 0 To UBound(dataX)
            If (dataX(i) <= startindex And dataX(i) >= startindex2) Then
                If (maxYstart < dataY(i)) Then
                    maxYstart = dataY(i)
                End If
                If (dataY(i) < minYstart) Then
                    minYstart = dataY(i)
                End If
            End If
        Next i
        ' Animation is on only for this one zoom and is switched off straight after it.
        ScatterGraph1.ZoomAnimation = True
        ' The Y span is 1.2 times the range, starting at minYstart. For example, min 0.2 and max
        ' 1.2 give a span of 1.2, so the top is at 1.4 and the headroom sits only above the peak.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), startindex2, minYstart, startindex - startindex2, (maxYstart - minYstart) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' Labels need an exact Double match with the literal. A reference point at a slightly
        ' different X gets no label.
        For i As Integer = 0 To UBound(dataX)
            If (dataX(i) = 377.090648794) Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "377 Fe³", Module1.FTIRAnnotationColor, 1, 20, -30, True)
            End If
            If (dataX(i) = 387.929723257802) Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "388 Fe³", Module1.FTIRAnnotationColor, 1, 20, -30, True)
            End If
            If (dataX(i) = 450.171951758554) Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "450 Fe³", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If (dataX(i) = 460.085316698275) Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "460 Fe³", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If (dataX(i) = 468.875760502565) Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "469 Fe³", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (dataX(i) = 574.85543170017) Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "~575 broad band:" & vbCrLf & "Fe²⁺ ↔ Ti⁴⁺ charge transfer", Module1.FTIRAnnotationColor, 1, -20, -64, True)
            End If
            If (dataX(i) = 700.010891531018) Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "~700 broad band:" & vbCrLf & "Fe²⁺ ↔ Ti⁴⁺ charge transfer", Module1.FTIRAnnotationColor, 1, -20, -64, True)
            End If
            If (dataX(i) = 475.090021303662) Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "475 Cr³⁺", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If (dataX(i) = 476.915792988682) Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "477 Cr³⁺", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If (dataX(i) = 693.199928896285) Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "693 Cr³⁺", Module1.FTIRAnnotationColor, 1, -50, -50, True)
            End If
            ' This red note is placed at 879.86 to mark where the 870 to 890 band would be, and it
            ' is drawn only if the reference has that exact point.
            If (dataX(i) = 879.862775817523) Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "Metamorphic blue sapphire does not have" & vbCrLf & "~870-890 broad band (Fe²⁺ ↔ Fe³⁺ charge transfer)", Color.Red, 1, -40, -64, True)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Same sequence as the sapphire routine, but with no reference plot. The window is 360 to
    ''' 1000, and both the range and the labels come from plot 5.
    ''' </summary>
    Sub ABS_Topaz_Cr()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()

        'SPAM background
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim dataY, dataX As Object, startindex, startindex2 As Integer
        dataY = ScatterGraph1.Plots(5).GetYData
        dataX = ScatterGraph1.Plots(5).GetXData
        Dim maxYstart As Double = 0
        Dim minYstart As Double = 100000000000
        'FEATURES OF INTEREST

        startindex2 = 360
        startindex = 1000

        For i As Integer = 0 To UBound(dataX)
            If (dataX(i) <= startindex And dataX(i) >= startindex2) Then
                If (maxYstart < dataY(i)) Then
                    maxYstart = dataY(i)
                End If
                If (dataY(i) < minYstart) Then
                    minYstart = dataY(i)
                End If
            End If
        Next i

        ScatterGraph1.ZoomAnimation = True
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), startindex2, minYstart, startindex - startindex2, (maxYstart - minYstart) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        For i As Integer = 0 To UBound(dataX)
            ' The Integer 683 is compared with each plot 5 value, so only a point at exactly 683
            ' gets the Cr³⁺ label.
            If (dataX(i) = 683) Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "683 Cr³⁺", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If
        Next i

    End Sub

End Class
