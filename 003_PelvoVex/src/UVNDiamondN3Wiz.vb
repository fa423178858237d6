''' <summary>
''' Colorless diamond screening in UV-Vis-NIR mode: looks for the N3 absorption peak at 415 nm.
''' Start runs the exposure pre-scan, a dark scan and a sample scan one after the other; those
''' windows stay invisible while this one is open. Full then calls N3Calculate, which turns the
''' sample into absorbance against the stored light source spectrum and reports whether the N3
''' peak is present. A light source spectrum must exist (the AutoScan wizard records one).
''' </summary>
Public Class UVNDiamondN3Wiz

    ' 0 = idle, 1 = pre-scan running, 2 = dark scan running, 3 = sample scan running.
    Private WaitStep As Integer = 0
    Private CaptionBeforePreScan As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If WaitStep <> 0 Then Exit Sub
        If UVNWizPreviousSourceSpectrumExists = False Then
            LabelResult.Text = "No light source spectrum has been recorded. Run the UV-Vis-NIR AutoScan once, then start the screening again."
            Exit Sub
        End If

        Button1.Enabled = False
        UseUVOption = True
        LabelResult.Text = "Finding the integration time..."
        LabelResult.Refresh()

        WaitStep = 1
        CaptionBeforePreScan = Scan.ScatterGraph1.Caption
        Probe.Succeeded = False
        Scan.PreScanuvvisnirToolStripMenuItem_Click(Scan, EventArgs.Empty)
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Starts the next measurement once the window of the running one has closed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Select Case WaitStep
            Case 1
                If PreScan.IsHandleCreated Or Probe.IsHandleCreated Then Exit Sub
                If Scan.btnXenon.Checked = False And (Scan.ScatterGraph1.Caption = CaptionBeforePreScan Or Not Scan.ScatterGraph1.Caption.StartsWith("PreScan")) Then
                    StopRun("The measurement was stopped.")
                    Exit Sub
                End If
                If Scan.btnXenon.Checked = True And Probe.Succeeded = False Then
                    StopRun("The measurement was stopped.")
                    Exit Sub
                End If
                WaitStep = 2
                LabelResult.Text = "Acquiring the dark spectrum..."
                LabelResult.Refresh()
                ' Dark sets this when it completes, so a cancelled dark scan leaves -1.
                LatestDarkSpectrumIntegrationtime = -1
                Scan.DarkSpectrumToolStripMenuItem_Click(Scan, EventArgs.Empty)
            Case 2
                If Dark.IsHandleCreated Then Exit Sub
                If LatestDarkSpectrumIntegrationtime <> Scan.NumericUpDownIntTime.Value Then
                    StopRun("The measurement was stopped.")
                    Exit Sub
                End If
                WaitStep = 3
                LabelResult.Text = "Acquiring the sample spectrum..."
                LabelResult.Refresh()
                Full.Owner = Scan
                Full.Show()
                Full.AcquireSpectrum(CInt(Scan.NumericUpDownAverages.Value), "Sample")
            Case 3
                ' Full stays open until N3Calculate; it closes by itself only when cancelled.
                If Full.IsHandleCreated Then Exit Sub
                StopRun("The measurement was stopped.")
        End Select
    End Sub

    Private Sub StopRun(ByVal Message As String)
        Timer1.Stop()
        WaitStep = 0
        UseUVOption = UseUVBeforeOpeningUVNDiamond3Wiz
        LabelResult.Text = Message
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Called by Full when the sample spectrum is ready.
    ''' </summary>
    Public Sub N3Calculate()
        Timer1.Stop()
        WaitStep = 0
        If Full.IsHandleCreated Then Full.Close()

        ' The sample counts are divided by the light source counts (UvVisNirSpectrum columns 3
        ' and 2) to give absorbance in plot 0.
        Scan.ToolStripButton18_Click_1(Scan, EventArgs.Empty)

        If Scan.TestForUVNPeak(0, 410, 420, 414.7, 415.9) Then
            LabelResult.Text = "N3 absorption peak at 415 nm detected." & vbCrLf &
                "Almost all natural colorless to near colorless diamonds show it; it has not been found in equally colored synthetic diamonds."
            LabelResult.ForeColor = Color.ForestGreen
        Else
            LabelResult.Text = "No N3 absorption peak at 415 nm." & vbCrLf & "Refer the stone for further testing."
            LabelResult.ForeColor = Color.Red
        End If

        UseUVOption = UseUVBeforeOpeningUVNDiamond3Wiz
        Button1.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub UVNDiamondN3Wiz_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Timer1.Stop()
        UseUVOption = UseUVBeforeOpeningUVNDiamond3Wiz
        If Scan.NumericUpDownAverages.Value <> AveragesBeforeOpeningUVNDiamond3Wiz Then
            Scan.NumericUpDownAverages.Value = AveragesBeforeOpeningUVNDiamond3Wiz
        End If
    End Sub

End Class
