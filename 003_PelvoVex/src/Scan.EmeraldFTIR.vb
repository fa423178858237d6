Imports NationalInstruments.UI

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emerald clarity enhancement analysis of the current FTIR absorption spectrum. The spectrum
    ''' on integer wavenumbers (as the diamond analysis uses) goes to the EmeOil graphs: the full
    ''' range as absorbance, 2000-4000 cm⁻¹ as transmittance. SPAMEmeraldOilPeaks2 finds its peaks,
    ''' scores the filler substances of the database and lists them in EmeOil. The verdict and its
    ''' degree follow the height of the filler's C-H stretching band (2800-3100 cm⁻¹) over its
    ''' local baseline (lowest absorbance in 2700-3200 cm⁻¹): below 0.01 not detected, below 0.1
    ''' minor, below 0.3 moderate, else significant. The results stay behind the disclaimer panel
    ''' until it is accepted.
    ''' </summary>
    Sub FTIR_EmeOil()
        If EmeOil.IsHandleCreated = True Then EmeOil.Close()

        Cursor = Cursors.WaitCursor

        Call SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim Xdata As Object = ScatterGraph1.Plots(5).GetXData
        Dim Ydata As Object = ScatterGraph1.Plots(5).GetYData

        Dim MaxY As Double = 0
        Dim BandBaseline As Double = Double.MaxValue
        Dim BandTop As Double = Double.MinValue
        EmeOil.ScatterGraph1.Plots(0).ClearData()
        EmeOil.ScatterGraph2.Plots(0).ClearData()
        For i As Integer = 0 To UBound(Xdata)
            Dim X As Double = CDbl(Xdata(i))
            Dim Y As Double = CDbl(Ydata(i))
            If X >= 400 And X <= 4000 Then
                EmeOil.ScatterGraph1.Plots(0).PlotXYAppend(X, Y)
                If Y > MaxY Then MaxY = Y
            End If
            If X >= 2000 And X <= 4000 Then
                EmeOil.ScatterGraph2.Plots(0).PlotXYAppend(X, 100 * 10 ^ (-Y))
            End If
            If X >= 2700 And X <= 3200 And Y < BandBaseline Then BandBaseline = Y
            If X >= 2800 And X <= 3100 And Y > BandTop Then BandTop = Y
        Next
        If MaxY > 0 Then EmeOil.ScatterGraph1.YAxes(0).Range = New Range(0, MaxY * 1.1)

        EmeOil.Owner = Me
        Call SPAMEmeraldOilPeaks2(0)

        Dim BandHeight As Double = 0
        If BandTop > Double.MinValue And BandBaseline < Double.MaxValue Then BandHeight = BandTop - BandBaseline

        If BandHeight >= 0.01 Then
            EmeOil.LabelR2.Text = "Detected"
            If BandHeight < 0.1 Then
                EmeOil.LabelR3.Text = "Minor"
            ElseIf BandHeight < 0.3 Then
                EmeOil.LabelR3.Text = "Moderate"
            Else
                EmeOil.LabelR3.Text = "Significant"
            End If
            EmeOil.LabelNoEvidence.Visible = False
        Else
            EmeOil.LabelR2.Text = "Not detected"
            EmeOil.LabelR3.Text = "None"
            EmeOil.LabelNoEvidence.Visible = True
        End If

        If FTIRClarityEnhancementAnalysisDisclaimerVisible = True Then
            EmeOil.PanelDisclaimer.Visible = True
        Else
            EmeOil.Panel2.Visible = True
            EmeOil.Label1.Visible = True
            EmeOil.Label2.Visible = True
            EmeOil.ScatterGraph1.Visible = True
            EmeOil.ScatterGraph2.Visible = True
            EmeOil.Panel1.Visible = True
        End If

        EmeOil.Show()
        EmeOil.Activate()

        Cursor = Cursors.Default
    End Sub

End Class
