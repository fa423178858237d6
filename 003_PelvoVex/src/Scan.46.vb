' Builds a hydrothermal synthetic ruby comparison view on ScatterGraph1. FTIR_Ruby_Hydro clears
' snapshots and peak finds, then reads the sample spectrum from plot 5 and opens reference
' spectrum 795 as a new plot. The Y range inside the 2500–4400 window of both plots sets the zoom.
' Labels are then placed at fixed X positions on the reference curve.
Imports System.Xml.Serialization
Imports System.Math
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports Microsoft
Imports System.Runtime.InteropServices
Imports System.ComponentModel.Design
Imports System.Drawing.Printing

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Public Sub FTIR_Ruby_Hydro()

        ' Clears earlier snapshots and peak marks first, so no labels from a previous view remain
        ' on the graph.
        Me.ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        Call Module1.ClearPeakFinds()

        Call ModuleSPAM.SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim mss As String
        Dim RefPlot As Integer
        ' The sample data is read from plot 5, the plot that the SPAMSPline_to_FTIRInteger call
        ' above is given.
        Dim Y1 As Object = ScatterGraph1.Plots(5).GetYData
        Dim X1 As Object = ScatterGraph1.Plots(5).GetXData
        Dim YMax As Double = 0
        ' YMin starts very high and YMax starts at zero, so the first point inside the window
        ' replaces both.
        Dim YMin As Double = 100000000000
        Dim JMax As Double = 0
        Dim k As Integer

        ' XAfter is the low edge and XBefore the high edge of the zoom window, in the same units
        ' as the plot's X data.
        Dim XAfter As Integer = 2500
        Dim XBefore As Integer = 4400

        For k = 0 To UBound(X1)
            If (X1(k) <= XBefore) And (X1(k) >= XAfter) Then
                If YMax < Y1(k) Then
                    YMax = Y1(k)
                End If
                If Y1(k) < YMin Then
                    YMin = Y1(k)
                End If

            End If

            ' JMax is taken over every point, not only the window, so it holds the sample's
            ' overall peak height.
            If JMax < Y1(k) Then
                JMax = Y1(k)
            End If

        Next


        ' Passes JMax so the reference is opened against the sample's highest point, and keeps the
        ' returned plot index for reading its data.
        RefPlot = Me.FTIR_OpenRef(795, "Ref: Synthetic ruby, hydrothermal method", "#ffa500", 0.0, JMax, 0.0, 3 * 5000)
        Y1 = ScatterGraph1.Plots(RefPlot).GetYData
        X1 = ScatterGraph1.Plots(RefPlot).GetXData

        ' The reference's in-window points widen the same YMin and YMax, so the zoom fits both
        ' curves.
        For k = 0 To UBound(X1)
            If (X1(k) <= XBefore) And (X1(k) >= XAfter) Then
                If YMax < Y1(k) Then
                    YMax = Y1(k)
                End If
                If Y1(k) < YMin Then
                    YMin = Y1(k)
                End If
            End If
        Next

        With ScatterGraph1
            .ZoomAnimation = True
            ' The width is XBefore − XAfter = 1900. The height adds 20% headroom: with YMin 0.1
            ' and YMax 0.6 the height is 0.6, so the view reaches 0.7.
            .ZoomXY(ScatterGraph1.Plots(0), XAfter, YMin, XBefore - XAfter, (YMax - YMin) * 1.2)
            .ZoomAnimation = False
        End With

        mss = "Hydrothermally grown synthetic rubies contain OH-related" & vbNewLine
        mss = mss & "absorption peaks which are generally much stronger than in " & vbNewLine
        mss = mss & "natural or synthetic stones manufactured with flame fusion" & vbNewLine
        mss = mss & "method. These peaks also distinquishes hydrothermal ruby" & vbNewLine
        mss = mss & "from flux-melt product, which does not contain OH-related" & vbNewLine
        mss = mss & "absorption features." & vbNewLine

        ' X1 and Y1 now hold the reference data, so every label is placed on the reference curve.
        ' A label appears only where an X value equals the constant exactly.
        For k = 0 To UBound(X1)
            If X1(k) = 4290 Then
                ' The long note is anchored at 4290 and drawn with offsets 30 and −450.
                Call ModuleFTIR.FTIR_DrawAnnotation(X1(k), Y1(k), mss, Module1.FTIRAnnotationColor, 1, 30, -450, False)
            End If

            If X1(k) = 3186 Then
                ' 3186 gets the main annotation style. The other OH peaks use the minor style.
                ' Each OH peak also gets a location line.
                Call ModuleFTIR.FTIR_DrawAnnotation(X1(k), Y1(k), "3186", Module1.FTIRAnnotationColor, 1, 0, 0, True)
                Call ModuleFTIR.FTIR_LocLine(X1(k))
            End If

            If X1(k) = 3232 Then
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "3232", Module1.FTIRAnnotationColor, 1, 0, 0, True)
                Call ModuleFTIR.FTIR_LocLine(X1(k))
            End If

            If X1(k) = 3303 Then
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "3303", Module1.FTIRAnnotationColor, 1, 0, 0, True)
                Call ModuleFTIR.FTIR_LocLine(X1(k))
            End If

            If X1(k) = 3327 Then
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "3327", Module1.FTIRAnnotationColor, 1, 0, 0, True)
                Call ModuleFTIR.FTIR_LocLine(X1(k))
            End If

            If X1(k) = 3381 Then
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "3381", Module1.FTIRAnnotationColor, 1, 0, 0, True)
                Call ModuleFTIR.FTIR_LocLine(X1(k))
            End If

            If X1(k) = 3394 Then
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "3394", Module1.FTIRAnnotationColor, 1, 0, 0, True)
                Call ModuleFTIR.FTIR_LocLine(X1(k))
            End If

            If X1(k) = 3483 Then
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "3483", Module1.FTIRAnnotationColor, 1, 0, 0, True)
                Call ModuleFTIR.FTIR_LocLine(X1(k))
            End If

            If X1(k) = 3561 Then
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "3561", Module1.FTIRAnnotationColor, 1, 0, 0, True)
                Call ModuleFTIR.FTIR_LocLine(X1(k))
            End If

            If X1(k) = 2849 Then
                ' The 2849, 2918 and 2960 points are labelled "skin oil" without a location line,
                ' which keeps them apart from the OH peaks.
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "skin oil", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If X1(k) = 2918 Then
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "skin oil", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If

            If X1(k) = 2960 Then
                Call ModuleFTIR.FTIR_DrawAnnotationMinor(X1(k), Y1(k), "skin oil", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If

        Next

    End Sub


End Class
