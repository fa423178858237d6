' Overlays a Baltic amber reference spectrum on the trace in plot 5 and marks the reference's
' diagnostic shoulder. Both curves are scanned into shared Y limits, so the zoom fits each between
' 500 and 3200 cmˉ¹. The reference points are then walked again to annotate near 1160 and draw a
' red level line from 1186 to 1259.
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.UI
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Public Sub FTIR_Amber_Baltic()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()

        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim RefIndex1 As Integer
        'baltic
        Dim YData As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetYData
        Dim XData As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetXData
        Dim YMaxZoom As Double = 0
        ' Starts high so the first in-range point replaces it; if no point lies in range it keeps
        ' this value.
        Dim YMinZoom As Double = 1.0E+11
        Dim YMax As Double = 0
        Dim XMin As Integer = 500
        Dim XMax As Integer = 3200
        For n As Integer = 0 To UBound(XData)
            If XData(n) <= XMax And XData(n) >= XMin Then
                If YMaxZoom < YData(n) Then
                    YMaxZoom = YData(n)
                End If
                If YData(n) < YMinZoom Then
                    YMinZoom = YData(n)
                End If
            End If
            If YMax < YData(n) Then
                YMax = YData(n)
            End If
        Next
        ' YMax is the largest Y over the whole plot-5 trace, not just the zoom range.
        RefIndex1 = FTIR_OpenRef(556, "Ref: Natural Baltic amber, untreated, Latvia", "#ffa500", 0, YMax, XMin, XMax)

        YData = CType(ScatterGraph1.Plots(RefIndex1), NationalInstruments.UI.XYPlot).GetYData
        XData = CType(ScatterGraph1.Plots(RefIndex1), NationalInstruments.UI.XYPlot).GetXData
        For n As Integer = 0 To UBound(XData)
            If XData(n) <= XMax And XData(n) >= XMin Then
                If YMaxZoom < YData(n) Then
                    YMaxZoom = YData(n)
                End If
                If YData(n) < YMinZoom Then
                    YMinZoom = YData(n)
                End If
            End If
            If YMax < YData(n) Then
                YMax = YData(n)
            End If
        Next
        ScatterGraph1.ZoomAnimation = True
        ' For example, limits 0.1 and 0.9 give a height of 0.96, leaving headroom above the
        ' tallest peak.
        CType(ScatterGraph1, NationalInstruments.UI.WindowsForms.XYGraph).ZoomXY(CType(ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot), XMin, YMinZoom, XMax - XMin, (YMaxZoom - YMinZoom) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        Dim BalticHigh1259 As Double
        ' XData and YData now hold the reference, and exact equality means only points at those
        ' whole wavenumbers match.
        For n As Integer = 0 To UBound(XData)
            If XData(n) = 1160 Then
                FTIR_DrawAnnotation(XData(n), YData(n), "Baltic shoulder - a relatively flat shoulder" & vbCrLf & "in the area between 1259–1184 cmˉ¹ " & vbCrLf & "and an associated peak at 1159 cmˉ¹", FTIRAnnotationColor, 1, -100, -100, True)
            End If
            If XData(n) = 1186 Then
                BalticHigh1259 = YData(n)
            End If
            ' BalticHigh1259 is set only at 1186, so if X does not ascend these points draw at
            ' zero.
            If XData(n) > 1186 And XData(n) < 1259 Then
                FTIR_DrawLine(XData(n), BalticHigh1259, "", Color.Red, 1)
            End If
            If XData(n) = 1186 Or XData(n) = 1259 Then
                FTIR_DrawLineEndpoint(XData(n), BalticHigh1259, 3, 20, Color.Red)
            End If
        Next
    End Sub
End Class
