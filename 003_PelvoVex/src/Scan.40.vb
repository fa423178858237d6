' Sets up the Scan form's FTIR graph for one fixed set of labelled positions. It clears snapshots
' and peak finds, then runs SPAMSPline_to_FTIRInteger(0, 5, False) before plot 5's data is read,
' so that call must stay first. It then zooms to the y range of the points with x between 400 and
' 6300 and draws labels wherever an x value exactly equals a listed position.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Sub FTIR_Dia_Irradiation()

        ' PerformClick runs the menu item's click handler at once, so the snapshots are cleared
        ' before anything new is drawn.
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()

        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)

        ' Both arrays are held as Object, so the indexing and comparisons below are late-bound at
        ' run time.
        Dim yarray As Object = ScatterGraph1.Plots(5).GetYData
        Dim xarray As Object = ScatterGraph1.Plots(5).GetXData

        ' The starting values make the first in-range point replace localmin. localmax stays 0 if
        ' every in-range y is negative.
        Dim localmax As Double = 0
        Dim localmin As Double = 100000000000.0R

        ' These bounds act both as the search window and as the zoom's x origin and width.
        Dim min As Integer = 400 ' Use integer, not value
        Dim max As Integer = 6300 ' Use integer, not value


        ' If no x falls in 400..6300, localmin stays 1e11 and localmax stays 0 when they reach
        ' ZoomXY.
        For n As Integer = 0 To UBound(xarray) - 0 Step 1
            If xarray(n) <= max And xarray(n) >= min Then
                If localmax < yarray(n) Then
                    localmax = yarray(n)
                End If

                If yarray(n) < localmin Then
                    localmin = (yarray(n))
                End If
            End If
        Next
        ' Animation is switched on only for this zoom, so later zooms elsewhere are not animated.
        ScatterGraph1.ZoomAnimation = True
        ' The width is 6300 - 400 = 5900. The height is 1.2 times the y range, which leaves
        ' headroom above the top point; for example, y from 0.1 to 0.6 gives a height of 0.6. The
        ' zoom uses plot 0's axes.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), min, localmin, max - min, (localmax - localmin) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' Matching uses exact equality, so a label appears only where a data point's x is exactly
        ' that whole number.
        For n As Integer = 0 To UBound(xarray) Step 1
            If xarray(n) = 1450 Then
                ' The major labels have two lines, split by CR LF, and pass -64 where the minor
                ' labels pass 0.
                FTIR_DrawAnnotation(xarray(n), yarray(n), "H1a" & Chr(13) & Chr(10) & "1450", FTIRAnnotationColor, 1, 0, -64, True)
            End If
            If xarray(n) = 4930 Then
                FTIR_DrawAnnotation(xarray(n), yarray(n), "H1b" & Chr(13) & Chr(10) & "4930", FTIRAnnotationColor, 1, 0, -64, True)
            End If
            If xarray(n) = 5166 Then
                FTIR_DrawAnnotation(xarray(n), yarray(n), "H1c" & Chr(13) & Chr(10) & "5166", FTIRAnnotationColor, 1, 0, -64, True)
            End If

            'Overtones
            If xarray(n) = 714 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "714", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 1436 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "1436", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 1573 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "1573", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 1856 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "1856", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 2676 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "2676", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 4432 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "4432", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 4446 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "4446", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 4460 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "4460", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 4650 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "4650", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 4697 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "4697", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 5401 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "5401", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 5498 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "5498", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 5672 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "5672", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 5724 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "5724", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 5769 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "5769", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 5887 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "5887", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 6021 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "6021", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 6070 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "6070", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 6139 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "6139", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 6165 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "6165", FTIRAnnotationColor, 1, 0, 0, True)
            ' 6763 and 6910 lie above max, so their labels fall outside the zoomed x range.
            If xarray(n) = 6763 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "6763", FTIRAnnotationColor, 1, 0, 0, True)
            If xarray(n) = 6910 Then FTIR_DrawAnnotationMinor(xarray(n), yarray(n), "6910", FTIRAnnotationColor, 1, 0, 0, True)
        Next

    End Sub

End Class
