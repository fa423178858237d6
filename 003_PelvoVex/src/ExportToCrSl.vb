''' <summary>
''' Layout and controls are defined in the designer partial class. Export sends the spectrum as it
''' is to CrystalSleuth, Modify &amp; Export sends the resolution-enhanced spectrum; both run Scan's
''' export menu items.
''' </summary>
Public Class ExportToCrSl

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Scan.ExportToCrystalSleuthToolStripMenuItem1.PerformClick()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Scan.Export2ndDerivativeToCrystalSleuthToolStripMenuItem1.PerformClick()
        Me.Close()
    End Sub

End Class
