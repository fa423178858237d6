' Shows the measured spectrum against a colorless HPHT synthetic diamond reference and labels
' positions on it. FTIR_Dia_AOTC clears snapshots and peak finds, fills plot 5, and takes its
' intensity range. It then opens the reference and widens that range with the reference's points.
' The combined bounds set one zoom window, and the reference points are searched for the positions
' to label.
Imports System.Math

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Sub FTIR_Dia_AOTC()

        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim xdata As Object
        Dim ydata As Object
        Dim intensities As Double
        Dim maxi As Double
        Dim mini As Double
        Dim idx As Integer
        Dim idx1 As Integer
        Dim idx2 As Integer
        Dim MinRam As Integer
        Dim MaxRam As Integer

        ydata = ScatterGraph1.Plots(5).GetYData
        xdata = ScatterGraph1.Plots(5).GetXData
        ' mini starts very high and maxi at zero so that the first sample inside the inclusive 400
        ' to 7000 window replaces both.
        maxi = 0
        mini = 100000000000.0
        intensities = 0
        MinRam = 400
        MaxRam = 7000
        For idx = 0 To UBound(xdata)
            If xdata(idx) <= MaxRam And xdata(idx) >= MinRam Then
                If maxi < ydata(idx) Then
                    maxi = ydata(idx)
                End If
                If ydata(idx) < mini Then
                    mini = ydata(idx)
                End If
            End If
            ' intensities keeps the highest y over every point, not just the window, and is passed
            ' to FTIR_OpenRef.
            If intensities < ydata(idx) Then
                intensities = ydata(idx)
            End If
        Next
        idx1 = FTIR_OpenRef(464, "Ref: Synthetic (HPHT) diamond, colorless, Manufacturer: AOTC", "#ffa500", 0, intensities, 0, 15000)
        ydata = ScatterGraph1.Plots(idx1).GetYData
        xdata = ScatterGraph1.Plots(idx1).GetXData

        ' Pushing the reference's points through the same maxi and mini makes the zoom fit both
        ' curves.
        For idx = 0 To UBound(xdata)
            If xdata(idx) <= MaxRam And xdata(idx) >= MinRam Then
                If maxi < ydata(idx) Then
                    maxi = ydata(idx)
                End If
                If ydata(idx) < mini Then
                    mini = ydata(idx)
                End If
            End If
            If intensities < ydata(idx) Then
                intensities = ydata(idx)
            End If
        Next
        ScatterGraph1.ZoomAnimation = False
        ' The height adds 20 percent, so mini 0.1 and maxi 1.1 give a span of 1.2 from 0.1. The
        ' width is 6600.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), MinRam, mini, MaxRam - MinRam, (maxi - mini) * 1.2)


        ' xdata and ydata now hold the reference, so each label sits on its curve. A match needs
        ' an exact x value, so a position that falls between samples gets no label.
        For idx2 = 0 To UBound(xdata)

            If xdata(idx2) = 2800 Then
                FTIR_DrawAnnotation(xdata(idx2), ydata(idx2), "2800 (Boron)", FTIRAnnotationColor, 1, 0, 0)
            End If


            If xdata(idx2) = 4092 Then
                FTIR_DrawAnnotation(xdata(idx2), ydata(idx2), "4092 (Boron)", FTIRAnnotationColor, 1, 0, 0)
            End If

            If xdata(idx2) = 5000 Then
                FTIR_DrawAnnotation(xdata(idx2), ydata(idx2), _
                                    "Colorless HPHT-synthetic diamonds are mixed type IIa/IIb." & vbCrLf & _
                                    "Many, but not all of them shows minor boron peak(s) at 2800/4092 cmˉ¹." & vbCrLf & _
                                     "Further analysis is required for full identification.", _
                                     FTIRAnnotationColor, 1, -100, -200, False)
            End If

        Next


    End Sub



End Class
