' Sets up a one-step view of plot 5 of ScatterGraph1. It first clears earlier snapshots and peak
' marks and runs a conversion step. It then zooms the graph onto the 1800–4500 X band, scaled to
' that band's Y range. Finally it walks the plot's points and, at fixed X positions, draws
' mineral-labelled annotations with a locator line. The zoom and the annotations both read the X
' and Y arrays taken after the conversion call.
Imports NationalInstruments
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    'CREATION OF THE FTIR HOTKEY
    Sub FTIR_No_Heat_Blue()
        ' Clearing comes first so that old snapshots and peak labels do not mix with the
        ' annotations drawn below.
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim SearchTextFTIR As String
        Dim MaxYFTIR As Double
        Dim MinY2FTIR As Double
        Dim YData As Object
        Dim FTIRXData As Object
        ' MaxYFTIR keeps the highest Y in the band; starting at 0 means that top never goes below
        ' zero.
        MaxYFTIR = 0
        ' This large starting value is replaced by any in-band Y. If no point falls inside
        ' 1800–4500, the zoom uses these starting values unchanged.
        MinY2FTIR = 10 ^ 11

        YData = Me.ScatterGraph1.Plots(5).GetYData
        FTIRXData = Me.ScatterGraph1.Plots(5).GetXData

        Dim MinFTIR As Integer = 1800
        Dim MaxFTIR As Integer = 4500
        Dim i As Integer
        Dim j As Integer
        ' Only points whose X lies inside the inclusive band count toward the Y range.
        For i = 0 To UBound(FTIRXData)
            If FTIRXData(i) <= MaxFTIR And FTIRXData(i) >= MinFTIR Then
                If MaxYFTIR < YData(i) Then
                    MaxYFTIR = YData(i)
                End If
                If YData(i) < MinY2FTIR Then
                    MinY2FTIR = YData(i)
                End If
            End If
        Next
        ScatterGraph1.ZoomAnimation = True
        ' The height is the in-band spread times 1.2, which leaves headroom above the top. For
        ' example, a minimum of 0.1 and a maximum of 0.6 give a height of 0.6 starting at 0.1, so
        ' the view ends at 0.7.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), MinFTIR, MinY2FTIR, MaxFTIR - MinFTIR, (MaxYFTIR - MinY2FTIR) * 1.2)
        ' Animation is switched off again right after this zoom.
        ScatterGraph1.ZoomAnimation = False

        'Search text determines the annotations here
        SearchTextFTIR = ""

        ' Matches use exact equality, so a marker appears only where a data point's X equals the
        ' listed value exactly. A point repeated at the same X is marked again.
        For j = 0 To UBound(FTIRXData)
            If FTIRXData(j) = 5990 Then
                ' This uses the empty search text, and its X position of 5990 lies outside the
                ' zoomed band.
                FTIR_DrawAnnotation(FTIRXData(j), YData(j), SearchTextFTIR, FTIRAnnotationColor, 1, 30, -450, False)
            End If
            If FTIRXData(j) = 3620 Then
                FTIR_DrawAnnotationMinor(FTIRXData(j), YData(j), "kaolinite", FTIRAnnotationColor, 1, 0, 0, True)
                FTIR_LocLine(3620)
            End If
            If FTIRXData(j) = 3652 Then
                FTIR_DrawAnnotationMinor(FTIRXData(j), YData(j), "kaolinite", FTIRAnnotationColor, 1, 0, 0, True)
                FTIR_LocLine(3652)
            End If
            If FTIRXData(j) = 3697 Then
                FTIR_DrawAnnotationMinor(FTIRXData(j), YData(j), "kaolinite", FTIRAnnotationColor, 1, 0, 0, True)
                FTIR_LocLine(3697)
            End If
            If FTIRXData(j) = 1980 Then
                FTIR_DrawAnnotationMinor(FTIRXData(j), YData(j), "böhmite", FTIRAnnotationColor, 1, 0, 0, True)
                FTIR_LocLine(1980)
            End If
            If FTIRXData(j) = 2100 Then
                FTIR_DrawAnnotationMinor(FTIRXData(j), YData(j), "böhmite", FTIRAnnotationColor, 1, 0, 0, True)
                FTIR_LocLine(2100)
            End If
            If FTIRXData(j) = 3085 Then
                FTIR_DrawAnnotationMinor(FTIRXData(j), YData(j), "böhmite", FTIRAnnotationColor, 1, 0, 0, True)
                FTIR_LocLine(3085)
            End If
            If FTIRXData(j) = 3320 Then
                FTIR_DrawAnnotationMinor(FTIRXData(j), YData(j), "böhmite", FTIRAnnotationColor, 1, 0, 0, True)
                FTIR_LocLine(3320)
            End If
            If FTIRXData(j) = 2885 Then
                FTIR_DrawAnnotationMinor(FTIRXData(j), YData(j), "diaspore", FTIRAnnotationColor, 1, 0, 0, True)
                FTIR_LocLine(2885)
            End If
            If FTIRXData(j) = 3025 Then
                FTIR_DrawAnnotationMinor(FTIRXData(j), YData(j), "diaspore", FTIRAnnotationColor, 1, 0, 0, True)
                FTIR_LocLine(3025)
            End If
        Next
    End Sub

End Class
