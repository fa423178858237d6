''' <summary>
''' Tip before an FTIR background scan. Scan background starts it the same way as the toolbar
''' button; FTIRScan closes this tip when the scan starts.
''' </summary>
Public Class TipFTIRBkg

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FTIRScan.IsHandleCreated Then Exit Sub
        FTIRScan.Owner = Scan
        FTIRScan.Show()
        FTIRScan.ScanFTIRSpectrumThreaded(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
