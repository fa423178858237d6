''' <summary>
''' Start window of the FTIR mode when AutoConnect is set. Connect runs the FTIR connection
''' (which checks the FTIR licence and closes this window); Work offline just closes it.
''' </summary>
Public Class FTIRApp

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Scan.ConnectFTIRspectrometerToolStripMenuItem_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
