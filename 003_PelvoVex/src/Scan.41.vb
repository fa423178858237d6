' Labels a fixed set of peak positions on a scatter-graph spectrum and zooms the graph onto a
' fixed x window. FTIR_Dia_CVD clears earlier snapshots and peak finds, then fills plot 5 through
' SPAMSPline_to_FTIRInteger. It scans plot 5 once to find the y range inside the window and zooms
' to that range. It then scans plot 5 again and calls FTIR_DrawAnnotationMinor for each point
' whose x exactly equals one of the listed positions. All labels share FTIRAnnotationColor and the
' same trailing arguments.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports System
Imports System.Math
Imports System.Drawing.Drawing2D


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

#Region "FTIR Diamond"

    Public Sub FTIR_Dia_CVD()
        '########################
        '####Diamond CVD####
        '########################
        Me.ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        ' Plot 5 is read right after this call, so the call must fill it before GetYData and
        ' GetXData run.
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim YdatDIAMONDCVD As Object
        YdatDIAMONDCVD = ScatterGraph1.Plots.Item(5).GetYData
        Dim XdatdDiamondCVD As Object
        XdatdDiamondCVD = ScatterGraph1.Plots.Item(5).GetXData
        Dim YAxisHeight As Double = 0
        ' Starting high lets the first in-window point replace this value. If no point falls
        ' between 400 and 7000, this value and the zero maximum stay unchanged and feed the zoom
        ' as they are.
        Dim YAxisHeightMin As Double = 100000000000.0
        Dim OverallMaxY As Double = 0.0
        Dim XAxisLeft As Integer = 400
        Dim XAxisRight As Integer = 7000
        For i = 0 To UBound(XdatdDiamondCVD)
            If XdatdDiamondCVD(i) <= XAxisRight And XdatdDiamondCVD(i) >= XAxisLeft Then
                ' The maximum starts at 0, so if every in-window y is negative it stays 0.
                If YAxisHeight < YdatDIAMONDCVD(i) Then
                    YAxisHeight = YdatDIAMONDCVD(i)
                End If
                If YdatDIAMONDCVD(i) < YAxisHeightMin Then
                    YAxisHeightMin = YdatDIAMONDCVD(i)
                End If
            End If
            If OverallMaxY < YdatDIAMONDCVD(i) Then
                OverallMaxY = YdatDIAMONDCVD(i)
            End If
        Next
        YdatDIAMONDCVD = ScatterGraph1.Plots.Item(5).GetYData
        XdatdDiamondCVD = ScatterGraph1.Plots.Item(5).GetXData
        ' Animation is switched on only for the one zoom below and turned off right after it, so
        ' other zooms do not inherit the setting.
        ScatterGraph1.ZoomAnimation = True
        ' The zoom box starts at the window minimum and is 1.2 times the y range tall, which
        ' leaves room above the highest peak for labels. For example, a minimum of 0.2 and a
        ' maximum of 1.2 give a height of 1.2, so the top sits at 1.4. The width is 7000 minus
        ' 400, or 6600.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots.Item(0), XAxisLeft, YAxisHeightMin, XAxisRight - XAxisLeft, (YAxisHeight - YAxisHeightMin) * 1.2)
        ScatterGraph1.ZoomAnimation = False
        For i = 0 To UBound(XdatdDiamondCVD)
            ' Matching uses exact equality, so a point is labelled only when its x value is
            ' exactly the listed whole number. A point at 2829.5 gets no label.
            If XdatdDiamondCVD(i) = 2829 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "H", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 1344 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "1344 C", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            ' Positions 2849 and 2918 carry the same label text, so that text can appear twice on
            ' the graph.
            If XdatdDiamondCVD(i) = 2849 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 2918 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 3123 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "3123 [N-V-H]°", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 5564 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "5564", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 5857 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "5857", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 6424 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "6424", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 6856 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "6856", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 2873 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "2873", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 2905 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "2905", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 2948 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "2948", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 3031 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "3031", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 5219 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "5219", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            ' The listed positions are not in ascending order, but this does not matter. Each x
            ' value can equal at most one listed position, so the order of the tests never changes
            ' which labels appear.
            If XdatdDiamondCVD(i) = 4888 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "4888", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 4767 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "4767", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 4648 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "4648", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 4587 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "4587", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XdatdDiamondCVD(i) = 4337 Then
                FTIR_DrawAnnotationMinor(XdatdDiamondCVD(i), YdatDIAMONDCVD(i), "4337", FTIRAnnotationColor, 1, 0, 0, True)
            End If
        Next
        '########################
        '####End of Diamond CVD####
        '########################
    End Sub
#End Region

End Class
