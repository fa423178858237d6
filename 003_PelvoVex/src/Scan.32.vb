' Menu and list-view handlers for the scan form, all working on the plots of ScatterGraph1. One
' handler smooths the first plot at the cursor X and redraws it, and another runs peak finding on
' either the cursor's plot or the selected plot. A double-click in the list view either moves
' through folders and drives or loads a file. A loaded file goes into plot 1, is copied into a new
' snapshot plot described by the matching row of CustomSnapShots, and plot 1 is then cleared. The
' remaining handlers open helper forms.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.IO

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Private Sub RemovePeakToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemovePeakToolStripMenuItem.Click
        Dim yt As Object 'y-Temp
        Dim xt As Object 'x-Temp
        Dim xc As Integer
        Dim dt As Integer

        ' X and Y come back as untyped arrays read by the same index; yt is changed in place and
        ' the plot is rebuilt from it afterwards.
        yt = ScatterGraph1.Plots(0).GetYData
        xt = ScatterGraph1.Plots(0).GetXData

        Dim i As Integer
        ' The first and last indices are skipped so that both neighbours exist, which leaves a
        ' match at either end unchanged. Matching uses exact equality with LatestCursorPosX.
        For i = 1 To UBound(xt) - 1
            If xt(i) = LatestCursorPosX Then
                ' Replaces every inner point whose X equals the cursor X with the mean of its two
                ' neighbours. For example, neighbours 100 and 140 give 120.
                yt(i) = (yt(i - 1) + yt(i + 1)) / 2
            End If
        Next

        ' The edited values reach the graph only by clearing the plot and appending every point
        ' again, from index 0 through UBound(xt).
        ScatterGraph1.Plots(0).ClearData()

        dt = UBound(xt)
        For xc = 0 To dt
            ScatterGraph1.Plots(0).PlotXYAppend(xt(xc), yt(xc))
        Next xc

    End Sub

    Private Sub ShutterTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutterTestToolStripMenuItem.Click
        ShutterTest.Show()
    End Sub

    Private Sub SystemEngineerMaintenanceModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemEngineerMaintenanceModeToolStripMenuItem.Click
        Admin.Owner = Me
        Admin.Show()

    End Sub

    Private Sub PixelSpectrumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PixelSpectrumToolStripMenuItem.Click
        PixelSpectrum.Show()

        ' In UVN mode two buttons on PixelSpectrum are disabled after the form is shown.
        If SoftwareMode = "UVN" Then
            PixelSpectrum.Button5.Enabled = False
            PixelSpectrum.Button6.Enabled = False
        End If
    End Sub

    Private Sub USBProgrammerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USBProgrammerToolStripMenuItem.Click
        USBProgrammer.Show()
    End Sub

    Private Sub ShutterCycleTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutterCycleTestToolStripMenuItem.Click
        ShutterTest.Show()
    End Sub

    Private Sub FindPeaksnmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindPeaksnmToolStripMenuItem.Click
        Dim SpecType As Integer

        ' SpecType is 1 for Raman and 2 for any other spectrum type.
        If CurrentSpectrumType = enumSpectrum.Raman Then
            SpecType = 1
        Else
            SpecType = 2
        End If


        If ScatterGraph1.Cursors(0).Visible = True Then
            ' When the cursor is visible, plots 1 to 8 are left alone. For example, plot 3 returns
            ' at once, while plot 0 or plot 10 is cleared and searched in mode 1.
            If LatestCursorPlotNumber <> 0 And LatestCursorPlotNumber < 9 Then
                Exit Sub
            Else
                Call ClearPeakFindsOfPlot(LatestCursorPlotNumber)
                SPAMFindPeaks(LatestCursorPlotNumber, SpecType, 1)
            End If
        Else
            ' Without a visible cursor, SelectedPlot is searched in mode 2 instead.
            Call ClearPeakFindsOfPlot(SelectedPlot)
            SPAMFindPeaks(SelectedPlot, SpecType, 2)

        End If

    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim FileItem As String
        Dim CSMX As Object
        Dim CSMY As Object
        Dim tSPAM As ScatterPlot

        Dim DestPlot As Integer

        Dim CSMName As String

        ' The image index of the selected item gives its kind: 1 is the parent entry, 0 a
        ' bracketed folder, 3 a drive, and anything else a file.
        FileItem = ListView1.SelectedItems(0).Text

        If ListView1.SelectedItems(0).ImageIndex = 1 Then
            Dim strDirectory As String
            strDirectory = ReadDir
            ' At a drive root GetParent returns Nothing, so ToString throws, and the list falls
            ' back to ".." plus every ready drive.
            Try
                ReadDir = Directory.GetParent(strDirectory).ToString
                ListView1.Items.Clear()
                RefreshMySpectraFolderList()
            Catch ex As Exception
                ListView1.Items.Clear()
                ListView1.Items.Add("..", 1)
                For Each Drive As IO.DriveInfo In System.IO.DriveInfo.GetDrives()
                    If Drive.IsReady = True Then
                        ListView1.Items.Add(Drive.Name, 3)
                    End If
                Next
            End Try
        ElseIf ListView1.SelectedItems(0).ImageIndex = 0 Then
            ' Removing the brackets turns "[Data]" into "Data", which is then appended to ReadDir
            ' after a backslash.
            FileItem = Replace(FileItem, "[", "")
            FileItem = Replace(FileItem, "]", "")
            ReadDir = ReadDir & "\" & FileItem
            ListView1.Items.Clear()
            RefreshMySpectraFolderList()
        ElseIf ListView1.SelectedItems(0).ImageIndex = 3 Then
            ListView1.Items.Clear()
            ReadDir = FileItem
            RefreshMySpectraFolderList()
        Else
            Me.Cursor = Cursors.WaitCursor
            ' The snapshot takes whatever this call leaves in plot 1.
            FileItemChanged()
            CSMY = ScatterGraph1.Plots(1).GetYData
            CSMX = ScatterGraph1.Plots(1).GetXData
            tSPAM = ScatterGraph1.Plots(1).Clone
            ' The clone is given plot 1's axes so that both draw on the same scales.
            tSPAM.XAxis = CType(ScatterGraph1.Plots(1), XYPlot).XAxis
            tSPAM.YAxis = CType(ScatterGraph1.Plots(1), XYPlot).YAxis
            CType(tSPAM, ControlEntity).Visible = True
            ScatterGraph1.Plots.Add(tSPAM)
            ' The new plot's index, Count - 1, picks its row in CustomSnapShots: column 1 holds
            ' the colour, column 0 the in-use flag and column 2 the label. With four plots already
            ' present, the new plot is index 4 and uses row 4.
            ScatterGraph1.Plots(ScatterGraph1.Plots.Count - 1).LineColor = CustomSnapShots(ScatterGraph1.Plots.Count - 1, 1)
            DestPlot = ScatterGraph1.Plots.Count - 1
            CustomSnapShots(DestPlot, 0) = True
            ' The label is Label39's text, followed by " - " and Label23 and then ", " and
            ' Label13, each part added only when that label is non-empty.
            CSMName = Label39.Text
            If (Len(Label23.Text)) > 0 Then
                CSMName = CSMName & " - " & Label23.Text
            End If
            If (Len(Label13.Text)) > 0 Then
                CSMName = CSMName & ", " & Label13.Text
            End If
            CustomSnapShots(DestPlot, 2) = CSMName
            ' Once plot 1 is cleared, the loaded data remains only in the new snapshot plot.
            ScatterGraph1.Plots(1).ClearData()
            RefreshSnapShotAnnotations()
            Me.Cursor = Cursors.Default
        End If

    End Sub
End Class
