''' <summary>
''' Custom trim. The caller fills TextBox2/TextBox3 with the visible X range, TextBox1 with the
''' plot number and Label2 with the unit. Trim keeps the points from TextBox2 to TextBox3 of that
''' plot, as the fingerprint-zone trim does.
''' </summary>
Public Class Trimming

    ''' <summary>
    ''' Opened without values (toolbar), the dialog starts from the visible X range of plot 0;
    ''' the menu callers overwrite these after Show.
    ''' </summary>
    Private Sub Trimming_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox2.Text = CStr(Scan.ScatterGraph1.XAxes(0).Range.Minimum)
        TextBox3.Text = CStr(Scan.ScatterGraph1.XAxes(0).Range.Maximum)
        TextBox1.Text = "0"
        If SoftwareMode = "UVN" Then Label2.Text = "nm"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim MinX, MaxX As Double
        Dim PlotNumber As Integer

        MinX = CDbl(TextBox2.Text)
        MaxX = CDbl(TextBox3.Text)
        PlotNumber = CInt(TextBox1.Text)

        Scan.Cursor = Cursors.WaitCursor
        StoreTmp()
        TrimX(MinX, MaxX, PlotNumber)
        PostProcessingLog = PostProcessingLog & "Trim(" & MinX & "-" & MaxX & ") "
        Scan.ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(MinX, MaxX)
        Scan.RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
        Scan.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
