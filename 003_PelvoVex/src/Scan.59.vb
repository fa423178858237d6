' Builds an absorption view that compares the measured spectrum in plot 5 with a blue magmatic
' sapphire reference. It resets snapshots and peak finds, converts the spectrum, and scans plot 5
' for its Y range inside an X window. It then opens the reference scaled to that maximum, widens
' the range with the reference's points, zooms to fit, and labels band positions on the reference
' curve.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Sub ABS_Sapph_Blue_Mag()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim Refnumber As Integer
        Dim YS, XS As Object
        Dim RowI As Integer
        Dim YMAX, YMIN As Double
        Dim Upper, Lower, PointI As Integer
        ' YMAX ends up holding the largest Y in range and YMIN the smallest. The start values 0
        ' and 1E11 cap what each can end up as.
        YMAX = 0
        YMIN = 10 ^ 11
        ' Lower and Upper bound the X window for both range scans and the reference load, and they
        ' set the zoom width, here 1000 - 370 = 630.
        Lower = 370
        Upper = 1000


        YS = ScatterGraph1.Plots(5).GetYData
        XS = ScatterGraph1.Plots(5).GetXData

        For PointI = 0 To UBound(XS)
            If XS(PointI) <= Upper And XS(PointI) >= Lower Then
                If YMAX < YS(PointI) Then YMAX = YS(PointI)
                If YS(PointI) < YMIN Then YMIN = YS(PointI)
            End If
        Next

        ' At this point YMAX holds only the measured spectrum's largest value, because the
        ' reference has not been scanned yet.
        Refnumber = ABS_Openref(231, "Ref: Natural sapphire, blue, magmatic origin", "#008000", 0, YMAX, Lower, Upper)

        ' XS and YS now hold the reference's data. The scan below, the zoom and the annotation
        ' loop all use these arrays, not plot 5.
        YS = ScatterGraph1.Plots(Refnumber).GetYData
        XS = ScatterGraph1.Plots(Refnumber).GetXData
        For PointI = 0 To UBound(XS)
            If XS(PointI) <= Upper And XS(PointI) >= Lower Then
                If YMAX < YS(PointI) Then YMAX = YS(PointI)
                If YS(PointI) < YMIN Then YMIN = YS(PointI)
            End If
        Next

        ' Animation is turned on for this one zoom only and switched off straight after it.
        ScatterGraph1.ZoomAnimation = True

        ' The height adds 20% headroom above the range. For example, YMIN 0.1 and YMAX 1.1 give a
        ' height of 1.2, so the top edge is at 1.3.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), Lower, YMIN, Upper - Lower, (YMAX - YMIN) * 1.2)

        ScatterGraph1.ZoomAnimation = False



        ' A label is drawn only when a reference X value exactly equals the listed constant. A
        ' point that is merely close gets no label.
        For RowI = 0 To UBound(XS)
            If XS(RowI) = 377.090648794 Then
                FTIR_DrawAnnotation(XS(RowI), YS(RowI), "377 Fe³", FTIRAnnotationColor, 1, 20, -30, True)
            End If
            If XS(RowI) = 387.929723257802 Then
                FTIR_DrawAnnotation(XS(RowI), YS(RowI), "388 Fe³", FTIRAnnotationColor, 1, 20, -30, True)
            End If
            If XS(RowI) = 450.171951758554 Then
                FTIR_DrawAnnotation(XS(RowI), YS(RowI), "450 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XS(RowI) = 460.085316698275 Then
                FTIR_DrawAnnotation(XS(RowI), YS(RowI), "460 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XS(RowI) = 468.875760502565 Then
                FTIR_DrawAnnotation(XS(RowI), YS(RowI), "469 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XS(RowI) = 574.85543170017 Then
                FTIR_DrawAnnotation(XS(RowI), YS(RowI), "~575 broad band:" & vbCrLf & "Fe²⁺ ↔ Ti⁴⁺ charge transfer", FTIRAnnotationColor, 1, -20, -64, True)

            End If
            If XS(RowI) = 700.010891531018 Then
                FTIR_DrawAnnotation(XS(RowI), YS(RowI), "~700 broad band:" & vbCrLf & "Fe²⁺ ↔ Ti⁴⁺ charge transfer", FTIRAnnotationColor, 1, -20, -64, True)
            End If
            ' Cr³⁺ lines use the minor annotation style, unlike the Fe³ and charge-transfer bands.
            If XS(RowI) = 475.090021303662 Then
                FTIR_DrawAnnotationMinor(XS(RowI), YS(RowI), "475 Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XS(RowI) = 476.915792988682 Then
                FTIR_DrawAnnotationMinor(XS(RowI), YS(RowI), "477 Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If XS(RowI) = 692.858927319427 Then
                FTIR_DrawAnnotationMinor(XS(RowI), YS(RowI), "693 Cr³⁺", FTIRAnnotationColor, 1, -50, -50, True)
            End If
            If XS(RowI) = 880.177217468158 Then
                FTIR_DrawAnnotation(XS(RowI), YS(RowI), "~870-890 broad band:" & vbCrLf & "Fe²⁺ ↔ Fe³⁺ charge transfer" & _
                                    vbCrLf & "(Magmatic origin)", FTIRAnnotationColor, 1, 40, -64, True)

            End If
        Next

    End Sub

End Class
