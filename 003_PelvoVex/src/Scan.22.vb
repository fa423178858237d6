' Sharpens the peaks of the primary spectrum in ScatterGraph1 and shows the result on plot 5,
' which serves as a shared working buffer. The preview writes the primary spectrum to tempA.txt,
' runs GETDIF2 on a thread and waits for it, then reads tempB.txt back. It keeps the inverted
' negative lobes, adds a weighted sum of neighbouring original points, smooths the result and
' scales its peak to CurrentSpectrumMax. Process runs the preview and then copies plot 5 into the
' primary spectrum. The second sharpening subtracts a scaled second derivative and adds a scaled
' fourth derivative.
Imports Microsoft.VisualBasic.PowerPacks

Imports PelvoVex.Module1


Imports System.IO
Imports System.Threading
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the sharpened trace on plot 5 without touching the primary spectrum. Because both
    ''' temp files are deleted near the end, every call starts from fresh files.
    ''' </summary>
    Public Sub PreviewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PreviewToolStripMenuItem.Click
        Dim ScatterData() As String
        Dim ScatterDataX As Integer
        Dim Scatter532Val As Double

        Me.Cursor = Cursors.WaitCursor

        Dim previewThread As Thread
        Dim filename As String

        Dim XData
        Dim X


        Dim YData As Object


        YData = ScatterGraph1.Plots(PrimarySpectrum).GetYData
        X = ScatterGraph1.Plots(PrimarySpectrum).GetXData



        Dim YData2 As Object
        YData2 = YData


        ' The first line holds the start X and the step, taken from the first two points, so the
        ' points are assumed to be evenly spaced. For example, X(0)=400 and X(1)=400.5 give
        ' "400,0.5". After that comes one Y value per line.
        Dim sw As TextWriter = File.CreateText(App_Path() & "\Tools\tempA.txt")
        sw.WriteLine((X(0) & ",") & (X(1) - X(0)))
        For i As Integer = 0 To UBound(YData)
            sw.WriteLine(YData(i))
        Next
        sw.Close()

        ' GETDIF2 runs on its own thread, and this method waits for it to finish. tempB.txt is
        ' used only if it exists once the thread is done.
        previewThread = New Thread(AddressOf GETDIF2)
        previewThread.Start()
        previewThread.Join()

        If System.IO.File.Exists(App_Path() & "\Tools\tempB.txt") = True Then
            ScatterGraph1.Plots(5).ClearData()

            ScatterData = System.IO.File.ReadAllLines(App_Path() & "\Tools\tempB.txt")

            ' The counter skips the first line of tempB.txt, so line n is plotted at X(n-1).
            ScatterDataX = 0

            GetMax()

            For Each line In ScatterData
                If ScatterDataX > 0 Then
                    ' Only values at or below zero survive, and they are flipped to positive.
                    ' "-0.3" becomes 0.3, while "0.2" becomes 0. Positive lobes are flattened this
                    ' way.
                    If line <= 0 Then

                        ScatterGraph1.Plots(5).PlotXYAppend(X(ScatterDataX - 1), Math.Abs(CDbl(line)))
                    Else

                        ScatterGraph1.Plots(5).PlotXYAppend(X(ScatterDataX - 1), 0)
                    End If

                End If

                ScatterDataX = ScatterDataX + 1
            Next


            XData = ScatterGraph1.Plots(5).GetYData
            X = ScatterGraph1.Plots(5).GetXData

            'find peaks and scale data.

            Dim maxPeakVal As Double = 0

            For i As Integer = 0 To UBound(XData)
                If XData(i) > maxPeakVal Then
                    maxPeakVal = XData(i)
                End If
            Next

            ' The tallest point is scaled to CurrentSpectrumMax. For example, a maximum of 0.5 and
            ' a CurrentSpectrumMax of 2000 give a factor of 4000.
            Scatter532Val = CurrentSpectrumMax / maxPeakVal   ' Get data and scale to 532 scatter.

            ScatterGraph1.Plots(5).ClearData()
            For i As Integer = 0 To UBound(XData)
                XData(i) *= Scatter532Val
                ScatterGraph1.Plots(5).PlotXYAppend(X(i), XData(i))
            Next
            XData = ScatterGraph1.Plots(5).GetYData
            X = ScatterGraph1.Plots(5).GetXData

            ScatterGraph1.Plots(5).ClearData()
            ' Adds the original spectrum's neighbours, without the centre point, to ten times the
            ' scaled value. With XData(i)=100, neighbours at ±1 of 50 and at ±2 of 20, the result
            ' is 1000+100+100+20+20=1240. The loop leaves out two points at each end, because i±2
            ' must stay in range.
            For i As Integer = 2 To UBound(XData) - 2
                XData(i) = 10 * XData(i) + 2 * YData2(i - 1) + 2 * YData2(i + 1) + YData2(i - 2) + YData2(i + 2)

                ScatterGraph1.Plots(5).PlotXYAppend(X(i), XData(i))
            Next

            ' Smoothing changes the peak heights, so the trace is scaled back to
            ' CurrentSpectrumMax a second time below.
            SavGolSmooth(5, 3, True)

            XData = ScatterGraph1.Plots(5).GetYData
            X = ScatterGraph1.Plots(5).GetXData

            'find peaks and scale data.

            maxPeakVal = 0

            For i As Integer = 0 To UBound(XData)
                If XData(i) > maxPeakVal Then
                    maxPeakVal = XData(i)
                End If
            Next

            Scatter532Val = CurrentSpectrumMax / maxPeakVal   ' Get data and scale to 532 scatter.

            ScatterGraph1.Plots(5).ClearData()
            For i As Integer = 0 To UBound(XData)
                XData(i) *= Scatter532Val
                ScatterGraph1.Plots(5).PlotXYAppend(X(i), XData(i))
            Next


        End If

        ' Both temp files are removed whether or not GETDIF2 produced output. A later preview
        ' therefore never reads a stale tempB.txt.
        filename = App_Path() & "\Tools\tempB.txt"

        If System.IO.File.Exists(filename) = True Then
            System.IO.File.Delete(filename)
        End If

        filename = App_Path() & "\Tools\tempA.txt"

        If System.IO.File.Exists(filename) = True Then
            System.IO.File.Delete(filename)
        End If

        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = True
        RefreshNMAxis(CurrentNMAxisColor, False)


        ScatterGraph1.InteractionMode = CType(128, GraphInteractionModes)
        ScatterGraph1.InteractionModeDefault = CType(3, GraphDefaultInteractionMode)

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies the preview permanently. PerformClick runs the preview handler synchronously, so
    ''' plot 5 already holds its result when it is read.
    ''' </summary>
    Private Sub ProcessToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ProcessToolStripMenuItem.Click
        ScatterGraph1.Plots(5).ClearData()
        PreviewToolStripMenuItem.PerformClick()

        Dim YData As Object
        Dim XData

        YData = ScatterGraph1.Plots(5).GetYData
        XData = ScatterGraph1.Plots(5).GetXData
        ' If the preview produced nothing, such as when tempB.txt is missing, the method leaves
        ' before the primary spectrum is altered.
        If UBound(XData) < 0 Then
            Exit Sub
        End If

        ScatterGraph1.Plots(PrimarySpectrum).ClearData()
        For i As Integer = 0 To UBound(XData)

            ScatterGraph1.Plots(PrimarySpectrum).PlotXYAppend(XData(i), YData(i))
        Next


        ' GetMax runs again after the primary spectrum's data is replaced.
        GetMax()

        ScatterGraph1.Plots(5).Visible = False

        ClearPeakFinds()


        UndoSpectrumModificationsToolStripMenuItem.Enabled = True

        ' Appends a "ResEnh " tag to the post-processing history.
        PostProcessingLog = PostProcessingLog + "ResEnh "
        RefreshNMAxis(CurrentNMAxisColor, False)
        TabControl1.SelectTab(0)
    End Sub

    Private Sub SavitzkyGolayFilterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SavitzkyGolayFilterToolStripMenuItem.Click


    End Sub

    Private Sub ResolutionEnhancementPeakSharpening2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResolutionEnhancementPeakSharpening2ToolStripMenuItem.Click


        ' szDetection sets both weights: k2 = 64/25 = 2.56 and k4 = 4096/800 = 5.12.
        Dim szDetection As Double = 8
        Dim k2 As Double
        Dim k4 As Double

        k2 = szDetection ^ 2 / 25
        k4 = szDetection ^ 4 / 800  'from Mclelan et.al. Analusis Chem. 2001, 2614-2625

        Dim YData2
        Dim X2

        Dim YDatatemp
        Dim XDatatemp
        Dim YData2temp

        Dim peakHeight As Double

        Dim ResEnhX As Double


        Calculate2ndDiffToolStripMenuItem.PerformClick()


        SavGolSmooth(5, 5, True)


        ' After the click and the smoothing, plot 5 is read as the second derivative. It has to be
        ' captured here because the fourth-derivative step reuses plot 5.
        YData2temp = ScatterGraph1.Plots(5).GetYData
        X2 = ScatterGraph1.Plots(5).GetXData

        Calculate4thDerivative()

        SavGolSmooth(5, 5, True)


        YData2 = ScatterGraph1.Plots(5).GetYData
        X2 = ScatterGraph1.Plots(5).GetXData

        YDatatemp = ScatterGraph1.Plots(PrimarySpectrum).GetYData
        XDatatemp = ScatterGraph1.Plots(PrimarySpectrum).GetXData

        ScatterGraph1.Plots(5).ClearData()

        ' YData2temp and YData2 are indexed over the primary spectrum's range, so they must have
        ' at least as many points.
        For i As Integer = 0 To UBound(XDatatemp)
            ' Subtracting the second derivative narrows the peaks, and the fourth-derivative term
            ' offsets the side lobes that this subtraction adds.
            ResEnhX = YDatatemp(i) - k2 * YData2temp(i) + k4 * YData2(i)
            ScatterGraph1.Plots(5).PlotXYAppend(XDatatemp(i), ResEnhX)
        Next

        YDatatemp = ScatterGraph1.Plots(5).GetYData
        XDatatemp = ScatterGraph1.Plots(5).GetXData

        ' peakHeight holds the largest value. If no value is above 0, the divisor is 0.
        peakHeight = 0
        For i As Integer = 0 To UBound(YDatatemp)
            If YDatatemp(i) > peakHeight Then
                peakHeight = YDatatemp(i)
            End If
        Next


        ' The sharpened maximum is matched to CurrentSpectrumMax, and this handler does not
        ' refresh that value first. The primary spectrum itself is left unchanged; only plot 5 is
        ' shown.
        ResEnhX = CurrentSpectrumMax / peakHeight

        ScatterGraph1.Plots(5).ClearData()
        For i As Integer = 0 To UBound(YDatatemp)
            YDatatemp(i) *= ResEnhX
            ScatterGraph1.Plots(5).PlotXYAppend(XDatatemp(i), YDatatemp(i))
        Next


        ScatterGraph1.Plots(5).Visible = True
        RefreshNMAxis(CurrentNMAxisColor, False)
    End Sub

End Class
