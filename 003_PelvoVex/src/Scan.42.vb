' Two routines on the Scan form set the graph up to compare an FTIR spectrum against a diamond
' type. Each one clears snapshots and peak finds, calls SPAMSPline_to_FTIRInteger to fill plot 5,
' and scans plot 5 for its extremes inside the 400 to 7000 window. The Gemesis routine then loads
' a reference plot through FTIR_OpenRef and labels the points of that reference, while the yellow
' routine labels plot 5 itself. Both zoom the axes to the window and place a label only where an X
' value equals a listed whole number.
Imports NationalInstruments.Restricted
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments
Imports NationalInstruments.Analysis
Imports NationalInstruments.Analysis.Interpolation
Imports NationalInstruments.Analysis.Controls
Imports NationalInstruments.Analysis.Signals
Imports System.IO.Ports

Imports Thorlabs.PM100D_32.Interop
Imports NETSPAM


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears earlier overlays, loads the colorless Gemesis CVD reference, zooms to the sample's
    ''' range and labels the reference curve at fixed wavenumbers.
    ''' </summary>
    Public Sub FTIR_Dia_Gemesis()

        Me.ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()


        ' This call runs before plot 5 is read, so the scan below sees whatever data it leaves in
        ' plot 5.
        Call SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim FTIRPlot_index As Integer
        Dim j As Integer
        ' These are declared as Object so the results of GetYData and GetXData can be indexed and
        ' compared with numbers through late binding.
        Dim FTIRDisplayarray As Object
        Dim FTIRXarray As Object

        Dim FTIRDisplayarray_max As Double
        Dim FTIRDisplayarray_min As Double
        Dim FTIRDisplayarray_overallmax As Double

        FTIRDisplayarray = ScatterGraph1.Plots(5).GetYData
        FTIRXarray = ScatterGraph1.Plots(5).GetXData

        FTIRDisplayarray_max = 0
        ' The minimum starts far above any expected reading, so the first in-window value replaces
        ' it.
        FTIRDisplayarray_min = 100000000000.0
        FTIRDisplayarray_overallmax = 0

        Dim LocalMinX As Integer
        Dim LocalMaxX As Integer
        LocalMinX = 400
        LocalMaxX = 7000

        ' The window extremes cover only X from 400 to 7000 and drive the zoom. The overall
        ' maximum counts every point, including those outside the window.
        For j = 0 To UBound(FTIRXarray)
            If FTIRXarray(j) <= LocalMaxX And FTIRXarray(j) >= LocalMinX Then
                If FTIRDisplayarray_max < FTIRDisplayarray(j) Then
                    FTIRDisplayarray_max = FTIRDisplayarray(j)
                End If
                If FTIRDisplayarray(j) < FTIRDisplayarray_min Then
                    FTIRDisplayarray_min = FTIRDisplayarray(j)
                End If
            End If
            If FTIRDisplayarray_overallmax < FTIRDisplayarray(j) Then
                FTIRDisplayarray_overallmax = FTIRDisplayarray(j)
            End If

        Next

        ' The sample's overall maximum is passed to FTIR_OpenRef. The returned index picks out the
        ' newly added reference plot.
        FTIRPlot_index = FTIR_OpenRef(466, "Ref: Synthetic (CVD) diamond, colorless, Gemesis", "#008000", 0, FTIRDisplayarray_overallmax, False, 15000)
        ' After these reassignments the labels below sit on the reference curve. The zoom still
        ' uses the extremes already taken from plot 5.
        FTIRDisplayarray = ScatterGraph1.Plots(FTIRPlot_index).GetYData
        FTIRXarray = ScatterGraph1.Plots(FTIRPlot_index).GetXData

        'Display the boxes that are maxxed out. 
        ScatterGraph1.ZoomAnimation = True
        ' The box starts at X 400 with width 6600 and starts at the window minimum in Y. For
        ' example, a min of 0.2 and a max of 0.8 give a height of 0.72, so the top sits at 0.92
        ' and leaves 20% headroom above the peak.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), LocalMinX, FTIRDisplayarray_min, LocalMaxX - LocalMinX, (FTIRDisplayarray_max - FTIRDisplayarray_min) * 1.2)
        ScatterGraph1.ZoomAnimation = False


        ' Each test is exact equality, so a label appears only when an X value is exactly that
        ' whole number. Values such as 3031.4 get no label.
        For j = 0 To UBound(FTIRXarray)
            If FTIRXarray(j) = 3031 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "H", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2950 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "H", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2906 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "H", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2876 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "H", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2829 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "H", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 1344 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "1344 C", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            ' Peaks at 2849 and 2918 are tagged as skin oil in the fingerprint color, which marks
            ' them apart from the diamond's own features.
            If FTIRXarray(j) = 2849 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2918 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If

        Next

    End Sub

    ''' <summary>
    ''' This routine follows the same steps as the Gemesis routine but opens no reference. Its zoom
    ''' and labels both work on plot 5.
    ''' </summary>
    Public Sub FTIR_CVD_Yellow()

        Me.ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()


        Call SPAMSPline_to_FTIRInteger(0, 5, False)


        Dim j As Integer

        Dim FTIRDisplayarray As Object
        Dim FTIRXarray As Object

        Dim FTIRDisplayarray_max As Double
        Dim FTIRDisplayarray_min As Double
        Dim FTIRDisplayarray_overallmax As Double

        ' These arrays are never reassigned, so the labels below mark the sample data itself.
        FTIRDisplayarray = ScatterGraph1.Plots(5).GetYData
        FTIRXarray = ScatterGraph1.Plots(5).GetXData

        FTIRDisplayarray_max = 0
        FTIRDisplayarray_min = 100000000000.0
        FTIRDisplayarray_overallmax = 0

        Dim LocalMinX As Integer
        Dim LocalMaxX As Integer
        LocalMinX = 400
        LocalMaxX = 7000

        For j = 0 To UBound(FTIRXarray)
            If FTIRXarray(j) <= LocalMaxX And FTIRXarray(j) >= LocalMinX Then
                If FTIRDisplayarray_max < FTIRDisplayarray(j) Then
                    FTIRDisplayarray_max = FTIRDisplayarray(j)
                End If
                If FTIRDisplayarray(j) < FTIRDisplayarray_min Then
                    FTIRDisplayarray_min = FTIRDisplayarray(j)
                End If
            End If
            If FTIRDisplayarray_overallmax < FTIRDisplayarray(j) Then
                FTIRDisplayarray_overallmax = FTIRDisplayarray(j)
            End If

        Next

        'Display the boxes that are maxxed out. 
        ScatterGraph1.ZoomAnimation = True
        ' The zoom box matches the Gemesis routine: X 400 to 7000, and Y from the window minimum
        ' with 20% headroom over the in-window range.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), LocalMinX, FTIRDisplayarray_min, LocalMaxX - LocalMinX, (FTIRDisplayarray_max - FTIRDisplayarray_min) * 1.2)
        ScatterGraph1.ZoomAnimation = False


        For j = 0 To UBound(FTIRXarray)

            ' Only 1344 uses FTIR_DrawAnnotation. Every other position in this list uses the Minor
            ' variant.
            If FTIRXarray(j) = 1344 Then
                FTIR_DrawAnnotation(FTIRXarray(j), FTIRDisplayarray(j), "C", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2688 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "C", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            ' The list labels each position by its number except 1344, 2688, 3123 and the skin oil
            ' pair, which get descriptive text.
            If FTIRXarray(j) = 3123 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "[N-V-H]°", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 5564 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "5564", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 5857 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "5857", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 6424 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "6424", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 6856 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "6856", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2873 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "2873", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2905 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "2905", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2948 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "2948", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 3031 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "3031", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 3107 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "3107", FTIRAnnotationColor, 1, 0, 0, True)
            End If


            ' The skin oil pair is the same as in the Gemesis routine and also uses the
            ' fingerprint color.
            If FTIRXarray(j) = 2849 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If

            If FTIRXarray(j) = 2918 Then
                FTIR_DrawAnnotationMinor(FTIRXarray(j), FTIRDisplayarray(j), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)
            End If

        Next

    End Sub

End Class
