' Scan-form logic for matching the measured spectrum against a reference library in an Access
' database through ADODB, plus menu and checkbox handlers for display options. SearchUVVisNir
' resamples plot 0 onto whole-number X positions and writes them to RamanSearchDataTemp. It reads
' scores back from the Search2BS query into the M%BS column of RamanSpectras, then refills List2
' sorted by that score. The search keeps ReferenceListsLocked set until it finishes or fails, and
' its run time is shown as the estimate on the next search. The display toggles keep paired menu
' items and checkboxes in step and save each choice to QuavaLia.ini under Settings.
Imports ADODB

Imports System.Threading.Thread
Imports System.Drawing.Drawing2D

Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

Imports System.Data.OleDb

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Not read or written by any code in this file.
    ''' </summary>
    Private MeasurementTime As Date
    ''' <summary>
    ''' Set when a search starts; FinishTime minus this value becomes LatestPLSearchTime.
    ''' </summary>
    Private StartTime As Date
    Private FinishTime As Date

    ''' <summary>
    ''' Runs the whole library search on the UI thread; any database error undoes the UI lock and
    ''' rethrows to the caller.
    ''' </summary>
    Sub SearchUVVisNir()

        StartTime = Now
        Dim NDebutLambda As Integer = 1

        Searching.Owner = Me
        Searching.Show()
        Searching.Label2.Refresh()
        Searching.PictureBox2.Refresh()

        ' AutoScanIsInitiated is set by the AutoScan menu handler and cleared near the end of this
        ' method.
        If AutoScanIsInitiated Then
            Searching.Label10.Visible = True
            Searching.Label10.Refresh()
        End If

        ' Shows the previous run's duration only when it was between 1 and 25 seconds, exclusive;
        ' the first search (zero duration) shows no estimate.
        If LatestPLSearchTime.TotalSeconds > 1 And LatestPLSearchTime.TotalSeconds < 25 Then
            Searching.LabelEstimate.Text = "Estimated search time: " & LatestPLSearchTime.TotalSeconds.ToString("0.0") & "s"
            Searching.LabelEstimate.Visible = True
            Searching.LabelEstimate.Refresh()
        End If

        ' Keeps the reference lists locked while the tab changes and the tables are rewritten; it
        ' is released at the end and in the Catch block.
        ReferenceListsLocked = True
        TabControl1.SelectTab(1)
        TabControl1.Refresh()
        ReferenceListsLocked = True


        'show wait cursor 
        Cursor = Cursors.WaitCursor

        Dim objConnection As New ADODB.Connection

        objConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";" & _
                                         "OLE DB Services=-1;Persist Security Info=False;"
        Try
        objConnection.Open()
        Dim objConnectionCommand As New ADODB.Command
        objConnectionCommand.ActiveConnection = objConnection

        ' Clears both columns for every row first, so IDs outside this spectrum's X range stay
        ' Null rather than keeping values from an earlier search.
        objConnectionCommand.CommandText = "UPDATE RamanSearchDataTemp SET AU=Null, AUPrev=Null"
        objConnectionCommand.Execute()

        Dim YCurrentData As Object
        Dim XCurrentData As Object

        YCurrentData = ScatterGraph1.Plots(0).GetYData
        XCurrentData = ScatterGraph1.Plots(0).GetXData

        'Search algorithm

        Dim PuissanceExperimentale() As Double
        Dim Expp() As Double
        Dim Indexes() As Integer

        Dim indmin As Integer
        Dim indmax As Integer

        Dim amp As Double

        Dim oNM As New SPAM.NETNumericalMethods

        ' Normalises intensities to the tallest point, so the peak becomes 1; for example, with a
        ' maximum of 2000 a point of 500 becomes 0.25.
        amp = YCurrentData(oNM.findLargestElement(YCurrentData))

        For s = 0 To UBound(YCurrentData)
            YCurrentData(s) = YCurrentData(s) / amp
        Next

        ' Builds a grid of whole-number X positions inside the data. For example, X running from
        ' 200.4 with a second-to-last value of 1800.6 gives indmin 201 and indmax 1801.
        indmin = Math.Round(XCurrentData(0)) + 1
        indmax = Math.Round(XCurrentData(UBound(XCurrentData) - 1))

        Dim nq As Integer
        Dim cmpt As Integer
        Dim Compteurperte As Integer

        ' Each array has indmax-indmin+2 slots, but the loop below fills only the first
        ' indmax-indmin+1 of them, which covers indmin through indmax.
        ReDim Indexes(indmax - indmin + 1)
        ReDim PuissanceExperimentale(indmax - indmin + 1)
        ReDim Expp(indmax - indmin + 1)

        cmpt = 1

        nq = 0
        Compteurperte = 0

        Dim VarXi As Double
        Dim VarXi1 As Double
        Dim VarFi As Double
        Dim VarFi1 As Double

        ' Works out, for each grid position, the measured value by linear interpolation and stores
        ' it in the database.
        For i = 0 To UBound(Indexes) - 1 Step NDebutLambda

            Indexes(i) = indmin + i

            If cmpt = 10 Then cmpt = 1

            ' Walks forward from nq and keeps the last pair of points with X below the target, so
            ' (VarXi, VarXi1) end up around Indexes(i). The scan stops at the first X at or above
            ' the target.
            For Li = nq To UBound(XCurrentData) - 1

                If XCurrentData(Li) < Indexes(i) Then

                    VarXi = XCurrentData(Li)
                    VarFi = YCurrentData(Li)
                    VarXi1 = XCurrentData(Li + 1)
                    VarFi1 = YCurrentData(Li + 1)

                    ' The next grid position starts its scan about ten points back rather than at
                    ' zero; the targets only increase, so this cuts the work while still finding
                    ' the pair.
                    nq = Li - 10

                    If nq < 0 Then nq = 0

                Else

                    Exit For

                End If

            Next

            If i >= 1 Then

                ' AUPrev holds the value from the previous grid step, and the first step gets 0.
                Expp(i) = PuissanceExperimentale(i - NDebutLambda)

            Else

                Expp(i) = 0

            End If

            ' Straight-line interpolation, which equals Fi + slope*(target - Xi). For example,
            ' Xi=200.6, Fi=0.2, Xi1=201.4, Fi1=0.4 and target 201 give a slope of 0.25 and a value
            ' of 0.3.
            PuissanceExperimentale(i) = (VarFi - ((VarFi1 - VarFi) / (VarXi1 - VarXi)) * (VarXi - Indexes(i)))

            Compteurperte = Compteurperte + 1

            ' The grid position is used directly as the row ID, so RamanSearchDataTemp must hold
            ' one row per whole-number X.
            objConnectionCommand.CommandText = "UPDATE RamanSearchDataTemp SET AU=" & PuissanceExperimentale(i) & ", AUPrev=" & Expp(i) & " WHERE ID=" & Indexes(i)
            objConnectionCommand.Execute()

            cmpt = cmpt + 1

        Next

        Sleep(750)
        ' Resets every library score before new ones are written, so spectra that fall under the
        ' threshold below are left with Null.
        objConnectionCommand.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = Null"
        objConnectionCommand.Execute()

        Dim objConnectionadoRecordset As New ADODB.Recordset

        Dim Matchofspectrum As Double
        Dim SpectrumLibrary As Double
        Dim SpectrumQualityPercent As Double

        objConnectionadoRecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        objConnectionadoRecordset.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
        objConnectionadoRecordset.LockType = ADODB.LockTypeEnum.adLockReadOnly
        ' Client-side, forward-only, read-only cursor: each row is read once to work out a score,
        ' and the updates go through the separate command.
        objConnectionadoRecordset.Open("select * from Search2BS", objConnection)
        Do While Not objConnectionadoRecordset.EOF = True
            Matchofspectrum = objConnectionadoRecordset.Fields(1).Value
            SpectrumLibrary = objConnectionadoRecordset.Fields(2).Value
            ' Percent score equals (1 - field1/field2) * 100. For example, 30 and 120 give 75%,
            ' while 119.5 and 120 give about 0.4%.
            SpectrumQualityPercent = (1 - Matchofspectrum / SpectrumLibrary) * 100
            ' Scores under 1% are not written and keep the Null set above.
            If SpectrumQualityPercent < 1 Then
            Else
                objConnectionCommand.CommandText = "UPDATE RamanSpectras SET RamanSpectras.[M%BS] = " & SpectrumQualityPercent & " WHERE id=" & objConnectionadoRecordset.Fields("SpectrumID").Value
                objConnectionCommand.Execute()
            End If
            objConnectionadoRecordset.MoveNext()
        Loop

        ' Detaches the recordset before the connection closes.
        objConnectionadoRecordset.ActiveConnection = Nothing
        objConnection.Close()
        Catch
            ' Restores the connection, lock, progress window and cursor so that a failed search
            ' does not leave the form unusable, then passes the exception on.
            If objConnection.State <> ADODB.ObjectStateEnum.adStateClosed Then objConnection.Close()
            ReferenceListsLocked = False
            If Searching.IsHandleCreated Then Searching.Close()
            Cursor = Cursors.Default
            Throw
        End Try
        Sleep(500)

        'Refresh ListView2
        QuavaLiaDataSet2.Clear()
        TextBox5.Text = ""

        ' Raman mode sorts by score and then Expr1; FTIR and UVN use the DRIFT filter and sort on
        ' Expr2. In any other mode the binding source keeps its current filter and sort.
        If SoftwareMode = "Ram" Then
            List2BindingSource.Filter = BaseBroadFilter
            List2BindingSource.Sort = "M%BS DESC, Expr1 ASC"
        End If

        If SoftwareMode = "FTIR" Or SoftwareMode = "UVN" Then
            List2BindingSource.Filter = BaseDRIFTFilter
            List2BindingSource.Sort = "M%BS DESC, Expr2 ASC"
        End If

        ButtonFilter2.Enabled = False

        ' Refills List2 after the filter and sort are set, so it reads the new M%BS scores.
        List2TableAdapter.Fill(QuavaLiaDataSet2.List2)
        Panel1.Visible = True

        ScatterGraph1.Plots(5).Visible = False

        ' Ends the auto-scan cycle that the AutoScan menu started.
        AutoScanIsInitiated = False
        RefreshNMAxis(CurrentNMAxisColor, False)
        ReferenceListsLocked = False

        ' Calls the selection handler by hand so that views tied to the selected row follow the
        ' refilled list.
        DataGridView2_SelectionChanged(Me, EventArgs.Empty)

        If Searching.IsHandleCreated Then Searching.Close()

        Cursor = Cursors.Default

        FinishTime = Now
        ' Kept for the estimate shown by the next search.
        LatestPLSearchTime = FinishTime.Subtract(StartTime)
    End Sub

    ''' <summary>
    ''' Starts an automatic scan. It stops when the power check returns 0, and in Raman mode when
    ''' calibration is required but not done. Otherwise it sets AutoScanIsInitiated, which
    ''' SearchUVVisNir reads and clears, and opens PreScan owned by this form.
    ''' </summary>
    Private Sub AutoScanToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoScanToolStripMenuItem.Click

        Dim Status As Integer

        Status = TestPower()

        If Status = 0 Then

            MsgBox("Power failure detected. Please verify the system is powered and try again.", MsgBoxStyle.Critical, "Measurement aborted")
            Exit Sub

        End If

        If SoftwareMode = "Ram" Then

            If CalibrationDone = False And RequireCalibration Then
                MsgBox("Please perform calibration first.", MsgBoxStyle.OkOnly, "Measurement aborted")
                Exit Sub
            End If

        End If

        AutoScanIsInitiated = True
        PreScan.Owner = Me
        PreScan.Show()
    End Sub

    Private Sub OptionsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem1.Click

    End Sub

    Private Sub ToolsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsToolStripMenuItem.Click
    End Sub

    Private Sub RectangleShape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim intToSend As Int16 = 50
        Dim convertedArray(1) As Byte
        convertedArray(0) = CType(intToSend, Byte) >> 4
        convertedArray(1) = CType(intToSend, Byte) << 4
    End Sub

    ''' <summary>
    ''' Changes are applied and saved only while CheckBox4 is enabled; a change made while it is
    ''' disabled updates neither the graph nor the INI file.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Dim ini As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        If CheckBox4.Enabled Then
            If CheckBox4.Checked Then
                CaptionVisible = True
                ScatterGraph1.CaptionVisible = True
                ini.WriteString("Settings", "CaptionVisible", "True")
            Else
                CaptionVisible = False
                ScatterGraph1.CaptionVisible = False
                ini.WriteString("Settings", "CaptionVisible", "False")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the click on to the fingerprint-library search menu item, so both controls follow the
    ''' same path.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        SearchAgainstFingerprintLibraryToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' In unit-response calibration mode, the save command writes the intensity correction file
    ''' instead of a spectrum. No is the default button, and both answers return without opening the
    ''' normal save window.
    ''' </summary>
    Private Sub SaveSpectrumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSpectrumToolStripMenuItem.Click

        If IntensityCalibrationMode Then

            Select Case MessageBox.Show("You are in Unit Response Calibration Mode. Please confirm you want to overwrite intensity calibration file?", _
                                        "Warning", _
                                        MessageBoxButtons.YesNo, _
                                        MessageBoxIcon.Warning, _
                                        MessageBoxDefaultButton.Button2)

                Case Windows.Forms.DialogResult.Yes
                    ' QE65000 and QE-PRO spectrometers use the Pro correction-file routine; every
                    ' other model uses the standard one.
                    If ConnectedSpectrometerModel = "QE65000" Or ConnectedSpectrometerModel = "QE-PRO" Then
                        SaveIntensityCorrectionFilePro()
                    Else
                        SaveIntensityCorrectionFile()
                    End If
                    Exit Sub
                Case Windows.Forms.DialogResult.No
                    Exit Sub
            End Select

        End If

        SaveSpectrum.Owner = Me
        SaveSpectrum.Show()
        ' Called after Show, so the window already exists when its data is loaded.
        SaveSpectrum.SaveSpectrumLoadData()

    End Sub

    Private Sub AddNewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewToolStripMenuItem1.Click
        AddNew.Show()
    End Sub

    Private Sub Label57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label57.Click

    End Sub

    Private Sub NumericUpDownLaserPower_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownLaserPower.ValueChanged

    End Sub

    ''' <summary>
    ''' Setting CheckBox4 here raises CheckBox4_CheckedChanged, which updates the graph caption and
    ''' saves the setting when the box is enabled.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If ToolStripMenuItem3.Checked = False Then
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
    ''' Each toggle handler of this kind works the same way: it flips the paired menu items and the
    ''' matching checkbox together and then writes the new state to the INI file.
    ''' </summary>
    Private Sub ReverseXaxisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReverseXaxisToolStripMenuItem.Click
        Dim ini As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        If ReverseXaxisToolStripMenuItem.Checked = False Then
            ReverseXaxisToolStripMenuItem.Checked = True
            ReverseXaxisToolStripMenuItem1.Checked = True
            CheckBox1.Checked = True
            ini.WriteString("Settings", "ReverseXAxis", "True")
        Else
            ReverseXaxisToolStripMenuItem.Checked = False
            ReverseXaxisToolStripMenuItem1.Checked = False
            CheckBox1.Checked = False
            ini.WriteString("Settings", "ReverseXAxis", "False")
        End If
    End Sub

    Private Sub ShowNmScaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowNmScaleToolStripMenuItem.Click
        Dim ini As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        If ShowNmScaleToolStripMenuItem.Checked = False Then
            ShowNmScaleToolStripMenuItem.Checked = True
            ShowWavelengthnmScaleToolStripMenuItem.Checked = True
            CheckBox3.Checked = True
            ini.WriteString("Settings", "WavelengthScaleVisible", "True")
        Else
            ShowWavelengthnmScaleToolStripMenuItem.Checked = False
            ShowNmScaleToolStripMenuItem.Checked = False
            CheckBox3.Checked = False
            ini.WriteString("Settings", "WavelengthScaleVisible", "False")
        End If

        ' Redraws the wavelength axis so the new visibility takes effect at once, keeping the
        ' current axis colour.
        RefreshNMAxis(CurrentNMAxisColor, False)
    End Sub

    Private Sub LogarithmicYaxisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogarithmicYaxisToolStripMenuItem.Click
        Dim ini As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        If LogarithmicYaxisToolStripMenuItem.Checked = False Then
            LogarithmicYaxisToolStripMenuItem.Checked = True
            LogarithmicYaxisToolStripMenuItem1.Checked = True
            CheckBox2.Checked = True
            ini.WriteString("Settings", "LogYAxis", "True")
        Else
            LogarithmicYaxisToolStripMenuItem.Checked = False
            LogarithmicYaxisToolStripMenuItem1.Checked = False
            CheckBox2.Checked = False
            ini.WriteString("Settings", "LogYAxis", "False")
        End If
    End Sub

    Private Sub AutoScaleReferenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoScaleReferenceToolStripMenuItem.Click
        Dim ini As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        If AutoScaleReferenceToolStripMenuItem.Checked = False Then
            AutoScaleReferenceToolStripMenuItem.Checked = True
            AutoScaleReferenceToolStripMenuItem1.Checked = True
            CheckBoxAutoScale.Checked = True
            ini.WriteString("Settings", "AutoScaleRef", "True")
        Else
            AutoScaleReferenceToolStripMenuItem.Checked = False
            AutoScaleReferenceToolStripMenuItem1.Checked = False
            CheckBoxAutoScale.Checked = False
            ini.WriteString("Settings", "AutoScaleRef", "False")
        End If
    End Sub

    Private Sub AutoPileReferenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoPileReferenceToolStripMenuItem.Click
        Dim ini As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        If AutoPileReferenceToolStripMenuItem.Checked = False Then
            AutoPileReferenceToolStripMenuItem.Checked = True
            AutoPileReferenceToolStripMenuItem1.Checked = True
            CheckBoxPile.Checked = True
            ini.WriteString("Settings", "AutoPileRef", "True")
        Else
            AutoPileReferenceToolStripMenuItem.Checked = False
            AutoPileReferenceToolStripMenuItem1.Checked = False
            CheckBoxPile.Checked = False
            ini.WriteString("Settings", "AutoPileRef", "False")
        End If
    End Sub


    Private Sub CheckBoxPile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxPile.CheckedChanged

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub
End Class
