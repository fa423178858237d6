' Both routines on the Scan form redraw plot 5 of ScatterGraph1, zoom it to a fixed wavenumber
' window and pin text labels to chosen x positions. Each one clears snapshots and peak finds,
' calls SPAMSPline_to_FTIRInteger for plot 5, and only then reads that plot's X and Y arrays. The
' same arrays are used twice: first to find the Y range inside the window for the zoom, then to
' place the labels. A label is drawn only where a point's x exactly equals one of the hard-coded
' values.
Imports System.Net.NetworkInformation
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The zoom window of 2200 to 3500 is wider than the 2800 to 3150 band. This leaves room for
    ''' the text block anchored at 3400.
    ''' </summary>
    Public Sub FTIR_JadeiteB()
        '2800 to 3150
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)

        ' maxY starts at 0, so if every point in the window is negative the top of the zoom stays
        ' at 0. If no point falls in the window, minY stays at 1E+11 and the zoom height comes out
        ' negative.
        Dim maxY As Double = 0
        Dim minY As Double = 1E+11
        Dim StartX As Integer = 2200
        Dim EndX As Integer = 3500
        Dim dataY = ScatterGraph1.Plots(5).GetYData()
        Dim dataX = ScatterGraph1.Plots(5).GetXData()
        ' Both bounds are inclusive, so points at exactly 2200 and 3500 count toward the Y range.
        For i As Integer = 0 To UBound(dataX)
            If dataX(i) <= EndX And dataX(i) >= StartX Then
                If maxY < dataY(i) Then
                    maxY = dataY(i)
                End If
                If dataY(i) < minY Then
                    minY = dataY(i)
                End If

            End If
        Next i


        ScatterGraph1.ZoomAnimation = True
        ' The height is padded by 20% above minY. For example, minY 0.1 and maxY 0.5 give a height
        ' of 0.48, so the view runs from 0.1 to 0.58.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), StartX, minY, EndX - StartX, (maxY - minY) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' Each test is a separate If rather than ElseIf. Every point is checked against all
        ' values, and a value with no exactly matching x simply gets no label.
        For i As Integer = 0 To UBound(dataX)
            If dataX(i) = 3124 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "3124", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 3096 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "3096", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 3055 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "3055", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 3036 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "3036", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2964 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2964", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2929 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2929", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2872 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2872", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2854 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2854", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2950 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2950", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2938 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2938", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2927 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2927", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2916 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "2916", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            ' These two positions use the minor annotation call and the fingerprint colour instead
            ' of the normal annotation style.
            If dataX(i) = 2849 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If
            If dataX(i) = 2918 Then
                FTIR_DrawAnnotationMinor(dataX(i), dataY(i), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If
            ' The explanatory text is tied to the data point at x = 3400, so it appears only if
            ' the plot holds that exact x. It is drawn with different trailing arguments from the
            ' peak labels.
            If dataX(i) = 3400 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "Some of the most typical absorption peaks" & vbCrLf & "of B-type jadeite are shown. Any peaks detected" & vbCrLf & "between 2800 and 3150 cmˉ¹ are indications of" & vbCrLf & "possible treatment. Peaks at 2849 and 2918 cmˉ¹ may" & vbCrLf & "indicate contamination by finger print grease.", FTIRAnnotationColor, 1, 0, -90, False)
            End If
        Next i


    End Sub

    ''' <summary>
    ''' Same steps as the jadeite routine, with a 400 to 1000 window and ion labels in place of bare
    ''' numbers.
    ''' </summary>
    Public Sub ABS_Tourmaline()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim maxY As Double = 0
        Dim minY As Double = 1E+11
        Dim StartX As Integer = 400
        Dim EndX As Integer = 1000
        Dim dataY = ScatterGraph1.Plots(5).GetYData()
        Dim dataX = ScatterGraph1.Plots(5).GetXData()
        For i As Integer = 0 To UBound(dataX)
            If dataX(i) <= EndX And dataX(i) >= StartX Then
                If maxY < dataY(i) Then
                    maxY = dataY(i)
                End If
                If dataY(i) < minY Then
                    minY = dataY(i)
                End If

            End If
        Next i

        ScatterGraph1.ZoomAnimation = True
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), StartX, minY, EndX - StartX, (maxY - minY) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' Labels with "~" or a range such as "910-920" are still placed at a single exact x value.
        For i As Integer = 0 To UBound(dataX)
            If dataX(i) = 415 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "415 Mn²⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 450 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "~450 Mn³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 530 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "~530 Mn³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            ' Only this label passes non-zero values for the two arguments after the width.
            If dataX(i) = 690 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "~690 Cu²⁺", FTIRAnnotationColor, 1, -180, -34, True)
            End If
            If dataX(i) = 720 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "720 Fe²⁺ ↔ Fe³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If dataX(i) = 910 Then
                FTIR_DrawAnnotation(dataX(i), dataY(i), "910-920 Cu²⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
        Next i

    End Sub


End Class
