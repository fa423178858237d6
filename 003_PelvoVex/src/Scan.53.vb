' Overlays a reference copal spectrum on the FTIR graph and marks its characteristic bands. Plot 5
' is filled first, and its intensities set the vertical zoom range. The reference plot is then
' loaded, and its intensities widen that range. The graph zooms to the 500–3200 window, and the
' reference's own x/y samples are used to place annotations at fixed wavenumbers.
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Security.Cryptography
Partial Public Class Scan
    Inherits System.Windows.Forms.Form


    Sub FTIR_Copal()
        ' Snapshots and earlier peak finds are cleared first, so only this comparison's plots and
        ' labels stay on the graph.
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        ' This fills plot 5, which the next block reads through plotSPAM, so it must run before
        ' GetYData is called.
        SPAMSPline_to_FTIRInteger(0, 5, False)


        Dim plotSPAM As Integer = 5
        Dim maxZoomIntensity As Double = 0, minZoomIntensity As Double = 0, optimalref As Double = 0
        ' Only samples whose x value lies between these two bounds, inclusive, count toward the
        ' zoom range. The same bounds become the horizontal zoom extent.
        Dim minwaveleninteger As Integer = 500


        Dim maxwaveleninteger As Integer = 3200

        Dim plotarray As Object = ScatterGraph1.Plots(plotSPAM).GetYData 'Setting Temp variable to equal selected data.

        Dim wavelenarray As Object = ScatterGraph1.Plots(plotSPAM).GetXData()

        Dim n As Integer

        ' The large start value lets the first in-range sample replace the minimum.
        minZoomIntensity = 100000000000

        optimalref = 0

        For n = 0 To UBound(wavelenarray)
            If wavelenarray(n) <= maxwaveleninteger And wavelenarray(n) >= minwaveleninteger Then
                If maxZoomIntensity < plotarray(n) Then maxZoomIntensity = plotarray(n)
                If plotarray(n) < minZoomIntensity Then minZoomIntensity = plotarray(n)

            End If

            ' Unlike the min/max pair, this maximum covers the whole array, including points
            ' outside 500–3200.
            If optimalref < plotarray(n) Then optimalref = plotarray(n)

        Next n

        ' The returned value is used as an index into ScatterGraph1.Plots, so the reference curve
        ' is read back from the graph instead of being passed around.
        Dim ind As Integer = FTIR_OpenRef(526, "Ref: Natural copal, untreated. Abrasive sampling method", "#ffa500", 0, optimalref, minwaveleninteger, maxwaveleninteger)


        ' From here on, plotarray and wavelenarray hold the reference curve, and every annotation
        ' below is placed on it.
        plotarray = ScatterGraph1.Plots(ind).GetYData 'Setting Temp variable to equal selected data.

        wavelenarray = ScatterGraph1.Plots(ind).GetXData()

        ' The min/max pair is not reset here, so the final range spans both plot 5 and the
        ' reference within the window.
        For m As Integer = 0 To UBound(wavelenarray)
            If wavelenarray(m) <= maxwaveleninteger And wavelenarray(m) >= minwaveleninteger Then
                If maxZoomIntensity < plotarray(m) Then maxZoomIntensity = plotarray(m)
                If plotarray(m) < minZoomIntensity Then minZoomIntensity = plotarray(m)

            End If

            If optimalref < plotarray(m) Then optimalref = plotarray(m)

        Next m

        ScatterGraph1.ZoomAnimation = True
        ' The zoom is set by origin plus size. For example, with min 0.1 and max 0.9, the height
        ' is 0.8 × 1.2 = 0.96, so y runs from 0.1 to 1.06 and leaves headroom for labels. The x
        ' width is 3200 − 500 = 2700.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), minwaveleninteger, minZoomIntensity, maxwaveleninteger - minwaveleninteger, (maxZoomIntensity - minZoomIntensity) * 1.20)
        ScatterGraph1.ZoomAnimation = False
        ' The loop reuses n but walks the reference arrays. A label appears only when a sample's x
        ' value exactly equals one of the listed wavenumbers, so a curve without that exact sample
        ' gets no label there.
        For n = 0 To UBound(wavelenarray)
            If (wavelenarray(n) = 3079) Then
                ' Only the 3079, 1728 and 1698 labels get non-zero offsets and longer multi-line
                ' text. The others pass 0, 0.
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "3079 - This peak is typically much" & vbNewLine & "stronger in untreated copal than in amber.", FTIRAnnotationColor, 1, 100, -68, True)
            End If
            If (wavelenarray(n) = 1728) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "1728 - Reference point", FTIRAnnotationColor, 1, -180, -34, True)
            End If

            If (wavelenarray(n) = 1698) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "1698 - Absorption of untreated copal at 1698 cmˉ¹ is stronger than absorption" & vbNewLine & "at 1728 cmˉ¹. The ratio is opposite for amber" & vbNewLine & "and heat-treated copal.", FTIRAnnotationColor, 1, 30, -100, True)

            End If

            If (wavelenarray(n) = 1643) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "1643", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 1593) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "1593", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 1446) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "1446", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 1344) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "1344", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 1366) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "1366", FTIRAnnotationColor, 1, 0, 0, True)
            End If


            If (wavelenarray(n) = 1176) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "1176", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 1039) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "1039", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 887) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "887", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 744) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "744", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 698) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "698", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 637) Then
                FTIR_DrawAnnotation(wavelenarray(n), plotarray(n), "637", FTIRAnnotationColor, 1, 0, 0, True)
            End If


            ' The remaining wavenumbers use the Minor drawing routine instead of
            ' FTIR_DrawAnnotation, with the same arguments in the same order.
            If (wavelenarray(n) = 1200) Then
                FTIR_DrawAnnotationMinor(wavelenarray(n), plotarray(n), "1200", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 1150) Then
                FTIR_DrawAnnotationMinor(wavelenarray(n), plotarray(n), "1150", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 1130) Then
                FTIR_DrawAnnotationMinor(wavelenarray(n), plotarray(n), "1130", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 1103) Then
                FTIR_DrawAnnotationMinor(wavelenarray(n), plotarray(n), "1103", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 1080) Then
                FTIR_DrawAnnotationMinor(wavelenarray(n), plotarray(n), "1080", FTIRAnnotationColor, 1, 0, 0, True)
            End If


            If (wavelenarray(n) = 979) Then
                FTIR_DrawAnnotationMinor(wavelenarray(n), plotarray(n), "979", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If (wavelenarray(n) = 945) Then
                FTIR_DrawAnnotationMinor(wavelenarray(n), plotarray(n), "945", FTIRAnnotationColor, 1, 0, 0, True)
            End If

        Next n

    End Sub
End Class
