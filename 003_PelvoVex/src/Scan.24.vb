' Post-processing handlers for the Scan form, reached from menu items. Toggle items keep two menu
' items and a checkbox in step and, for most of them, save the new state to the ini file. The
' preview and process pairs write the primary spectrum to Tools\tempA.txt and run GETLUC, GETLUC2
' or GETPSM on a worker thread. They then read Tools\tempB.txt, if it exists, into plot 5 and
' delete both files. Each Process handler calls its Preview handler through PerformClick, copies
' plot 5 over the primary spectrum and appends a tag to PostProcessingLog, which later previews
' search.
Imports Microsoft.Win32
Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing 
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Text
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.UI
Imports System.Math
Imports System.Object
Imports System.Windows.Forms
Imports OceanOptics.NETDataTypes
Imports OceanOptics.NETWrapper
Imports NationalInstruments


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '//////////////////////POST PROCESSING SECTION//////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '///////////////////////////////////////////////////////////////////////////////////////

    '------ find peaks ------------------------
    'find the peaks using manual coefficients.
    Public Sub CalculatePeakLocationsInNanometersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculatePeakLocationsInNanometersToolStripMenuItem.Click

        ' Both branches call StoreTmp first and clear the earlier peak marks on plot 0. They
        ' differ only in the second argument passed to SPAMFindPeaks: 1 for Raman spectra and 2
        ' for every other spectrum type.
        If CurrentSpectrumType = enumSpectrum.Raman Then
            StoreTmp()
            ClearPeakFindsOfPlot(0)
            SPAMFindPeaks(0, 1, 2)
        Else
            StoreTmp()
            ClearPeakFindsOfPlot(0)
            SPAMFindPeaks(0, 2, 2)

        End If
    End Sub
    ''' <summary>
    ''' Both menu items and CheckBox3 are set to the opposite of this item's current Checked value,
    ''' so they never drift apart. The new state is saved under Settings/WavelengthScaleVisible.
    ''' </summary>
    Private Sub ShowWavelengthnmScaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowWavelengthnmScaleToolStripMenuItem.Click
        Dim IniFile1 As IniFile = New IniFile(App_Path() & "\" & "QuavaLia.ini")

        If ShowWavelengthnmScaleToolStripMenuItem.Checked = False Then
            ShowNmScaleToolStripMenuItem.Checked = True
            ShowWavelengthnmScaleToolStripMenuItem.Checked = True
            CheckBox3.Checked = True
            IniFile1.WriteString("Settings", "WavelengthScaleVisible", "True")

        Else
            ShowWavelengthnmScaleToolStripMenuItem.Checked = False
            ShowNmScaleToolStripMenuItem.Checked = False
            CheckBox3.Checked = False
            IniFile1.WriteString("Settings", "WavelengthScaleVisible", "False")
        End If
        ' Runs after either branch, so the nm axis is redrawn with the setting just chosen.
        RefreshNMAxis(CurrentNMAxisColor, False)

    End Sub
    ''' <summary>
    ''' Uses the same mirrored toggle as the other items, but nothing is written to the ini file, so
    ''' the caption state is not kept between sessions.
    ''' </summary>
    Private Sub ShowCaptionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCaptionToolStripMenuItem.Click
        If ShowCaptionToolStripMenuItem.Checked = False Then
            ToolStripMenuItem3.Checked = True
            ShowCaptionToolStripMenuItem.Checked = True
            CheckBox4.Checked = True
        Else
            ToolStripMenuItem3.Checked = False
            ShowCaptionToolStripMenuItem.Checked = False
            CheckBox4.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the toggle onto both reverse-axis menu items and CheckBox1 and saves it as
    ''' Settings/ReverseXAxis. The axis itself is not changed here.
    ''' </summary>
    Private Sub ReverseXaxisToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReverseXaxisToolStripMenuItem1.Click
        Dim IniFile1 As IniFile = New IniFile(App_Path() & "\" & "QuavaLia.ini")

        If ReverseXaxisToolStripMenuItem1.Checked = False Then
            ReverseXaxisToolStripMenuItem.Checked = True
            ReverseXaxisToolStripMenuItem1.Checked = True
            CheckBox1.Checked = True
            IniFile1.WriteString("Settings", "ReverseXAxis", "True")
        Else
            ReverseXaxisToolStripMenuItem.Checked = False
            ReverseXaxisToolStripMenuItem1.Checked = False
            CheckBox1.Checked = False
            IniFile1.WriteString("Settings", "ReverseXAxis", "False")
        End If
    End Sub
    ''' <summary>
    ''' Keeps both log-axis menu items and CheckBox2 in step and saves the state as
    ''' Settings/LogYAxis.
    ''' </summary>
    Private Sub LogarithmicYaxisToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogarithmicYaxisToolStripMenuItem1.Click
        Dim IniFile1 As IniFile = New IniFile(App_Path() & "\" & "QuavaLia.ini")

        If LogarithmicYaxisToolStripMenuItem1.Checked = False Then
            LogarithmicYaxisToolStripMenuItem.Checked = True
            LogarithmicYaxisToolStripMenuItem1.Checked = True
            CheckBox2.Checked = True
            IniFile1.WriteString("Settings", "LogYAxis", "True")
        Else
            LogarithmicYaxisToolStripMenuItem.Checked = False
            LogarithmicYaxisToolStripMenuItem1.Checked = False
            CheckBox2.Checked = False
            IniFile1.WriteString("Settings", "LogYAxis", "False")
        End If
    End Sub
    ''' <summary>
    ''' Keeps both auto-scale menu items and CheckBoxAutoScale in step and saves the state as
    ''' Settings/AutoScaleRef.
    ''' </summary>
    Private Sub AutoScaleReferenceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoScaleReferenceToolStripMenuItem1.Click
        Dim IniFile1 As IniFile = New IniFile(App_Path() & "\" & "QuavaLia.ini")

        If AutoScaleReferenceToolStripMenuItem1.Checked = False Then
            AutoScaleReferenceToolStripMenuItem.Checked = True
            AutoScaleReferenceToolStripMenuItem1.Checked = True
            CheckBoxAutoScale.Checked = True
            IniFile1.WriteString("Settings", "AutoScaleRef", "True")
        Else
            AutoScaleReferenceToolStripMenuItem.Checked = False
            AutoScaleReferenceToolStripMenuItem1.Checked = False
            CheckBoxAutoScale.Checked = False
            IniFile1.WriteString("Settings", "AutoScaleRef", "False")
        End If
    End Sub
    ''' <summary>
    ''' Keeps both auto-pile menu items and CheckBoxPile in step and saves the state as
    ''' Settings/AutoPileRef.
    ''' </summary>
    Private Sub AutoPileReferenceToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPileReferenceToolStripMenuItem1.Click
        Dim IniFile1 As IniFile = New IniFile(App_Path() & "\" & "QuavaLia.ini")

        If AutoPileReferenceToolStripMenuItem1.Checked = False Then
            AutoPileReferenceToolStripMenuItem.Checked = True
            AutoPileReferenceToolStripMenuItem1.Checked = True
            CheckBoxPile.Checked = True
            IniFile1.WriteString("Settings", "AutoPileRef", "True")
        Else
            AutoPileReferenceToolStripMenuItem.Checked = False
            AutoPileReferenceToolStripMenuItem1.Checked = False
            CheckBoxPile.Checked = False
            IniFile1.WriteString("Settings", "AutoPileRef", "False")
        End If
    End Sub
    ''' <summary>
    ''' This item and the ones below it only forward to toolbar buttons with PerformClick, so the
    ''' zoom, pan and cursor logic lives in the button handlers alone.
    ''' </summary>
    Private Sub ZoomXAndYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomXAndYToolStripMenuItem.Click
        ToolStripButton11.PerformClick()
    End Sub
    Private Sub PanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanToolStripMenuItem.Click
        ToolStripButton13.PerformClick()
    End Sub
    Private Sub ZoomXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomXToolStripMenuItem.Click
        ToolStripButton14.PerformClick()
    End Sub
    Private Sub ZoomYToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomYToolStripMenuItem1.Click
        ToolStripButton15.PerformClick()
    End Sub
    Private Sub Zoom2xAroundPointToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zoom2xAroundPointToolStripMenuItem1.Click
        ToolStripButton5.PerformClick()
    End Sub
    Private Sub ResetZoomPanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetZoomPanToolStripMenuItem.Click
        ToolStripButton8.PerformClick()
    End Sub
    Private Sub XYCursorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYCursorToolStripMenuItem.Click
        ToolStripButton6.PerformClick()
    End Sub

    ''' <summary>
    ''' Places cursor 0 at the centre of the visible axis ranges and enables the trim and label
    ''' items. The Preview handlers undo this when they finish: they hide the cursor and disable the
    ''' trim items again.
    ''' </summary>
    Public Sub XYCursorFloatingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYCursorFloatingToolStripMenuItem.Click

        ScatterGraph1.Cursors(0).SnapMode = CType(1, CursorSnapMode)

        Dim XPos As Double
        Dim XPosOld As Double
        Dim YPos As Double
        Dim YPosOld As Double
        ' Midpoint of the current range. With a Y range of 0 to 4000, the result is 4000 - 2000 =
        ' 2000.
        YPos = ScatterGraph1.YAxes(0).Range.Maximum - ((ScatterGraph1.YAxes(0).Range.Maximum - ScatterGraph1.YAxes(0).Range.Minimum) / 2)
        ' Same midpoint for X. A range of 400 to 1000 gives 1000 - 300 = 700.
        XPos = ScatterGraph1.XAxes(0).Range.Maximum - ((ScatterGraph1.XAxes(0).Range.Maximum - ScatterGraph1.XAxes(0).Range.Minimum) / 2)

        ScatterGraph1.Cursors(0).YPosition = YPos
        ' The Latest* fields receive the same values as the cursor, so other code reading them
        ' starts from this position.
        LatestCursorPosY = YPos
        ScatterGraph1.Cursors(0).XPosition = XPos
        LatestCursorPosX = XPos
        LatestCursorPlotNumber = 99999
        ScatterGraph1.Cursors(0).Visible = True
        ScatterGraph1.InteractionMode = CType(32, GraphInteractionModes)
        ScatterGraph1.InteractionModeDefault = CType(0, GraphDefaultInteractionMode)
        TrimLeftOfCursorToolStripMenuItem.Enabled = True
        TrimRightOfCursorToolStripMenuItem.Enabled = True
        TrimToolStripMenuItem.Enabled = True
        AddLabelToolStripMenuItem.Enabled = True
        Exit Sub

    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked

    End Sub

    Public Sub PreviewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewToolStripMenuItem1.Click

        'find cursor x pos
        Dim Index As Integer
        Dim Index2 As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim PredPoint As Double
        Dim Sec As Double
        Dim yDataA As Object
        Dim xDataA As Object
        Dim yDataB As Object
        Dim xDataB As Object
        Dim MaxYValue As Double
        Dim MaxYValueB As Double
        Dim Ratio As Double
        Const EOL = vbCrLf

        yDataA = ScatterGraph1.Plots(PrimarySpectrum).getyData
        xDataA = ScatterGraph1.Plots(PrimarySpectrum).getxData


        ' File layout: the first line is "x0,step", with step taken from the first two points.
        ' Each Y value follows on its own line. For X values 500 and 500.5 the header is
        ' "500,0.5". The code reads xDataA(1), so it needs at least two points.
        Dim outida As TextWriter = File.CreateText(App_Path() & "\Tools\tempA.txt")
        outida.WriteLine(xDataA(0) & "," & xDataA(1) - xDataA(0))
        For Index = 0 To UBound(yDataA)
            outida.WriteLine(yDataA(Index))
        Next
        outida.Close()
        Threading.Thread.Sleep(500)
        Dim Thread As Threading.Thread
        Dim Thread2 As Threading.Thread
        Thread = New Threading.Thread(AddressOf GETLUC)
        Thread2 = New Threading.Thread(AddressOf GETLUC2)

        Dim TMPTESTForm As String
        Dim PostTMP As String
        TMPTESTForm = ""

        ' A space is added only when PostProcessingLog has content. PostTMP is then either "text
        ' log" or just the text box content.
        If Not PostProcessingLog = "" Then
            TMPTESTForm = " "
        End If

        PostTMP = TextBoxPost.Text & TMPTESTForm & PostProcessingLog

        ' InStr returns the match position, so any value above 0 counts as True. GETLUC2 runs when
        ' "SplineXInt" appears in either the text box or the log.
        If InStr(PostTMP, "SplineXInt") Then
            ' Join follows Start directly, so this handler blocks the UI thread until the worker
            ' returns. tempB.txt is read only after that.
            Thread2.Start()
            Thread2.Join()
        Else
            Thread.Start()
            Thread.Join()
        End If
       

        ' The result is read once the tool's thread has finished. If tempB.txt is not there, plot 5
        ' keeps its previous data and no error is shown.
        Dim path As String


        Dim IfEx As Boolean = System.IO.File.Exists((App_Path() & "\Tools\tempB.txt"))

        If IfEx = True Then
            ' old way of loading data OK
            ScatterGraph1.Plots(5).ClearData()
            Dim strLine As String
            Dim areas() As String = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            Index2 = 0
            GetMax()
            For Each strLine In areas
                ' The first line of tempB.txt is skipped. Line k is paired with xDataA(k-1), so
                ' the result keeps the X values of the primary spectrum it was built from.
                If Index2 > 0 Then
                    ScatterGraph1.Plots(5).plotxyappend(xDataA(Index2 - 1), strLine)
                End If
                Index2 = Index2 + 1
            Next

            yDataA = ScatterGraph1.Plots(5).getyData
            xDataA = ScatterGraph1.Plots(5).getxData
            MaxYValue = 0
            ' MaxYValue starts at 0, so only positive values can raise it.
            For Index = 0 To UBound(yDataA)
                If yDataA(Index) > MaxYValue Then
                    MaxYValue = yDataA(Index)
                End If
            Next

            ' Rescales the result so its peak matches the current spectrum maximum. With
            ' CurrentSpectrumMax 2000 and a result peak of 500, Ratio is 4 and every point is
            ' multiplied by 4.
            Ratio = CurrentSpectrumMax / MaxYValue
            ScatterGraph1.Plots(5).ClearData()

            For Index = 0 To UBound(yDataA)
                yDataA(Index) = yDataA(Index) * Ratio
                ScatterGraph1.Plots(5).plotxyappend(xDataA(Index), yDataA(Index))
            Next

        End If

        ' Both temp files are deleted whether or not a result was read. The next run therefore
        ' cannot pick up a stale tempB.txt.
        path = App_Path() & "\Tools\tempB.txt"
        If System.IO.File.Exists(path) = True Then
            System.IO.File.Delete(path)
        End If

        path = App_Path() & "\Tools\tempA.txt"
        If System.IO.File.Exists(path) = True Then
            System.IO.File.Delete(path)
        End If

0:      ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = True
        ' Resets the interaction mode and disables the trim items that
        ' XYCursorFloatingToolStripMenuItem_Click enabled. Plot 5 stays visible as the preview
        ' overlay.
        ScatterGraph1.InteractionMode = CType(128, GraphInteractionModes)
        ScatterGraph1.InteractionModeDefault = CType(3, GraphDefaultInteractionMode)
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False

        GetMax()
        RefreshNMAxis(CurrentNMAxisColor, False)
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub ProcessToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessToolStripMenuItem1.Click
        'find cursor x pos
        Dim Index As Integer
        Dim yData As Object
        Dim xData As Object
        Dim xData2 As Object
        ' StoreTmp snapshots the spectrum before it is replaced. The Undo item is enabled further
        ' down.
        StoreTmp()
        ' Plot 5 is cleared before the preview runs. If no tempB.txt appears, plot 5 stays empty,
        ' the UBound check exits, and the primary spectrum is left unchanged.
        ScatterGraph1.Plots(5).ClearData()
        PreviewToolStripMenuItem1.PerformClick()
        yData = ScatterGraph1.Plots(5).getyData
        xData = ScatterGraph1.Plots(5).getxData
        If UBound(xData) < 0 Then Exit Sub

        ' The primary spectrum is rebuilt point by point from plot 5. The preview has already
        ' rescaled plot 5 to CurrentSpectrumMax.
        ScatterGraph1.Plots(PrimarySpectrum).ClearData()
        For Index = 0 To UBound(xData)
            ScatterGraph1.Plots(PrimarySpectrum).plotxyappend(xData(Index), yData(Index))
        Next
        GetMax()
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFinds()

        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        ' The trailing space separates tags. Later previews search this log, combined with
        ' TextBoxPost.Text, for "SplineXInt".
        PostProcessingLog = PostProcessingLog & "ResEnh "
        RefreshNMAxis(CurrentNMAxisColor, False)
        TabControl1.SelectTab(0)
    End Sub

    ''' <summary>
    ''' Exports the spectrum in the same tempA.txt layout as PreviewToolStripMenuItem1_Click. This
    ''' version neither joins the worker thread nor rescales the result.
    ''' </summary>
    Public Sub PreviewToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewToolStripMenuItem2.Click

        'find cursor x pos
        Dim Index As Integer
        Dim Index2 As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim PredPoint As Double
        Dim Sec As Double
        Dim yDataA As Object
        Dim xDataA As Object
        Dim yDataB As Object
        Dim xDataB As Object
        Dim MaxYValue As Double
        Dim MaxYValueB As Double
        Dim Ratio As Double
        Const EOL = vbCrLf
        Dim twidth As Integer
        Dim CF As Double
        Dim BL As Double
        Dim KV As Double
        Dim NS As Double

        yDataA = ScatterGraph1.Plots(PrimarySpectrum).getyData
        xDataA = ScatterGraph1.Plots(PrimarySpectrum).getxData


        Dim outida As TextWriter = File.CreateText(App_Path() & "\Tools\tempA.txt")
        outida.WriteLine(xDataA(0) & "," & xDataA(1) - xDataA(0))
        For Index = 0 To UBound(yDataA)
            outida.WriteLine(yDataA(Index))
        Next
        outida.Close()
        Threading.Thread.Sleep(500)
        Dim Thread As Threading.Thread
        Thread = New Threading.Thread(AddressOf GETPSM)
        Thread.Start()
        ' The GETPSM thread is not joined. The handler waits a fixed BackgroundCorrectionDelay in
        ' milliseconds and then checks for tempB.txt. If the file is not there yet, plot 5 keeps
        ' its earlier contents.
        Threading.Thread.Sleep(BackgroundCorrectionDelay)
        Dim path As String

        Dim IfEx As Boolean = System.IO.File.Exists((App_Path() & "\Tools\tempB.txt"))

        If IfEx = True Then
            ' old way of loading data OK
            ScatterGraph1.Plots(5).ClearData()
            Dim strLine As String
            Dim areas() As String = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            Index2 = 0
            GetMax()
            For Each strLine In areas
                If Index2 > 0 Then
                    ' Same pairing as the other preview: the header line is skipped, and line k
                    ' takes X from xDataA(k-1). The values are plotted without scaling.
                    ScatterGraph1.Plots(5).plotxyappend(xDataA(Index2 - 1), strLine)
                End If
                Index2 = Index2 + 1
            Next

        End If

        ' tempB.txt is deleted right after the read. A file written by the thread after the wait
        ' would remain for the next run.
        path = App_Path() & "\Tools\tempB.txt"
        If System.IO.File.Exists(path) = True Then
            System.IO.File.Delete(path)
        End If


1:      path = App_Path() & "\Tools\tempA.txt"
        If System.IO.File.Exists(path) = True Then
            System.IO.File.Delete(path)
        End If

2:      ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = True

        ScatterGraph1.InteractionMode = CType(128, GraphInteractionModes)
        ScatterGraph1.InteractionModeDefault = CType(3, GraphDefaultInteractionMode)
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        GetMax()
        RefreshNMAxis(CurrentNMAxisColor, False)
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub ProcessToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessToolStripMenuItem2.Click
        'find cursor x pos
        Dim Index As Integer
        Dim yData As Object
        Dim xData As Object
        Dim xData2 As Object
        StoreTmp()
        ' Plot 5 is not cleared first and there is no empty check. Whatever plot 5 holds after the
        ' preview is copied into the primary spectrum.
        PreviewToolStripMenuItem2.PerformClick()
        yData = ScatterGraph1.Plots(5).getyData
        xData = ScatterGraph1.Plots(5).getxData

        ScatterGraph1.Plots(PrimarySpectrum).ClearData()
        For Index = 0 To UBound(xData)
            ScatterGraph1.Plots(PrimarySpectrum).plotxyappend(xData(Index), yData(Index))
        Next
        GetMax()
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFinds()

        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        ' Records the step in PostProcessingLog, space-terminated like the "ResEnh " tag.
        PostProcessingLog = PostProcessingLog & "PoissonFilter "
        RefreshNMAxis(CurrentNMAxisColor, False)
        TabControl1.SelectTab(0)
    End Sub

    ''' <summary>
    ''' The options form shown depends on SoftwareMode: "Ram", "FTIR" or "UVN". Any other value
    ''' opens nothing. Setting Owner keeps the modeless window above this form and minimizes it
    ''' along with this form.
    ''' </summary>
    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click 
        If SoftwareMode = "Ram" Then
            Options.Owner = Me
            Options.Show()
        End If

        If SoftwareMode = "FTIR" Then
            OptionsFTIR.Owner = Me
            OptionsFTIR.Show()
        End If

        If SoftwareMode = "UVN" Then
            OptionsUVVisNIR.Owner = Me
            OptionsUVVisNIR.Show()
        End If

    End Sub


    Private Sub CheckForLibraryUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForLibraryUpdatesToolStripMenuItem.Click 
        ' The wait cursor is shown only while OpenLibraryUpdate runs synchronously on the UI
        ' thread.
        Me.Cursor = Cursors.WaitCursor
        OpenLibraryUpdate(False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub VisitWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitWebsiteToolStripMenuItem.Click
        Dim IniFile1 As IniFile = New IniFile(App_Path() & "\" & "QuavaLia.ini")

        Dim URL As String
        ' If the key is missing, "(none)" is returned and nothing is opened.
        URL = IniFile1.GetString("URL", "WebSite", "(none)")
        If URL = "(none)" Then Exit Sub
        ' Process.Start hands the string to the shell, which opens it with the default handler for
        ' that kind of address.
        Process.Start(URL)
    End Sub

End Class
