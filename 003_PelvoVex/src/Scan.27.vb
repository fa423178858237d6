' Event handlers for the spectrum window's graph, menus, reference-list grids and file list. Graph
' plots are used by index: 0 is the primary spectrum, 1 holds a loaded reference, 4 shadows the
' primary, 6 to 8 carry markers and peak-find labels, and plots from 3 upward can be removed as
' snapshots. The CustomSnapShots table holds a flag, a colour and an annotation text in columns 0
' to 2 for each plot index. Most handlers that change plot data follow the same order: clear peak
' finds, change the data, then refresh the nm axis, the saturation warning and the snapshot
' annotations.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Math
Imports System.Globalization
Imports NationalInstruments.UI
Imports System.Runtime.InteropServices

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Sub ScatterGraph1_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ScatterGraph1.MouseDoubleClick
        ' GetAnnotationAt returns Nothing when the double-click is not over an annotation, so the
        ' peak-find check below is skipped for clicks on empty graph area.
        Dim focusedAnnotation As NationalInstruments.UI.XYPointAnnotation = Me.ScatterGraph1.GetAnnotationAt(e.X, e.Y)
        Dim AnnTag As String
        Dim count As Integer
        Dim c As Color

        If IsNothing(focusedAnnotation) = False Then
            AnnTag = focusedAnnotation.Tag
            ' InStr returns the 1-based position, so any tag containing "PeakFind" gives a nonzero
            ' result. StoreTmp is called before the label is disposed, and the handler stops
            ' there, so the plot under the label is not removed.
            If InStr(AnnTag, "PeakFind") Then
                StoreTmp()
                focusedAnnotation.Dispose()
                Exit Sub
            End If
        End If

        ' In cursor-drag mode a double-click only triggers a cursor action, chosen by the first
        ' cursor's snap mode, and never removes a plot.
        If ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.DragCursor Then
            If ScatterGraph1.Cursors(0).SnapMode = NationalInstruments.UI.CursorSnapMode.Floating Then
                Me.XYCursorFloatingToolStripMenuItem.PerformClick()
            Else
                Me.ToolStripButton6.PerformClick()
            End If
            Exit Sub
        End If

        ' Plots 0 to 2 cannot be removed here, so double-clicking them does nothing.
        If SelectedPlot < 3 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim rgb = Me.ScatterGraph1.Plots.Item(SelectedPlot).LineColor
        ' Snapshot slots from 9 upward are matched by line colour rather than by index. Each
        ' enabled slot whose stored colour equals the selected plot's colour gets its flag cleared
        ' and its text set to Nothing, while its stored colour is kept.
        For count = 9 To UBound(CustomSnapShots)
            If CustomSnapShots(count, 0) = True Then
                If CType(CustomSnapShots(count, 1), Color) = rgb Then
                    CustomSnapShots(count, 0) = False
                    CustomSnapShots(count, 2) = Nothing
                End If
            End If
        Next

        ClearPeakFindsOfPlot(SelectedPlot)

        Me.ScatterGraph1.Plots.Item(SelectedPlot).ClearData()

        RefreshNMAxis(CurrentNMAxisColor, False)

        RefreshSaturationWarning()

        RefreshSnapShotAnnotations()

        ' Resetting SelectedPlot to 0 makes later plot-specific menu actions target the primary
        ' spectrum.
        SelectedPlot = 0

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub Label2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.DoubleClick
        ' The extra controls are shown only while the administrator menu is enabled; otherwise the
        ' double-click has no effect.
        If Me.AdministratorToolsToolStripMenuItem.Enabled = True Then
            EnableAllSpectrometerRelatedControls()
            Me.Button8.Visible = True
            Me.Button11.Visible = True
            Me.ToolsToolStripMenuItem.Enabled = True
            Me.rruffeditbox.Visible = True
        End If
    End Sub

    Private Sub ChangeColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeColorToolStripMenuItem.Click

        ' The INI object is created with an empty name and then pointed at the INI file in the
        ' application folder.
        Dim myAPPINI As New IniFile("")
        myAPPINI.SetFileName(App_Path() & "\QuavaLia.ini")

        Dim dialog As New ColorDialog()
        dialog.Color = Me.ScatterGraph1.Plots.Item(SelectedPlot).LineColor

        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.ScatterGraph1.Plots.Item(SelectedPlot).LineColor = dialog.Color
            ' The colour is recorded in the snapshot table for every plot. Only plots 0 and 1 also
            ' save it to the INI file, as a signed ARGB integer; opaque red, for example, is
            ' stored as -65536.
            CustomSnapShots(SelectedPlot, 1) = dialog.Color
            If SelectedPlot = 0 Then
                myAPPINI.WriteInteger("Settings", "Plot0Color", dialog.Color.ToArgb)
            End If
            If SelectedPlot = 1 Then
                myAPPINI.WriteInteger("Settings", "Plot1Color", dialog.Color.ToArgb)
            End If
        End If

        ' These refresh calls run even when the dialog is cancelled.
        RefreshSnapShotAnnotations()
        Me.ScatterGraph1.Refresh()

    End Sub

    Private Sub RemoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem.Click

        ' Only plots 3 and above can be removed; for lower indices the menu item does nothing.
        If SelectedPlot < 3 Then
            Exit Sub
        End If

        Dim rgb = Me.ScatterGraph1.Plots.Item(SelectedPlot).LineColor
        ' This handler clears the snapshot slot by index, resetting all three columns. The
        ' double-click handler instead matches slots by colour.
        If CustomSnapShots(SelectedPlot, 0) = True Then
            CustomSnapShots(SelectedPlot, 0) = False
            CustomSnapShots(SelectedPlot, 1) = Nothing
            CustomSnapShots(SelectedPlot, 2) = Nothing
        End If

        ClearPeakFindsOfPlot(SelectedPlot)

        Me.ScatterGraph1.Plots.Item(SelectedPlot).ClearData()

        RefreshNMAxis(CurrentNMAxisColor, False)

        RefreshSaturationWarning()

        RefreshSnapShotAnnotations()

        SelectedPlot = 0

    End Sub

    Private Sub Label3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.DoubleClick

    End Sub

    Private Sub ShowGridlinesToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowGridlinesToolStripMenuItem2.Click
        ' Both gridline menu items mirror each other. The current Checked state decides the new
        ' state, both items are set to it, and it is saved as the text "True" or "False" under
        ' Settings/Gridlines.
        Dim myAPPINI As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        If ShowGridlinesToolStripMenuItem2.Checked = True Then
            ShowGridlinesToolStripMenuItem2.Checked = False
            ShowGridlinesToolStripMenuItem1.Checked = False
            AdjustGridVisibility(False)
            myAPPINI.WriteString("Settings", "Gridlines", "False")
        Else
            ShowGridlinesToolStripMenuItem2.Checked = True
            ShowGridlinesToolStripMenuItem1.Checked = True
            AdjustGridVisibility(True)
            myAPPINI.WriteString("Settings", "Gridlines", "True")
        End If
    End Sub

    Private Sub ShowGridlinesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowGridlinesToolStripMenuItem1.Click
        Dim myAPPINI As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        If ShowGridlinesToolStripMenuItem1.Checked = True Then
            ShowGridlinesToolStripMenuItem2.Checked = False
            ShowGridlinesToolStripMenuItem1.Checked = False
            AdjustGridVisibility(False)
            myAPPINI.WriteString("Settings", "Gridlines", "False")
        Else
            ShowGridlinesToolStripMenuItem2.Checked = True
            ShowGridlinesToolStripMenuItem1.Checked = True
            AdjustGridVisibility(True)
            myAPPINI.WriteString("Settings", "Gridlines", "True")
        End If
    End Sub

    Private Sub XaxisAsPixelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XaxisAsPixelsToolStripMenuItem.Click
        ' Only the check mark and the ShowXAxisAsPixels flag change here; nothing is redrawn, so
        ' the flag takes effect wherever it is next read.
        If Me.XaxisAsPixelsToolStripMenuItem.Checked = True Then
            Me.XaxisAsPixelsToolStripMenuItem.Checked = False
            ShowXAxisAsPixels = False
        Else
            Me.XaxisAsPixelsToolStripMenuItem.Checked = True
            ShowXAxisAsPixels = True
        End If
    End Sub

    Private Sub DataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress
        Dim i As Integer
        If Char.IsLetter(e.KeyChar) Then
            For i = 0 To DataGridView1.Rows.Count - 1
                ' The comparison ignores case and uses the invariant culture, so typing a letter
                ' jumps to the first row whose fourth cell starts with that letter.
                If DataGridView1.Rows(i).Cells(3).Value.ToString.StartsWith(e.KeyChar.ToString, True, CultureInfo.InvariantCulture) Then
                    DataGridView1.Rows.Item(i).Cells(3).Selected = True
                    ' The selection handler is called directly so the jumped-to row is processed
                    ' at once.
                    DataGridView1_SelectionChanged(Me, EventArgs.Empty)
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub DataGridView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView2.KeyPress
        Dim i As Integer
        If Char.IsLetter(e.KeyChar) Then
            For i = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(i).Cells(3).Value.ToString.StartsWith(e.KeyChar.ToString, True, CultureInfo.InvariantCulture) Then
                    ' The name column depends on the software mode: 3 for Raman, 4 for UVN and
                    ' FTIR. In any other mode no cell is selected, but the selection handler still
                    ' runs.
                    If SoftwareMode = "Ram" Then DataGridView2.Rows.Item(i).Cells(3).Selected = True
                    If SoftwareMode = "UVN" Then DataGridView2.Rows.Item(i).Cells(4).Selected = True
                    If SoftwareMode = "FTIR" Then DataGridView2.Rows.Item(i).Cells(4).Selected = True
                    DataGridView2_SelectionChanged(Me, EventArgs.Empty)
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub OpenAsNewMeasurementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenAsNewMeasurementToolStripMenuItem.Click

        ' The data file loaded into plot 1 is promoted to a new measurement. The result labels,
        ' post-processing log and annotations are reset, plot 1's data is copied into plots 0 and
        ' 4, and plot 1 is then emptied.
        CleanMatchPercentages()
        Me.Label59.Text = "-"
        Me.Label44.Text = "-"
        Me.Label56.Text = "-"
        Me.Label52.Text = "-"
        Me.Label25.Text = "-"
        Me.Label54.Text = "-"
        Me.Label64.Text = "-"
        Me.Label69.Text = "-"
        Me.TextBoxPost.Text = ""
        PostProcessingLog = ""
        Me.ScatterGraph1.Annotations(1).Caption = "Sample: " & Label39.Text & " " & Label23.Text
        AnnotationTextSample = "Sample: " & Label39.Text & " " & Label23.Text
        Me.ScatterGraph1.Annotations(2).Caption = ""
        AnnotationTextReference = ""
        CurrentSpectrumExists = True
        PrimarySpectrum = 0
        Me.ScatterGraph1.Plots.Item(PrimarySpectrum).ClearData()
        Me.ScatterGraph1.Plots.Item(4).ClearData()
        AdjustScaleVisibility(False)
        CurrentSpectrumLaserWavelength = 532

        ' Plot 1's data is read before plot 1 is cleared further down; clearing first would leave
        ' nothing to copy.
        Dim YY As Object = CType(ScatterGraph1.Plots.Item(1), NationalInstruments.UI.XYPlot).GetYData()
        Dim XX As Object = CType(ScatterGraph1.Plots.Item(1), NationalInstruments.UI.XYPlot).GetXData()
        Me.ScatterGraph1.Annotations(1).Caption = "Sample: " & Label39.Text & " " & Label23.Text
        AnnotationTextSample = "Sample: " & Label39.Text & " " & Label23.Text
        Me.ScatterGraph1.Annotations(2).Caption = ""
        AnnotationTextReference = ""
        CurrentSpectrumExists = True
        Me.ScatterGraph1.Plots.Item(PrimarySpectrum).PlotXYAppend(XX, YY)
        Me.ScatterGraph1.Plots.Item(4).PlotXYAppend(XX, YY)

        Me.ToolStripButton17.Enabled = True
        Me.SaveSpectrumToolStripMenuItem.Enabled = True

        ' GetMax runs after the new data is in the primary plot, so it sees the promoted spectrum.
        GetMax()
        Me.ScatterGraph1.Plots.Item(1).ClearData()
        Me.DataGridView1.ClearSelection()

        ' A selected item in ListView1 is required here; with no selection, SelectedItems(0)
        ' throws.
        Me.ScatterGraph1.Caption = System.IO.Path.GetFileName(ListView1.SelectedItems(0).Text)
        AnnotationTextSample = System.IO.Path.GetFileName(ListView1.SelectedItems(0).Text)

        Thread.CurrentThread.Sleep(500)

        ' ReferenceListsLocked is raised while both reference datasets are cleared and refilled
        ' and their columns hidden, and lowered only after that finishes.
        ReferenceListsLocked = True

        Me.Panel1.Visible = False
        Me.Panel2.Visible = False
        Me.Refresh()

        Me.QuavaLiaDataSet.Clear()
        Me.QuavaLiaDataSet2.Clear()
        Me.List1TableAdapter.Fill(Me.QuavaLiaDataSet.List1)
        Me.List2TableAdapter.Fill(Me.QuavaLiaDataSet2.List2)
        ' Columns are hidden after Fill because filling can regenerate the grid's columns.
        Me.DataGridView1.Columns(0).Visible = False
        Me.DataGridView1.Columns(4).Visible = False
        Me.DataGridView2.Columns(0).Visible = False

        ReferenceListsLocked = False

        Me.GroupBox1.Enabled = True
        Me.ToolsToolStripMenuItem.Enabled = True
        Me.TabControl1.SelectTab(0)

        ScatterGraph1.Cursors.Item(0).Visible = False
        Me.CursorLabel.Visible = False
        ClearPeakFinds()
        ' Snapshots are cleared through the menu item's own click handler so that its full
        ' clean-up runs.
        Me.ClearAllSnapshotsToolStripMenuItem1.PerformClick()

        'ch6 w snapshot alignment marker
        Me.ScatterGraph1.Plots.Item(6).ClearData()
        'ch7 w snapshot alignment marker
        Me.ScatterGraph1.Plots.Item(7).ClearData()
        'ch8 w peak find annotations
        Me.ScatterGraph1.Plots.Item(8).ClearData()

        RefreshSaturationWarning()

        Me.ScatterGraph1.Plots.Item(5).Visible = False
        ' The graph returns to range editing with XY zoom as the default, and the trim items are
        ' disabled until a cursor is used again.
        ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.EditRange
        ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomXY
        Me.TrimLeftOfCursorToolStripMenuItem.Enabled = False
        Me.TrimRightOfCursorToolStripMenuItem.Enabled = False
        Me.TrimToolStripMenuItem.Enabled = False
        RefreshNMAxis(CurrentNMAxisColor, False)
        Me.ScatterGraph1.Refresh()
    End Sub

    Private Sub SampleReferenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SampleReferenceToolStripMenuItem.Click

        ' StoreTmp runs before the primary plot is changed, which is why the undo item can be
        ' enabled afterwards.
        StoreTmp()

        ' Both plots' arrays are read before the primary plot is cleared, since ClearData would
        ' empty them.
        Dim YY As Object = CType(ScatterGraph1.Plots.Item(PrimarySpectrum), NationalInstruments.UI.XYPlot).GetYData()
        Dim XX As Object = CType(ScatterGraph1.Plots.Item(PrimarySpectrum), NationalInstruments.UI.XYPlot).GetXData()
        Dim YY1 As Object = CType(ScatterGraph1.Plots.Item(1), NationalInstruments.UI.XYPlot).GetYData()
        Dim XX1 As Object = CType(ScatterGraph1.Plots.Item(1), NationalInstruments.UI.XYPlot).GetXData()

        Me.ScatterGraph1.Plots.Item(PrimarySpectrum).ClearData()

        Dim count As Integer
        Dim maxcount As Integer

        ' Only points present in both spectra are subtracted, and X values come from the primary
        ' plot. For example, with 1000 sample points (UBound 999) and 800 reference points (UBound
        ' 799), 800 points are plotted, and a sample value of 1500 over a reference of 300 becomes
        ' 1200.
        maxcount = UBound(YY)
        If UBound(YY1) < maxcount Then
            maxcount = UBound(YY1)
        End If

        For count = 0 To maxcount
            Me.ScatterGraph1.Plots.Item(PrimarySpectrum).PlotXYAppend(XX(count), YY(count) - YY1(count))
        Next

        Me.UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        Me.ScatterGraph1.Plots.Item(5).Visible = False
        ClearPeakFinds()
        Me.TabControl1.SelectTab(0)
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()

    End Sub

    Private Sub TrimCustomRangeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrimCustomRangeToolStripMenuItem1.Click
        Trimming.Owner = Me
        ' The trimming form is shown before its fields are filled. It receives the current X-axis
        ' range as the default bounds and SelectedPlot as the plot to trim.
        Trimming.Show()
        Trimming.TextBox2.Text = Me.ScatterGraph1.XAxes.Item(0).Range.Minimum
        Trimming.TextBox3.Text = Me.ScatterGraph1.XAxes.Item(0).Range.Maximum
        If SoftwareMode = "UVN" Then
            Trimming.Label2.Text = "nm"
        End If
        Trimming.TextBox1.Text = SelectedPlot
    End Sub

    Private Sub ContextMenuStrip4_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip4.Opening

    End Sub

    Private Sub EditAnnotationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditAnnotationToolStripMenuItem.Click
        EditAnnotation.Owner = Me
        EditAnnotation.Show()
        ' The plot index is passed to the editor. Plots 0 and 1 keep their captions in separate
        ' variables, so their text replaces the snapshot-table value.
        EditAnnotation.txtAnn.Text = SelectedPlot
        EditAnnotation.TextBox1.Text = CustomSnapShots(SelectedPlot, 2)
        If SelectedPlot = 0 Then EditAnnotation.TextBox1.Text = AnnotationTextSample
        If SelectedPlot = 1 Then EditAnnotation.TextBox1.Text = AnnotationTextReference
    End Sub

    Private Sub AboutPelvoVexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutPelvoVexToolStripMenuItem.Click
        About.Owner = Me
        About.Show()
        About.Copyright.Text = "Copyright 2011 - " & CStr(Year(Now)) & "  Contoso Optics Ltd. All Rights reserved."
        ' The bitness shown depends on the running process, not on the operating system.
        If Environment.Is64BitProcess Then
            About.ver.Text = Application.ProductVersion & " (64 bit)"
        Else
            About.ver.Text = Application.ProductVersion & " (32 bit)"
        End If
        About.ipath.Text = App_Path()
        About.tpath.Text = App_Path() & "\Tools"

        ' The serial label is changed only when a spectrometer is connected; otherwise it keeps
        ' its designer text.
        If ConnectedSpectrometer <> "" Then
            About.LabelSN.Text = ConnectedSpectrometer
        End If

    End Sub

    Private Sub DeleteFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteFileToolStripMenuItem.Click
        Dim path As String
        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("No file or folder was selected for deleting.", MsgBoxStyle.OkOnly, "Notice")
            Exit Sub
        End If
        ' Image index 0 marks a folder entry; any other index is treated as a file.
        If ListView1.SelectedItems(0).ImageIndex = 0 Then
            Dim count As Integer = 0
            Dim di As New IO.DirectoryInfo(ReadDir & "\" & ListView1.SelectedItems(0).Text)

            If di.Exists = False Then
                Exit Sub
            End If

            Dim TotalSubfoldersFound As IO.DirectoryInfo
            ' Both subfolders and files are counted, and only a count of zero allows deletion.
            ' Directory.Delete is called without recursion, so it removes only an empty folder.
            For Each TotalSubfoldersFound In di.GetDirectories
                count = count + 1
            Next
            Dim TotalFilesFound As IO.FileInfo
            For Each TotalFilesFound In di.GetFiles
                count = count + 1
            Next
            If count > 0 Then
                MsgBox("There is " & CStr(count) & " subfolders and/or files in the folder. Only empty folders can be deleted.", MsgBoxStyle.OkOnly, "Notice")
            Else
                If MessageBox.Show("Are you sure you want to delete folder " & ListView1.SelectedItems(0).Text & "?", "Delete folder", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    System.IO.Directory.Delete(ReadDir & "\" & ListView1.SelectedItems(0).Text)
                    RefreshMySpectraFolderList()
                End If
            End If
        Else
            path = ReadDir & "/" & ListView1.SelectedItems(0).Text
            If MessageBox.Show("Are you sure you want to move this file to the Recycle Bin?", "Delete File: " & ListView1.SelectedItems(0).Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' Files go to the Recycle Bin. With DoNothing, cancelling an error dialog
                ' simply returns from DeleteFile.
                My.Computer.FileSystem.DeleteFile(path, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                ' The list is refreshed only after a confirmed delete, so the removed file
                ' disappears from view.
                RefreshMySpectraFolderList()
            End If
        End If
    End Sub

End Class 'scan
