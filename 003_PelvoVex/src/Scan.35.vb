' Runs a library search on the displayed spectrum and a guided amethyst comparison for the Scan
' form. FTIR_SearchSpecular normalizes plot 0 and resamples it by linear interpolation every 10
' units of x into RamanSearchDataTemp. It then reads scores from the Search2BS query, writes a
' percentage into RamanSpectras.[M%BS] and refills the List2 grid sorted by that value. The fields
' h and p time each search, and the result is kept in LatestPLSearchTime so the next run can show
' an estimate. FTIR_Amethyst overlays a reference on plot 5, zooms both into 3000–4200 and pins
' notes at fixed wavenumbers.
Imports ADODB
Imports NationalInstruments
Imports NationalInstruments.UI
Imports System.Text
Imports Thorlabs.PM100D_32.Interop
Imports System.Threading
Imports NationalInstruments.UI.WindowsForms
Imports System.Runtime.InteropServices

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start time of the current search, taken right after trimming. p holds the end time, and p
    ''' minus h becomes LatestPLSearchTime.
    ''' </summary>
    Private h As Date
    Private p As Date

    Sub FTIR_SearchSpecular()
        Dim xHeadingArray1 As Double
        Dim xHeadingArray2 As Double
        Dim yDataPLSearchWavenumberAxis1 As Double
        Dim yDataPLSearchWavenumberAxis2 As Double
        Dim tmeSpan As TimeSpan
        Dim i As Integer
        Dim yy As Integer
        Dim ExclusionFieldPeakFind As Double
        Dim yMax As Double
        Dim SearchAlgorithm532ADV1 As Double
        Dim SearchAlgorithm532ADV2 As Double
        Dim RecordSetSQL As ADODB.Recordset
        Dim ii As Integer
        Dim xHeadingArray As Object
        Dim OldUpperRestrictions() As Integer
        Dim UpperRestrictions() As Double
        Dim UpperRestrictionsResults() As Double
        Dim yDataPLSearchWavenumberAxis As Object
        Dim u As Integer
        Dim Counterqq As Integer
        Dim yyyyy As Integer
        Dim ConnectionFTIRSearch As ADODB.Connection
        Dim ConnectionCommand As ADODB.Command
        ' Trimming runs before h is set, so its time is not counted in the saved search time.
        TrimX(50, 1800, 0)
        h = Now

        ' Resampling step in x units. It is also the offset back to the previous resampled point
        ' stored as AUPrev.
        Dim MatchFrom As Integer = 10
        Searching.Owner = Me
        Searching.Show()
        Searching.Label2.Refresh()
        Searching.PictureBox2.Refresh()
        If AutoScanIsInitiated = True Then
            Searching.Label10.Visible = True
            Searching.Label10.Refresh()
        End If
        ' An estimate from the previous run is shown only when that run took between 1 and 25
        ' seconds.
        If LatestPLSearchTime.TotalSeconds > 1 And LatestPLSearchTime.TotalSeconds < 25 Then
            Searching.LabelEstimate.Text = "Estimated search time: " & LatestPLSearchTime.TotalSeconds.ToString("0.0") & "s"
            Searching.LabelEstimate.Visible = True
            Searching.LabelEstimate.Refresh()
        End If

        ' ReferenceListsLocked stays True from here until after the grid is refilled below.
        ReferenceListsLocked = True
        If SoftwareMode = "FTIR" Then
            TabControl1.SelectTab(1)
        ElseIf SoftwareMode = "Ram" Then
            TabControl1.SelectTab(2)
        End If
        TabControl1.Refresh()

        ReferenceListsLocked = True
        Me.Cursor = Cursors.WaitCursor
        ConnectionFTIRSearch = New ADODB.Connection
        ConnectionFTIRSearch.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        ConnectionFTIRSearch.Open()
        ConnectionCommand = New ADODB.Command
        ConnectionCommand.ActiveConnection = ConnectionFTIRSearch

        ' Every row is blanked first, so IDs that the resampling below does not reach keep Null
        ' rather than values from an earlier search.
        ConnectionCommand.CommandText = "UPDATE RamanSearchDataTemp SET AU=Null, AUPrev=Null"
        ConnectionCommand.Execute()
        yDataPLSearchWavenumberAxis = ScatterGraph1.Plots.Item(0).GetYData()
        xHeadingArray = ScatterGraph1.Plots.Item(0).GetXData()

        ' - get the max
        yMax = 0
        ' yMax starts at 0, so the scaling depends on at least one positive intensity. After the
        ' division the peak becomes 1.
        For u = 0 To UBound(yDataPLSearchWavenumberAxis)
            If yDataPLSearchWavenumberAxis(u) > yMax Then
                yMax = yDataPLSearchWavenumberAxis(u)
            End If
        Next

        For u = 0 To UBound(yDataPLSearchWavenumberAxis)
            yDataPLSearchWavenumberAxis(u) = yDataPLSearchWavenumberAxis(u) / yMax
        Next

        ' The target range runs from one past the rounded first x to the rounded second-to-last x.
        ' For example, x from 49.7 to 1799.8 gives i=51 and yy=1800, so the arrays get 1751 slots
        ' and the targets are 51, 61, …, 1791.
        i = Math.Round(xHeadingArray(0)) + 1
        yy = Math.Round(xHeadingArray(UBound(xHeadingArray) - 1))
        ReDim OldUpperRestrictions(1 + yy - i)
        ReDim UpperRestrictions(1 + yy - i)
        ReDim UpperRestrictionsResults(1 + yy - i)
        ii = 0

        ' Only every 10th slot is filled, and each slot index plus i is the integer wavenumber
        ' being resampled.
        For Counterqq = 0 To (UBound(OldUpperRestrictions) - 1) Step MatchFrom
            OldUpperRestrictions(Counterqq) = i + Counterqq
            ' The scan walks forward and keeps the last sample below the target, plus the sample
            ' after it, as the interpolation pair. It jumps to zz at the first sample at or above
            ' the target.
            For yyyyy = ii To UBound(xHeadingArray) - 1

                If xHeadingArray(yyyyy) < OldUpperRestrictions(Counterqq) Then
                    xHeadingArray1 = xHeadingArray(yyyyy)
                    yDataPLSearchWavenumberAxis1 = yDataPLSearchWavenumberAxis(yyyyy)
                    xHeadingArray2 = xHeadingArray(yyyyy + 1)
                    yDataPLSearchWavenumberAxis2 = yDataPLSearchWavenumberAxis(yyyyy + 1)

                    ' The next target's scan restarts 10 samples back, clamped at 0, instead of
                    ' from the start of the array.
                    ii = yyyyy - 10
                    If ii < 0 Then
                        ii = 0
                    End If
                Else
                    GoTo zz
                End If
            Next yyyyy

