' Two routines refresh the FTIR view on ScatterGraph1 and mark fixed spectral positions on it.
' Each one first clears earlier snapshots and peak marks. It then converts the data into plot 5
' with SPAMSPline_to_FTIRInteger and reads plot 5's X and Y arrays. Next it finds the lowest and
' highest Y inside a fixed X window and zooms the graph to that window with extra vertical room.
' Finally it walks the arrays again and labels each point whose X equals a listed value, and
' FTIR_No_Heat also draws a location line at each of its labelled points.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks "Boron" at fixed X positions over a 400 to 7000 window. The clearing and the
    ''' conversion must run before plot 5 is read, or the arrays below would hold whatever plot 5
    ''' contained before.
    ''' </summary>
    Sub FTIR_Dia_Boron()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False) '0 for time-series data. Data is in ScatterGraph plot 5. True is histogram. False is spline
        Dim YArray As Object = Nothing
        Dim XArray As Object = Nothing

        ' GetYData and GetXData are stored in Object variables, so the comparisons and assignments
        ' below work through late binding on the array elements.
        YArray = CType(ScatterGraph1.Plots(5), XYPlot).GetYData()
        XArray = CType(ScatterGraph1.Plots(5), XYPlot).GetXData()
        Dim MaximumHeight As Double = 0
        Dim MinimumHeight As Double = 100000000000
        Dim XValuesMin As Integer = 400
        Dim XValuesMax As Integer = 7000
        'rescale aka NationalInstruments.UI.WindowsForms.XYGraph.ZoomXY
        Dim point As Integer
        ' MaximumHeight starts at 0 and keeps the largest Y inside the X window. MinimumHeight
        ' starts at 1E11 and keeps the smallest. If no point falls in the window, both keep their
        ' start values. If every Y there is negative, MaximumHeight stays 0.
        For point = 0 To UBound(XArray)
            If XArray(point) <= XValuesMax And XArray(point) >= XValuesMin Then
                If MaximumHeight < YArray(point) Then MaximumHeight = YArray(point)
                If YArray(point) < MinimumHeight Then MinimumHeight = YArray(point)
            End If
        Next point
        ' Animation is switched on only around this one zoom call and turned off straight after
        ' it, so later view updates redraw without animating.
        CType(Me.ScatterGraph1, Graph).ZoomAnimation = True
        ' The zoom box starts at (XValuesMin, MinimumHeight) and spans XValuesMax - XValuesMin
        ' across and 1.2 times the Y range up. For example, Y from 0.2 to 0.7 gives a height of
        ' 0.6, so the top edge sits at 0.8, which leaves 0.1 above the highest point. The width
        ' here is 7000 - 400 = 6600. This call passes plot 0 as the plot to zoom against.
        CType(Me.ScatterGraph1, XYGraph).ZoomXY(CType(Me.ScatterGraph1.Plots(0), XYPlot), XValuesMin, MinimumHeight, XValuesMax - XValuesMin, (MaximumHeight - MinimumHeight) * 1.2)
        CType(Me.ScatterGraph1, Graph).ZoomAnimation = False ' Disable the zoom animation when updating the View.
        Dim index As Integer
        ' A label is drawn only where an X value equals the listed number exactly, so a point at
        ' 1289.5 gets no label. If the same X value occurs twice, it is labelled twice.
        For index = 0 To UBound(XArray)
            ' Positions 1290, 5000 and 5365 use the minor annotation call, and the other positions
            ' use the standard one.
            If XArray(index) = 1290 Then FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "Boron", FTIRAnnotationColor, 1)

            If XArray(index) = 2456 Then FTIR_DrawAnnotation(XArray(index), YArray(index), "Boron", FTIRAnnotationColor, 1)
            If XArray(index) = 2802 Then FTIR_DrawAnnotation(XArray(index), YArray(index), "Boron", FTIRAnnotationColor, 1)
            If XArray(index) = 2930 Then FTIR_DrawAnnotation(XArray(index), YArray(index), "Boron", FTIRAnnotationColor, 1)

            If XArray(index) = 3725 Then FTIR_DrawAnnotation(XArray(index), YArray(index), "Boron", FTIRAnnotationColor, 1)
            If XArray(index) = 4090 Then FTIR_DrawAnnotation(XArray(index), YArray(index), "Boron", FTIRAnnotationColor, 1)
            If XArray(index) = 5000 Then FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "Boron", FTIRAnnotationColor, 1)
            If XArray(index) = 5365 Then FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "Boron", FTIRAnnotationColor, 1)

        Next index
    End Sub

    ''' <summary>
    ''' Follows the same steps as FTIR_Dia_Boron, but over a 1800 to 4500 window, with mineral names
    ''' or a raw position as labels.
    ''' </summary>
    Sub FTIR_No_Heat()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False) '0 for time-series data. Data is in ScatterGraph plot 5. True is histogram. False is spline
        Dim YArray As Object = Nothing
        Dim XArray As Object = Nothing

        YArray = CType(ScatterGraph1.Plots(5), XYPlot).GetYData()
        XArray = CType(ScatterGraph1.Plots(5), XYPlot).GetXData()
        Dim MaximumHeight As Double = 0
        Dim MinimumHeight As Double = 100000000000
        Dim XValuesMin As Integer = 1800
        Dim XValuesMax As Integer = 4500
        'rescale aka NationalInstruments.UI.WindowsForms.XYGraph.ZoomXY
        Dim point As Integer
        For point = 0 To UBound(XArray)
            If XArray(point) <= XValuesMax And XArray(point) >= XValuesMin Then
                If MaximumHeight < YArray(point) Then MaximumHeight = YArray(point)
                If YArray(point) < MinimumHeight Then MinimumHeight = YArray(point)
            End If
        Next point
        CType(Me.ScatterGraph1, Graph).ZoomAnimation = True
        ' Unlike FTIR_Dia_Boron, this zoom passes plot 5, the plot that was just scanned. The
        ' width is 4500 - 1800 = 2700.
        CType(Me.ScatterGraph1, XYGraph).ZoomXY(CType(Me.ScatterGraph1.Plots(5), XYPlot), XValuesMin, MinimumHeight, XValuesMax - XValuesMin, (MaximumHeight - MinimumHeight) * 1.2)
        CType(Me.ScatterGraph1, Graph).ZoomAnimation = False ' Disable the zoom animation when updating the View.

        Dim index As Integer
        Dim annotate As String = ""
        For index = 0 To UBound(XArray)
            ' 5990 lies outside the 1800 to 4500 zoom window, so this annotation lands beyond the
            ' visible X range after zooming. It is drawn with an empty label and extra positional
            ' arguments.
            If XArray(index) = 5990 Then FTIR_DrawAnnotation(XArray(index), YArray(index), annotate, FTIRAnnotationColor, 1, 30, -450, False)

            '3000's

            If XArray(index) = 3161 Then
                ' Each match draws a minor label and then a location line at the same X. The line
                ' is given the literal number, which equals the point's X because the match
                ' required exact equality.
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "3161", FTIRAnnotationColor, 1)
                FTIR_LocLine(3161)
            End If
            If XArray(index) = 3620 Then
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "kaolinite", FTIRAnnotationColor, 1)
                FTIR_LocLine(3620)
            End If
            If XArray(index) = 3652 Then
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "kaolinite", FTIRAnnotationColor, 1)
                FTIR_LocLine(3652)
            End If
            If XArray(index) = 3697 Then
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "kaolinite", FTIRAnnotationColor, 1)
                FTIR_LocLine(3697)
            End If

            '2000'
            If XArray(index) = 1980 Then
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "böhmite", FTIRAnnotationColor, 1)
                FTIR_LocLine(1980)
            End If
            If XArray(index) = 2100 Then
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "böhmite", FTIRAnnotationColor, 1)
                FTIR_LocLine(2100)
            End If
            If XArray(index) = 3085 Then
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "böhmite", FTIRAnnotationColor, 1)
                FTIR_LocLine(3085)
            End If

            If XArray(index) = 3320 Then
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "böhmite", FTIRAnnotationColor, 1)
                FTIR_LocLine(3320)
            End If

            '2000...
            If XArray(index) = 2885 Then
                ' The diaspore entries follow the same pattern of a label plus a line. The order
                ' of the checks does not change the result, because each X can equal at most one
                ' listed value.
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "diaspore", FTIRAnnotationColor, 1)
                FTIR_LocLine(2885)
            End If

            If XArray(index) = 3025 Then
                FTIR_DrawAnnotationMinor(XArray(index), YArray(index), "diaspore", FTIRAnnotationColor, 1)
                FTIR_LocLine(3025)
            End If

        Next index
    End Sub
End Class
