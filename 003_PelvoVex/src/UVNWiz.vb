''' <summary>
''' UV-Vis-NIR AutoScan wizard. UVNWizStage follows the steps:
''' 0 settings, 1 ready for the light source, 2 light source pre-scan, 3 light source dark scan,
''' 4 light source scan, 5 ready for the sample, 6 sample pre-scan and dark scan, 7 sample scan.
''' Next (Button2) moves on. Dark presses Button2 when a dark scan of the wizard is done; the
''' end of a pre-scan or of the light source scan is noticed by Timer1 when its window closes.
''' Full finishes stage 7 (absorbance or transmittance, trim, UV cut-out) and closes the wizard.
''' </summary>
Public Class UVNWiz

    ' True while a pre-scan or a light source scan runs; Next is ignored meanwhile.
    Private WaitingForForms As Boolean = False
    ' True while the sample dark scan of stage 6 runs.
    Private SampleDarkRunning As Boolean = False
    Private CaptionBeforePreScan As String

    Private Sub UVNWiz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UVNWizStage = 0
        If UVNWizLatestTrimMax > UVNWizLatestTrimMin Then
            SetValue(TrimMin, UVNWizLatestTrimMin)
            SetValue(TrimMax, UVNWizLatestTrimMax)
        Else
            SetValue(TrimMin, UVNMinWavelenght)
            SetValue(TrimMax, UVNMaxWavelenght)
        End If
        If UVNWizLatestPreAveraging > 0 Then SetValue(NumericUpDownSpecAve, UVNWizLatestPreAveraging)
        SetValue(NumericUpDownUVCutout, UVCutout)
        If UVNWizLatestDisplayResultsMode = 2 Then
            RadioButtonTRA.Checked = True
        Else
            RadioButtonABS.Checked = True
        End If
        CheckBoxUsePreviousSource.Enabled = UVNWizPreviousSourceSpectrumExists
        CheckBoxUsePreviousSource.Checked = UVNWizPreviousSourceSpectrumExists And UVNWizPreviousSourceChecked
        ShowStep("Step 1/5 - Settings: choose the wavelength range and the result, then click Next.")
    End Sub

    Private Sub SetValue(ByVal Control As NumericUpDown, ByVal Value As Double)
        Dim v As Decimal = CDec(Value)
        If v < Control.Minimum Then v = Control.Minimum
        If v > Control.Maximum Then v = Control.Maximum
        Control.Value = v
    End Sub

    Private Sub ShowStep(ByVal Text As String)
        LabelStep.Text = Text
        LabelStep.Refresh()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If WaitingForForms Then Exit Sub
        NextStep()
    End Sub

    Private Sub NextStep()
        Select Case UVNWizStage
            Case 0
                UVNWizLatestTrimMin = TrimMin.Value
                UVNWizLatestTrimMax = TrimMax.Value
                UVNWizLatestPreAveraging = CInt(NumericUpDownSpecAve.Value)
                UVCutout = NumericUpDownUVCutout.Value
                If RadioButtonABS.Checked Then UVNWizLatestDisplayResultsMode = 1 Else UVNWizLatestDisplayResultsMode = 2
                UVNWizPreviousSourceChecked = CheckBoxUsePreviousSource.Checked
                GroupBox1.Enabled = False
                If CheckBoxUsePreviousSource.Checked And UVNWizPreviousSourceSpectrumExists Then
                    UVNWizStage = 5
                    ShowStep("Step 4/5 - Sample: place the sample in the sample chamber, close the lid and click Next.")
                Else
                    UVNWizStage = 1
                    ShowStep("Step 2/5 - Light source: empty the sample chamber, close the lid and click Next.")
                End If

            Case 1
                UVNWizStage = 2
                ShowStep("Step 3/5 - Light source: finding the integration time...")
                StartPreScan()

            Case 2
                UVNWizStage = 3
                ShowStep("Step 3/5 - Light source: acquiring the dark spectrum...")
                StartDark()

            Case 3
                ' Dark has just finished; a press while it runs is ignored.
                If LatestDarkSpectrumIntegrationtime < 0 Then Exit Sub
                ' The light source dark spectrum is kept in column 10 for a sample measured with
                ' the same integration time.
                For i As Integer = 0 To UBound(CurrentSpectrum, 1)
                    CurrentSpectrum(i, 10) = CurrentSpectrum(i, 3)
                Next
                UVNWizLatestLightSourceDarkSpectrumIntegrationTime = LatestDarkSpectrumIntegrationtime
                UVNWizStage = 4
                ShowStep("Step 3/5 - Light source: acquiring the light source spectrum...")
                Scan.wrapper.setScansToAverage(spectrometerIndex, UVNWizLatestPreAveraging)
                Scan.ScanSourceToolStripMenuItem_Click(Scan, EventArgs.Empty)
                WaitForForms()

            Case 4
                UVNWizStage = 5
                ShowStep("Step 4/5 - Sample: place the sample in the sample chamber, close the lid and click Next.")

            Case 5
                If CheckBoxSameIntegrationTime.Checked And UVNWizLatestLightSourceDarkSpectrumIntegrationTime > 0 Then
                    Scan.NumericUpDownIntTime.Value = CDec(UVNWizLatestLightSourceDarkSpectrumIntegrationTime)
                    Scan.wrapper.setIntegrationTime(spectrometerIndex, Scan.NumericUpDownIntTime.Value * 1000)
                    StartSample()
                Else
                    UVNWizStage = 6
                    SampleDarkRunning = False
                    ShowStep("Step 5/5 - Sample: finding the integration time...")
                    StartPreScan()
                End If

            Case 6
                If SampleDarkRunning = False Then
                    SampleDarkRunning = True
                    ShowStep("Step 5/5 - Sample: acquiring the dark spectrum...")
                    StartDark()
                Else
                    If LatestDarkSpectrumIntegrationtime < 0 Then Exit Sub
                    SampleDarkRunning = False
                    StartSample()
                End If

        End Select
    End Sub

    Private Sub StartPreScan()
        CaptionBeforePreScan = Scan.ScatterGraph1.Caption
        Probe.Succeeded = False
        Scan.wrapper.setScansToAverage(spectrometerIndex, 1)
        Scan.PreScanuvvisnirToolStripMenuItem_Click(Scan, EventArgs.Empty)
        WaitForForms()
    End Sub

    Private Sub StartDark()
        ' Dark sets this when it completes, so a press of Next before that is told apart.
        LatestDarkSpectrumIntegrationtime = -1
        Scan.wrapper.setScansToAverage(spectrometerIndex, UVNWizLatestPreAveraging)
        Scan.DarkSpectrumToolStripMenuItem_Click(Scan, EventArgs.Empty)
    End Sub

    Private Sub StartSample()
        UVNWizStage = 7
        ShowStep("Step 5/5 - Sample: acquiring the sample spectrum...")
        Scan.wrapper.setScansToAverage(spectrometerIndex, UVNWizLatestPreAveraging)
        Scan.ScanSampleToolStripMenuItem_Click(Scan, EventArgs.Empty)
    End Sub

    Private Sub WaitForForms()
        WaitingForForms = True
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Moves on when the pre-scan (PreScan or, with the xenon source, Probe) or the light source
    ''' scan has closed. A pre-scan that was stopped ends the wizard.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If PreScan.IsHandleCreated Or Probe.IsHandleCreated Or Full.IsHandleCreated Then Exit Sub
        Timer1.Stop()
        WaitingForForms = False

        If UVNWizStage = 2 Or UVNWizStage = 6 Then
            Dim Found As Boolean
            If Scan.btnXenon.Checked Then
                Found = Probe.Succeeded
            Else
                Found = Scan.ScatterGraph1.Caption <> CaptionBeforePreScan And Scan.ScatterGraph1.Caption.StartsWith("PreScan")
            End If
            If Not Found Then
                Me.Close()
                Exit Sub
            End If
        End If
        If UVNWizStage = 4 And UVNWizPreviousSourceSpectrumExists = False Then
            Me.Close()
            Exit Sub
        End If
        NextStep()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub UVNWiz_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Timer1.Stop()
        WaitingForForms = False
        UVNWizStage = 0
    End Sub

End Class
