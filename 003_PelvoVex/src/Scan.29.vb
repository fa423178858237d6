' Handles menu, toolbar and control events for the Scan form, routing most actions by SoftwareMode
' ("UVN" or "FTIR") or by the selected tab's Tag to menu items, other forms or Module1 routines.
' The snapshot handler copies graph plot 1 into a new plot and records that plot's visibility,
' colour and label in CustomSnapShots under the same index. The lamp handlers reset the
' integration-time limits and enable or disable the wizard button. DrawAnnotation clones a
' template annotation to mark a point on ScatterGraph1.
Imports System.IO
Imports NationalInstruments.UI

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Private Sub OpenAsSnapshotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenAsSnapshotToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        ' The three tab checks are separate Ifs, so only the tab whose Tag matches does anything;
        ' the Files tab snapshots the live plot instead of a library grid row.
        If TabControl1.SelectedTab.Tag = "Library1" Then
            DataViewGrid1OpenSnapShot()
        End If
        If TabControl1.SelectedTab.Tag = "Library2" Then
            DataViewGrid2OpenSnapShot()
        End If
        If TabControl1.SelectedTab.Tag = "Files" Then
            If ListView1.SelectedItems.Count = 0 Then
                MsgBox("No file was selected for opening a snapshot", MsgBoxStyle.OkOnly, "Notice")
                ' The cursor is reset here because Exit Sub skips the reset at the end of the
                ' method.
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' The flag stays True while the plot is added and plot 1 is cleared, and goes back to
            ' False before the annotations are refreshed.
            RefreshNMAxisLocked = True
            Dim yd As Object = ScatterGraph1.Plots.Item(1).GetYData
            Dim xd As Object = ScatterGraph1.Plots.Item(1).GetXData
            ' The clone has its axes set again so the snapshot is drawn against the same axes as
            ' plot 1.
            Dim Plot As ScatterPlot = ScatterGraph1.Plots.Item(1).Clone
            Plot.XAxis = ScatterGraph1.Plots.Item(1).XAxis
            Plot.YAxis = ScatterGraph1.Plots.Item(1).YAxis
            Plot.Visible = True
            ScatterGraph1.Plots.Add(Plot)
            ' After the Add, Count - 1 is the new plot's index, and the same number is used as the
            ' CustomSnapShots row. For example, with plots 0 and 1 present, the new plot is 2 and
            ' takes its colour from row 2, column 1.
            ScatterGraph1.Plots.Item(ScatterGraph1.Plots.Count - 1).LineColor = CustomSnapShots(ScatterGraph1.Plots.Count - 1, 1)
            Dim i As Integer = ScatterGraph1.Plots.Count - 1
            CustomSnapShots(i, 0) = True 'VISIBILITY ON/OFF
            ' The label is Label39, then " - " and Label23 if that is not empty, then ", " and
            ' Label13 if that is not empty. For example, "A", "B" and "" give "A - B".
            Dim Ann As String = Label39.Text
            If Len(Label23.Text) > 0 Then Ann = Ann & " - " & Label23.Text
            If Len(Label13.Text) > 0 Then Ann = Ann & ", " & Label13.Text
            CustomSnapShots(i, 2) = Ann
            ' Plot 1 is cleared only after the snapshot plot has been added.
            ScatterGraph1.Plots(1).ClearData()
            RefreshNMAxisLocked = False
            RefreshSnapShotAnnotations()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ChangeDBIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeDBIDToolStripMenuItem.Click
        DBID.Show()
    End Sub

    Private Sub BackgrouCorrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackgrouCorrToolStripMenuItem.Click
        Module1.BkgCorr(SelectedPlot)
    End Sub

    Private Sub ExportToCrystalSleuthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToCrystalSleuthToolStripMenuItem.Click
        ExportToCrystalSleuth(SelectedPlot)
    End Sub

    Private Sub NumericUpDownAverages_Enter(sender As Object, e As EventArgs) Handles NumericUpDownAverages.Enter

        ' Selecting the whole text lets typed digits replace the value. The Click handlers below
        ' do the same, so the text is selected whether focus comes by keyboard or by mouse.
        Me.NumericUpDownAverages.Select(0, Len(NumericUpDownAverages.Text))

    End Sub

    Private Sub NumericUpDownIntTime_Enter(sender As Object, e As EventArgs) Handles NumericUpDownIntTime.Enter

        Me.NumericUpDownIntTime.Select(0, Len(NumericUpDownIntTime.Text))

    End Sub

    Private Sub NumericUpDownBoxCar_Enter(sender As Object, e As EventArgs) Handles NumericUpDownBoxCar.Enter

        Me.NumericUpDownBoxCar.Select(0, Len(NumericUpDownBoxCar.Text))

    End Sub

    Private Sub NumericUpDownIntTime_Click(sender As Object, e As EventArgs) Handles NumericUpDownIntTime.Click

        Me.NumericUpDownIntTime.Select(0, Len(NumericUpDownIntTime.Text))

    End Sub

    Private Sub NumericUpDownAverages_Click(sender As Object, e As EventArgs) Handles NumericUpDownAverages.Click

        Me.NumericUpDownAverages.Select(0, Len(NumericUpDownAverages.Text))

    End Sub

    Private Sub NumericUpDownBoxCar_Click(sender As Object, e As EventArgs) Handles NumericUpDownBoxCar.Click

        Me.NumericUpDownBoxCar.Select(0, Len(NumericUpDownBoxCar.Text))

    End Sub

    Private Sub btnHalogen_CheckedChanged(sender As Object, e As EventArgs) Handles btnHalogen.CheckedChanged
        ' Outside UVN mode the lamp buttons change nothing.
        If SoftwareMode = "UVN" Then
            If btnHalogen.Checked = True Then
                NumericUpDownStrobe.Enabled = False
                AutoScanUVVisNirToolStripMenuItem.Enabled = True
                ' The Minimum is lowered to 1 before the Value is set to 10, so 10 is inside the
                ' allowed range.
                NumericUpDownIntTime.Minimum = 1
                NumericUpDownIntTime.Increment = 1
                NumericUpDownIntTime.Value = 10

                NumericUpDownStrobe.Value = 1
                ToolStripButton1.Enabled = True 'We do not need to normalize later on so lets enable the wiazard here now
            Else
                NumericUpDownStrobe.Enabled = True
                AutoScanUVVisNirToolStripMenuItem.Enabled = False
                ' Raising the Minimum to 16 first pulls any lower value up to 16. The explicit
                ' Value then fixes it at 16 even if it was higher.
                NumericUpDownIntTime.Minimum = 16
                NumericUpDownIntTime.Increment = 16
                NumericUpDownIntTime.Value = 16 'Set to 16, only capabable of this integration time when changin from 1
                NumericUpDownStrobe.Value = 1
                ' ToolStripButton1 opens the UVN wizard through ToolStripButton1_Click_1, so the
                ' wizard can only be started with the halogen lamp on.
                ToolStripButton1.Enabled = False 'We need to normalize later on so lets disable the wiazard here now
            End If
        End If

    End Sub

    Private Sub btnXenon_CheckedChanged(sender As Object, e As EventArgs) Handles btnXenon.CheckedChanged
        If SoftwareMode = "UVN" Then
            ' This handler reads btnHalogen rather than btnXenon, so whichever lamp button
            ' changes, the settings follow the halogen button's state.
            If btnHalogen.Checked = True Then
                NumericUpDownStrobe.Enabled = False
                NumericUpDownIntTime.Minimum = 1
                NumericUpDownIntTime.Increment = 1
                NumericUpDownIntTime.Value = 10
                NumericUpDownStrobe.Value = 1
                ToolStripButton1.Enabled = True 'We do not need to normalize later on so lets enable the wiazard here now
                AutoScanUVVisNirToolStripMenuItem.Enabled = True
            Else
                NumericUpDownStrobe.Enabled = True
                NumericUpDownIntTime.Minimum = 16
                NumericUpDownIntTime.Increment = 16
                NumericUpDownIntTime.Value = 16 'Set to 16, only capabable of this integration time when changin from 1
                NumericUpDownStrobe.Value = 1
                ToolStripButton1.Enabled = False 'We need to normalize later on so lets disable the wiazard here now
                AutoScanUVVisNirToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub


    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Public Sub ToolStripButton20_Click(sender As Object, e As EventArgs) Handles ToolStripButton20.Click
        ' PerformClick runs the menu item's own handler, so the toolbar button and the menu item
        ' share one code path.
        ScanSourceToolStripMenuItem.PerformClick()
    End Sub

    Public Sub ToolStripButton23_Click(sender As Object, e As EventArgs) Handles ToolStripbuttonScanSample.Click

        If SoftwareMode = "FTIR" Then
            ' If the FTIRScan form already has a window handle, no second scan is started.
            If FTIRScan.IsHandleCreated Then Exit Sub
            FTIRScanSampleToolStripMenuItem.PerformClick()

        Else
            ScanSampleToolStripMenuItem.PerformClick()
        End If
    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If SoftwareMode = "UVN" Then
            UVNWiz.Owner = Me
            UVNWiz.Show()
        End If
        If SoftwareMode = "FTIR" Then
            ' The FTIR wizard is not opened while it or the FTIR scan form already has a window
            ' handle.
            If FTIRWizard.IsHandleCreated Then Exit Sub
            If FTIRScan.IsHandleCreated Then Exit Sub
            FTIRWizard.Owner = Me
            FTIRWizard.Show()
        End If
    End Sub

    Private Sub DiamondColorGradingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DiamondColorGradingToolStripMenuItem.Click
        DiaColor.Owner = Me
        DiaColor.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        'Save To Temp
        'A quick fix shortcut to removing the peak find annotation from a overlaid spectra
        If SoftwareMode = "UVN" Then
            ' UVN stores the current spectrum and removes peak-find annotations; FTIR normalises
            ' instead. Each branch shows the wait cursor while it runs.
            Me.Cursor = Cursors.WaitCursor
            StoreTmp()
            ClearPeakFinds()
            Me.Cursor = Cursors.Default
        ElseIf SoftwareMode = "FTIR" Then
            Me.Cursor = Cursors.WaitCursor
            Normalize()
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim FBD As New FolderBrowserDialog
        Dim DialogResult As DialogResult

        FBD.Description = "Select MySpectra- Folder"
        ' The dialog opens at the current ReadDir. Cancelling leaves ReadDir, the list and the ini
        ' file unchanged.
        FBD.SelectedPath = ReadDir
        DialogResult = FBD.ShowDialog()
        If DialogResult = Windows.Forms.DialogResult.OK Then
            ReadDir = FBD.SelectedPath
            ListView1.Items.Clear()
            RefreshMySpectraFolderList()
            Dim IniFile As New IniFile(Module1.App_Path() & "\" & "QuavaLia.ini")
            ' The Settings/MySpectraFolder key in the ini file beside the application is written
            ' with the current MySpectraFolder value.
            IniFile.WriteString("Settings", "MySpectraFolder", MySpectraFolder)
        End If
    End Sub

    Private Sub btnFindPeaks_Click(sender As Object, e As EventArgs) Handles btnFindPeaks.Click
        If SoftwareMode = "UVN" Then
            ' Each mode runs its own peak-finding menu item; other modes do nothing.
            CalculatePeakLocationsInNanometersToolStripMenuItem.PerformClick()
        ElseIf SoftwareMode = "FTIR" Then
            FindPeaksToolStripMenuItem.PerformClick()
        End If
    End Sub


    ''' <summary>
    ''' Clones XyPointAnnotation1 as a template, so style settings come from it. Because the clone
    ''' is typed Object, its members are resolved at run time. Every annotation made here has the
    ''' Tag "PeakFind0". The tooltip joins the coordinates with a comma: for example, X=532.1 and
    ''' Y=0.8 give "532.1,0.8". The caption is offset by 0 horizontally and -34 vertically from the
    ''' point.
    ''' </summary>
    Public Sub DrawAnnotation(X As Double, Y As Double, Caption As String)
        'Add Annotations
        Dim NewAnn As Object = XyPointAnnotation1.Clone

        NewAnn.visible = True
        NewAnn.Tag = "PeakFind0"
        NewAnn.SetPosition(X, Y)
        NewAnn.tooltip = CStr(X) & "," & CStr(Y)
        NewAnn.caption = Caption
        ScatterGraph1.Annotations.Add(NewAnn)
        NewAnn.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, 0, -34)
    End Sub
End Class
