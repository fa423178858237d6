''' <summary>
''' A form that shows diamond analysis graphs and result labels. Checking CheckBox1 hides the
''' disclaimer panel and reveals the graphs and labels. ScatterGraph2 is shown only when
''' LabelBoron.Tag is not "B", and the low-quality warnings only when LabelSatur.Tag is "S". The
''' result texts are then replayed with WriteTextScrolling. Timer1 blinks flagged rows of ListView1
''' together with LabelIrr2. TestPeak measures a peak on a ScatterGraph2 plot and draws the
''' baseline-subtracted curve into plot 2.
''' </summary>
Public Class DiaN
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Close()
    End Sub
    ''' <summary>
    ''' The result starts at 0 and only rises, so it stays 0 when no point is above the baseline.
    ''' </summary>
    Public Function TestPeak(XRangeMin As Integer, XRangeMax As Integer, Optional ByVal Plot As Integer = 0) As Double
        Dim subYValue As Double
        Dim tempXValue As Double
        Dim tempYValue As Double
        Dim i As Integer

        Dim numTemp As New SPAM.NETNumericalMethods

        Dim tempX As Object
        Dim tempY As Object

        tempX = ScatterGraph2.Plots(Plot).GetXData
        tempY = ScatterGraph2.Plots(Plot).GetYData

        ScatterGraph2.Plots(2).ClearData()
        ScatterGraph2.Plots(2).Visible = False
        TestPeak = 0
        ' The end values are found only where an X equals a range bound exactly; an unmatched
        ' bound leaves its Y at 0.
        For i = 0 To UBound(tempX, 1)
            If tempX(i) = XRangeMin Then tempYValue = tempY(i)
            If tempX(i) = XRangeMax Then subYValue = tempY(i)
        Next

        For i = 0 To UBound(tempX, 1)
            If tempX(i) >= XRangeMin And tempX(i) <= XRangeMax Then
                ' linearInterpolation is given the point's X, both range bounds and both end Ys.
                ' Its result is subtracted from the point's Y and plotted.
                tempXValue = numTemp.linearInterpolation(tempX(i), XRangeMax, XRangeMin, subYValue, tempYValue)
                ScatterGraph2.Plots(2).PlotXYAppend(tempX(i), tempY(i) - tempXValue)
                If tempY(i) - tempXValue > TestPeak Then TestPeak = tempY(i) - tempXValue
            End If
            ' Leaving at the first X past XRangeMax relies on the X data being in ascending order.
            If tempX(i) > XRangeMax Then GoTo FoundIt
        Next
FoundIt:

    End Function
    ''' <summary>
    ''' Rows 6 to 8 blink when their fifth column reads "Yes". All three toggle the shared
    ''' LabelIrr2, so its color follows the last flagged row checked.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        If ListView1.Items(6).SubItems(4).Text = "Yes" Then
            If ListView1.Items(6).ForeColor = Color.Red Then
                ListView1.Items(6).ForeColor = Color.DarkGray
                LabelIrr2.ForeColor = Color.DarkGray
            Else
                ListView1.Items(6).ForeColor = Color.Red
                LabelIrr2.ForeColor = Color.Red
            End If
        End If
        If ListView1.Items(7).SubItems(4).Text = "Yes" Then
            If ListView1.Items(7).ForeColor = Color.Red Then
                ListView1.Items(7).ForeColor = Color.DarkGray
                LabelIrr2.ForeColor = Color.DarkGray
            Else
                ListView1.Items(7).ForeColor = Color.Red
                LabelIrr2.ForeColor = Color.Red
            End If
        End If
        If ListView1.Items(8).SubItems(4).Text = "Yes" Then
            If ListView1.Items(8).ForeColor = Color.Red Then
                ListView1.Items(8).ForeColor = Color.DarkGray
                LabelIrr2.ForeColor = Color.DarkGray
            Else
                ListView1.Items(8).ForeColor = Color.Red
                LabelIrr2.ForeColor = Color.Red
            End If
        End If
    End Sub

    Private Sub DiaN_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
        CheckBox1.ForeColor = Color.LimeGreen
        ' Each Refresh repaints at once, because the handler holds the UI thread, including the
        ' 1.1-second Sleep.
        Refresh()
        Cursor = Cursors.WaitCursor
        System.Threading.Thread.Sleep(1100)
        PanelDisclaimer.Visible = False
        Refresh()
        FTIRDiamondAnalysisDisclaimerVisible = False
        ScatterGraph1.Visible = True
        Refresh()
        If LabelBoron.Tag <> "B" Then ScatterGraph2.Visible = True
        Refresh()
        Label1.Visible = True
        Refresh()
        Label2.Visible = True
        If LabelSatur.Tag = "S" Then LabelLowQualityWarning.Visible = True
        If LabelSatur.Tag = "S" Then PanelLowQualityWarning.Visible = True
        Panel1.Visible = True
        Refresh()
        ' The label texts are saved before they are cleared so that WriteTextScrolling can write
        ' them back.
        Dim s As String = "Diamond"
        Dim t As String = LabelType.Text
        Dim n As String = LabelN.Text
        Dim irr As String = LabelIrr2.Text
        LabelID.Text = ""
        LabelType.Text = ""
        LabelN.Text = ""
        LabelIrr2.Text = ""
        Panel5.Visible = True
        Refresh()
        WriteTextScrolling(LabelID, s, 18)
        WriteTextScrolling(LabelType, t, 18)
        WriteTextScrolling(LabelN, n, 18)
        If LabelIrr2.Visible = True Then WriteTextScrolling(LabelIrr2, irr, 18)
        Panel5.Focus()
        Cursor = Cursors.Default

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.CheckedChanged
        Close()
    End Sub

    Private Sub ScatterGraph1_PlotDataChanged(ByVal sender As Object, ByVal e As NationalInstruments.UI.XYPlotDataChangedEventArgs) Handles ScatterGraph1.PlotDataChanged

    End Sub
End Class
