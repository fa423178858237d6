' These routines set the sample spectrum beside a reference spectrum of a hydrothermal synthetic,
' either aquamarine or emerald, and label diagnostic features on it. Each one first clears
' snapshots and peak finds, then fills plot 5 and reads it. It finds the intensity range inside a
' wavenumber window, opens the reference, and widens that range with the reference's values. It
' then zooms the graph to the window and places text callouts at fixed positions on the reference
' curve.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Public Sub FTIR_Aqua()

        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        ' The lines that follow read plot 5, so this call has to run before them.
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim Int As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetYData
        Dim Pos As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetXData
        Dim MaxInt As Double = 0
        ' MinInt starts very high so the first in-window intensity replaces it. If no point lies
        ' in the window, MinInt stays at 10^11 and MaxInt stays at 0.
        Dim MinInt As Double = 10 ^ 11
        ' This ends as the largest intensity anywhere in the spectrum, because its test sits
        ' outside the range check.
        Dim OverallMaxInt As Double = 0
        Dim LowestRangeBound As Integer = 2200
        Dim UpperRangeBound As Integer = 5000
        For i = 0 To UBound(Pos) Step 1
            ' VB's And evaluates both tests, and both bounds are inclusive, so points at exactly
            ' 2200 and 5000 count.
            If Pos(i) <= UpperRangeBound And Pos(i) >= LowestRangeBound Then
                If MaxInt < Int(i) Then MaxInt = Int(i)
                If Int(i) < MinInt Then MinInt = Int(i)
            End If
            If OverallMaxInt < Int(i) Then OverallMaxInt = Int(i)
        Next
        ' The sample's overall maximum is among the arguments, and the returned index names the
        ' plot holding the reference, which is read next.
        Dim Ref As Integer = FTIR_OpenRef(737, "Ref: Synthetic aquamarine, hydrothermal process, Tairus", "#ffa500", 0, OverallMaxInt, 0, 15000)

        Int = CType(ScatterGraph1.Plots(Ref), NationalInstruments.UI.XYPlot).GetYData
        Pos = CType(ScatterGraph1.Plots(Ref), NationalInstruments.UI.XYPlot).GetXData

        ' This pass keeps the MaxInt and MinInt from the sample pass, so the zoom range covers
        ' both curves.
        For i = 0 To UBound(Pos) Step 1
            If Pos(i) <= UpperRangeBound And Pos(i) >= LowestRangeBound Then
                If MaxInt < Int(i) Then MaxInt = Int(i)
                If Int(i) < MinInt Then MinInt = Int(i)
            End If
            If OverallMaxInt < Int(i) Then OverallMaxInt = Int(i)
        Next

        ScatterGraph1.ZoomAnimation = True
        ' X spans 2200 to 5000, a width of 2800. Y starts at MinInt with a height of 1.2 times the
        ' range. For example, with MinInt 1000 and MaxInt 6000 the view runs to 7000, leaving 1000
        ' of room above the highest point.
        CType(ScatterGraph1, NationalInstruments.UI.WindowsForms.XYGraph).ZoomXY(CType(ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot), LowestRangeBound, MinInt, UpperRangeBound - LowestRangeBound, (MaxInt - MinInt) * 1.2)
        ScatterGraph1.ZoomAnimation = False
        ' Pos and Int now hold the reference data, so callouts attach to the reference curve. A
        ' callout appears only if the reference has a point exactly at that position.
        For i = 0 To UBound(Pos) Step 1
            If Pos(i) = 4052 Then
                FTIR_DrawAnnotation(Pos(i), Int(i), "Distinct shoulder at 4052 cmˉ¹, which" + vbCrLf + "is not seen in natural aquamarine.", FTIRAnnotationColor, 1, -200, -100, True)
            End If
            If Pos(i) = 2358 Then
                FTIR_DrawAnnotation(Pos(i), Int(i), "Sharp but weak CO₂- peak at 2358 cmˉ¹, " + vbCrLf + "is usually present, but depends on sample" + vbCrLf + "orientation. This peak is often much stronger" + vbCrLf + "in natural stones.", FTIRAnnotationColor, 1, -250, -120, True)
            End If
            If Pos(i) = 3219 Then
                FTIR_DrawAnnotation(Pos(i), Int(i), "Water- related peak at 3207-3220 cmˉ¹." + vbCrLf + "This peak (if present) is centered at" + vbCrLf + "3230-3260 cmˉ¹ in natural stones.", FTIRAnnotationColor, 1, -50, -350, True)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Follows the same steps as FTIR_Aqua with a narrower window, reference 513, and two extra
    ''' callouts for features that are absent.
    ''' </summary>
    Public Sub FTIR_Emerald_Tairus()

        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim Int As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetYData
        Dim Pos As Object = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetXData
        Dim MaxInt As Double = 0
        Dim MinInt As Double = 10 ^ 11
        Dim OverallMaxInt As Double = 0
        Dim LowestRangeBound As Integer = 2200
        ' The window here is 2200 to 4700, so the zoom width below is 2500.
        Dim UpperRangeBound As Integer = 4700
        For i = 0 To UBound(Pos) Step 1
            If Pos(i) <= UpperRangeBound And Pos(i) >= LowestRangeBound Then
                If MaxInt < Int(i) Then MaxInt = Int(i)
                If Int(i) < MinInt Then MinInt = Int(i)
            End If
            If OverallMaxInt < Int(i) Then OverallMaxInt = Int(i)
        Next

        Dim Ref As Integer = FTIR_OpenRef(513, "Ref: Synthetic emerald, hydrothermal process, Tairus", "#ffa500", 0, OverallMaxInt, 0, 15000)

        Int = CType(ScatterGraph1.Plots(Ref), NationalInstruments.UI.XYPlot).GetYData
        Pos = CType(ScatterGraph1.Plots(Ref), NationalInstruments.UI.XYPlot).GetXData

        For i = 0 To UBound(Pos) Step 1
            If Pos(i) <= UpperRangeBound And Pos(i) >= LowestRangeBound Then
                If MaxInt < Int(i) Then MaxInt = Int(i)
                If Int(i) < MinInt Then MinInt = Int(i)
            End If
            If OverallMaxInt < Int(i) Then OverallMaxInt = Int(i)
        Next

        ScatterGraph1.ZoomAnimation = True
        ' The zoom uses the same layout as the aquamarine view: a 20 percent margin over the
        ' combined range of both curves.
        CType(ScatterGraph1, NationalInstruments.UI.WindowsForms.XYGraph).ZoomXY(CType(ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot), LowestRangeBound, MinInt, UpperRangeBound - LowestRangeBound, (MaxInt - MinInt) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        For i = 0 To UBound(Pos) Step 1
            If Pos(i) = 4052 Then
                FTIR_DrawAnnotation(Pos(i), Int(i), "Distinct shoulder at 4052 cmˉ¹," & vbCrLf & "which is not seen in natural or" & vbCrLf & "other synthetic emeralds", FTIRAnnotationColor, 1, -170, -100, True)
            End If
            If Pos(i) = 2358 Then
                FTIR_DrawAnnotation(Pos(i), Int(i), "Sharp but weak CO₂- peak at 2358 cmˉ¹, " & vbCrLf & "which is moderate to strong in nat. stones" & vbCrLf & "and does not exist in other synthetics", FTIRAnnotationColor, 1, -200, -100, True)
            End If
            ' These callouts mark features absent from this synthetic, so they are anchored at
            ' whatever intensity the reference has at 2290 and 4297.
            If Pos(i) = 2290 Then
                FTIR_DrawAnnotation(Pos(i), Int(i), "No peak or shoulder at" & vbCrLf & "2290 cmˉ¹, which is present" & vbCrLf & "in most natural emeralds.", FTIRAnnotationColor, 1, -215, -220, True)
            End If
            If Pos(i) = 4297 Then
                FTIR_DrawAnnotation(Pos(i), Int(i), "No shoulder at 4297 cmˉ¹, which is" & vbCrLf & "often seen in nat. stones", FTIRAnnotationColor, 1, -100, -68, True)
            End If
            If Pos(i) = 3219 Then
                FTIR_DrawAnnotation(Pos(i), Int(i), "Water- related peak at 3207-3219 cmˉ¹." + vbCrLf + "This peak is centered at approximately" & vbCrLf & "3230-3260 cmˉ¹ in natural stones", FTIRAnnotationColor, 1, -50, -350, True)
            End If
        Next
    End Sub

End Class
