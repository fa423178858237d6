' Resets earlier snapshots and peak marks, then reads the spectrum held in plot 5. It zooms plot 0
' onto a fixed 2000–4200 window, with the height taken from the Y range of plot 5's points inside
' that window. It then labels each point whose X value equals one of a fixed list of wavenumbers.
Imports System.Math

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The clearing and the SPAMSPline_to_FTIRInteger call run first, so the Y bounds and labels
    ''' below use plot 5's data as it stands after that call.
    ''' </summary>
    Public Sub FTIR_AlexBoth()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim MaxY As Double
        Dim MinY As Double
        Dim PlotYdata
        Dim PlotXdata
        PlotYdata = ScatterGraph1.Plots(5).GetYData
        PlotXdata = ScatterGraph1.Plots(5).GetXData
        ' MaxY ends up holding the largest Y and MinY the smallest; with no point in range, the
        ' zoom height comes out negative.
        MaxY = 0
        MinY = 1000000000
        Dim MinWavenumber As Integer
        Dim MaxWavenumber As Integer
        ' These bounds are inclusive and drive both the Y scan and the X extent of the zoom.
        MinWavenumber = 2000
        MaxWavenumber = 4200

        For I = 0 To UBound(PlotXdata)
            If PlotXdata(I) <= MaxWavenumber And PlotXdata(I) >= MinWavenumber Then
                If MaxY < PlotYdata(I) Then MaxY = PlotYdata(I)
                If PlotYdata(I) < MinY Then MinY = PlotYdata(I)
            End If
        Next
        ScatterGraph1.ZoomAnimation = True
        ' The zoom is applied to plot 0's axes, though its bounds come from plot 5. For example,
        ' MinY 0.1 and MaxY 0.6 give a height of 0.6, so the view spans 0.1 to 0.7, leaving 20%
        ' headroom.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), MinWavenumber, MinY, MaxWavenumber - MinWavenumber, (MaxY - MinY) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        Dim tColor As Color
        Dim tBorderColor As Color
        For I = 0 To UBound(PlotXdata)
            tColor = Color.Gray
            tBorderColor = Color.Red
            ' Matching uses exact equality, so a label appears only when an X value equals a
            ' listed number exactly. The check covers every point, including those outside the
            ' zoom window.
            If PlotXdata(I) = 2160 Then FTIR_DrawAnnotation(PlotXdata(I), PlotYdata(I), "N***", tColor, 1, 0, 0, True)
            If PlotXdata(I) = 2403 Then FTIR_DrawAnnotation(PlotXdata(I), PlotYdata(I), "N***", tColor, 1, 0, 0, True)
            If PlotXdata(I) = 2415 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "N*", tColor, 1, 0, 0, True)

            If PlotXdata(I) = 2484 Then FTIR_DrawAnnotation(PlotXdata(I), PlotYdata(I), "N**", tColor, 1, 0, 0, True)

            If PlotXdata(I) = 2775 Then FTIR_DrawAnnotation(PlotXdata(I), PlotYdata(I), "N**", tColor, 1, 0, 0, True)
            If PlotXdata(I) = 2952 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "N*", tColor, 1, 0, 0, True)
            If PlotXdata(I) = 3035 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "N*", tColor, 1, 0, 0, True)

            If PlotXdata(I) = 3105 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "N*", tColor, 1, 0, 0, True)
            If PlotXdata(I) = 3122 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "N*", tColor, 1, 0, 0, True)
            If PlotXdata(I) = 3221 Then FTIR_DrawAnnotation(PlotXdata(I), PlotYdata(I), "N***", tColor, 1, 0, 0, True)
            If PlotXdata(I) = 4047 Then FTIR_DrawAnnotation(PlotXdata(I), PlotYdata(I), "N***", tColor, 1, 0, 0, True)
            If PlotXdata(I) = 4147 Then FTIR_DrawAnnotation(PlotXdata(I), PlotYdata(I), "N***", tColor, 1, 0, 0, True)

            'if it isn't nylon after that, make it an S.

            If PlotXdata(I) = 2510 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "S*", tBorderColor, 1, 0, 0, True)
            ' Close pairs such as 2968/2973 here, and 3221 (N) with 3226 (S), can both be labeled.
            If PlotXdata(I) = 2601 Then FTIR_DrawAnnotation(PlotXdata(I), PlotYdata(I), "S**", tBorderColor, 1, 0, 0, True)
            If PlotXdata(I) = 2973 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "S*", tBorderColor, 1, 0, 0, True)
            If PlotXdata(I) = 2968 Then FTIR_DrawAnnotation(PlotXdata(I), PlotYdata(I), "S**", tBorderColor, 1, 0, 0, True)
            If PlotXdata(I) = 3080 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "S*", tBorderColor, 1, 0, 0, True)
            If PlotXdata(I) = 3226 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "S*", tBorderColor, 1, 0, 0, True)
            If PlotXdata(I) = 3254 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "S*", tBorderColor, 1, 0, 0, True)

            'skin oil
            If PlotXdata(I) = 2849 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            ' The skin-oil labels use the class's FTIRFingerprintColor rather than tColor or
            ' tBorderColor.
            If PlotXdata(I) = 2918 Then FTIR_DrawAnnotationMinor(PlotXdata(I), PlotYdata(I), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)

        Next


    End Sub


End Class
