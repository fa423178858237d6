''' <summary>
''' Lists the snapshot plots of the main graph (plot 9 and up, CustomSnapShots(i, 0) = True).
''' Checking or unchecking an entry shows or hides that plot; Remove selected clears the
''' selected snapshot the same way Clear › All Snapshots clears each one.
''' </summary>
Public Class Snapshots

    ' SnapshotPlots(i) is the plot of the list's entry i.
    Private SnapshotPlots() As Integer
    Private Filling As Boolean = False

    Private Sub Snapshots_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillList()
    End Sub

    Private Sub FillList()
        Filling = True
        CheckedListBox1.Items.Clear()
        For i As Integer = 9 To Math.Min(UBound(CustomSnapShots), Scan.ScatterGraph1.Plots.Count - 1)
            If CustomSnapShots(i, 0) = True Then
                Dim Name As String = "Snapshot " & (i - 8)
                If TypeOf CustomSnapShots(i, 2) Is String AndAlso CStr(CustomSnapShots(i, 2)) <> "" Then
                    Name = Name & ": " & CStr(CustomSnapShots(i, 2))
                End If
                ReDim Preserve SnapshotPlots(CheckedListBox1.Items.Count)
                SnapshotPlots(CheckedListBox1.Items.Count) = i
                CheckedListBox1.Items.Add(Name, Scan.ScatterGraph1.Plots(i).Visible)
            End If
        Next
        Filling = False
    End Sub

    Private Sub CheckedListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        If Filling Then Exit Sub
        Scan.ScatterGraph1.Plots(SnapshotPlots(e.Index)).Visible = (e.NewValue = CheckState.Checked)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckedListBox1.SelectedIndex < 0 Then Exit Sub
        Dim Sp As Integer = SnapshotPlots(CheckedListBox1.SelectedIndex)
        ClearPeakFindsOfPlot(Sp)
        Scan.ScatterGraph1.Plots(Sp).ClearData()
        CustomSnapShots(Sp, 0) = False
        CustomSnapShots(Sp, 2) = vbNull
        RefreshSnapShotAnnotations()
        FillList()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
