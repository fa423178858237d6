''' <summary>
''' Lists the hits of the weighted polymer peak analysis (ModuleSPAM fills ListView1: ID, points,
''' substance).
''' </summary>
Public Class PeakResults

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
