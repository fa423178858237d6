' Labels an FTIR spectrum on the Scan form. It first clears the graph's snapshots and peak marks,
' then calls SPAMSPline_to_FTIRInteger with 0, 5 and False, and finally scans plot 5 of
' ScatterGraph1 for a fixed set of x positions. Each point whose x exactly equals one of them gets
' a text label at its own x and y, drawn in FTIRAnnotationColor. The clearing runs first so that
' labels from an earlier run are gone before new ones are drawn.
Imports Microsoft.Office.Interop
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.IO.File
Imports Thorlabs.PM100D_32.Interop
Imports SpectrometerIntensity



Partial Public Class Scan
    Inherits System.Windows.Forms.Form

#Region "Subroutines"

#Region "FTIR processing"

    Public Sub FTIR_Emerald()

        ' PerformClick raises the menu item's Click event, so clearing snapshots reuses that
        ' item's handler.
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()

        Call ClearPeakFinds()
        ' This must run before plot 5 is read below, because the loop labels whatever data plot 5
        ' holds after this call.
        Call SPAMSPline_to_FTIRInteger(0, 5, False)

        ' GetYData and GetXData are read as parallel arrays, so index i pairs an x with its y.
        ' Both are held as Object, which makes the indexing and comparisons below late-bound.
        Dim ytemp As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetYData
        Dim xtemp As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetXData

        ' If plot 5 has no points, UBound returns -1 and the loop does not run.
        For i As Integer = 0 To UBound(xtemp)
            ' Matching is by exact equality. A point at 3696 is labelled, but one at 3696.4 is
            ' not. Each point is tested against every position, and since the positions all
            ' differ, a point gets at most one label. A repeated x in the data is labelled once
            ' per occurrence.
            If xtemp(i) = 3696 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "Type I water", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 3594 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "Type II water", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 3659 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "Type II OH", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            ' Several different positions share the same text, so "S (HT)" can appear up to four
            ' times.
            If xtemp(i) = 2745 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "S (HT)", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2830 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "S (HT)", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2995 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "S (HT)", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 3490 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "S (HT)", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 4375 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "S (HT-Rus)", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 4052 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "S (HT-Rus)", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2290 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "N or S (Tairus)", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2358 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "CO₂", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2340 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "'2340'-band", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 7095 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "Type II water", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2816 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "HOD Co", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2737 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "HOD Co", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2685 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "HOD Co", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2673 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "HOD Co", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2641 Then
                Call FTIR_DrawAnnotation(xtemp(i), ytemp(i), "HOD Co", FTIRAnnotationColor, 2, 0, 0, True)
            End If
            If xtemp(i) = 2849 Then
                ' The two skin-oil bands use FTIR_DrawAnnotationMinor and pass 1 where the other
                ' labels pass 2.
                Call FTIR_DrawAnnotationMinor(xtemp(i), ytemp(i), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xtemp(i) = 2918 Then
                Call FTIR_DrawAnnotationMinor(xtemp(i), ytemp(i), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
            End If
        Next

    End Sub

#End Region

#End Region


End Class
