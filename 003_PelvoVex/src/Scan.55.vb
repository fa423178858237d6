' Loads a library spectrum and a polymer-impregnated turquoise reference onto the scatter graph,
' then zooms to the 500–4000 band and labels known peak positions. The routine first clears
' earlier snapshots and peak finds, fills plot 5 from the library, and scans it for y extremes.
' FTIR_OpenRef then adds the reference plot and returns its index, and the same running extremes
' are extended over that plot. The zoom is set from those combined extremes, and the labels are
' placed on the reference plot's points.
Partial Public Class Scan
    Inherits Form

    Public Sub FTIR_Turquoise()

        ' The menu item is triggered through PerformClick so that its own click handler runs, and
        ' the old peak finds are cleared before any new plot is drawn.
        Me.ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()

        ' LOAD LIBRARY spectrum into plot #5
        ModuleSPAM.SPAMSPline_to_FTIRInteger(0, 5, False)

        'RETRIEVE THE DATA FROM THE LIBRARY AND PLACE IT ON THE  SCATTER GRAPH!! 
        Dim ydata As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetYData()
        Dim xdata As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetXData()
        Dim ymax As Double
        ymax = 0.0R
        Dim ymin As Double
        ' ymin starts far above any expected reading so that the first in-band point replaces it.
        ymin = 1E+11
        Dim yoverallmax As Double
        yoverallmax = 0.0R
        Dim xminlimit As Integer
        xminlimit = 500
        Dim xmaxlimit As Integer
        xmaxlimit = 4000
        Dim i As Integer

        ' In the 500–4000 band, ymax is raised to the largest y and ymin is lowered to the
        ' smallest. yoverallmax takes the largest y over every point, inside the band or not. If
        ' no point falls in the band, ymin stays at 1E+11.
        For i = 0 To UBound(xdata)
            If (xdata(i) <= xmaxlimit And xdata(i) >= xminlimit) Then
                If ymax < ydata(i) Then
                    ymax = ydata(i)
                End If
                If ydata(i) < ymin Then
                    ymin = ydata(i)
                End If
            End If
            If yoverallmax < ydata(i) Then
                yoverallmax = ydata(i)
            End If
        Next

        Dim Zplot As Integer
        ' yoverallmax is passed here from the library plot alone, before the reference is loaded.
        Zplot = FTIR_OpenRef(533, "Ref: Natural turquoise, polymer-impregnated. Specular reflectance method", "#ffa500", 0, yoverallmax, xminlimit, xmaxlimit)
        ydata = CType(ScatterGraph1.Plots(Zplot), NationalInstruments.UI.XYPlot).GetYData()
        xdata = CType(ScatterGraph1.Plots(Zplot), NationalInstruments.UI.XYPlot).GetXData()
        ' ymax and ymin are not reset here, so after this loop they span both the library and the
        ' reference points inside the band.
        For i = 0 To UBound(xdata)
            If (xdata(i) <= xmaxlimit And xdata(i) >= xminlimit) Then
                If ymax < ydata(i) Then
                    ymax = ydata(i)
                End If
                If ydata(i) < ymin Then
                    ymin = ydata(i)
                End If
            End If
            If yoverallmax < ydata(i) Then
                yoverallmax = ydata(i)
            End If
        Next

        ScatterGraph1.ZoomAnimation = True
        ' The box starts at (500, ymin), is 3500 wide, and is 1.2 times the y range tall to leave
        ' headroom above the highest peak. For example, ymin 0.1 and ymax 0.6 give a height of
        ' 0.6, so the top is at 0.7.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), xminlimit, ymin, xmaxlimit - xminlimit, (ymax - ymin) * 1.2)
        ' Animation is switched on only for this one zoom and then turned off, so later graph
        ' updates are not animated.
        ScatterGraph1.ZoomAnimation = False

        ' Labels are placed by exact equality on the reference plot's x values, so a position gets
        ' a label only if the data has a point exactly at that x. A fractional grid would match
        ' nothing.
        For i = 0 To UBound(xdata)
            If xdata(i) = 3527 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "3527 - OH¯", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 3472 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "3472 - OH¯", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 1006 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "1006", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 1050 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "1050", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 1120 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "1120", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 1161 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "1161", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 1206 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "1206", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 893 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "893", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 832 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "832", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 778 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "778", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If xdata(i) = 649 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "649", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If xdata(i) = 570 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "570", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If xdata(i) = 537 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "537", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xdata(i) = 482 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "482", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If xdata(i) = 3950 Then
                ' The 3950 note uses FTIR_DrawAnnotation rather than the minor form, with offsets
                ' of 60 and -90 and a final argument of False. This differs from the peak labels.
                FTIR_DrawAnnotation(xdata(i), ydata(i), "Note! Infrared spectroscopy can not detect" & vbCrLf & "Zachery-treatment of turquoise.", FTIRAnnotationColor, 1, 60, -90, False)
            End If
            If xdata(i) = 1740 Then
                FTIR_DrawAnnotation(xdata(i), ydata(i), "Possible peak at 1740 cmˉ¹ is an" & vbCrLf & "indication of carbonyl (C=O) which" & vbCrLf & "is usually found in polymers.", FTIRAnnotationColor, 1, -100, -100, True)
            End If
            If xdata(i) = 2849 Then
                ' Both skin oil positions use FTIRFingerprintColor instead of FTIRAnnotationColor,
                ' so these two labels stand apart from the mineral peak labels.
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If
            If xdata(i) = 2918 Then
                FTIR_DrawAnnotationMinor(xdata(i), ydata(i), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If

        Next

    End Sub

End Class
