' Event handlers for the Scan form that save notes to the RamanSpectras database and post-process
' the spectra shown in ScatterGraph1. Plots are addressed by fixed index: plot 0 and plot 6 are
' rebuilt from plots 4 and 8 on undo, plot 5 holds derivative curves, and PrimarySpectrum picks
' the spectrum that the derivative, FFT and smoothing steps read. The derivative methods work
' through files: they write the primary spectrum to Tools\tempA.txt, run a worker thread and wait
' for it, plot Tools\tempB.txt if it exists, then delete both files. Each smoothing or filter step
' appends a tag to PostProcessingLog and enables the undo menu item. Undo empties the log and
' disables the undo item again.
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Windows.Forms
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Activator
Imports System.Data.OleDb
Imports ADODB
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves TextBox1 into the SpectraMemo2 column and rruffeditbox into Spectra1RRUFFReference1
    ''' for the record whose id is shown in LinkLabel1. Apart from the memo column, it matches
    ''' Button11_Click, which writes SpectraMemo.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click


        Dim objConnection As ADODB.Connection
        Dim objRecordset As ADODB.Recordset
        Dim SQLTXT As String

        ' open connection to database
        Dim connType As Type = Type.GetTypeFromCLSID(New Guid("00000514-0000-0010-8000-00AA006D2EA4"))
        objConnection = CType(CreateObject("ADODB.Connection"), ADODB.Connection)
        ' Databaselocation is inserted as the Data Source, so the ACE OLE DB provider opens
        ' whatever database file that path names.
        objConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        objConnection.Open()

        ' open resultset 
        Dim rsType As Type = Type.GetTypeFromCLSID(New Guid("00000535-0000-0010-8000-00AA006D2EA4"))
        objRecordset = CType(CreateObject("ADODB.Recordset"), ADODB.Recordset)

        ' A client-side keyset cursor with optimistic locking gives an updatable recordset, so the
        ' field assignments and Update below can write back through it.
        objRecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        objRecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        objRecordset.LockType = ADODB.LockTypeEnum.adLockOptimistic

        Dim idValue As Long
        ' The id is taken from the link label's text. If it is not a whole number, the connection
        ' is closed and nothing is written. Because only the parsed Long goes into the query,
        ' label text such as "12a" never reaches the SQL.
        If Not Long.TryParse(LinkLabel1.Text, idValue) Then
            objConnection.Close()
            Exit Sub
        End If
        SQLTXT = "SELECT * FROM RamanSpectras WHERE id=" & idValue.ToString()
        objRecordset.Open(SQLTXT, objConnection)

        ' The assignments change the current record, which is the first row the query returns.
        ' Update then writes both fields in one step before the recordset and connection are
        ' closed.
        objRecordset.Fields("SpectraMemo2").Value = TextBox1.Text
        objRecordset.Fields("Spectra1RRUFFReference1").Value = rruffeditbox.Text
        objRecordset.Update()
        objRecordset.Close()
        objConnection.Close()

    End Sub
    ''' <summary>
    ''' Same path as Button8_Click, but TextBox1 goes to the SpectraMemo column instead of
    ''' SpectraMemo2.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        Dim objConnection As ADODB.Connection
        Dim objRecordset As ADODB.Recordset
        Dim SQLTXT As String

        ' open connection to database
        Dim connType As Type = Type.GetTypeFromCLSID(New Guid("00000514-0000-0010-8000-00AA006D2EA4"))
        objConnection = CType(CreateObject("ADODB.Connection"), ADODB.Connection)
        objConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        objConnection.Open()

        ' open resultset 
        Dim rsType As Type = Type.GetTypeFromCLSID(New Guid("00000535-0000-0010-8000-00AA006D2EA4"))
        objRecordset = CType(CreateObject("ADODB.Recordset"), ADODB.Recordset)

        objRecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        objRecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        objRecordset.LockType = ADODB.LockTypeEnum.adLockOptimistic

        Dim idValue As Long
        If Not Long.TryParse(LinkLabel1.Text, idValue) Then
            objConnection.Close()
            Exit Sub
        End If
        SQLTXT = "SELECT * FROM RamanSpectras WHERE id=" & idValue.ToString()
        objRecordset.Open(SQLTXT, objConnection)

        objRecordset.Fields("SpectraMemo").Value = TextBox1.Text
        objRecordset.Fields("Spectra1RRUFFReference1").Value = rruffeditbox.Text
        objRecordset.Update()
        objRecordset.Close()
        objConnection.Close()

    End Sub
    ''' <summary>
    ''' Restores the displayed spectra from the copies kept in plots 4 and 8. It then resets the
    ''' cursor, peak marks, zoom mode, menus and reference lists to their state before any
    ''' post-processing.
    ''' </summary>
    Private Sub UndoSpectrumModificationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoSpectrumModificationsToolStripMenuItem.Click

        Dim YREF As Object
        Dim XREF As Object

        ' Plot 4 is read before plot 0 is cleared, so the data copied back is the stored version
        ' and not the modified one.
        YREF = ScatterGraph1.Plots(4).GetYData
        XREF = ScatterGraph1.Plots(4).GetXData

        ScatterGraph1.Plots(0).ClearData()
        ' Plot 3 is only cleared and gets no data back.
        ScatterGraph1.Plots(3).ClearData()
        ScatterGraph1.Plots(0).PlotXYAppend(XREF, YREF)
        YREF = ScatterGraph1.Plots(8).GetYData
        XREF = ScatterGraph1.Plots(8).GetXData
        ScatterGraph1.Plots(6).ClearData()
        ScatterGraph1.Plots(6).PlotXYAppend(XREF, YREF)
        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ClearPeakFinds()
        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomRectangle
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomIn

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        GetMax()
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
        ScatterGraph1.Plots(5).Visible = False
        ' ReferenceListsLocked is True while both datasets are cleared and refilled, and is set
        ' back to False once the grids have their columns hidden.
        ReferenceListsLocked = True
        Me.QuavaLiaDataSet.Clear()
        Me.QuavaLiaDataSet2.Clear()
        Me.List1TableAdapter.Fill(Me.QuavaLiaDataSet.List1)
        ' Column hiding comes after Fill because the grid columns are bound to the filled tables.
        Me.DataGridView1.Columns(0).Visible = False
        Me.DataGridView1.Columns(4).Visible = False
        Me.List2TableAdapter.Fill(QuavaLiaDataSet2.List2)
        Me.DataGridView2.Columns(0).Visible = False

        GroupBox1.Enabled = True
        ToolsToolStripMenuItem.Enabled = True
        ReferenceListsLocked = False
        TabControl1.SelectTab(0)

        UndoSpectrumModificationsToolStripMenuItem.Enabled = False
        ' Emptying the log matches the restored spectrum, which no longer carries any of the
        ' logged steps.
        PostProcessingLog = ""
    End Sub

    Private Sub CheckBoxCPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCPS.CheckedChanged

    End Sub


    ''' <summary>
    ''' Builds the first-difference curve of the primary spectrum in plot 5 by handing the data to
    ''' GETDIF through temporary files.
    ''' </summary>
    Public Sub Calculate1stDiffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calculate1stDiffToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim YD As Object


        Dim XD As Object

        YD = ScatterGraph1.Plots(PrimarySpectrum).GetYData

        XD = ScatterGraph1.Plots(PrimarySpectrum).GetXData

        ' The input file has a header line "x0,step", followed by one y value per line. For X =
        ' 100, 102, 104 the header is "100,2". The step is taken only from the first two x values,
        ' so the spectrum needs at least two points.
        Dim DIFSOFTEMP2 As System.IO.TextWriter = File.CreateText(App_Path() + "\Tools\tempA.txt")
        DIFSOFTEMP2.WriteLine(XD(0) & "," & XD(1) - XD(0))

        Dim f As Integer
        For f = 0 To UBound(YD)

            DIFSOFTEMP2.WriteLine(YD(f))

        Next
        DIFSOFTEMP2.Close()
        ' The tool runs on its own thread, and this thread waits for it to finish.
        ' If tempB.txt is missing, nothing is plotted and plot 5 keeps its previous
        ' curve.
        Dim DIFTHREADER As New Thread(AddressOf GETDIF)
        DIFTHREADER.Start()
        DIFTHREADER.Join()
        ' The first line of tempB.txt is skipped. Output line k (k >= 1) is plotted at XD(k-1), so
        ' lines "hdr", a, b give the points (XD(0), a) and (XD(1), b).
        If File.Exists(App_Path() + "\Tools\tempB.txt") Then
            ScatterGraph1.Plots(5).ClearData()
            Dim filelines As String() = File.ReadAllLines(App_Path() + "\Tools\tempB.txt")
            Dim NN As Integer = 0
            GetMax()
            Dim Line As String
            For Each Line In filelines
                If NN > 0 Then
                    ScatterGraph1.Plots(5).PlotXYAppend(XD(NN - 1), Line)
                End If
                NN = NN + 1
            Next
        End If
        ' Both files are deleted on every run. Otherwise a tempB.txt left from this run would pass
        ' the File.Exists check in a later derivative call whose tool wrote nothing, and stale
        ' data would be plotted.
        Dim tmp As String
        tmp = App_Path() + "\Tools\tempB.txt"
        If File.Exists(tmp) = True Then
            File.Delete(tmp)
        End If

        tmp = App_Path() + "\Tools\tempA.txt"
        If File.Exists(tmp) = True Then
            File.Delete(tmp)
        End If
        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = True
        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomRectangle
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomIn
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        GetMax()
        RefreshNMAxis(CurrentNMAxisColor, False)
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub SavitzkyGolay2ndOrderWindow11ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub SavitzkyGolay2ndOrderWindow5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Second-difference version of Calculate1stDiffToolStripMenuItem_Click. It uses the same
    ''' tempA.txt layout and header, but runs GETDIF2 on the worker thread. Unlike the
    ''' first-difference handler, it does not call GetMax after plotting.
    ''' </summary>
    Public Sub Calculate2ndDiffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calculate2ndDiffToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim YD As Object
        Dim YD2 As Object
        Dim XD As Object
        Dim tmp As String

        YD = ScatterGraph1.Plots(PrimarySpectrum).GetYData

        XD = ScatterGraph1.Plots(PrimarySpectrum).GetXData
        YD2 = YD

        Dim DIFSOFTEMP2 As System.IO.TextWriter = File.CreateText(App_Path() + "\Tools\tempA.txt")
        DIFSOFTEMP2.WriteLine(XD(0) & "," & XD(1) - XD(0))
        Dim f As Integer
        For f = 0 To UBound(YD)
            DIFSOFTEMP2.WriteLine(YD(f))
        Next
        DIFSOFTEMP2.Close()
        ' Join blocks the UI thread until GETDIF2 returns, so tempB.txt is complete before it is
        ' read.
        Dim DIFTHREADER2 As New Thread(AddressOf GETDIF2)
        DIFTHREADER2.Start()
        DIFTHREADER2.Join()
        If File.Exists(App_Path() + "\Tools\tempB.txt") Then
            ScatterGraph1.Plots(5).ClearData()
            Dim filelines As String() = File.ReadAllLines(App_Path() + "\Tools\tempB.txt")
            Dim NN As Integer = 0
            GetMax()
            Dim Line As String
            For Each Line In filelines

                ' As in the first-difference handler, the first output line is a header. Line k is
                ' paired with x index k-1.
                If NN > 0 Then
                    ScatterGraph1.Plots(5).PlotXYAppend(XD(NN - 1), Line)
                End If
                NN = NN + 1
            Next
        End If

        tmp = App_Path() + "\Tools\tempB.txt"
        If File.Exists(tmp) = True Then
            File.Delete(tmp)
        End If
        tmp = App_Path() + "\Tools\tempA.txt"

        If File.Exists(tmp) = True Then
            File.Delete(tmp)
        End If
        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = True
        RefreshNMAxis(CurrentNMAxisColor, False)
        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomRectangle
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomIn
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fourth-derivative counterpart with no event arguments, so other code can call it directly.
    ''' It uses the same file exchange with GETDIF4 and draws into plot 5. It does not refresh the
    ''' NM axis.
    ''' </summary>
    Public Sub Calculate4thDerivative()
        Me.Cursor = Cursors.WaitCursor
        Dim YD As Object
        Dim YD2 As Object
        Dim XD As Object

        Dim tmp As String
        YD = ScatterGraph1.Plots(PrimarySpectrum).GetYData
        XD = ScatterGraph1.Plots(PrimarySpectrum).GetXData

        YD2 = YD
        Dim DIFSOFTEMP4 As System.IO.TextWriter = File.CreateText(App_Path() + "\Tools\tempA.txt")

        DIFSOFTEMP4.WriteLine(XD(0) & "," & XD(1) - XD(0))
        Dim f As Integer
        For f = 0 To UBound(YD)

            DIFSOFTEMP4.WriteLine(YD(f))
        Next
        DIFSOFTEMP4.Close()
        Dim DIFTHREADER4 As New Thread(AddressOf GETDIF4)
        DIFTHREADER4.Start()
        DIFTHREADER4.Join()
        ' If GETDIF4 produced no tempB.txt, plot 5 is left as it was but is still made visible
        ' below.
        If File.Exists(App_Path() + "\Tools\tempB.txt") Then
            ScatterGraph1.Plots(5).ClearData()
            Dim filelines As String() = File.ReadAllLines(App_Path() + "\Tools\tempB.txt")
            Dim NN As Integer = 0
            GetMax()
            Dim Line As String
            For Each Line In filelines
                If NN > 0 Then
                    ScatterGraph1.Plots(5).PlotXYAppend(XD(NN - 1), Line)
                End If


                NN = NN + 1
            Next
        End If

        tmp = App_Path() + "\Tools\tempB.txt"
        If File.Exists(tmp) = True Then
            File.Delete(tmp)
        End If
        tmp = App_Path() + "\Tools\tempA.txt"
        If File.Exists(tmp) = True Then
            File.Delete(tmp)
        End If
        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = True

        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomRectangle
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomIn
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Low-pass filters the primary spectrum by zero-padding it to a power of two, removing
    ''' high-frequency FFT bins and transforming back. The result is written to plot 0.
    ''' </summary>
    Private Sub FFTFastFourierFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim YG As Object
        Dim XG As Object
        YG = ScatterGraph1.Plots(PrimarySpectrum).GetYData
        XG = ScatterGraph1.Plots(PrimarySpectrum).GetXData
        Dim NP As Integer
        Dim N As Integer

        ' N is the last index, so the spectrum has N+1 points.
        N = UBound(YG)
        NP = 1
        Dim PP As Integer
        Dim CPV As Double
        Do
            ' Finds the smallest exponent from 1 to 14 with 2^NP >= N. For N = 1023, this gives NP
            ' = 10 and BIGN = 1024. For N = 1000, it also gives 1024.
            If ((2 ^ NP) >= N) Then
                PP = NP
                Exit Do
            End If
            NP = NP + 1
        Loop While NP <= 14
        Dim BIGN As Integer = 2 ^ PP

        Dim AA() As Double
        ' ReDim takes an upper bound, so AA and BB hold BIGN+1 elements (0..BIGN), all zero. BB,
        ' the imaginary part, stays zero when BIGN = N.
        ReDim AA(BIGN)
        Dim BB() As Double
        ReDim BB(BIGN)
        ' When N is already a power of two, the spectrum is used unpadded. This happens because YG
        ' has N+1 elements, the same count as AA(BIGN).
        If BIGN = N Then
            AA = YG

        Else
            ' NP still equals PP after the search loop. For N = 1000 this averages YG(10) and
            ' YG(1000), and that value is used as the padding level.
            CPV = (YG(NP) + YG(N)) / 2
            ' Indices 0..N take the measured values and N+1..BIGN are padded with CPV. BB is the
            ' imaginary part and starts at zero. FFT works on 1..BIGN, so index 0 keeps its
            ' measured value, as it does when BIGN = N.
            For NP = 0 To BIGN
                If NP <= N Then
                    AA(NP) = YG(NP)
                    BB(NP) = 0
                Else
                    AA(NP) = CPV
                    BB(NP) = 0
                End If
            Next
        End If

        ' Between the FFT call with -1 and the call with 1, bins 1+LPV through BIGN-LPV are
        ' zeroed. For BIGN = 1024, bins 91 to 934 are cleared, and 90 bins at each end of 1..BIGN
        ' are kept.
        Dim LPV As Integer = 90
        FFT(AA, BB, PP, -1)
        For NP = 1 + LPV To BIGN - LPV
            AA(NP) = 0
            BB(NP) = 0
        Next
        FFT(AA, BB, PP, 1)
        ' Drops the padded tail so AA has N+1 values again, one for each x value in XG.
        ReDim Preserve AA(N)
        ScatterGraph1.Plots(0).ClearData()
        For NP = 0 To UBound(AA)

            ScatterGraph1.Plots(0).PlotXYAppend(XG(NP), AA(NP))
        Next
        ' The log tag is added after the new curve is plotted, and the undo item is enabled last.
        PostProcessingLog = PostProcessingLog & "FFT" & " "
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Each smoothing handler calls StoreTmp, then SavGolSmooth on the primary spectrum with a
    ''' half-width. The window in the log tag is 2*half-width+1, so 2 gives SavGol5.
    ''' </summary>
    Private Sub NormalSmoothingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalSmoothingToolStripMenuItem.Click
        StoreTmp()
        SavGolSmooth(PrimarySpectrum, 2, True)
        PostProcessingLog = PostProcessingLog & "SavGol5" & " "
        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        ' Plot 5 is hidden because any derivative shown there was computed from the spectrum
        ' before this smoothing. Peak marks on the primary plot are cleared for the same reason.
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFindsOfPlot(PrimarySpectrum)
        TabControl1.SelectTab(0)
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
    End Sub

    ''' <summary>
    ''' Half-width 3, logged as a 7-point window.
    ''' </summary>
    Private Sub ModestSmoothingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModestSmoothingToolStripMenuItem.Click
        StoreTmp()
        SavGolSmooth(PrimarySpectrum, 3, True)
        PostProcessingLog = PostProcessingLog & "SavGol7" & " "
        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFindsOfPlot(PrimarySpectrum)
        TabControl1.SelectTab(0)
    End Sub

    ''' <summary>
    ''' Half-width 5, logged as an 11-point window.
    ''' </summary>
    Private Sub StrongSmoothingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrongSmoothingToolStripMenuItem.Click
        StoreTmp()
        SavGolSmooth(PrimarySpectrum, 5, True)
        PostProcessingLog = PostProcessingLog & "SavGol11" & " "
        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFindsOfPlot(PrimarySpectrum)
        TabControl1.SelectTab(0)
    End Sub

    ''' <summary>
    ''' Half-width 8, logged as a 17-point window.
    ''' </summary>
    Private Sub VeryStrongSmoothingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VeryStrongSmoothingToolStripMenuItem.Click
        StoreTmp()
        SavGolSmooth(PrimarySpectrum, 8, True)
        PostProcessingLog = PostProcessingLog & "SavGol17" & " "
        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFindsOfPlot(PrimarySpectrum)
        TabControl1.SelectTab(0)
    End Sub

    ''' <summary>
    ''' Half-width 12, logged as a 25-point window.
    ''' </summary>
    Private Sub ExtraStrongToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraStrongToolStripMenuItem.Click
        StoreTmp()
        SavGolSmooth(PrimarySpectrum, 12, True)
        PostProcessingLog = PostProcessingLog & "SavGol25" & " "
        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFindsOfPlot(PrimarySpectrum)
        TabControl1.SelectTab(0)
    End Sub
    ''' <summary>
    ''' Exports the plot that cursor 0 last sat on when the cursor is visible. Otherwise it exports
    ''' the primary spectrum, but only if one exists; if not, the click does nothing.
    ''' </summary>
    Sub ExportToCrystalSleuthToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToCrystalSleuthToolStripMenuItem1.Click
        If ScatterGraph1.Cursors(0).Visible = True Then
            ExportToCrystalSleuth(LatestCursorPlotNumber)
        Else
            If CurrentSpectrumExists = True Then
                ExportToCrystalSleuth(PrimarySpectrum)
            End If
        End If


    End Sub

End Class
