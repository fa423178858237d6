' Handles a button click that, depending on SoftwareMode, either hands off to the Crystal Sleuth
' export menu item or smooths the primary spectrum in place and resets the views. The UVN and FTIR
' branches run identical steps, and the cursor shows busy for the whole handler.
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        If SoftwareMode = "Ram" Then ExportToCrystalSleuthToolStripMenuItem1.PerformClick()
        If SoftwareMode = "UVN" Then
            ' StoreTmp runs before smoothing so that the undo item enabled below has a prior state
            ' to restore.
            StoreTmp()
            SavGolSmooth(PrimarySpectrum, 12, True)
            PostProcessingLog &= "SavGol25 "
            UndoSpectrumModificationsToolStripMenuItem.Enabled = True
            RefreshNMAxis(CurrentNMAxisColor, False)
            ScatterGraph1.Plots(5).Visible = False
            ClearPeakFinds()
            RefreshSaturationWarning()
            TabControl1.SelectTab(0)
        End If
        ' This repeats the UVN branch step for step, so an edit to either branch should be copied
        ' to the other.
        If SoftwareMode = "FTIR" Then
            StoreTmp()
            SavGolSmooth(PrimarySpectrum, 12, True)
            PostProcessingLog &= "SavGol25 "
            UndoSpectrumModificationsToolStripMenuItem.Enabled = True
            RefreshNMAxis(CurrentNMAxisColor, False)
            ScatterGraph1.Plots(5).Visible = False
            ClearPeakFinds()
            RefreshSaturationWarning()
            TabControl1.SelectTab(0)
        End If
        Me.Cursor = Cursors.Default
    End Sub

End Class
