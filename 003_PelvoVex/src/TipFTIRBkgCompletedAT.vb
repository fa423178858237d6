''' <summary>
''' Shown by FTIRScan when the background of an FTIR AutoScan is done. LabelAT tells what to do
''' for absorption and transmission, LabelRefl (moved over LabelAT by the caller) for
''' reflectance. Scan sample starts the sample scan, which closes this window; Cancel ends the
''' AutoScan.
''' </summary>
Public Class TipFTIRBkgCompletedAT

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Scan.FTIRScanSampleToolStripMenuItem_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FTIRAutoScanMode = "none"
        Me.Close()
    End Sub

End Class
