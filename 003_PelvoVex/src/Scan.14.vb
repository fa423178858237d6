' Runs a match search of the spectrum shown in ScatterGraph1 against the broad-scan reference
' library when the menu item is clicked, and hands UVN mode to SearchUVVisNir. Otherwise it scales
' the plotted spectrum to a peak of 1 and samples it every tenth integer ID by linear
' interpolation. It writes each sample and the one before it into RamanSearchDataTemp as AU and
' AUPrev, then reads the Search2BS query. It stores a match percentage in RamanSpectras.[M%BS] for
' each returned row, using the algorithm chosen by SearchAlgorithmPL, and reloads List2 sorted by
' that score. The Searching form, the wait cursor and ReferenceListsLocked stay set from the start
' until the list is reloaded, and the elapsed time is kept to show as the estimate for the next
' search.
Imports System.Threading

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Completion time of the latest search; it is subtracted from the value stored at the start of
    ''' the search to get LatestPLSearchTime.
    ''' </summary>
    Private m As Date

    '********* Runs a search against full broad band spectra reference spectra-change accordingly ******
    Public Sub SearchAgainstBroadScanLibraryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SearchAgainstBroadScanLibraryToolStripMenuItem.Click
        If SoftwareMode = "UVN" Then
            SearchUVVisNir()
        Else
            f = Now
            ' Grid step in ID units: only every tenth ID from MinID receives a sample.
            Dim SearchRestartCounter As Integer = 10
            Searching.Owner = Me
            ' The search runs on the UI thread, so the progress form and labels are repainted now;
            ' otherwise they would stay blank until the search ends.
            Searching.Show()
            Searching.Label2.Refresh()
            Searching.PictureBox2.Refresh()
            If AutoScanIsInitiated = True Then
                Searching.Label10.Visible = True
                Searching.Label10.Refresh()
            End If
            ' The previous duration is shown only when it lies strictly between 1 and 25 seconds,
            ' so a first run (zero) or an unusually long run shows no estimate.
            If LatestPLSearchTime.TotalSeconds > 1 And LatestPLSearchTime.TotalSeconds < 25 Then
                Searching.LabelEstimate.Text = "Estimated search time: " & LatestPLSearchTime.TotalSeconds.ToString("0.0") & "s"
                Searching.LabelEstimate.Visible = True
                Searching.LabelEstimate.Refresh()
            End If
            ReferenceListsLocked = True
            '************* Show the Search tab *****************************
            If SoftwareMode = "FTIR" Then
                TabControl1.SelectTab(1)
            ElseIf SoftwareMode = "Ram" Then
                TabControl1.SelectTab(2)
            End If
            TabControl1.Refresh()
            ReferenceListsLocked = True
            Me.Cursor = Cursors.WaitCursor

            '******* Creating a connection to the DB (Peak and Short spectra subtraction) *******
            Dim conn As New ADODB.Connection
            conn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
            Try
            conn.Open()
            Dim comm As New ADODB.Command
            comm.ActiveConnection = conn

            '********* Removing all peaks and short spectra from the DB *********************
            comm.CommandText = "UPDATE RamanSearchDataTemp SET AU=Null, AUPrev=Null"
            comm.Execute()

            Dim ICXI As Double 'ID of the first point of the line
            Dim ByValICXI As Double 'Height of the first point of the line
            Dim ICX As Double 'ID of the second point of the line
            Dim ByValICX As Double 'Height of the second point of the line
            Dim AU As Double
            Dim AUPrev As Double
            Dim LowerID As Integer

            Dim B1 As Object
            B1 = ScatterGraph1.Plots(0).GetYData()
            Dim B2 As Object
            B2 = ScatterGraph1.Plots(0).GetXData()
            Dim HeightMax As Double
            HeightMax = 0
            Dim VarB1 As Integer
            ' HeightMax is a Double, so each peak value is kept unrounded, and the stored
            ' maximum is the true one.
            For VarB1 = 0 To UBound(B1)
                If B1(VarB1) > HeightMax Then
                    HeightMax = B1(VarB1)
                End If
            Next
            Dim VarB2 As Integer
            ' Scales the Y data in place so the tallest point becomes 1.0; for example, with a
            ' maximum of 2500, a value of 1250 becomes 0.5.
            For VarB2 = 0 To UBound(B1)
                B1(VarB2) = B1(VarB2) / HeightMax
            Next

            ' The grid starts one unit above the rounded first X and ends at the rounded
            ' second-to-last X, so every grid ID lies inside the data and has a point on each side
            ' for interpolation.
            Dim MinID As Integer = CType(Math.Round(B2(0)) + 1, Integer)
            Dim MaxID As Integer = CType(Math.Round(B2(UBound(B2) - 1)), Integer)
            Dim AULine(MaxID - MinID + 1) As Integer
            Dim ByValAU(MaxID - MinID + 1) As Double
            Dim ByValAUPrev(MaxID - MinID + 1) As Double
            Dim VAx2 As Integer
            Dim VBy2 As Integer

            LowerID = 0

            '*********************** for each point of Y axis (grid of auxilary lines) ************************
            For VAx2 = 0 To UBound(AULine) - 1 Step SearchRestartCounter
                AULine(VAx2) = MinID + VAx2
                '******** check each point of baseline spectra *************
                For VBy2 = LowerID To UBound(B2) - 1
                    If B2(VBy2) < AULine(VAx2) Then
                        ICXI = B2(VBy2)
                        ByValICXI = B1(VBy2)
                        ICX = B2(VBy2 + 1)
                        ByValICX = B1(VBy2 + 1)
                        LowerID = VBy2 - 10
                        If LowerID < 0 Then LowerID = 0
                    Else
                        Exit For
                    End If
                Next
                ' The previous sample is the one a full step back (VAx2 minus 10); the first grid
                ' point gets 0.
                If VAx2 >= 1 Then ByValAUPrev(VAx2) = ByValAU(VAx2 - SearchRestartCounter) Else ByValAUPrev(VAx2) = 0
                ' Linear interpolation between the two bracketing points; for example, points
                ' (100, 0.2) and (102, 0.6) give 0.2 - 0.2 × (100 - 101) = 0.4 at ID 101.
                ByValAU(VAx2) = ByValICXI - (ByValICX - ByValICXI) / (ICX - ICXI) * (ICXI - AULine(VAx2))

                comm.CommandText = "UPDATE RamanSearchDataTemp SET AU=" & ByValAU(VAx2) & ", AUPrev=" & ByValAUPrev(VAx2) & " WHERE ID=" & AULine(VAx2)
                comm.Execute()
            Next

            '********************** Correcting for the threads error **********************
            Thread.Sleep(750)
            ScatterGraph1.Plots(5).Visible = True
            ' Resets every score so that a library spectrum that gets no score in the loop below
            ' keeps Null and sorts below the scored spectra.
            comm.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = Null"
            comm.Execute()
            Dim rs As New ADODB.Recordset
            rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
            rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
            ' Each algorithm reads Search2BS columns by position, so the column order of that
            ' query must not change.
            rs.Open("select * from Search2BS", conn)
            Do While rs.EOF = False
                If SearchAlgorithmPL = "ADV" Then
                    AU = CType(rs.Fields(1).Value, Double)
                    AUPrev = CType(rs.Fields(2).Value, Double)
                    Dim multiplication As Double
                    ' For example, AU 0.3 and AUPrev 0.5 give (1 - 0.6) × 100 = 40; a result under
                    ' 1 is left at the Null set above.
                    multiplication = (1 - AU / AUPrev) * 100
                    If multiplication < 1 Then
                    Else
                        comm.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = " & multiplication & " WHERE id=" & rs.Fields("SpectrumID").Value
                        comm.Execute()
                    End If
                End If
                If SearchAlgorithmPL = "FDLS" Then
                    AU = CType(rs.Fields(6).Value, Double)
                    AUPrev = CType(rs.Fields(5).Value, Double)
                    Dim multiplication As Double
                    multiplication = (1 - AU / AUPrev) * 100
                    If multiplication < 1 Then
                        comm.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = Null WHERE id=" & rs.Fields("SpectrumID").Value
                        comm.Execute()
                    Else
                        comm.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = " & multiplication & " WHERE id=" & rs.Fields("SpectrumID").Value
                        comm.Execute()
                    End If
                End If
                If SearchAlgorithmPL = "CO" Then
                    ' CO squares column 11 and divides by the product of columns 9 and 10; for
                    ' example, 0.8² / (1 × 0.8) × 100 = 80.
                    AUPrev = CType((rs.Fields(9).Value * rs.Fields(10).Value), Double)
                    AU = CType(rs.Fields(11).Value ^ 2, Double)
                    Dim multiplication As Double
                    multiplication = AU / AUPrev * 100
                    If multiplication < 1 Then
                        comm.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = Null WHERE id=" & rs.Fields("SpectrumID").Value
                        comm.Execute()
                    Else
                        comm.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = " & multiplication & " WHERE id=" & rs.Fields("SpectrumID").Value
                        comm.Execute()
                    End If
                End If
                rs.MoveNext()
            Loop
            ' Detaches the recordset before the connection closes.
            rs.ActiveConnection = Nothing
            conn.Close()
            Catch
                If conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
                ReferenceListsLocked = False
                If Searching.IsHandleCreated Then Searching.Close()
                Me.Cursor = Cursors.Default
                Throw
            End Try
            Thread.Sleep(500)
            ' The dataset is emptied before the refill, so rows from the previous search are not
            ' kept. The filter and sort are set before Fill, and the best matches come first
            ' because of M%BS DESC.
            Me.QuavaLiaDataSet2.Clear()
            TextBox5.Text = ""
            If SoftwareMode = "Ram" Then
                List2BindingSource.Filter = BaseBroadFilter
                List2BindingSource.Sort = "M%BS DESC, Expr1 ASC"
            End If
            If SoftwareMode = "FTIR" Or SoftwareMode = "UVN" Then
                List2BindingSource.Filter = BaseDRIFTFilter
                List2BindingSource.Sort = "M%BS DESC, Expr2 ASC"
            End If
            ButtonFilter2.Enabled = False
            Me.List2TableAdapter.Fill(Me.QuavaLiaDataSet2.List2)
            Panel1.Visible = True
            ScatterGraph1.Plots(5).Visible = False
            AutoScanIsInitiated = False
            RefreshNMAxis(CurrentNMAxisColor, False)
            ReferenceListsLocked = False
            ' Called directly so the details for the newly selected top row are updated without
            ' waiting for a user selection.
            DataGridView2_SelectionChanged(Me, EventArgs.Empty)
            If Searching.IsHandleCreated Then
                Searching.Close()
            End If
            Me.Cursor = Cursors.Default
            m = Now
            Dim ElapsedTime As TimeSpan = m.Subtract(f)
            LatestPLSearchTime = ElapsedTime
            If SoftwareMode = "Ram" Then
                ' The ready tip is shown only in Ram mode and only when the Tips key in
                ' QuavaLia.ini is the exact text "True"; a missing key counts as "False".
                Dim iniFileLib As New IniFile((App_Path() & "\QuavaLia.ini"))
                Dim DisplayTip As String = iniFileLib.GetString("Tips", "ShowTipSearchPLReady", "False")
                If DisplayTip = "True" Then
                    TipPL.Owner = Me
                    TipPL.ShowDialog()
                    TipPL.Activate()
                End If
            End If
        End If
    End Sub
End Class
