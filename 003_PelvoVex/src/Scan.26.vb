' Handles the graph's hover-and-drag interaction and a set of menu commands that clear spectra,
' snapshots and peak markers. MouseMove works in two phases keyed on MoveInitialPoint. While it is
' zero, hovering thickens the plot under the pointer, swaps in ContextMenuStrip4 and turns graph
' interaction off. While it is nonzero, each move shifts the thickened plot's Y data and its
' PeakFind annotations by the pointer's vertical displacement, using InverseMap to turn pixels
' into axis units. MouseUp ends a drag by zeroing MoveInitialPoint and restoring line widths and
' the EditRange/ZoomXY modes, and duplicated menu items forward to one handler via PerformClick.
Imports NationalInstruments.UI

Partial Public Class Scan
    Inherits Form

    Private Sub ScatterGraph1_MouseMove(sender As Object, e As MouseEventArgs) Handles ScatterGraph1.MouseMove
        ' Hover and drag logic runs only when InteractionMode is None or EditRange and the default
        ' mode is not DragCursor, ZoomX, ZoomY or PanX; any other active mode falls into the empty
        ' first branch and the move is ignored.
        If ScatterGraph1.InteractionMode <> GraphInteractionModes.None And ScatterGraph1.InteractionMode <> GraphInteractionModes.EditRange Then
        ElseIf ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.DragCursor Then
            Exit Sub
        ElseIf ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomX Then
            Exit Sub
        ElseIf ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomY Then
            Exit Sub
        ElseIf ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.PanX Then
            Exit Sub
        Else
            Dim plotHit As XYPlot
            Dim x As Double
            Dim y As Double
            ' GetPlotAt returns the plot under the pointer and fills x and y; the branch below
            ' treats a NaN y as no plot being under the pointer.
            plotHit = ScatterGraph1.GetPlotAt(e.X, e.Y, x, y)
            ScatterGrahp1InteractionModeBeforeMouseHover = ScatterGraph1.InteractionMode
            ScatterGrahp1InteractionModeDefaultBeforeMouseHover = ScatterGraph1.InteractionModeDefault
            If MoveInitialPoint = 0 Then
                If Not Double.IsNaN(y) Then
                    ' Every plot is reset to the base width so that only the hovered plot ends up
                    ' at LineWidth + 1. That extra unit is the marker the drag branch and MouseUp
                    ' use to find the selected plot.
                    For If1 = 0 To ScatterGraph1.Plots.Count - 1
                        ScatterGraph1.Plots(If1).LineWidth = LineWidth
                    Next
                    plotHit.LineWidth = LineWidth + 1
                    Me.Cursor = Cursors.Hand
                    ScatterGrahp1InteractionModeBeforeMouseHover = ScatterGraph1.InteractionMode
                    ScatterGrahp1InteractionModeDefaultBeforeMouseHover = ScatterGraph1.InteractionModeDefault
                    ScatterGraph1.ContextMenuStrip = ContextMenuStrip4
                    ' The plot's index decides which ContextMenuStrip4 items are enabled: item 0
                    ' only from index 3 up, item 7 for any index above 0, and items 8 and 9 only
                    ' for plot 0 or index 9 and above. For example, index 5 enables items 0–3 and
                    ' 7 but disables 8 and 9.
                    SelectedPlot = ScatterGraph1.Plots.IndexOf(plotHit)
                    If SelectedPlot < 3 Then
                        ContextMenuStrip4.Items(0).Enabled = False
                        ContextMenuStrip4.Items(1).Enabled = True
                        ContextMenuStrip4.Items(2).Enabled = True
                        ContextMenuStrip4.Items(3).Enabled = True
                    Else
                        ContextMenuStrip4.Items(0).Enabled = True
                        ContextMenuStrip4.Items(1).Enabled = True
                        ContextMenuStrip4.Items(2).Enabled = True
                        ContextMenuStrip4.Items(3).Enabled = True
                    End If
                    If SelectedPlot > 0 Then
                        ContextMenuStrip4.Items(7).Enabled = True
                    Else
                        ContextMenuStrip4.Items(7).Enabled = False
                    End If
                    If SelectedPlot = 0 Or SelectedPlot >= 9 Then
                        ContextMenuStrip4.Items(8).Enabled = True
                        ContextMenuStrip4.Items(9).Enabled = True
                    Else
                        ContextMenuStrip4.Items(8).Enabled = False
                        ContextMenuStrip4.Items(9).Enabled = False
                    End If
                    ' With interaction off, the graph neither zooms nor edits while over a plot.
                    ' MouseUp also relies on InteractionMode being None to recognise the end of a
                    ' hover or drag.
                    ScatterGraph1.InteractionMode = GraphInteractionModes.None
                    ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.None
                    Dim AnnCount As Integer = ScatterGraph1.Annotations.Count
                    ' PlotAnn labels are tied to plots only by caption colour matching the line
                    ' colour. If colours repeat, every matching label is greyed, and the
                    ' lowest-indexed match, visited last, sets SelectedPlotText.
                    For Ai = AnnCount - 1 To 0 Step -1
                        If ScatterGraph1.Annotations(Ai).Tag = "PlotAnn" Then
                            If ScatterGraph1.Annotations(Ai).CaptionForeColor = plotHit.LineColor Then
                                ScatterGraph1.Annotations(Ai).CaptionBackColor = Color.DimGray
                                SelectedPlotText = ScatterGraph1.Annotations(Ai).Caption
                            End If
                        End If
                    Next
                Else
                    ' When the pointer is off every plot, highlights are cleared and the EditRange
                    ' mode, ZoomXY default and general ContextMenuStrip1 are restored.
                    For If1 = 0 To ScatterGraph1.Plots.Count - 1
                        ScatterGraph1.Plots(If1).LineWidth = LineWidth
                    Next
                    Dim AnnCount As Integer = ScatterGraph1.Annotations.Count
                    For Ai = AnnCount - 1 To 0 Step -1
                        ScatterGraph1.Annotations(Ai).CaptionBackColor = Color.Transparent
                    Next
                    ScatterGraph1.InteractionMode = GraphInteractionModes.EditRange
                    ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomXY
                    ScatterGraph1.ContextMenuStrip = ContextMenuStrip1
                End If
            Else
                ' Drag phase: the plot still carrying LineWidth + 1 from the hover is the one
                ' moved.
                For If1 = 0 To ScatterGraph1.Plots.Count - 1
                    If ScatterGraph1.Plots(If1).LineWidth = LineWidth + 1 Then
                        Me.Cursor = Cursors.Hand
                        Dim x2 As Double
                        Dim y2 As Double
                        ' A is the vertical distance in data units since the last recorded point.
                        ' For example, with MoveInitialPoint 100 and the pointer mapping to 130, A
                        ' = 30, every y value rises by 30 and MoveInitialPoint becomes 130. The
                        ' next move then shifts only by the new increment.
                        InverseMap(ScatterGraph1.PlotAreaBounds, e.X, e.Y, XAxis1, YAxis1, x2, y2)
                        Dim ytmp As Double = y2
                        Dim A As Double = ytmp - MoveInitialPoint
                        Dim yd, xd As Object
                        yd = ScatterGraph1.Plots(If1).GetYData
                        xd = ScatterGraph1.Plots(If1).GetXData
                        ' The loop bound comes from the X array while the Y array is modified in
                        ' place; the shifted arrays replace the plot's data further down.
                        For Do2 = 0 To UBound(xd)
                            yd(Do2) = yd(Do2) + A
                        Next
                        'Annotation:
                        Dim XyPointAnnotation(5000) As XYPointAnnotation
                        ' Each PeakFind annotation whose tag ends in this plot's index is rebuilt.
                        ' It is cloned from XyPointAnnotation1, copied the old tag, caption,
                        ' colour, font and arrow setting, moved by A, and the old annotation is
                        ' disposed. The scan stops at index 1, so annotation 0 is not examined,
                        ' and the buffer holds up to 5001 rebuilt annotations.
                        Dim CountAnnotations As Integer = 0
                        For Af = ScatterGraph1.Annotations.Count - 1 To 1 Step -1
                            If InStr(CStr(ScatterGraph1.Annotations(Af).Tag), "PeakFind") <> 0 Then
                                ' The tag minus "PeakFind" is read as the plot index, so tag
                                ' "PeakFind12" belongs to plot 12; a non-numeric remainder makes
                                ' CInt throw.
                                If CInt(Replace(CStr(ScatterGraph1.Annotations(Af).Tag), "PeakFind", "")) = If1 Then
                                    'Create new annotation:
                                    XyPointAnnotation(CountAnnotations) = CType(XyPointAnnotation1.Clone(), XYPointAnnotation)

                                    XyPointAnnotation(CountAnnotations).Visible = True
                                    XyPointAnnotation(CountAnnotations).Tag = ScatterGraph1.Annotations(Af).Tag
                                    Dim tmp(2) As String
                                    ' The tooltip holds the annotation's data position as "x,y"
                                    ' and is the basis for the shift. For example, "520.5, 80"
                                    ' with A = 30 gives the position (520.5, 110) and the tooltip
                                    ' "520.5,110", so the next move starts from the updated value.
                                    tmp = Split(ScatterGraph1.Annotations(Af).ToolTip, ",")
                                    Dim tmp0 = Val(Trim(tmp(0)))
                                    Dim tmp1 = Val(Trim(tmp(1))) + A
                                    XyPointAnnotation(CountAnnotations).SetPosition(tmp0, tmp1)
                                    CType(XyPointAnnotation(CountAnnotations), NationalInstruments.UI.Annotation).ToolTip = tmp0 & "," & tmp1
                                    If ScatterGraph1.Annotations(Af).ArrowVisible Then
                                        CType(XyPointAnnotation(CountAnnotations), NationalInstruments.UI.Annotation).ArrowVisible = True
                                    Else
                                        CType(XyPointAnnotation(CountAnnotations), NationalInstruments.UI.Annotation).ArrowVisible = False
                                    End If
                                    CType(XyPointAnnotation(CountAnnotations), NationalInstruments.UI.Annotation).CaptionForeColor = ScatterGraph1.Annotations(Af).CaptionForeColor
                                    CType(XyPointAnnotation(CountAnnotations), NationalInstruments.UI.Annotation).CaptionFont = ScatterGraph1.Annotations(Af).CaptionFont
                                    CType(XyPointAnnotation(CountAnnotations), NationalInstruments.UI.Annotation).Caption = ScatterGraph1.Annotations(Af).Caption
                                    ScatterGraph1.Annotations(Af).Dispose()
                                    CountAnnotations = CountAnnotations + 1
                                End If
                            End If
                        Next

                        ' Rebuilt annotations are added only after the scan, so the loop above
                        ' never revisits them; the caption sits -18, -34 from its point.
                        For Dof = 0 To CountAnnotations - 1
                            ScatterGraph1.Annotations.Add(XyPointAnnotation(Dof))
                            CType(XyPointAnnotation(Dof), NationalInstruments.UI.Annotation).CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -18, -34)
                        Next
                        ' The plot is cleared and re-appended with the shifted arrays, and
                        ' RetainZoomLevel is then called after each increment.
                        ScatterGraph1.Plots(If1).ClearData()
                        ScatterGraph1.Plots(If1).PlotXYAppend(xd, yd)
                        MoveInitialPoint = ytmp
                        ' Only moving plot 0 enables the undo menu item.
                        If If1 = 0 Then
                            UndoSpectrumModificationsToolStripMenuItem.Enabled = True
                        End If
                        RetainZoomLevel()
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Linearly maps a pixel to axis values: x runs Left→Right onto Minimum→Maximum, while y is
    ''' flipped because screen y grows downward, so Bottom maps to Minimum. For example, with Top 0,
    ''' Bottom 200, range 0–1000 and pixel y 50, the result is 1000 × 150/200 = 750. Zero-width or
    ''' zero-height bounds divide by zero.
    ''' </summary>
    Public Sub InverseMap(ByVal plotAreaBounds As Rectangle, ByVal x As Integer, ByVal y As Integer, ByVal xAxis As XAxis, ByVal yAxis As YAxis, ByRef xValue As Double, ByRef yValue As Double)
        xValue = (xAxis.Range.Maximum - xAxis.Range.Minimum) * (CDbl(x - plotAreaBounds.Left) / CDbl(plotAreaBounds.Right - plotAreaBounds.Left)) + xAxis.Range.Minimum
        yValue = (yAxis.Range.Maximum - yAxis.Range.Minimum) * (CDbl(plotAreaBounds.Bottom - y) / CDbl(plotAreaBounds.Bottom - plotAreaBounds.Top)) + yAxis.Range.Minimum
    End Sub
    '---------------------------------------------------------------------------------------------------------------------------
    'Move:
    '---------------------------------------------------------------------------------------------------------------------------

    Public Sub ToolStripButton22_Click(sender As Object, e As EventArgs) Handles ToolStripButton22.Click
        ' Enters caption-drag mode, hiding the cursor and its label and disabling the trim and
        ' add-label items. Because InteractionMode is then neither None nor EditRange, MouseMove
        ' and MouseUp both ignore the mouse until the modes are reset.
        CursorLabel.Visible = False
        ScatterGraph1.Cursors(0).Visible = False
        LabelCursor.Visible = True
        ScatterGraph1.InteractionMode = GraphInteractionModes.DragAnnotationCaption
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.None
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        AddLabelToolStripMenuItem.Enabled = False

    End Sub

    Private Sub ScatterGraph1_MouseUp(sender As Object, e As MouseEventArgs) Handles ScatterGraph1.MouseUp
        Dim Temp As Integer = 999999999

        ' Acts only when InteractionMode is None, the state set by hovering. Zeroing
        ' MoveInitialPoint returns MouseMove to its hover phase, and widths, modes and cursor are
        ' restored before RefreshNMAxis redraws with the current colour.
        If ScatterGraph1.InteractionMode <> GraphInteractionModes.None Then
        Else
            MoveInitialPoint = 0
            For If1 = 0 To ScatterGraph1.Plots.Count - 1
                If ScatterGraph1.Plots(If1).LineWidth = LineWidth + 1 Then
                    Temp = If1
                End If
                ScatterGraph1.Plots(If1).LineWidth = LineWidth
            Next
            ScatterGraph1.InteractionMode = GraphInteractionModes.EditRange
            ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomXY
            Me.Cursor = Cursors.Default
            RefreshNMAxis(CurrentNMAxisColor, False)
        End If
    End Sub
    '---------------------------------------------------------------------------------------------------------------------------
    'Open view Grid:
    '---------------------------------------------------------------------------------------------------------------------------

    Private Sub DataGridView2_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView2.DoubleClick
        ' The wait cursor covers the snapshot open and is reset afterwards.
        Me.Cursor = Cursors.WaitCursor
        DataViewGrid2OpenSnapShot()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        DataViewGrid1OpenSnapShot()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MoveSpectraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveSpectraToolStripMenuItem.Click
        ToolStripButton22.PerformClick()
    End Sub

    Private Sub ShowAnnotationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowAnnotationsToolStripMenuItem.Click
        ' Both Show Annotations items toggle the same AnnotationsVisible flag and are kept checked
        ' in sync before the annotations are refreshed.
        If ShowAnnotationsToolStripMenuItem.Checked Then
            ShowAnnotationsToolStripMenuItem.Checked = False
            ShowAnnotationsToolStripMenuItem1.Checked = False
            AnnotationsVisible = False
        Else
            ShowAnnotationsToolStripMenuItem.Checked = True
            ShowAnnotationsToolStripMenuItem1.Checked = True
            AnnotationsVisible = True
        End If
        RefreshSnapShotAnnotations()
    End Sub

    ''' <summary>
    ''' Mirror of the handler above for the second menu copy.
    ''' </summary>
    Private Sub ShowAnnotationsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ShowAnnotationsToolStripMenuItem1.Click
        If ShowAnnotationsToolStripMenuItem1.Checked Then
            ShowAnnotationsToolStripMenuItem1.Checked = False
            ShowAnnotationsToolStripMenuItem.Checked = False
            AnnotationsVisible = False
        Else
            ShowAnnotationsToolStripMenuItem1.Checked = True
            ShowAnnotationsToolStripMenuItem.Checked = True
            AnnotationsVisible = True
        End If
        RefreshSnapShotAnnotations()
    End Sub

    Private Sub MoveSpectraToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MoveSpectraToolStripMenuItem1.Click
        ToolStripButton22.PerformClick()
    End Sub

    Public Sub ClearAllSpectraToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ClearAllSpectraToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        ' StoreTmp runs before anything is cleared, so whatever it keeps reflects the state before
        ' the clear.
        StoreTmp()
        ' Plots 0–8 are fixed; plots from 9 up are custom snapshots tracked in CustomSnapShots,
        ' where column 0 flags an occupied slot.
        ScatterGraph1.Plots(0).ClearData()
        ScatterGraph1.Plots(1).ClearData()
        ScatterGraph1.Plots(2).ClearData()
        ScatterGraph1.Plots(3).ClearData()
        ScatterGraph1.Plots(4).ClearData()
        ScatterGraph1.Plots(5).ClearData()
        ScatterGraph1.Plots(6).ClearData()
        ScatterGraph1.Plots(7).ClearData()
        ScatterGraph1.Plots(8).ClearData()

        For Sp = 9 To UBound(CustomSnapShots)
            If CustomSnapShots(Sp, 0) = True Then
                ScatterGraph1.Plots(Sp).ClearData()
                CustomSnapShots(Sp, 0) = False
                CustomSnapShots(Sp, 2) = vbNull
            End If
        Next
        CleanMatchPercentages()
        ' ReferenceListsLocked stays true while both datasets are cleared and refilled and goes
        ' false near the end. The ID-like columns are hidden again after each Fill.
        ReferenceListsLocked = True
        Me.QuavaLiaDataSet.Clear()
        Me.QuavaLiaDataSet2.Clear()
        Me.List1TableAdapter.Fill(Me.QuavaLiaDataSet.List1)
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(4).Visible = False
        Me.List2TableAdapter.Fill(Me.QuavaLiaDataSet2.List2)
        DataGridView2.Columns(0).Visible = False
        ScatterGraph1.Caption = "No spectrum"
        AnnotationTextSample = ""
        CurrentSpectrumExists = False
        CurrentSpectrumMax = 0
        ' With no spectrum loaded, the laser wavelength falls back to the value in NumericUpDown1.
        CurrentSpectrumLaserWavelength = NumericUpDown1.Value
        CleanFileMetaData()
        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFinds()
        RefreshSnapShotAnnotations()
        ScatterGraph1.InteractionMode = GraphInteractionModes.EditRange
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomXY

        ' Tools and GroupBox1 stay disabled until a spectrum exists again.
        GroupBox1.Enabled = False
        ToolsToolStripMenuItem.Enabled = False

        ReferenceListsLocked = False
        TabControl1.SelectTab(0)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only occupied snapshot slots from 9 up are cleared, each with its own peak finds, leaving
    ''' plots 0–8 untouched.
    ''' </summary>
    Public Sub ClearAllSnapshotsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ClearAllSnapshotsToolStripMenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        For Sp = 9 To UBound(CustomSnapShots)
            If CustomSnapShots(Sp, 0) = True Then
                ClearPeakFindsOfPlot(Sp)
                ScatterGraph1.Plots(Sp).ClearData()
                CustomSnapShots(Sp, 0) = False
                CustomSnapShots(Sp, 2) = vbNull
            End If
        Next
        RefreshSnapShotAnnotations()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Unlike Clear All Spectra, this clears peak finds plot by plot for 0–8 only, leaves snapshots
    ''' in place, and calls neither StoreTmp nor CleanMatchPercentages.
    ''' </summary>
    Public Sub ClearAllExceptSnapShotsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearAllExceptSnapShotsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ScatterGraph1.Plots(0).ClearData()
        ClearPeakFindsOfPlot(0)
        ScatterGraph1.Plots(1).ClearData()
        ClearPeakFindsOfPlot(1)
        ScatterGraph1.Plots(2).ClearData()
        ClearPeakFindsOfPlot(2)
        ScatterGraph1.Plots(3).ClearData()
        ClearPeakFindsOfPlot(3)
        ScatterGraph1.Plots(4).ClearData()
        ClearPeakFindsOfPlot(4)
        ScatterGraph1.Plots(5).ClearData()
        ClearPeakFindsOfPlot(5)
        ScatterGraph1.Plots(6).ClearData()
        ClearPeakFindsOfPlot(6)
        ScatterGraph1.Plots(7).ClearData()
        ClearPeakFindsOfPlot(7)
        ScatterGraph1.Plots(8).ClearData()
        ClearPeakFindsOfPlot(8)
        ReferenceListsLocked = True
        Me.QuavaLiaDataSet.Clear()
        Me.QuavaLiaDataSet2.Clear()
        Me.List1TableAdapter.Fill(Me.QuavaLiaDataSet.List1)
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(4).Visible = False
        Me.List2TableAdapter.Fill(Me.QuavaLiaDataSet2.List2)
        DataGridView2.Columns(0).Visible = False
        ScatterGraph1.Caption = "No spectrum"
        AnnotationTextSample = ""
        CurrentSpectrumExists = False
        CurrentSpectrumMax = 0
        CurrentSpectrumLaserWavelength = NumericUpDown1.Value
        CleanFileMetaData()
        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = False
        RefreshSnapShotAnnotations()
        ScatterGraph1.InteractionMode = GraphInteractionModes.EditRange
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomXY

        GroupBox1.Enabled = False
        ToolsToolStripMenuItem.Enabled = False

        ReferenceListsLocked = False
        TabControl1.SelectTab(0)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Forwards to the menu copy so both items share one implementation.
    ''' </summary>
    Private Sub ClearAllSpectraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearAllSpectraToolStripMenuItem.Click
        ClearAllSpectraToolStripMenuItem1.PerformClick()
    End Sub

    Private Sub ClearAllSnapshotsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearAllSnapshotsToolStripMenuItem.Click
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
    End Sub

    Private Sub ClearAllExceptSnapshotsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ClearAllExceptSnapshotsToolStripMenuItem1.Click
        ClearAllExceptSnapShotsToolStripMenuItem.PerformClick()
    End Sub

    Public Sub ClearPeakLocationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearPeakLocationsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        StoreTmp()
        ClearPeakFinds()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' StoreTmp runs here and again inside the forwarded handler, so it is called twice for this
    ''' item.
    ''' </summary>
    Private Sub ClearPeakLocationsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ClearPeakLocationsToolStripMenuItem1.Click
        StoreTmp()
        ClearPeakLocationsToolStripMenuItem.PerformClick()
    End Sub

    Private Sub LinkLabel1_MouseEnter(sender As Object, e As EventArgs) Handles LinkLabel1.MouseEnter

    End Sub

    Private Sub SelectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectToolStripMenuItem.Click
        Snapshots.Show()
    End Sub
End Class
