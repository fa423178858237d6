' Filters the library list and handles several menu commands on the scan form. Each key release in
' TextBox5 rebuilds the filter on List2BindingSource. The filter is a base filter chosen by
' SoftwareMode plus a LIKE clause on Expr1. ButtonFilter2 restores that base filter. The other
' handlers open owned windows, start a screening acquisition, check for library updates, clear
' custom snapshots and print.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Text
Imports Extensions
Imports System.Math
Imports System.Windows
Imports Thorlabs.PM100D_32.Interop

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes characters that have special meaning in a DataView filter. Brackets, asterisk and
    ''' percent are wrapped in brackets so they match literally. A single quote is doubled so it
    ''' cannot end the string literal. For example, "a*b'c" becomes "a[*]b''c".
    ''' </summary>
    Private Shared Function EscapeFilterText(ByVal value As String) As String
        Dim sb As New StringBuilder()
        For Each c As Char In value
            Select Case c
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function

    Private Sub TextBox5_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyUp
        FiltersKeyIsDown = False
        If SoftwareMode = "Ram" Then
            ' Skips rebuilding the filter when the text equals the stored latest filter text for
            ' the current mode.
            If LatestBroadFilter = TextBox5.Text Then
                Exit Sub
            End If
        End If

        ' FTIR and UVN share the DRIFT base filter. In any other mode, the filter is left
        ' unchanged.
        If SoftwareMode = "FTIR" Or SoftwareMode = "UVN" Then
            If LatestDRIFTFilter = TextBox5.Text Then
                Exit Sub
            End If
        End If


        If SoftwareMode = "Ram" Then
            If Not TextBox5.Text = "" Then
                ButtonFilter2.Enabled = True
                ' Wildcards on both sides give a contains match, so typing "ab" appends " AND
                ' Expr1 LIKE '*ab*'". The clear button is enabled only while there is text.
                List2BindingSource.Filter = BaseBroadFilter & " AND Expr1 LIKE '*" & EscapeFilterText(TextBox5.Text) & "*'"
            Else
                ButtonFilter2.Enabled = False
                List2BindingSource.Filter = BaseBroadFilter
            End If
        End If

        If SoftwareMode = "FTIR" Or SoftwareMode = "UVN" Then
            If Not TextBox5.Text = "" Then
                ButtonFilter2.Enabled = True
                List2BindingSource.Filter = BaseDRIFTFilter & " AND Expr1 LIKE '*" & EscapeFilterText(TextBox5.Text) & "*'"
            Else
                ButtonFilter2.Enabled = False
                List2BindingSource.Filter = BaseDRIFTFilter
            End If
        End If
    End Sub


    ''' <summary>
    ''' Public, so other code can reset the filter this way. Clearing the text and the filter
    ''' together keeps the two in step, and focus returns to the grid.
    ''' </summary>
    Public Sub ButtonFilter2_Click(sender As Object, e As EventArgs) Handles ButtonFilter2.Click
        TextBox5.Text = ""

        If SoftwareMode = "Ram" Then
            List2BindingSource.Filter = BaseBroadFilter
        End If
        If SoftwareMode = "FTIR" Or SoftwareMode = "UVN" Then
            List2BindingSource.Filter = BaseDRIFTFilter
        End If


        ButtonFilter2.Enabled = False
        DataGridView2.Focus()


    End Sub

    Private Sub NatDiamondPLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NatDiamondPLToolStripMenuItem.Click

        ' Acts only in UVN mode. It sets PhotoBleachingMode and configures Full's labels and plot
        ' 1 before the acquisition starts.
        If SoftwareMode = "UVN" Then
            PhotoBleachingMode = True
            Full.Owner = Me
            Full.Show()
            Full.Label4.Visible = False
            Full.Tank1.Visible = False
            Full.Text = "Natural Diamond Screening"
            Full.Label1.Text = "Note! Only colors from D to N can be tested."
            Full.Label2.Text = "Natural Diamond Screening"
            Full.ScatterGraph1.Plots(1).Visible = True
            Full.Label5.Text = "Point the probe on sample"
            Full.Button1.Text = "Abort"

            Dim StartSampleNo As Integer = 0
            ' This fixed value is passed as the starting sample number to Full.AcquireSpectrum in
            ' Normal mode.
            StartSampleNo = 100000000


            Full.AcquireSpectrum(StartSampleNo, "Normal")

        End If

    End Sub

    Private Sub AsyncUpdateCheckToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsyncUpdateCheckToolStripMenuItem.Click
        LibraryUpdateAsync.Show()
        LibraryUpdateAsync.CheckLibraryVersion()
    End Sub

    Private Sub LibraryUpdateAvailableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibraryUpdateAvailableToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        OpenLibraryUpdate(False)
        Cursor = Cursors.Default
    End Sub

    Private Sub TempTool1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TempTool1ToolStripMenuItem.Click
        LaserPowerMeter.Owner = Me
        LaserPowerMeter.Show()
    End Sub

    Private Sub AllSnapshotsPeakLocationsLabelsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllSnapshotsPeakLocationsLabelsToolStripMenuItem.Click

        Cursor = Cursors.WaitCursor

        ' Walks CustomSnapShots from row 9 to the upper bound of its first dimension, so rows
        ' below 9 are never touched. Only rows whose column 0 is True have their peak finds and
        ' plot data cleared. Those rows are then marked inactive and their column 2 is emptied.
        For kkk = 9 To UBound(CustomSnapShots, 1) Step 1
            If CustomSnapShots(kkk, 0) = True Then
                ClearPeakFindsOfPlot(kkk)
                ScatterGraph1.Plots(kkk).ClearData()
                CustomSnapShots(kkk, 0) = False
                CustomSnapShots(kkk, 2) = Nothing
            End If
        Next

        ' Once the snapshots are cleared, the annotations are refreshed, the state is stored and
        ' the remaining peak finds are cleared.
        RefreshSnapShotAnnotations()
        StoreTmp()
        ClearPeakFinds()

        Cursor = Cursors.Default

    End Sub

    Private Sub AllSnapshotsPeakLocationsLabelsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AllSnapshotsPeakLocationsLabelsToolStripMenuItem1.Click
        ' Reuses the first menu item's handler through PerformClick, so both items behave the
        ' same.
        AllSnapshotsPeakLocationsLabelsToolStripMenuItem.PerformClick()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        PrintSpectrum()
    End Sub
End Class
