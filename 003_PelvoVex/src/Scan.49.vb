' Prepares the FTIR view on the form's shared ScatterGraph1 by clearing snapshots and peak finds,
' calling SPAMSPline_to_FTIRInteger(0, 5, False) and reading the X/Y data that plot 5 then holds.
' Each routine scans a fixed wavenumber window for the lowest and highest intensity and zooms the
' axes of plot 0 to fit. The two reference routines also open a reference spectrum through
' FTIR_OpenRef and widen the bounds with its points. The flux routine then labels fixed
' wavenumbers on that reference curve, and the oil routine ends by running SPAMEmeraldOilPeaks.
Imports System.Threading 'allows Sleep command. To make it pause a thread (ie a program) for X milliseconds: Thread.Sleep(X%).
Imports System.Math
Imports System.Drawing.Printing
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Imaging

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zooms onto the 2800 to 3100 window and then runs the oil peak search; the peak search comes
    ''' last so it works on a view that is already cleared and zoomed.
    ''' </summary>
    Sub FTIR_Emerald_Oil()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()

        SPAMSPline_to_FTIRInteger(0, 5, False)
        ' Plot 5 is read only after SPAMSPline_to_FTIRInteger has run, so its data comes from that
        ' call.
        Dim OutputYArray = ScatterGraph1.Plots(5).GetYData()
        Dim OutputXArray = ScatterGraph1.Plots(5).GetXData()
        Dim IntensityMax As Double = 0
        ' Start values for the running minimum and maximum; if no point falls inside the window,
        ' both stay unchanged.
        Dim IntensityMin As Double = 100000000000.0
        Dim Xmin As Integer = 2800
        Dim XMax As Integer = 3100


        For j = 0 To UBound(OutputXArray)
            ' Both ends of the window are inclusive, so points at exactly 2800 and 3100 are
            ' counted.
            If OutputXArray(j) <= XMax And OutputXArray(j) >= Xmin Then
                If IntensityMax < OutputYArray(j) Then
                    IntensityMax = OutputYArray(j)
                End If
                If OutputYArray(j) < IntensityMin Then
                    IntensityMin = OutputYArray(j)
                End If
            End If
        Next

        ScatterGraph1.ZoomAnimation = False
        ' The Y origin sits 10% below the minimum and the height is 1.2 times the range: with min
        ' 100 and max 500 the view runs from 90 to 570.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), Xmin, IntensityMin * 0.9, XMax - Xmin, (IntensityMax - IntensityMin) * 1.2)
        ScatterGraph1.Refresh()

        Me.Cursor = Cursors.WaitCursor
        ' The wait cursor covers only the peak search, and the default cursor is restored
        ' afterwards.
        SPAMEmeraldOilPeaks(0, 1, 1)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Works like FTIR_Emerald_Flux, but the reference number, header, line colour and window come
    ''' from the caller, and no annotations are drawn.
    ''' </summary>
    Sub ftir_PrepareReference(ByVal RefSpectrumNumber As Integer, ByVal RefSpectrumHeaderText As String, ByVal RefSpectrumLineColor As String, ByVal Xmin As Integer, ByVal XMax As Integer)
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim OutputYArray = ScatterGraph1.Plots(5).GetYData()
        Dim OutputXArray = ScatterGraph1.Plots(5).GetXData()
        Dim IntensityMax As Double = 0
        Dim IntensityMin As Double = 100000000000.0
        ' Tracks the maximum over the whole spectrum, ignoring the window, and this value is
        ' passed to FTIR_OpenRef.
        Dim Inten2 As Double = 0
        For j = 0 To UBound(OutputXArray)
            If OutputXArray(j) <= XMax And OutputXArray(j) >= Xmin Then
                If IntensityMax < OutputYArray(j) Then
                    IntensityMax = OutputYArray(j)
                End If
                If OutputYArray(j) < IntensityMin Then
                    IntensityMin = OutputYArray(j)
                End If
            End If
            If Inten2 < OutputYArray(j) Then
                Inten2 = OutputYArray(j)
            End If
        Next
        Dim RefPlot As Integer = FTIR_OpenRef(RefSpectrumNumber, RefSpectrumHeaderText, RefSpectrumLineColor, 0, Inten2, 0, 15000)
        ' The arrays now point at the reference plot, so the second scan extends the same min/max
        ' with the reference points inside the window.
        OutputYArray = ScatterGraph1.Plots(RefPlot).GetYData()
        OutputXArray = ScatterGraph1.Plots(RefPlot).GetXData()
        For j = 0 To UBound(OutputXArray)
            If OutputXArray(j) <= XMax And OutputXArray(j) >= Xmin Then
                If IntensityMax < OutputYArray(j) Then
                    IntensityMax = OutputYArray(j)
                End If
                If OutputYArray(j) < IntensityMin Then
                    IntensityMin = OutputYArray(j)
                End If
            End If
            If Inten2 < OutputYArray(j) Then
                Inten2 = OutputYArray(j)
            End If
        Next
        ScatterGraph1.ZoomAnimation = False
        ' The Y origin here is the plain minimum, not 90% of it: with min 100 and max 500 the view
        ' runs from 100 to 580.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), Xmin, IntensityMin, XMax - Xmin, (IntensityMax - IntensityMin) * 1.2)

    End Sub

    ''' <summary>
    ''' Overlays a fixed reference spectrum on the 2100 to 7000 window and labels set wavenumbers on
    ''' it.
    ''' </summary>
    Sub FTIR_Emerald_Flux()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim OutputYArray = ScatterGraph1.Plots(5).GetYData()
        Dim OutputXArray = ScatterGraph1.Plots(5).GetXData()
        Dim IntensityMax As Double = 0
        Dim IntensityMin As Double = 100000000000.0
        Dim Inten2 As Double = 0
        Dim Xmin As Integer = 2100
        Dim XMax As Integer = 7000

        For j = 0 To UBound(OutputXArray)
            If OutputXArray(j) <= XMax And OutputXArray(j) >= Xmin Then
                If IntensityMax < OutputYArray(j) Then
                    IntensityMax = OutputYArray(j)
                End If
                If OutputYArray(j) < IntensityMin Then
                    IntensityMin = OutputYArray(j)
                End If
            End If
            If Inten2 < OutputYArray(j) Then
                Inten2 = OutputYArray(j)
            End If
        Next

        ' The returned plot index is used to read the reference curve's points for the scans and
        ' annotations below.
        Dim RefPlot As Integer = FTIR_OpenRef(440, "Ref: Synthetic emerald, flux melt process", "#ffa500", 0, Inten2, 0, 15000)
        OutputYArray = ScatterGraph1.Plots(RefPlot).GetYData()
        OutputXArray = ScatterGraph1.Plots(RefPlot).GetXData()

        For j = 0 To UBound(OutputXArray)
            If OutputXArray(j) <= XMax And OutputXArray(j) >= Xmin Then
                If IntensityMax < OutputYArray(j) Then
                    IntensityMax = OutputYArray(j)
                End If
                If OutputYArray(j) < IntensityMin Then
                    IntensityMin = OutputYArray(j)
                End If
            End If
            If Inten2 < OutputYArray(j) Then
                Inten2 = OutputYArray(j)
            End If
        Next

        ' Animation is on only for this zoom and is turned off again right after it.
        ScatterGraph1.ZoomAnimation = True
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), Xmin, IntensityMin, XMax - Xmin, (IntensityMax - IntensityMin) * 1.2)


        ScatterGraph1.ZoomAnimation = False

        ' These X values still belong to the reference plot, so labels attach to reference points.
        ' A match needs an exact equality, so a wavenumber that is not exactly one of these
        ' integers gets no label.
        For j = 0 To UBound(OutputXArray)
            If OutputXArray(j) = 2150 Then
                FTIR_DrawAnnotationMinor(OutputXArray(j), OutputYArray(j), "Flux", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If OutputXArray(j) = 2243 Then
                FTIR_DrawAnnotationMinor(OutputXArray(j), OutputYArray(j), "Flux", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If OutputXArray(j) = 2326 Then
                FTIR_DrawAnnotation(OutputXArray(j), OutputYArray(j), "Flux", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If OutputXArray(j) = 2446 Then
                FTIR_DrawAnnotation(OutputXArray(j), OutputYArray(j), "Flux", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If OutputXArray(j) = 2735 Then
                FTIR_DrawAnnotation(OutputXArray(j), OutputYArray(j), "Flux", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If OutputXArray(j) = 2850 Then
                FTIR_DrawAnnotation(OutputXArray(j), OutputYArray(j), "Flux", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If OutputXArray(j) = 2930 Then
                FTIR_DrawAnnotation(OutputXArray(j), OutputYArray(j), "Flux", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If OutputXArray(j) = 2957 Then
                FTIR_DrawAnnotation(OutputXArray(j), OutputYArray(j), "Flux", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If OutputXArray(j) = 2358 Then
                ' Labels the point at 2358 with a note about 2290 and passes the offsets -150 and
                ' -84 to the drawing call.
                FTIR_DrawAnnotation(OutputXArray(j), OutputYArray(j), "No CO₂- peak at 2290 cmˉ¹ (which is" + vbCrLf + "typical for nat. stones)", FTIRAnnotationColor, 1, -150, -84, True)
            End If
            If OutputXArray(j) = 3835 Then
                ' Uses IntensityMin rather than the point's own Y, which anchors this note at the
                ' bottom edge of the zoomed view.
                FTIR_DrawAnnotation(OutputXArray(j), IntensityMin, "Flux emeralds (Chatham, Gilson, Lennix) does not contain water." + vbCrLf + "Their spectrum is featureless above 3850 cmˉ¹", FTIRAnnotationColor, 1, -200, -68, False)
            End If
        Next
    End Sub

End Class
