''' <summary>
''' FTIR AutoScan: the user picks the measurement type and Start acquires the background.
''' FTIRAutoScanMode ("abs", "trans" or "refl") then makes FTIRScan show
''' TipFTIRBkgCompletedAT for the sample step, and Scan.ComboBoxFTIRResult selects the result
''' the sample scan computes. FTIRScan closes this window when it loads.
''' </summary>
Public Class FTIRWizard

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButtonAbs.Checked = True Then
            FTIRAutoScanMode = "abs"
            Scan.ComboBoxFTIRResult.SelectedItem = "Absorption"
        ElseIf RadioButtonTrans.Checked = True Then
            FTIRAutoScanMode = "trans"
            Scan.ComboBoxFTIRResult.SelectedItem = "Transmission"
        Else
            FTIRAutoScanMode = "refl"
            Scan.ComboBoxFTIRResult.SelectedItem = "Specular reflectance"
        End If

        If FTIRScan.IsHandleCreated Then Exit Sub
        FTIRScan.Owner = Scan
        FTIRScan.Show()
        FTIRScan.ScanFTIRSpectrumThreaded(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FTIRAutoScanMode = "none"
        Me.Close()
    End Sub

End Class
