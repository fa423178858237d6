' Overlays a measured absorption spectrum with a stored reference spectrum for one gem type and
' labels bands on the reference curve. Each method reads the sample curve from plot 5 and finds
' its highest and lowest values between 360 and 1000 on the x axis. It then loads the reference
' with ABS_Openref, which returns the index of the plot it used, and widens those extremes with
' the reference curve. The graph is zoomed to the shared window before labels are drawn.
Imports System.Math
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.Mail
Imports System.Threading.Thread
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.FileIO.FileSystem


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the green natural-colour jadeite reference (56) against the sample and labels its iron
    ''' and chromium bands.
    ''' </summary>
    Public Sub ABS_Jadeite()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()

        ' Plot 5 is read only after this call, so the extremes below come from whatever data plot
        ' 5 holds once it returns.
        ClearPeakFinds() : SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim refCounter1 As Integer


        Dim YArray As Object = ScatterGraph1.Plots(5).GetYData()
        Dim XArray As Object = ScatterGraph1.Plots(5).GetXData()
        ' ytop starts at 0, so if every in-range sample value is negative the top stays at 0.
        Dim ytop As Double = 0
        Dim ybot As Double = 100000000000
        Dim xendlow As Integer = 360
        Dim xendup As Integer = 1000
        ' If no point falls inside 360–1000, ytop and ybot keep their starting values.
        For counter2 = 0 To UBound(XArray)
            If XArray(counter2) <= xendup And XArray(counter2) >= xendlow Then
                ' ybot starts at 1E11 so the first in-range value replaces it.
                If ytop < YArray(counter2) Then
                    ytop = YArray(counter2)
                End If
                If YArray(counter2) < ybot Then
                    ybot = YArray(counter2)
                End If
            End If
        Next




        ' The sample's maximum is passed in with the window, and the returned index selects the
        ' reference plot.
        refCounter1 = ABS_Openref(56, "Ref: Jadeite, green, natural color", "#008000", 0, ytop, xendlow, xendup)


        Dim yArrayd As Object = ScatterGraph1.Plots(refCounter1).GetYData()
        Dim xArrayd As Object = ScatterGraph1.Plots(refCounter1).GetXData()



        ' ytop and ybot are not reset, so after this loop they span both curves and the zoom keeps
        ' both visible.
        For counter2d = 0 To UBound(xArrayd)
            If xArrayd(counter2d) <= xendup And xArrayd(counter2d) >= xendlow Then
                If ytop < yArrayd(counter2d) Then
                    ytop = yArrayd(counter2d)
                End If
                If yArrayd(counter2d) < ybot Then
                    ybot = yArrayd(counter2d)
                End If
            End If
        Next



        ScatterGraph1.ZoomAnimation = True
        ' The window starts at 360 and is 640 wide. Its height is 1.2 times the combined range:
        ' ybot 0.2 and ytop 1.2 give a height of 1.2, so the top edge is at 1.4.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), xendlow, ybot, xendup - xendlow, (ytop - ybot) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        For counter3 = 0 To UBound(xArrayd)

            ' A label is drawn only when a reference x value equals the listed number exactly, so
            ' these constants must match the reference's stored wavelengths. Each label sits at
            ' that point's own y value.
            If xArrayd(counter3) = 433.224371629987 Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "433", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArrayd(counter3) = 436.914815204135 Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "437 Fe³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArrayd(counter3) = 630.091294783689 Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "~630 Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArrayd(counter3) = 655.08837700458 Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "~655 Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArrayd(counter3) = 691.153273250566 Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "691 Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Follows the same steps as ABS_Jadeite, but with the cobalt-doped glass-filled sapphire
    ''' reference (169) and iron and cobalt band labels.
    ''' </summary>
    Public Sub ABS_BlueSapph_Co()


        ClearAllSnapshotsToolStripMenuItem1.PerformClick()

        ClearPeakFinds() : SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim refCounter1 As Integer


        Dim YArray As Object = ScatterGraph1.Plots(5).GetYData()
        Dim XArray As Object = ScatterGraph1.Plots(5).GetXData()
        Dim ytop As Double = 0
        Dim ybot As Double = 100000000000
        Dim xendlow As Integer = 360
        Dim xendup As Integer = 1000
        For counter2 = 0 To UBound(XArray)
            If XArray(counter2) <= xendup And XArray(counter2) >= xendlow Then
                ' ytop ends as the maximum and ybot as the minimum over 360–1000 nm.
                If ytop < YArray(counter2) Then
                    ytop = YArray(counter2)
                End If
                If YArray(counter2) < ybot Then
                    ybot = YArray(counter2)
                End If
            End If
        Next




        refCounter1 = ABS_Openref(169, "Ref: Co-doped glass-filled sapphire, manufactured product", "#008000", 0, ytop, xendlow, xendup)


        Dim yArrayd As Object = ScatterGraph1.Plots(refCounter1).GetYData()
        Dim xArrayd As Object = ScatterGraph1.Plots(refCounter1).GetXData()



        ' As in ABS_Jadeite, this pass extends the sample's extremes with the reference curve
        ' instead of starting afresh.
        For counter2d = 0 To UBound(xArrayd)
            If xArrayd(counter2d) <= xendup And xArrayd(counter2d) >= xendlow Then
                If ytop < yArrayd(counter2d) Then
                    ytop = yArrayd(counter2d)
                End If
                If yArrayd(counter2d) < ybot Then
                    ybot = yArrayd(counter2d)
                End If
            End If
        Next

        ScatterGraph1.ZoomAnimation = True
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), xendlow, ybot, xendup - xendlow, (ytop - ybot) * 1.2)
        ScatterGraph1.ZoomAnimation = False



        ' Each of the six listed values is compared by exact equality, so a value absent from the
        ' reference data draws no label.
        For counter3 = 0 To UBound(xArrayd)

            If xArrayd(counter3) = (377.090648794) Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "377 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If xArrayd(counter3) = (387.929723257802) Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "388 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArrayd(counter3) = (450.171951758554) Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "450 Fe³", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArrayd(counter3) = (528.030373577865) Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "528 Co²⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArrayd(counter3) = (590.08116673731) Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "590 Co²⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArrayd(counter3) = (634.968571847225) Then
                FTIR_DrawAnnotation(xArrayd(counter3), yArrayd(counter3), "635 Co²⁺", FTIRAnnotationColor, 1, 0, 0, True)
            End If

        Next
    End Sub

End Class
