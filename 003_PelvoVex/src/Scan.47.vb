' Builds two FTIR interpretation views on ScatterGraph1, one for heat treatment of metamorphic
' blue sapphire and one for yellow sapphire. Each method runs the clear-snapshots menu handler and
' ClearPeakFinds, calls SPAMSPline_to_FTIRInteger, and finds the Y range of plot 5 inside a
' wavenumber band. It then opens a reference whose returned plot index is scanned to widen that
' range, zooms the graph onto the band, and labels fixed X positions on the reference's points.
' The order matters because the zoom needs both scans and the labels need the reference plot
' index.
Imports System.Math
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.Analysis.Dsp
Imports NationalInstruments.Analysis.Math
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports OmniDriver_NET


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Private g As Date


    'SELLADEX RULES

    Public Sub FTIR_Met_Heat()
        ' Runs the menu item's own click handler, so its clearing behaves exactly as when chosen
        ' from the menu.
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()

        ClearPeakFinds()

        ' Plot 5 is read right after this call, so the call must leave the sample data in plot 5.
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim AnnotationString As String

        Dim OHStart As Integer = 1800
        Dim OHEnd As Integer = 6000
        Dim MaximumPosition As Double
        Dim MinimumPosition As Double

        Dim Reference As Integer
        Dim ReferenceString As String = "Ref: Sapphire, metamorphic origin (Ceylon), heat treated"
        Dim plotYData As Object = CType(ScatterGraph1.Plots(5), XYPlot).GetYData()
        Dim plotXData As Object = CType(ScatterGraph1.Plots(5), XYPlot).GetXData()

        ' MaximumPosition holds the in-band maximum. Starting it at 0 means the top never falls
        ' below 0. If no sample lies in the band, MinimumPosition keeps this sentinel.
        MaximumPosition = 0
        MinimumPosition = 100000000000

        ' The band test is inclusive at both ends, so points at exactly 1800 or 6000 count. Points
        ' outside the band are ignored, so a tall peak elsewhere does not affect the zoom.
        For j As Integer = 0 To UBound(plotXData)
            If plotXData(j) <= OHEnd And plotXData(j) >= OHStart Then
                If MaximumPosition < plotYData(j) Then
                    MaximumPosition = plotYData(j)
                End If
                If plotYData(j) < MinimumPosition Then
                    MinimumPosition = plotYData(j)
                End If
            End If
        Next


        ' The in-band maximum found so far and the band limits are passed in. The returned integer
        ' is then used as the plot index of the reference.
        Reference = ABS_Openref(599, ReferenceString, "#008000", 0, MaximumPosition, OHStart, OHEnd)

        ' From here on, plotXData and plotYData hold the reference's points. Both the next scan
        ' and the annotation loop therefore work on the reference, not on the sample.
        plotYData = CType(ScatterGraph1.Plots(Reference), XYPlot).GetYData()
        plotXData = CType(ScatterGraph1.Plots(Reference), XYPlot).GetXData()

        ' The same inclusive scan widens the range so that both curves fit. For example, a sample
        ' spanning 0.2 to 1.0 and a reference spanning 0.1 to 0.8 give a range of 0.1 to 1.0.
        For j As Integer = 0 To UBound(plotXData)
            If plotXData(j) <= OHEnd And plotXData(j) >= OHStart Then
                If MaximumPosition < plotYData(j) Then
                    MaximumPosition = plotYData(j)
                End If
                If plotYData(j) < MinimumPosition Then
                    MinimumPosition = plotYData(j)
                End If
            End If
        Next

        ScatterGraph1.ZoomAnimation = False
        ' ZoomXY takes an origin and a size. X starts at 1800 with width 4200, so it ends at 6000.
        ' Y starts at the minimum and spans 1.2 times the range: min 0.1 and max 1.0 give a top of
        ' 1.18, leaving headroom above the highest point.
        ScatterGraph1.ZoomXY(CType(ScatterGraph1.Plots(5), XYPlot), OHStart, MinimumPosition, OHEnd - OHStart, (MaximumPosition - MinimumPosition) * 1.2)

        AnnotationString = "IMPORTANT NOTE: This testing rule applies only for metamorphic (Met) blue sapphire." & vbCrLf
        AnnotationString += "IMPORTANT NOTE: Microscopical evidence of heat treatment always overrules FTIR test results. " & vbCrLf & vbCrLf

        AnnotationString += "Typically, heat treatment of corundum is conducted in a controlled atmosphere, and the partial pressure of oxygen in the" & vbCrLf
        AnnotationString += "heating environment governs whether H+ will enter or exit the lattice of the gem. When corundum is heated in a reducing atmosphere" & vbCrLf
        AnnotationString += "using conventional heat-treating methods (e.g., a fire plus blowpipe, or a fuel-burning combustion furnace), H gas is commonly" & vbCrLf
        AnnotationString += "produced. In this situation, hydrogen is readily available and diffuses into corundum quite easily, producing a series of sharp," & vbCrLf
        AnnotationString += "(OH-)- related features in an FTIR absorption spectrum. Generally this series is not observed in unheated sapphires from metamorphic deposits," & vbCrLf
        AnnotationString += "and when they are seen in an FTIR absorption spectrum of a metamorphic sapphire they are good evidence of heating under reducing conditions." & vbCrLf
        AnnotationString += "Unheated metamorphic sapphires typically contain only a trace amount of naturally occurring hydrogen as OH-, and if this hydrogen" & vbCrLf
        AnnotationString += "is infrared-detectable then only a weak feature at 3309 cm-1 is observed, although it is not always present."

        ' A label is drawn only where an X value equals one of these numbers exactly, so these
        ' positions must appear as exact values in the reference data. The long note hangs at
        ' 5990, near the band's upper edge, with offsets 30 and -450. 3309 uses
        ' FTIR_DrawAnnotation, while the other peaks use the minor form.
        For i As Integer = 0 To UBound(plotXData)
            If plotXData(i) = 5990 Then
                FTIR_DrawAnnotation(plotXData(i), plotYData(i), AnnotationString, FTIRAnnotationColor, 1, 30, -450, False)
            End If
            If plotXData(i) = 3309 Then
                FTIR_DrawAnnotation(plotXData(i), plotYData(i), "3309", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If plotXData(i) = 3233 Then
                FTIR_DrawAnnotationMinor(plotXData(i), plotYData(i), "3233", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If plotXData(i) = 3379 Then
                FTIR_DrawAnnotationMinor(plotXData(i), plotYData(i), "3379", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If plotXData(i) = 3394 Then
                FTIR_DrawAnnotationMinor(plotXData(i), plotYData(i), "3394", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If plotXData(i) = 3191 Then
                FTIR_DrawAnnotationMinor(plotXData(i), plotYData(i), "3191", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            ' The points 2849, 2918 and 2960 all share the same "skin oil" label.
            If plotXData(i) = 2849 Then
                FTIR_DrawAnnotationMinor(plotXData(i), plotYData(i), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If plotXData(i) = 2918 Then
                FTIR_DrawAnnotationMinor(plotXData(i), plotYData(i), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If plotXData(i) = 2960 Then
                FTIR_DrawAnnotationMinor(plotXData(i), plotYData(i), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
            End If
        Next

    End Sub


    Public Sub FTIR_YellowSapphire()
        ' Same preparation sequence as FTIR_Met_Heat, so plot 5 again holds the data read below.
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()

        ClearPeakFinds()

        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim AnnotationString As String

        Dim MaximumPosition As Double
        Dim MinimumPosition As Double
        Dim OverallMaximumPosition As Double
        Dim OHStart As Integer = 2400
        Dim OHEnd As Integer = 3800

        Dim Reference As Integer
        Dim ReferenceString As String = "Ref: Natural sapphire, yellow, unheated"
        Dim plotYData As Object = CType(ScatterGraph1.Plots(5), XYPlot).GetYData()
        Dim plotXData As Object = CType(ScatterGraph1.Plots(5), XYPlot).GetXData()

        MaximumPosition = 0
        MinimumPosition = 100000000000
        ' OverallMaximumPosition tracks the largest Y over the whole spectrum, not just the band.
        ' The reference is opened with it over 0–15000.
        OverallMaximumPosition = 0


        ' The two checks are independent. Every point can raise OverallMaximumPosition, but only
        ' points within 2400–3800 inclusive update the band maximum and minimum.
        For j As Integer = 0 To UBound(plotXData)
            If plotXData(j) <= OHEnd And plotXData(j) >= OHStart Then
                If MaximumPosition < plotYData(j) Then
                    MaximumPosition = plotYData(j)
                End If
                If plotYData(j) < MinimumPosition Then
                    MinimumPosition = plotYData(j)
                End If
            End If
            If OverallMaximumPosition < plotYData(j) Then
                OverallMaximumPosition = plotYData(j)
            End If
        Next

        ' Unlike the metamorphic rule, this calls FTIR_OpenRef and passes the whole-spectrum
        ' maximum with limits 0 and 15000 rather than the band. The returned integer is again used
        ' as the reference plot index.
        Reference = FTIR_OpenRef(728, ReferenceString, "#ffa500", 0, OverallMaximumPosition, 0, 15000)

        plotYData = CType(ScatterGraph1.Plots(Reference), XYPlot).GetYData()
        plotXData = CType(ScatterGraph1.Plots(Reference), XYPlot).GetXData()

        ' The reference's points widen both the band range and the overall maximum. Only the band
        ' range feeds the zoom below.
        For j As Integer = 0 To UBound(plotXData)
            If plotXData(j) <= OHEnd And plotXData(j) >= OHStart Then
                If MaximumPosition < plotYData(j) Then
                    MaximumPosition = plotYData(j)
                End If
                If plotYData(j) < MinimumPosition Then
                    MinimumPosition = plotYData(j)
                End If
            End If
            If OverallMaximumPosition < plotYData(j) Then
                OverallMaximumPosition = plotYData(j)
            End If
        Next

        ScatterGraph1.ZoomAnimation = False
        ' The zoom is applied to plot 0 here. X runs from 2400 to 2400 + 1400 = 3800, and Y starts
        ' at the band minimum and spans 1.2 times the band range.
        ScatterGraph1.ZoomXY(CType(ScatterGraph1.Plots(0), XYPlot), OHStart, MinimumPosition, OHEnd - OHStart, (MaximumPosition - MinimumPosition) * 1.2)


        AnnotationString = "A 3161 cmˉ¹ peak (or 3161-series of peaks) in a yellow, orange or padparadscha colored sapphire is a proof" & vbCrLf
        AnnotationString += "that the stone has not been heat treated above 800°C. To introduce a yellow color or stronger" & vbCrLf
        AnnotationString += "yellow color, heating is typically conducted at about 1100°C or more. Lower temperature would remove" & vbCrLf
        AnnotationString += "the yellow color. 3161 cmˉ¹ peak does not survive Be- diffusion treatment."

        ' These labels are placed on the reference's points by exact X match. The 3161 note uses
        ' offsets -200 and -100, and the two skin-oil peaks use FTIRFingerprintColor rather than
        ' FTIRAnnotationColor.
        For i As Integer = 0 To UBound(plotXData)
            If plotXData(i) = 3161 Then
                FTIR_DrawAnnotation(plotXData(i), plotYData(i), AnnotationString, FTIRAnnotationColor, 1, -200, -100, True)
            End If
            If plotXData(i) = 2849 Then
                FTIR_DrawAnnotationMinor(plotXData(i), plotYData(i), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If
            If plotXData(i) = 2918 Then
                FTIR_DrawAnnotationMinor(plotXData(i), plotYData(i), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If
        Next

    End Sub

End Class
