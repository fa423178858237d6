' Diamond FTIR views on the Scan form. Each routine clears snapshots and peak finds, fills plot 5
' through SPAMSPline_to_FTIRInteger, then reads plot 5's points within a wavenumber window to get
' their lowest and highest y. It then zooms the graph's axes to that window. FTIR_Dia_PureIaAandB
' also loads two reference spectra through FTIR_OpenRef and widens the y range with their points
' before zooming. FTIR_Dia_Nitrogen instead labels fixed x positions on plot 5 with nitrogen tags.
Imports System.Xml.Serialization
Imports System.Math
Imports Microsoft.VisualBasic.FileIO
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments
Imports NationalInstruments.Analysis.SignalGeneration
Imports NationalInstruments.Analysis.Dsp
Imports NationalInstruments.Analysis.Dsp.Filters
Imports System.IO.File
Imports System.Data.SqlClient
Imports PelvoVex.ModuleTemperature


Partial Public Class Scan
    Inherits System.Windows.Forms.Form


    Public Sub FTIR_Dia_PureIaAandB()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()

        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim ys As Object
        Dim xs As Object
        ' Despite the names, mins collects the highest y and Maxes the lowest y inside the window.
        ' mins starts at 0, so the top never ends below zero. Maxes starts at a large value, so
        ' the first in-window point replaces it.
        Dim mins As Double
        Dim Maxes As Double
        ys = ScatterGraph1.Plots(5).GetYData
        xs = ScatterGraph1.Plots(5).GetXData
        mins = 0
        Maxes = 100000000000.0#
        Dim iFinish As Integer = 1500
        Dim iStart As Integer = 800
        For j As Integer = 0 To UBound(xs)
            If xs(j) <= iFinish And xs(j) >= iStart Then
                If mins < ys(j) Then
                    mins = ys(j)
                End If

                If ys(j) < Maxes Then
                    Maxes = ys(j)
                End If
            End If

        Next

        ' The current lowest and highest y are handed to FTIR_OpenRef along with the reference.
        ' Its return value is then used as the index of the plot to read back.
        Dim iPure_IaA As Integer = FTIR_OpenRef(780, "Ref: Pure IaA nitrogen spectrum in diamond", "#ffa500", Maxes, mins)

        ys = ScatterGraph1.Plots(iPure_IaA).GetYData
        xs = ScatterGraph1.Plots(iPure_IaA).GetXData

        ' Only the upper bound is extended from this reference; its points do not lower Maxes.
        For j As Integer = 0 To UBound(xs)
            If xs(j) <= iFinish And xs(j) >= iStart Then

                If mins < ys(j) Then
                    mins = ys(j)
                End If

            End If

        Next

        Dim iPure_IaB As Integer = FTIR_OpenRef(779, "Ref: Pure IaB nitrogen spectrum in diamond", "#ffffff", Maxes, mins)
        ' The second reference updates both bounds, so the final range covers plot 5 and all
        ' points read from the references inside 800–1500.
        ys = ScatterGraph1.Plots(iPure_IaB).GetYData
        xs = ScatterGraph1.Plots(iPure_IaB).GetXData

        For j As Integer = 0 To UBound(xs)
            If xs(j) <= iFinish And xs(j) >= iStart Then
                If mins < ys(j) Then
                    mins = ys(j)
                End If

                If ys(j) < Maxes Then
                    Maxes = ys(j)
                End If
            End If

        Next

        Me.ScatterGraph1.ZoomAnimation = True
        ' ZoomXY is given an origin and a size. x runs from iStart over iFinish - iStart (700
        ' units). y runs from the lowest value over 1.2 times the range, leaving headroom above
        ' the highest point. Example: lowest 0.2 and highest 1.2 give a height of 1.2, so the view
        ' tops out at 1.4.
        Me.ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), iStart, Maxes, iFinish - iStart, (mins - Maxes) * 1.2)
        Me.ScatterGraph1.ZoomAnimation = False

    End Sub

    Public Sub FTIR_Dia_Nitrogen()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()


        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim ys As Object
        Dim xs As Object
        Dim mins As Double
        Dim Maxes As Double

        ys = ScatterGraph1.Plots(5).GetYData
        xs = ScatterGraph1.Plots(5).GetXData

        mins = 0
        Maxes = 100000000000.0#

        ' The nitrogen view uses a wider 400–1500 window than the 800–1500 window used by the
        ' reference view.
        Dim iStart As Integer = 400
        Dim iFinish As Integer = 1500


        For j As Integer = 0 To UBound(xs)
            If xs(j) <= iFinish And xs(j) >= iStart Then
                If mins < ys(j) Then
                    mins = ys(j)
                End If

                If ys(j) < Maxes Then
                    Maxes = ys(j)
                End If


            End If


        Next

        Me.ScatterGraph1.ZoomAnimation = True
        Me.ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), iStart, Maxes, iFinish - iStart, (mins - Maxes) * 1.2)
        Me.ScatterGraph1.ZoomAnimation = False


        ' This loop runs over every point of plot 5, not just the window. Each label is matched by
        ' exact equality on x, so a tag is drawn only where a point sits precisely at that value.
        For j As Integer = 0 To UBound(xs)


            If xs(j) = 481 Then

                FTIR_DrawAnnotationMinor(xs(j), ys(j), "IaA", FTIRAnnotationColor, 1)


            End If

            If xs(j) = 775 Then

                FTIR_DrawAnnotationMinor(xs(j), ys(j), "IaB", FTIRAnnotationColor, 1)

            End If

            If xs(j) = 1282 Then

                FTIR_DrawAnnotation(xs(j), ys(j), "IaA", FTIRAnnotationColor, 1)

            End If

            If xs(j) = 1096 Then

                FTIR_DrawAnnotationMinor(xs(j), ys(j), "IaA", FTIRAnnotationColor, 1, 38, -74)


            End If

            If xs(j) = 1175 Then

                FTIR_DrawAnnotation(xs(j), ys(j), "IaB", FTIRAnnotationColor, 1)

            End If

            If xs(j) = 1010 Then

                FTIR_DrawAnnotationMinor(xs(j), ys(j), "IaB", FTIRAnnotationColor, 1, 18, -34)


            End If

            If xs(j) = 1100 Then

                FTIR_DrawAnnotationMinor(xs(j), ys(j), "IaB", FTIRAnnotationColor, 1, 18, -34)


            End If


            If xs(j) = 1344 Then

                FTIR_DrawAnnotation(xs(j), ys(j), "Ib", FTIRAnnotationColor, 1, -50, -50)


            End If


            ' 2688 lies outside the 400–1500 zoom, so this label falls outside the initial view.
            If xs(j) = 2688 Then

                FTIR_DrawAnnotationMinor(xs(j), ys(j), "Ib", FTIRAnnotationColor, 1)

            End If

            If xs(j) = 1130 Then

                FTIR_DrawAnnotationMinor(xs(j), ys(j), "Ib", FTIRAnnotationColor, 1, 18, -34)

            End If


            If xs(j) = 950 Then

                FTIR_DrawAnnotationMinor(xs(j), ys(j), "N+", FTIRAnnotationColor, 1, 18, -34)

            End If


            If xs(j) = 1046 Then

                FTIR_DrawAnnotationMinor(xs(j), ys(j), "N+", FTIRAnnotationColor, 1, 18, -34)

            End If


            If xs(j) = 1360 Then

                FTIR_DrawAnnotation(xs(j), ys(j), "Platelets", FTIRAnnotationColor, 1, -70, -70)

            End If


        Next


    End Sub


End Class
