' Runs a library search of the spectrum in plot 5 of ScatterGraph1 against an Access reference
' database. The click handler normalizes the plot's Y data and writes it into RamanSearchDataTemp,
' keyed by the X value. It then reads per-spectrum scores for the chosen algorithm from
' Search2Final and copies them into RamanSpectras.[M%]. After that it refills the bound list with
' the best scores first and reports the top score from MaxMatchOfRamanLibrary through one of three
' dialogs. The class-level timestamps mark phases of the search, and the total time is stored to
' show an estimate on the next run.
Imports System.Threading

Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports SPAMlib
Imports SPAMIniFile
Imports System.Globalization


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start and EndTime bound the whole search; the difference is kept only when the search ends
    ''' with a match of at least 20.
    ''' </summary>
    Dim EndTime, Start As DateTime
    Dim EndSearchDBTime, StartQueryTime, EndQueryTime As DateTime

#Region "SearchAgainstLibrary"


    Private Sub SearchAgainstFingerprintLibraryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchAgainstFingerprintLibraryToolStripMenuItem.Click
        Dim adoCon_Searching As ADODB.Connection
        Dim adoCmd_Searching As ADODB.Command
        Dim timefirstsqlconnection, timesecondquery, timeupdatemanual, elapsedtime As TimeSpan
        Dim RamanSearchCounter, RamanLineCount, MaxM As Integer
        Dim MaxPL, Offset As Double
        Dim ini_Scan As IniFile
        Dim adoRS_ScanSearch As ADODB.Recordset
        Dim ShowTipSearchRamReadyValue As String
        Dim RamanNM, RamanAU, computedArray As Object

        Me.Cursor = Cursors.WaitCursor
        Start = Now

        Searching.Owner = Me
        Searching.Show()
        Searching.Label2.Refresh()
        Searching.PictureBox2.Refresh()
        If AutoScanIsInitiated = True Then
            Searching.Label10.Visible = True
            Searching.Label10.Refresh()
        End If
        ' The estimate label appears only when the previous search took strictly between 1 and 18
        ' seconds.
        If LatestRamanSearchTime.TotalSeconds > 1 And LatestRamanSearchTime.TotalSeconds < 18 Then
            Searching.LabelEstimate.Text = "Estimated search time: " & LatestRamanSearchTime.TotalSeconds.ToString("0.0") & "s"
            Searching.LabelEstimate.Visible = True
            Searching.LabelEstimate.Refresh()
        End If

        ' The lock stays set while the tab changes and the list is rebuilt, and it is cleared only
        ' after the grid has been refilled.
        ReferenceListsLocked = True

        Me.TabControl1.SelectTab(1)

        ReferenceListsLocked = True
        TabControl1.Refresh()

        'Connect to the reference database
        adoCon_Searching = New ADODB.Connection
        adoCon_Searching.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        adoCon_Searching.Open()

        adoCmd_Searching = New ADODB.Command
        ' Clearing every row first means that points not written in this run hold Null instead of
        ' values from an earlier search.
        adoCmd_Searching.CommandText = "UPDATE RamanSearchDataTemp SET AU=Null, AUPrev=Null"
        adoCmd_Searching.ActiveConnection = adoCon_Searching ' You can set your connection like this
        adoCmd_Searching.Execute()

        SPAMSPline_to_RamanInteger(0, 5, False)

        Me.Cursor = Cursors.WaitCursor
        RamanNM = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetXData
        computedArray = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetYData
        RamanAU = CType(ScatterGraph1.Plots(5), NationalInstruments.UI.XYPlot).GetYData
        Offset = 0
        MaxPL = 0
        ' Every loop stops at UBound - 1, so the last element is left out of the min/max, the
        ' shift, the scaling and the table writes. Offset and MaxPL both start at 0, so Offset can
        ' only become negative. For -2, 3, 8 the values become 0, 5, 10 after the shift and 0,
        ' 0.625, 1.25 after dividing by 8, because the maximum is taken before shifting.
        For i As Integer = 0 To UBound(computedArray) - 1
            If computedArray(i) > MaxPL Then MaxPL = computedArray(i)
            If computedArray(i) < Offset Then Offset = computedArray(i)
        Next i
        For i As Integer = 0 To UBound(computedArray) - 1
            computedArray(i) += Math.Abs(Offset)
        Next i
        For i As Integer = 0 To UBound(computedArray) - 1
            computedArray(i) /= MaxPL
        Next i

        'Write RamanAU to Temptable
        'Transfer yvalues into Database: RamanSearchDataTemp
        RamanSearchCounter = 1
        RamanLineCount = 0
        ' Rows are written only when the counter is 1. The counter is reset once it reaches
        ' RamanSearchSpeed, right after being incremented. With a speed of 1 or 2 every point is
        ' written. With a speed of 3 the points j = 0, 2, 4… are written.
        For j As Integer = 0 To UBound(computedArray) - 1
            If RamanSearchCounter = 1 Then
                If j >= 1 Then
                    ' AUPrev holds the normalized value at index j - 1 even when that point itself
                    ' was skipped. The first point gets 0.
                    RamanAU(j) = computedArray(j - 1)
                Else
                    RamanAU(j) = 0
                End If
                RamanLineCount += 1
                ' Numbers are formatted with "R" in the invariant culture so that they round-trip
                ' with a period as the decimal separator. If no row has an ID equal to a point's X
                ' value, nothing is updated for that point.
                adoCmd_Searching.CommandText = "UPDATE RamanSearchDataTemp SET AU=" & CDbl(computedArray(j)).ToString("R", CultureInfo.InvariantCulture) & ", AUPrev=" & CDbl(RamanAU(j)).ToString("R", CultureInfo.InvariantCulture) & " WHERE ID=" & CDbl(RamanNM(j)).ToString("R", CultureInfo.InvariantCulture)
                adoCmd_Searching.Execute()
            End If

            RamanSearchCounter += 1

            If RamanSearchSpeed = 1 Or RamanSearchCounter = RamanSearchSpeed Then
                RamanSearchCounter = 1
            End If
        Next j

        EndSearchDBTime = Now

        ScatterGraph1.Cursors(1).Visible = False

        'Reset M% column in RamanSpectras
        adoCmd_Searching.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%] = Null"
        adoCmd_Searching.Execute()

        StartQueryTime = Now
        adoRS_ScanSearch = New ADODB.Recordset
        adoRS_ScanSearch.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        adoRS_ScanSearch.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
        adoRS_ScanSearch.LockType = ADODB.LockTypeEnum.adLockReadOnly
        ' The algorithm setting picks which score column is read, and only scores of 1 or more are
        ' returned.
        If SearchAlgorithm = "FDLS" Then
            adoRS_ScanSearch.Open("select SpectrumID, MFDLS from Search2Final WHERE MFDLS >= 1", adoCon_Searching)
        End If
        If SearchAlgorithm = "ADV" Then
            adoRS_ScanSearch.Open("select SpectrumID, MADV from Search2Final WHERE MADV >= 1", adoCon_Searching)
        End If

        EndQueryTime = Now

        Do While Not (adoRS_ScanSearch.EOF)
            'Write the match value of each reference spectrum into RamanSpectras
            If SearchAlgorithm = "FDLS" Then
                ' Fields(0) is SpectrumID, which is used as the ID of the RamanSpectras row that
                ' receives the score.
                adoCmd_Searching.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%] = " & CDbl(adoRS_ScanSearch.Fields("MFDLS").Value).ToString("R", CultureInfo.InvariantCulture) & " WHERE ID=" & CDbl(adoRS_ScanSearch.Fields(0).Value).ToString("R", CultureInfo.InvariantCulture)
                adoCmd_Searching.Execute()
            End If
            If SearchAlgorithm = "ADV" Then
                adoCmd_Searching.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%] = " & CDbl(adoRS_ScanSearch.Fields("MADV").Value).ToString("R", CultureInfo.InvariantCulture) & " WHERE ID=" & CDbl(adoRS_ScanSearch.Fields(0).Value).ToString("R", CultureInfo.InvariantCulture)
                adoCmd_Searching.Execute()
            End If
            adoRS_ScanSearch.MoveNext()
        Loop
        adoRS_ScanSearch.Close()

        Thread.Sleep(500)

        ScatterGraph1.Plots(1).Visible = False
        ScatterGraph1.Refresh()

        'Populate DataGridView1
        Me.QuavaLiaDataSet.Clear()
        ' The highest score comes first, and ties are ordered by Expr1 ascending.
        List1BindingSource.Sort = "M% DESC, Expr1 ASC"

        TextBox4.Text = ""
        ' The search box is emptied and the base filter is restored so the refilled list is not
        ' narrowed by an earlier text filter.
        List1BindingSource.Filter = BaseRamanListFilter
        ButtonFilterRaman.Enabled = False
        Me.List1TableAdapter.Fill(Me.QuavaLiaDataSet.List1)
        Panel1.Visible = True
        ScatterGraph1.Plots(5).Visible = False
        ScatterGraph1.Plots(1).Visible = True

        RefreshNMAxis(CurrentNMAxisColor, False)

        ReferenceListsLocked = False

        'End search status
        If Searching.IsHandleCreated = True Then
            Searching.Close()
        End If

        ' The closed recordset object is reused to read the best match for DBID=0. A Null value
        ' there is treated as no match.
        adoRS_ScanSearch.Open("SELECT * from MaxMatchOfRamanLibrary WHERE DBID=0", adoCon_Searching)
        If IsDBNull(adoRS_ScanSearch.Fields("M").Value) Then
            MaxM = 0
        Else
            MaxM = adoRS_ScanSearch.Fields("M").Value
        End If
        ' The recordset is detached before the connection is closed.
        adoRS_ScanSearch.ActiveConnection = Nothing
        adoCon_Searching.Close()

        ' For example, MaxM = 0 goes back to the first tab with the no-result tip, MaxM = 15 shows
        ' the same dialog restyled as a warning with the score, and MaxM = 45 is treated as a
        ' normal result.
        If MaxM = 0 Then
            TabControl1.SelectTab(0)
            AutoScanIsInitiated = False
            Me.Cursor = Cursors.Default
            TipNoResult.Owner = Me
            TipNoResult.Show()
            TipNoResult.LabelPLRecommendation.Visible = True
            TipNoResult.Activate()
        ElseIf MaxM < 20 Then
            AutoScanIsInitiated = False

            ' The grid's selection handler is run directly after the refill.
            DataGridView1_SelectionChanged(Me, EventArgs.Empty)
            Me.Cursor = Cursors.Default
            TipNoResult.Owner = Me
            TipNoResult.Show()
            TipNoResult.Text = "Warning"
            TipNoResult.PictureBox1.Visible = False
            TipNoResult.PictureBox2.Visible = True
            TipNoResult.Label2.Text = "A very weak match was found"
            TipNoResult.Label3.Text = "The best Library match is only " & MaxM & "%."
            TipNoResult.LabelPLRecommendation.Visible = True
            TipNoResult.Activate()

        Else
            DataGridView1_SelectionChanged(Me, EventArgs.Empty)
            Me.Cursor = Cursors.Default
            ini_Scan = New IniFile(App_Path() & "\QuavaLia.ini")
            ' The key defaults to "True", so the tip is shown when the setting is missing. Any
            ' text other than exactly "True" hides it.
            ShowTipSearchRamReadyValue = ini_Scan.GetString("Tips", "ShowTipSearchRamReady", "True")
            ' EndTime is taken before the modal dialog opens, so time the user spends in it does
            ' not count toward the search time.
            EndTime = Now
            If ShowTipSearchRamReadyValue = "True" Then
                SearchRamReady.Owner = Me
                SearchRamReady.ShowDialog()
                SearchRamReady.Activate()
            End If

            AutoScanIsInitiated = False

            ' LatestRamanSearchTime is what the estimate label at the top of this method shows on
            ' the next search.
            LatestRamanSearchTime = EndTime.Subtract(Start)
            timefirstsqlconnection = EndSearchDBTime.Subtract(Start)
            timesecondquery = StartQueryTime.Subtract(Start)
            timeupdatemanual = EndQueryTime.Subtract(Start)
            elapsedtime = EndTime.Subtract(Start)
        End If
    End Sub

#End Region

End Class
