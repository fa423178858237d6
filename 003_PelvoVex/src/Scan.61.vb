' Overlays a stored reference absorption spectrum on the curve in ScatterGraph1 plot 5, zooms to
' the shared range and labels chosen points on the reference. Each routine first clears snapshots
' and peak finds and calls SPAMSPline_to_FTIRInteger. It then finds the highest and lowest y of
' plot 5 between 360 and 1000 on x. Next it opens the reference through ABS_Openref, widens the
' same extremes with the reference plot, and zooms. Finally it loops over the reference points and
' draws an annotation wherever x exactly equals a listed value.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Drawing.Imaging

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compares plot 5 with reference 256 and labels the 415 point as N3 and the 452, 465 and 478
    ''' points as N2.
    ''' </summary>
    Sub ABS_Diamond_N3()
        ' PerformClick runs the menu item's Click handlers right away, so they finish before plot
        ' 5 is read.
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim Peak As Double
        Dim Background As Double
        Dim minrange As Integer
        Dim maxrange As Integer
        Dim i As Integer
        Dim xaxis
        Dim yaxis
        yaxis = ScatterGraph1.Plots(5).GetYData
        xaxis = ScatterGraph1.Plots(5).GetXData
        Peak = 0
        ' Background starts very high so the first in-range y replaces it. If no point lies in the
        ' range, Peak stays 0 and Background keeps this value.
        Background = 100000000000
        maxrange = 360
        minrange = 1000

        ' Keeps points whose x lies from maxrange (360) up to minrange (1000), both ends included.
        For i = 0 To UBound(xaxis)
            If xaxis(i) <= minrange And xaxis(i) >= maxrange Then
                If Peak < yaxis(i) Then
                    Peak = yaxis(i)
                End If
                If yaxis(i) < Background Then
                    Background = yaxis(i)
                End If
            End If
        Next

        ' The value ABS_Openref returns is used as the reference's index in ScatterGraph1.Plots.
        ' It reuses i, which the next loop then overwrites as a counter.
        i = ABS_Openref(256, "Ref: Natural diamond, cape series", "#008000", 0.0, Peak, maxrange, minrange)

        ' Peak and Background are not reset, so this pass extends the extremes of plot 5 with
        ' those of the reference.
        yaxis = ScatterGraph1.Plots(i).GetYData
        xaxis = ScatterGraph1.Plots(i).GetXData
        For i = 0 To UBound(xaxis)
            If xaxis(i) <= minrange And xaxis(i) >= maxrange Then
                If Peak < yaxis(i) Then
                    Peak = yaxis(i)
                End If
                If yaxis(i) < Background Then
                    Background = yaxis(i)
                End If
            End If
        Next

        ScatterGraph1.ZoomAnimation = True
        ' Shows x from 360 over a width of 640. In y it starts at Background with 20% headroom, so
        ' Background 0.1 and Peak 1.1 give a height of 1.2 and a top of 1.3.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), maxrange, Background, minrange - maxrange, (Peak - Background) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' xaxis and yaxis still hold the reference plot, so labels sit on reference points. A
        ' label appears only where an x value equals the literal exactly.
        For i = 0 To UBound(xaxis)
            If xaxis(i) = 415.193265634115 Then
                FTIR_DrawAnnotation(xaxis(i), yaxis(i), "N3" & vbCrLf & "415", FTIRAnnotationColor, 1, 50, -50, True)
            End If
            If xaxis(i) = 452.040502518 Then
                FTIR_DrawAnnotationMinor(xaxis(i), yaxis(i), "N2" & vbCrLf & "452", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xaxis(i) = 464.962645026718 Then
                FTIR_DrawAnnotationMinor(xaxis(i), yaxis(i), "N2" & vbCrLf & "465", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xaxis(i) = 478.563016601942 Then
                FTIR_DrawAnnotationMinor(xaxis(i), yaxis(i), "N2" & vbCrLf & "478", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xaxis(i) = 700.843093757449 Then
                ' Anchors the explanatory note to this point, offset from it by the -100 and -200
                ' arguments.
                FTIR_DrawAnnotation(xaxis(i), yaxis(i), "Almost all natural colorless to near colorless diamonds exhibit " & vbCrLf & "N3 absorption peak visible at 415 nm, and often N2- peaks at 452, 465 and 478 nm." & vbCrLf & "These absorption peaks has not been found on equally colored synthetic diamonds.", FTIRAnnotationColor, 1, -100, -200, False)
            End If
            If xaxis(i) = 376.022004551537 Then
                FTIR_DrawAnnotationMinor(xaxis(i), yaxis(i), "376", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xaxis(i) = 383.96930633093 Then
                FTIR_DrawAnnotationMinor(xaxis(i), yaxis(i), "384", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xaxis(i) = 393.78248937177 Then
                FTIR_DrawAnnotationMinor(xaxis(i), yaxis(i), "394", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xaxis(i) = 402.814816041843 Then
                FTIR_DrawAnnotationMinor(xaxis(i), yaxis(i), "403", FTIRAnnotationColor, 1, 0, 0, True)
            End If
        Next
    End Sub
    Sub ABS_Aqua_Tairus()

    End Sub

    ''' <summary>
    ''' Same sequence as ABS_Diamond_N3, but with reference 11 and its own set of labels.
    ''' </summary>
    Sub ABS_Aqua()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim Peak As Double
        Dim Background As Double
        Dim minrange As Integer
        Dim maxrange As Integer
        Dim i As Integer
        Dim xaxis
        Dim yaxis
        yaxis = ScatterGraph1.Plots(5).GetYData
        xaxis = ScatterGraph1.Plots(5).GetXData
        Peak = 0
        Background = 100000000000
        maxrange = 360
        minrange = 1000

        For i = 0 To UBound(xaxis)
            If xaxis(i) <= minrange And xaxis(i) >= maxrange Then
                If Peak < yaxis(i) Then
                    Peak = yaxis(i)
                End If
                If yaxis(i) < Background Then
                    Background = yaxis(i)
                End If
            End If
        Next

        i = ABS_Openref(11, "Ref: Natural aquamarine, light blue", "#008000", 0.0, Peak, maxrange, minrange)

        yaxis = ScatterGraph1.Plots(i).GetYData
        xaxis = ScatterGraph1.Plots(i).GetXData
        For i = 0 To UBound(xaxis)
            If xaxis(i) <= minrange And xaxis(i) >= maxrange Then
                If Peak < yaxis(i) Then
                    Peak = yaxis(i)
                End If
                If yaxis(i) < Background Then
                    Background = yaxis(i)
                End If
            End If
        Next

        ScatterGraph1.ZoomAnimation = True
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), maxrange, Background, minrange - maxrange, (Peak - Background) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' Marks Fe³⁺ at the 370 and 427 points, a minor label at 456, a note at 537 and an Fe²⁺
        ' band at 825.
        For i = 0 To UBound(xaxis)
            If xaxis(i) = 369.974442530556 Then
                FTIR_DrawAnnotation(xaxis(i), yaxis(i), "370 Fe³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xaxis(i) = 426.942788198487 Then
                FTIR_DrawAnnotation(xaxis(i), yaxis(i), "427 Fe³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xaxis(i) = 456.049608120746 Then
                FTIR_DrawAnnotationMinor(xaxis(i), yaxis(i), "456", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xaxis(i) = 537.016762902283 Then
                FTIR_DrawAnnotation(xaxis(i), yaxis(i), "Strong 537 nm peak can only" & vbCrLf & "be seen in unheated aquamarine", FTIRAnnotationColor, 1, -30, -50, True)
            End If
            If xaxis(i) = 825.044044664754 Then
                FTIR_DrawAnnotation(xaxis(i), yaxis(i), "825 broad Fe²⁺ band", FTIRAnnotationColor, 1, 0, 0, True)
            End If
        Next
    End Sub
End Class
