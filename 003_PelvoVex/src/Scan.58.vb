' Sets up the graph for a blue sapphire absorbance view. It clears earlier snapshots and peak
' marks, runs SPAMSPline_to_FTIRInteger, and then reads the X and Y arrays of plot 5. A first pass
' over those arrays finds the Y range inside the 370–1000 window, and the graph is zoomed to that
' range. A second pass labels samples whose X exactly matches fixed positions with iron and
' chromium band notes.
Imports System.Math
Imports NationalInstruments.UI
Imports OmniDriver
Imports NETSPAMANYWARE
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.UI.XYPlot
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Public Sub ABS_Sapph_Blue()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        ' This call comes before plot 5 is read below, so the zoom and the labels work from
        ' whatever it leaves in that plot.
        SPAMSPline_to_FTIRInteger(0, 5, False) 'FTIR Absorbance Convolution Vals:
        Dim Xch As Integer

        Dim ABSint As Object = ScatterGraph1.Plots(5).GetYData() 'SPAMSPlineInteger
        Dim ABScm As Object = ScatterGraph1.Plots(5).GetXData() 'FTIRNM to CM
        Dim MaxFTIR_Y As Double = 0
        ' Starts very high so the first in-window Y replaces it. If no X falls within 370–1000,
        ' both bounds keep their starting values for the zoom.
        Dim MinFTIR_Y As Double = 100000000000
        Dim Xlowlim As Integer = 370 'Lower limit - Value of first control point
        Dim Xuplim As Integer = 1000
        Dim i As Integer
        For i = 0 To UBound(ABScm)
            ' Only samples inside the window count, so values outside 370–1000 do not stretch the
            ' zoom.
            If ABScm(i) <= Xuplim And ABScm(i) >= Xlowlim Then
                If MaxFTIR_Y < ABSint(i) Then
                    MaxFTIR_Y = ABSint(i)
                End If

                If ABSint(i) < MinFTIR_Y Then
                    MinFTIR_Y = ABSint(i)
                End If
            End If
        Next i

        ' Animation is on only for this one zoom and is switched off straight after.
        ScatterGraph1.ZoomAnimation = True
        ' With a minimum of 0.2 and a maximum of 1.2, the span is 1.0 and the height is 1.2, so Y
        ' shows 0.2 to 1.4 and X shows 370 across a width of 630.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), Xlowlim, MinFTIR_Y, Xuplim - Xlowlim, (MaxFTIR_Y - MinFTIR_Y) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        For Xch = 0 To UBound(ABScm)
            ' Matching is exact, so a label appears only when a sample's X is exactly this whole
            ' number.
            If ABScm(Xch) = 377 Then
                FTIR_DrawAnnotation(ABScm(Xch), ABSint(Xch), "377 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If


            If ABScm(Xch) = 388 Then
                FTIR_DrawAnnotation(ABScm(Xch), ABSint(Xch), "388 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If ABScm(Xch) = 450 Then
                FTIR_DrawAnnotation(ABScm(Xch), ABSint(Xch), "450 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If ABScm(Xch) = 460 Then
                FTIR_DrawAnnotation(ABScm(Xch), ABSint(Xch), "460 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If ABScm(Xch) = 469 Then
                FTIR_DrawAnnotation(ABScm(Xch), ABSint(Xch), "469 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If ABScm(Xch) = 575 Then
                FTIR_DrawAnnotation(ABScm(Xch), ABSint(Xch), "~575 broad band:" & vbCrLf & "Fe²⁺ ↔ Ti⁴⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If ABScm(Xch) = 700 Then
                FTIR_DrawAnnotation(ABScm(Xch), ABSint(Xch), "~700 broad band:" & vbCrLf & "Fe²⁺ ↔ Ti⁴⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            ' The chromium lines use the minor annotation routine, while the iron bands use the
            ' main one.
            If ABScm(Xch) = 475 Then
                FTIR_DrawAnnotationMinor(ABScm(Xch), ABSint(Xch), "475 Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If ABScm(Xch) = 477 Then
                FTIR_DrawAnnotationMinor(ABScm(Xch), ABSint(Xch), "477 Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If ABScm(Xch) = 693 Then
                FTIR_DrawAnnotationMinor(ABScm(Xch), ABSint(Xch), "693 Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If ABScm(Xch) = 880 Then
                ' This is the only label drawn with non-zero offsets (40 and -64).
                FTIR_DrawAnnotation(ABScm(Xch), ABSint(Xch), "~870-890 broad band:" & vbCrLf & "Fe²⁺ ↔ Fe³⁺" & vbCrLf & "(Magmatic origin)", FTIRAnnotationColor, 1, 40, -64, True)
            End If

        Next Xch

    End Sub

End Class