zz:
            ' AUPrev gets the value interpolated at the previous step (Counterqq - 10). The first
            ' step has no predecessor and gets 0.
            If Counterqq >= 1 Then
                UpperRestrictionsResults(Counterqq) = UpperRestrictions(Counterqq - MatchFrom)
            Else
                UpperRestrictionsResults(Counterqq) = 0
            End If
            ' Linear interpolation at the target. For example, x1=99.6, y1=0.4, x2=100.4 and
            ' y2=0.8 give a slope of 0.5, so the target 100 gets 0.4 - 0.5*(99.6-100) = 0.6.
            UpperRestrictions(Counterqq) = yDataPLSearchWavenumberAxis1 - ((yDataPLSearchWavenumberAxis2 - yDataPLSearchWavenumberAxis1) / (xHeadingArray2 - xHeadingArray1)) * (xHeadingArray1 - OldUpperRestrictions(Counterqq))
            ConnectionCommand.CommandText = "UPDATE RamanSearchDataTemp SET AU=?, AUPrev=? WHERE ID=?"
            ' Parameters bind by position as AU, AUPrev and ID. The integer target wavenumber is
            ' the row ID, so only existing rows are updated.
            ConnectionCommand.Execute(, New Object() {UpperRestrictions(Counterqq), UpperRestrictionsResults(Counterqq), OldUpperRestrictions(Counterqq)})
        Next Counterqq
        Thread.Sleep(750)
        ScatterGraph1.Plots(5).Visible = True

        ' All scores are cleared first, so any row not written below ends up Null.
        ConnectionCommand.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = Null"
        ConnectionCommand.Execute()

        RecordSetSQL = New ADODB.Recordset
        With RecordSetSQL
            .CursorLocation = CursorLocationEnum.adUseClient
            .CursorType = CursorTypeEnum.adOpenForwardOnly
            .LockType = LockTypeEnum.adLockReadOnly
            .Open("select * from Search2BS", ConnectionFTIRSearch)
        End With

        ' Each Search2BS row is scored by the algorithm chosen in SearchAlgorithmPL. Columns are
        ' read by position, so the query's column order matters.
        While RecordSetSQL.EOF = False
            If SearchAlgorithmPL = "ADV" Then
                SearchAlgorithm532ADV1 = RecordSetSQL.Fields(1).Value
                SearchAlgorithm532ADV2 = RecordSetSQL.Fields(2).Value

                ' For example, field 1 = 0.2 and field 2 = 0.8 give (1 - 0.25)*100 = 75.
                ExclusionFieldPeakFind = (1 - (SearchAlgorithm532ADV1 / SearchAlgorithm532ADV2)) * 100
                ' Below 1 nothing is written, so the score stays Null from the earlier reset. This
                ' branch's update is also limited to DBID=119.
                If ExclusionFieldPeakFind < 1 Then
                    ' Below threshold: the value stays Null
                Else
                    ConnectionCommand.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = ? WHERE id=? AND DBID=119"
                    ConnectionCommand.Execute(, New Object() {ExclusionFieldPeakFind, RecordSetSQL.Fields("SpectrumID").Value})
                End If
            End If
            If SearchAlgorithmPL = "FDLS" Then
                SearchAlgorithm532ADV1 = RecordSetSQL.Fields(6).Value
                SearchAlgorithm532ADV2 = RecordSetSQL.Fields(5).Value
                ' Uses fields 6 and 5 with the same formula as ADV. Scores below 1 are explicitly
                ' set to Null.
                ExclusionFieldPeakFind = (1 - (SearchAlgorithm532ADV1 / SearchAlgorithm532ADV2)) * 100
                If ExclusionFieldPeakFind < 1 Then
                    ConnectionCommand.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = Null WHERE id=?"
                    ConnectionCommand.Execute(, New Object() {RecordSetSQL.Fields("SpectrumID").Value})
                Else
                    ConnectionCommand.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = ? WHERE id=?"
                    ConnectionCommand.Execute(, New Object() {ExclusionFieldPeakFind, RecordSetSQL.Fields("SpectrumID").Value})
                End If
            End If
            If SearchAlgorithmPL = "CO" Then
                ' For example, fields 9=4, 10=9 and 11=5 give 25/36*100 ≈ 69.4.
                SearchAlgorithm532ADV2 = RecordSetSQL.Fields(9).Value * RecordSetSQL.Fields(10).Value
                SearchAlgorithm532ADV1 = RecordSetSQL.Fields(11).Value ^ 2
                ExclusionFieldPeakFind = (SearchAlgorithm532ADV1 / SearchAlgorithm532ADV2) * 100
                If ExclusionFieldPeakFind < 1 Then
                    ConnectionCommand.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = Null WHERE id=?"
                    ConnectionCommand.Execute(, New Object() {RecordSetSQL.Fields("SpectrumID").Value})
                Else
                    ConnectionCommand.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = ? WHERE id=?"
                    ConnectionCommand.Execute(, New Object() {ExclusionFieldPeakFind, RecordSetSQL.Fields("SpectrumID").Value})
                End If
            End If
            RecordSetSQL.MoveNext()

        End While
        ' The client-side recordset is detached before the connection is closed.
        RecordSetSQL.ActiveConnection = Nothing
        ConnectionFTIRSearch.Close()
        Thread.Sleep(500)
        Me.QuavaLiaDataSet2.Clear()
        ' Highest score first. Ties are ordered by Expr2 ascending.
        List2BindingSource.Sort = "M%BS DESC, Expr2 ASC"
        List2TableAdapter.Fill(Me.QuavaLiaDataSet2.List2)
        Panel1.Visible = True
        ScatterGraph1.Plots(5).Visible = False

        AutoScanIsInitiated = False
        RefreshNMAxis(CurrentNMAxisColor, False)
        ReferenceListsLocked = False
        ' The handler is called directly so the selection-dependent display updates for the
        ' freshly filled grid.
        DataGridView2_SelectionChanged(Me, EventArgs.Empty)
        ' Closing only when a handle exists skips the close if the progress form was never
        ' created.
        If Searching.IsHandleCreated Then
            Searching.Close()
        End If
        Me.Cursor = Cursors.Default
        ' The elapsed time includes the fixed 750 ms and 500 ms pauses above.
        p = Now
        tmeSpan = p.Subtract(h)
        LatestPLSearchTime = tmeSpan

        If SoftwareMode = "Ram" Then
            Dim inif As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
            Dim ShowRamanToolStripMenuCheck As String
            ' The tip shows only when the ini key reads exactly "True". A missing key defaults to
            ' "False".
            ShowRamanToolStripMenuCheck = inif.GetString("Tips", "ShowTipSearchPLReady", "False")
            If ShowRamanToolStripMenuCheck = "True" Then
                TipPL.Owner = Me
                TipPL.ShowDialog()
                TipPL.Activate()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears snapshots and peak finds, then reads plot 5 after SPAMSPline_to_FTIRInteger has run
    ''' on it. The window limits come from both the sample and the reference.
    ''' </summary>
    Sub FTIR_Amethyst()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim highY As Double
        Dim Lowy As Double
        Dim SearchHQI As Integer
        Dim xamethyst As Object
        Dim HighX As Integer
        Dim LowX As Integer
        Dim Plotxamethyst As Object
        Plotxamethyst = ScatterGraph1.Plots(5).GetYData() 'Take the YData from the GRAPH.
        xamethyst = ScatterGraph1.Plots(5).GetXData()
        highY = 0
        ' The low starts very high and the high starts at 0, so the first in-window point replaces
        ' them.
        Lowy = 1000000000
        LowX = 3000
        HighX = 4200
        Dim Firstpointamethyst As Integer
        Dim Secondpointamethyst As Integer
        Dim Color1 As Color
        Dim j As Integer
        Dim Color2 As Color
        For Firstpointamethyst = 0 To UBound(xamethyst)
            If (xamethyst(Firstpointamethyst) <= HighX And xamethyst(Firstpointamethyst) >= LowX) Then
                If highY < Plotxamethyst(Firstpointamethyst) Then
                    highY = Plotxamethyst(Firstpointamethyst)
                End If
                If Plotxamethyst(Firstpointamethyst) < Lowy Then
                    Lowy = Plotxamethyst(Firstpointamethyst)
                End If
            End If
        Next

        ' FTIR_OpenRef returns the plot index of the loaded reference, which is used to read its
        ' data. highY from the sample is passed into the call.
        SearchHQI = FTIR_OpenRef(453, "Ref: Amethyst, natural", "#ffa500", 0, highY, 0, 15000)
        Plotxamethyst = ScatterGraph1.Plots(SearchHQI).GetYData()
        xamethyst = ScatterGraph1.Plots(SearchHQI).GetXData()
        For Secondpointamethyst = 0 To UBound(xamethyst)
            If (xamethyst(Secondpointamethyst) <= HighX And xamethyst(Secondpointamethyst) >= LowX) Then
                If highY < Plotxamethyst(Secondpointamethyst) Then
                    highY = Plotxamethyst(Secondpointamethyst)
                End If
                If Plotxamethyst(Secondpointamethyst) < Lowy Then
                    Lowy = Plotxamethyst(Secondpointamethyst)
                End If
            End If
        Next
        ScatterGraph1.ZoomAnimation = True
        ' The y span is 1.2 times the data range, starting at the low. For example, low 0.1 and
        ' high 0.9 show 0.1 to 1.06.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), LowX, Lowy, HighX - LowX, (highY - Lowy) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' The loop runs over the reference's x values. Because of exact equality, a note appears
        ' only where a reference point lies exactly on 3595, 3585, 4000 or 3543.
        For j = 0 To UBound(xamethyst)


            Color2 = Color.Red
            Color1 = Color.Yellow
            If xamethyst(j) = 3595 Then
                FTIR_DrawAnnotation(xamethyst(j), Plotxamethyst(j), "NOTICE: Amethyst must be tested with 1 cmˉ¹ resolution." & vbCrLf & vbCrLf & "A peak or shoulder at 3595 cmˉ¹ - Natural when FWHM is 3.3 ± 0.6 cmˉ¹." & vbCrLf & "Does not exist in synthetic or is at least twice as broad. If the 3595 cmˉ¹" & vbCrLf & "band is stronger than the 3585 cmˉ¹ band, its FWHM" & vbCrLf & "can be even larger.", FTIRAnnotationColor, 1, -500, -100, True)
            End If
            If xamethyst(j) = 3585 Then
                FTIR_DrawAnnotationMinor(xamethyst(j), Plotxamethyst(j), "3585", FTIRAnnotationColor, 1, 60, -60, True)
            End If
            If xamethyst(j) = 4000 Then
                ' This note is anchored at y 0 rather than at the spectrum value.
                FTIR_DrawAnnotation(xamethyst(j), 0, "Possible total absorption at region 3800–3000 cmˉ¹ occurs only in natural amethyst", FTIRAnnotationColor, 1, 0, -120, False)
            End If
            If xamethyst(j) = 3543 Then
                FTIR_DrawAnnotation(xamethyst(j), Plotxamethyst(j), "Strong peak at 3543 cm-1 (when seen) is a good indication" & vbCrLf & "of synthetic amethyst. However, a small bump may be" & vbCrLf & "visible in some natural stones.", FTIRAnnotationColor, 1, 200, -100, True)
            End If
        Next

    End Sub


End Class
