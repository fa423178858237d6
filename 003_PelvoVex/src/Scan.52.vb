Imports System.IO.Ports
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Math

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Private c As DateTime

    Public Sub FTIR_Emerald_Malossi()
        'Fingerprint to identify or quality-control efforts
        'Watch for peaks at  2451, 2652, 2746, 2812, 2889, 2358
        'CO2 absorption at approx. 2340 cm-1 can be resolved if data has a high signal-to-noise ratio

        Dim q As Integer
        Dim xN As Integer
        Dim yMnm As Double
        Dim xH As Integer
        Dim xL As Integer
        Dim yMn As Double
        Dim yMx As Double

        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim ax As Object
        Dim ay As Object

        ' Plot 5 is read straight after the call above, so that call must come first.
        ay = ScatterGraph1.Plots(5).GetYData
        ax = ScatterGraph1.Plots(5).GetXData

        yMn = 0 'Set zoom limits
        yMx = 100000000000
        yMnm = 0
        xH = 2200
        xL = 4700

        'Find maximum Y value in specified area so as to adapt plot to include the reference data
        For xN = 0 To UBound(ax)
            If ax(xN) <= xL And ax(xN) >= xH Then
                ' yMn ends as the largest Y inside the window and yMx as the smallest. With no
                ' points inside, they stay 0 and 1e11.
                If yMn < ay(xN) Then yMn = ay(xN)
                If ay(xN) < yMx Then yMx = ay(xN)
            End If
            ' yMnm is the maximum over the whole spectrum, not just the window. It is taken before
            ' the reference is added.
            If yMnm < ay(xN) Then yMnm = ay(xN)
        Next

        q = FTIR_OpenRef(435, "Ref: Synthetic emerald, hydrothermal process, Malossi", "#ffa500", 0, yMnm, 0, 15000)

        ' From here ax and ay hold the reference plot, so the peak labels below sit on the
        ' reference curve, not on the measured one.
        ay = ScatterGraph1.Plots(q).GetYData
        ax = ScatterGraph1.Plots(q).GetXData
        'Find maximum Y value in specified area so as to adapt plot to new (including reference) data
        For xN = 0 To UBound(ax)
            ' yMn and yMx are not reset here, so the zoom spans both the measured and the
            ' reference data inside 2200–4700.
            If ax(xN) <= xL And ax(xN) >= xH Then
                If yMn < ay(xN) Then yMn = ay(xN)
                If ay(xN) < yMx Then yMx = ay(xN)
            End If
            If yMnm < ay(xN) Then yMnm = ay(xN)
        Next
        With ScatterGraph1
            .ZoomAnimation = True
            ' The width is 4700 - 2200 = 2500. The height adds 20% above the data: Y from 0.1 to
            ' 0.6 gives a height of 0.6, so the top is at 0.7.
            .ZoomXY(ScatterGraph1.Plots(0), xH, yMx, xL - xH, (yMn - yMx) * 1.2)
            'Setting up the graph's x scale
            .ZoomAnimation = False
        End With

        For q1 As Integer = 0 To UBound(ax)
            ' A label is drawn only where the reference has a point at exactly this wavenumber. A
            ' value such as 2451.5 never matches.
            If ax(q1) = 2451 Then FTIR_DrawAnnotation(ax(q1), ay(q1), "HCl", FTIRAnnotationColor, 1, 0, 0, True)

            If ax(q1) = 2652 Then FTIR_DrawAnnotation(ax(q1), ay(q1), "HCl", FTIRAnnotationColor, 1, 0, 0, True)
            If ax(q1) = 2746 Then FTIR_DrawAnnotation(ax(q1), ay(q1), "HCl", FTIRAnnotationColor, 1, 0, 0, True)

            If ax(q1) = 2812 Then FTIR_DrawAnnotation(ax(q1), ay(q1), "HCl", FTIRAnnotationColor, 1, 0, 0, True)
            If ax(q1) = 2889 Then FTIR_DrawAnnotation(ax(q1), ay(q1), "HCl molecules incorporated" & vbNewLine & "in the c-channels of beryl" & vbNewLine & "are always present", FTIRAnnotationColor, 1, -100, -250, True)

            If ax(q1) = 3295 Then FTIR_DrawAnnotation(ax(q1), ay(q1), "Strong absorption band between 3200 and 3400 cmˉ¹" & vbNewLine & "related to vibration of N-H bonds. Individual " & vbNewLine & "peaks at 3232 and 3295 cmˉ¹ may be resolved.", FTIRAnnotationColor, 1, -200, -80, True)
            If ax(q1) = 2358 Then FTIR_DrawAnnotation(ax(q1), ay(q1), "No CO₂- peak" & vbNewLine & "at 2358 cmˉ¹", FTIRAnnotationColor, 1, -100, -200, True)
        Next
    End Sub
    Public Sub FTIR_Emerald_Biron()
        'Fingerprint to identify or quality-control efforts
        'Watch for peaks at  2617, 2631, 2746, 2814, 2885, 2358

        'CO2 absorption at approx. 2340 cm-1 can be resolved if data has a high signal-to-noise ratio

        Dim q As Integer
        Dim xN As Integer
        Dim yMnm As Double
        Dim xH As Integer
        Dim xL As Integer
        Dim yMn As Double
        Dim yMx As Double

        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim ax As Object
        Dim ay As Object

        ay = ScatterGraph1.Plots(5).GetYData
        ax = ScatterGraph1.Plots(5).GetXData

        yMn = 0 'Set zoom limits
        yMx = 100000000000
        xH = 2200
        xL = 4700
        yMnm = 0

        'Find maximum Y value in specified area so as to adapt plot to include the reference data
        For xN = 0 To UBound(ax)
            If ax(xN) <= xL And ax(xN) >= xH Then
                If yMn < ay(xN) Then yMn = ay(xN)
                If ay(xN) < yMx Then yMx = ay(xN)
            End If
            If yMnm < ay(xN) Then yMnm = ay(xN)
        Next

        q = FTIR_OpenRef(436, "Ref: Synthetic emerald, hydrothermal process, Biron", "#ffa500", 0, yMnm, 0, 15000)

        ' As in FTIR_Emerald_Malossi, the labels below are placed on the reference curve.
        ay = ScatterGraph1.Plots(q).GetYData
        ax = ScatterGraph1.Plots(q).GetXData
        'Find maximum Y value in specified area so as to adapt plot to new (including reference) data
        For xN = 0 To UBound(ax)
            ' The running extremes carry over from the measured data, so both curves fit the zoom.
            If ax(xN) <= xL And ax(xN) >= xH Then
                If yMn < ay(xN) Then yMn = ay(xN)
                If ay(xN) < yMx Then yMx = ay(xN)
            End If
            If yMnm < ay(xN) Then yMnm = ay(xN)
        Next
        With ScatterGraph1
            .ZoomAnimation = True
            ' This is the same zoom as in FTIR_Emerald_Malossi: 2500 wide, with 20% headroom above
            ' the highest in-window point.
            .ZoomXY(ScatterGraph1.Plots(0), xH, yMx, xL - xH, (yMn - yMx) * 1.2)
            'Setting up the graph's x scale
            .ZoomAnimation = False
        End With
        Dim uz As String
        ' Matches use exact equality, so only integer wavenumbers present in the reference are
        ' labelled.
        For q1 As Integer = 0 To UBound(ax)
            If ax(q1) = 2617 Then FTIR_DrawAnnotationMinor(ax(q1), ay(q1), "HCl", FTIRAnnotationColor, 1, 0, 0, True)

            If ax(q1) = 2631 Then FTIR_DrawAnnotationMinor(ax(q1), ay(q1), "HCl", FTIRAnnotationColor, 1, 0, 0, True)
            If ax(q1) = 2746 Then FTIR_DrawAnnotationMinor(ax(q1), ay(q1), "HCl", FTIRAnnotationColor, 1, 0, 0, True)

            If ax(q1) = 2814 Then FTIR_DrawAnnotationMinor(ax(q1), ay(q1), "HCl", FTIRAnnotationColor, 1, 0, 0, True)
            If ax(q1) = 2885 Then FTIR_DrawAnnotationMinor(ax(q1), ay(q1), "HCl", FTIRAnnotationColor, 1, 0, 0, True)
            If ax(q1) = 2358 Then FTIR_DrawAnnotation(ax(q1), ay(q1), "No CO₂- peak " & vbNewLine & "at 2358 cmˉ¹", FTIRAnnotationColor, 1, -68, -68, True)
            If ax(q1) = 3220 Then FTIR_DrawAnnotation(ax(q1), ay(q1), "No Type II water peak at 3220 cmˉ¹" & vbNewLine & "as these stones contains only" & vbNewLine & "type I water", FTIRAnnotationColor, 1, -100, -100, True)

            uz = "Biron (AGEE), Linde (Regency) and Chinese hydrothermal" & vbNewLine & "emeralds all have chlorine peaks. Observation of this" & vbNewLine & "series of absorption bands in an unknown sample is" & vbNewLine & "sufficient to identify the sample as synthetic; no" & vbNewLine & "overlap with any absorption bands seen in natural" & vbNewLine & "emeralds is found in the 2500–3100 cmˉ¹ range."

            If ax(q1) = 2988 Then FTIR_DrawAnnotation(ax(q1), ay(q1), uz, FTIRAnnotationColor, 1, -200, -160, True)
        Next
    End Sub

End Class
