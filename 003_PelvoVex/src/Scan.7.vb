' Handles the scan form's menu, toolbar and control events: closing the spectrometer, graph zoom
' and cursor modes, axis options, tab switching, and the smoothing and analysis buttons for each
' software mode. Many menu items only forward to a toolbar button with PerformClick, so each
' action has one handler. Selecting a library row first loads the reference spectrum through
' OpenSelectedDatabaseSpectrumForReference, then reads the same record again over OLE DB to fill
' the reference info panel. The shared flags RefreshNMAxisLocked and ReferenceListsLocked are
' raised around bulk updates and lowered before a single RefreshSnapShotAnnotations call.
Option Strict Off
Option Explicit On

Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports itextsharp.text
Imports itextsharp.text.pdf

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The cooler and fan are switched off only when isFeatureSupportedThermoElectric returns 1,
    ''' and this happens before closeAllSpectrometers while SpectrometerIndex still addresses an
    ''' open device. Clearing ConnectedSpectrometer matters later: NumericUpDown1_ValueChanged
    ''' builds the path Tools\.ini from an empty name, finds no such file and falls back to
    ''' QuavaLia.ini.
    ''' </summary>
    Sub CloseSpectrometerConnectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseSpectrometerConnectionToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        If wrapper.isFeatureSupportedThermoElectric(SpectrometerIndex) = 1 Then
            wrapper.getFeatureControllerThermoElectric(SpectrometerIndex).setTECEnable(0)
            wrapper.getFeatureControllerThermoElectric(SpectrometerIndex).setFanEnable(0)
        End If
        ThermoelectricCoolingToolStripMenuItem.Enabled = False
        wrapper.closeAllSpectrometers()
        DisableAllSpectrometerRelatedControls()
        Led1.Value = False
        ConnectedSpectrometer = ""
        ConnectedSpectrometerModel = ""
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Zoom home hides the cursor and its label and restores rectangle zoom with the cursor as the
    ''' default interaction. It disables the trim and add-label items, and the other handlers here
    ''' that hide the cursor disable the trim items as well.
    ''' </summary>
    Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click  '  Zoom home

        CursorLabel.Visible = False
        ScatterGraph1.Cursors(0).Visible = False
        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomToRectangle
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.Cursor
        ScatterGraph1.ResetZoomPan()
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        AddLabelToolStripMenuItem.Enabled = False

    End Sub
    ''' <summary>
    ''' These menu handlers only forward to toolbar buttons with PerformClick, so the toolbar
    ''' handlers hold the behaviour and both entry points stay in step.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ToolStripButton11.PerformClick()
    End Sub
    Private Sub PanToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanToolStripMenuItem1.Click
        ToolStripButton13.PerformClick()
    End Sub
    Private Sub ZoomXToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomXToolStripMenuItem1.Click
        ToolStripButton14.PerformClick()
    End Sub
    Private Sub ZoomYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomYToolStripMenuItem.Click
        ToolStripButton15.PerformClick()
    End Sub
    Private Sub Zoom2xAroundPointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zoom2xAroundPointToolStripMenuItem.Click
        ToolStripButton5.PerformClick()
    End Sub
    Private Sub ZoomHomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomHomeToolStripMenuItem.Click
        ToolStripButton8.PerformClick()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    Private Sub ShowCursorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCursorToolStripMenuItem.Click
        ToolStripButton6.PerformClick()
    End Sub
    Private Sub Filelist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    Private Sub ToolStripButton7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' The shutter and the 12 V output are closed before Close(), so they are shut down whichever
    ''' way the form then finishes closing.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        CloseShutter()
        Close12VOut()
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Axes 0 and 1 are inverted together, so the two X scales always run in the same direction.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ScatterGraph1.XAxes(0).Inverted = True
            ScatterGraph1.XAxes(1).Inverted = True
        Else
            ScatterGraph1.XAxes(0).Inverted = False
            ScatterGraph1.XAxes(1).Inverted = False
        End If
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub AdministratorToolsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdministratorToolsToolStripMenuItem.Click

    End Sub
    Private Sub AddNewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewToolStripMenuItem.Click
        SpectrumAdmin.Show()
    End Sub
    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        OpenToolStripMenuItem.PerformClick()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    ''' <summary>
    ''' Finds the largest Y value of plot 0 and stores it in CurrentSpectrumMax. Max starts at 0, so
    ''' y = {-3, 5, 2} gives 5, while all-negative data such as {-3, -1} gives 0. An empty array has
    ''' UBound -1, so the loop does not run and the result is 0.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim Max As Object
        Max = 0
        Dim i As Integer
        Dim y As Object
        y = ScatterGraph1.Plots(0).GetYData
        ' The loop runs to UBound(y), so every point is examined.
        For i = 0 To UBound(y)
            If y(i) > Max Then
                Max = y(i)
            End If

        Next i
        CurrentSpectrumMax = Max

    End Sub
    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Making this form the owner keeps the Trimming window above it and ties that window's
        ' minimising and closing to this form.
        Trimming.Owner = Me
        Trimming.Show()

    End Sub
    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk


    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        SaveSpectrumToolStripMenuItem.PerformClick()

    End Sub
    ''' <summary>
    ''' Loads the selected library entry as the reference: it draws the spectrum, then fills the
    ''' labels from the RamanView2 record and rebuilds the reference annotation text. The record is
    ''' opened read-only and closed in the Finally block.
    ''' </summary>
    Public Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged


        ' TabControl1_SelectedIndexChanged raises ReferenceListsLocked while it calls
        ' ClearSelection, so the SelectionChanged events it causes jump straight to the label and
        ' load nothing.
        If ReferenceListsLocked = True Then GoTo locked

        If DataGridView1.RowCount = 0 Then Exit Sub
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub


        ' This stays true while the spectrum and the labels load, and is cleared just before
        ' RefreshSnapShotAnnotations runs once at the end.
        RefreshNMAxisLocked = True




        OpenAsNewSampleToolStripMenuItem.Enabled = True
        OpenAsSnapshotToolStripMenuItem.Enabled = True

        OpenSelectedDatabaseSpectrumForReference()

        Panel1.Visible = True



        Dim cn As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim SQLstatement As String
        Dim n As String

        ' Creates the ADO Connection object by its ProgId. The result is bound to an
        ' ADODB.Connection variable.
        Dim G As Guid = New Guid("00000514-0000-0010-8000-00AA006D2EA4")
        cn = CreateObject("ADODB.Connection")
        ' OLE DB Services=-1 enables all OLE DB services, including session pooling, for this
        ' connection.
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Databaselocation + ";OLE DB Services=-1;Persist Security Info=False;"
        cn.Open()
        Try
        G = New Guid("00000535-0000-0010-8000-00AA006D2EA4")
        rs = CreateObject("ADODB.Recordset")
        ' A client-side, read-only recordset is enough because the record is only read and is
        ' closed before the handler returns.
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs.LockType = ADODB.LockTypeEnum.adLockReadOnly


        ' Val takes the numeric part of column 0 in the current row, so the ID enters the SQL as a
        ' number, and a non-numeric cell gives ID=0. The ID comes from CurrentRow, not from
        ' SelectedRows.
        SQLstatement = "SELECT * FROM RamanView2 WHERE ID=" & Val(DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value)

        rs.Open(SQLstatement, cn)

        ' Only Synthetic or Artificial entries show the classification, plus the method when it is
        ' present. For example, Gem "Ruby", "Synthetic", Color "Red" and method "Flux" give "Ruby,
        ' Synthetic, Red, Flux", while a natural entry gives "Ruby, Red".
        If rs.Fields("TypeClassification").Value = "Synthetic" Or rs.Fields("TypeClassification").Value = "Artificial" Then
            Label14.Text = rs.Fields("Gem").Value & ", " & rs.Fields("TypeClassification").Value & ", " & rs.Fields("Color").Value

            If Not IsDBNull(rs.Fields("SynthetisationMethod").Value) Then
                Label14.Text = rs.Fields("Gem").Value & ", " & rs.Fields("TypeClassification").Value & ", " & rs.Fields("Color").Value & ", " & rs.Fields("SynthetisationMethod").Value
            End If


        Else

            Label14.Text = rs.Fields("Gem").Value & ", " & rs.Fields("Color").Value

        End If

        LinkLabel1.Text = rs.Fields("id").Value
        ' Each nullable field maps DBNull to an empty label, so no text from the previously
        ' selected record is left behind.
        If Not IsDBNull(rs.Fields("Species").Value) Then
            Label27.Text = rs.Fields("Species").Value

        Else
            Label27.Text = ""
        End If


        If Not IsDBNull(rs.Fields("IntegrationTime2").Value) Then
            Label17.Text = rs.Fields("IntegrationTime2").Value

        Else
            Label17.Text = ""
        End If
        If Not IsDBNull(rs.Fields("Averages2").Value) Then
            Label19.Text = rs.Fields("Averages2").Value
        Else
            Label19.Text = ""
        End If
        If Not IsDBNull(rs.Fields("Boxcar2").Value) Then
            Label46.Text = rs.Fields("Boxcar2").Value
        Else
            Label46.Text = ""
        End If


        If Not IsDBNull(rs.Fields("Res2").Value) Then
            Label21.Text = rs.Fields("Res2").Value & " cmˉ¹"

        Else
            Label21.Text = ""
        End If

        If Not IsDBNull(rs.Fields("SpectraMemo2").Value) Then
            ' The memo has "cm-1" replaced by the superscript form. If the raw memo contains
            ' "<red>", the marker is removed and the text is shown in red. For example, "1332
            ' cm-1<red>" becomes "1332 cmˉ¹" in red. The other branch sets no colour itself and
            ' calls ChangeTheme with the current theme.
            n = Replace(rs.Fields("SpectraMemo2").Value, "cm-1", "cmˉ¹")
            If InStr(rs.Fields("SpectraMemo2").Value, "<red>") Then
                n = Replace(n, "<red>", "")
                TextBox1.Text = n
                TextBox1.ForeColor = Color.Red
                LabelN.Text = n
            Else

                TextBox1.Text = n
                LabelN.Text = n


                ChangeTheme(CurrentColorTheme)
            End If

        Else
            TextBox1.Text = ""
            LabelN.Text = ""
        End If

        LabelID.Text = rs.Fields("ID").Value

        ' Label24 is shown when at least one of the three reference fields has a value.
        If Not IsDBNull(rs.Fields("Spectra1RRUFFReference1").Value) Or Not IsDBNull(rs.Fields("Spectra1RRUFFReference2").Value) Or Not IsDBNull(rs.Fields("Spectra1RRUFFReference3").Value) Then
            Label24.Visible = True
        Else
            Label24.Visible = False
        End If

        ' Only the first reference is also copied into rruffeditbox.
        If Not IsDBNull(rs.Fields("Spectra1RRUFFReference1").Value) Then
            RRUFF1.Text = rs.Fields("Spectra1RRUFFReference1").Value
            rruffeditbox.Text = rs.Fields("Spectra1RRUFFReference1").Value
            RRUFF1.Visible = True
        Else
            RRUFF1.Text = ""
            rruffeditbox.Text = ""
            RRUFF1.Visible = False
        End If

        If Not IsDBNull(rs.Fields("Spectra1RRUFFReference2").Value) Then
            RRUFF2.Text = rs.Fields("Spectra1RRUFFReference2").Value
            RRUFF2.Visible = True
        Else
            RRUFF2.Text = ""
            RRUFF2.Visible = False
        End If

        If Not IsDBNull(rs.Fields("Spectra1RRUFFReference3").Value) Then
            RRUFF3.Text = rs.Fields("Spectra1RRUFFReference3").Value
            RRUFF3.Visible = True
        Else
            RRUFF3.Text = ""
            RRUFF3.Visible = False
        End If

        ' IntCorr2 and SavGol2 are shown in three states: True gives "Yes", False gives "No", and
        ' null gives a blank label.
        If Not IsDBNull(rs.Fields("IntCorr2").Value) Then
            If rs.Fields("IntCorr2").Value = True Then
                Label73.Text = "Yes"
            Else
                Label73.Text = "No"
            End If
        Else
            Label73.Text = ""
        End If

        If Not IsDBNull(rs.Fields("SavGol2").Value) Then
            If rs.Fields("SavGol2").Value = True Then
                Label75.Text = "Yes"
            Else
                Label75.Text = "No"
            End If
        Else
            Label75.Text = ""
        End If

        AdjustScaleVisibility(True)

        CursorLabel.Visible = False
        ScatterGraph1.Cursors(0).Visible = False
        ScatterGraph1.Plots(5).Visible = False
        ' The reference's laser wavelength is used only when no sample spectrum exists, so a
        ' loaded sample keeps its own value. A null Laser2 sets it to 0.
        If CurrentSpectrumExists = False Then
            If Not IsDBNull(rs.Fields("Laser2").Value) Then
                CurrentSpectrumLaserWavelength = rs.Fields("Laser2").Value

            Else
                CurrentSpectrumLaserWavelength = 0


            End If
        End If


        ' "(Scaled to sample)" is added only when autoscale is checked and a sample exists. For
        ' example, ID 42 with Label14 "Ruby, Red" gives "Ref: Library #42, Ruby, Red (Scaled to
        ' sample)".
        If CheckBoxAutoScale.Checked = True Then
            If CurrentSpectrumExists Then


                AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text & " (Scaled to sample)"
            Else
                AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text
            End If
        Else
            AnnotationTextReference = "Ref: Library #" & LinkLabel1.Text & ", " & Label14.Text
        End If

        ' The tab handler clears plot 1 when the library view changes, so peak marks left on it
        ' from the previous reference are removed here.
        ClearPeakFindsOfPlot(1)

        RefreshNMAxisLocked = False
        RefreshSnapShotAnnotations()


        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomToRectangle
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.Cursor

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        Finally
            ' Reached once the connection is open. The locked path and the empty-grid exits skip this.
            If rs IsNot Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            cn.Close()
        End Try
' The locked path jumps here and skips the database work and the Finally block.
locked:

    End Sub

    ''' <summary>
    ''' On every tab change, both locks are raised, the cursor is hidden and rectangle zoom is
    ''' restored. The tab's Tag then picks which grid selections to clear, and plot 1 is emptied.
    ''' Only the Files tab shows the file menu items. A tag matching none of the four cases gets
    ''' only this common reset.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        RefreshNMAxisLocked = True
        ReferenceListsLocked = True


        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False

        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomToRectangle
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.Cursor

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False

        ' Tag is an Object, and Option Strict Off lets it compare directly with a string.
        If TabControl1.SelectedTab.Tag = "Tools" Then

            ListView1.SelectedItems.Clear()
            DataGridView1.ClearSelection()
            DataGridView2.ClearSelection()
            ScatterGraph1.Plots(1).ClearData()
            DataGridView1.Refresh()
            DataGridView2.Refresh()

            Panel1.Visible = False
            Panel2.Visible = False

            DeleteFileToolStripMenuItem.Visible = False
            CopyToolStripMenuItem1.Visible = False
            PasteToolStripMenuItem.Visible = False
            CreateNewFolderToolStripMenuItem.Visible = False

            AdjustScaleVisibility(False)

        End If
        If TabControl1.SelectedTab.Tag = "Library1" Then

            ListView1.SelectedItems.Clear()
            DataGridView1.ClearSelection()

            ScatterGraph1.Plots(1).ClearData()
            DataGridView1.Refresh()

            Panel1.Visible = False
            Panel2.Visible = False

            DeleteFileToolStripMenuItem.Visible = False
            CopyToolStripMenuItem1.Visible = False
            PasteToolStripMenuItem.Visible = False
            CreateNewFolderToolStripMenuItem.Visible = False


            AdjustScaleVisibility(False)
        End If
        If TabControl1.SelectedTab.Tag = "Library2" Then

            ListView1.SelectedItems.Clear()
            DataGridView2.ClearSelection()

            ScatterGraph1.Plots(1).ClearData()
            DataGridView2.Refresh()

            Panel1.Visible = False
            Panel2.Visible = False
            DeleteFileToolStripMenuItem.Visible = False
            CopyToolStripMenuItem1.Visible = False
            PasteToolStripMenuItem.Visible = False
            CreateNewFolderToolStripMenuItem.Visible = False


            AdjustScaleVisibility(False)

        End If
        If TabControl1.SelectedTab.Tag = "Files" Then
            DataGridView1.ClearSelection()
            DataGridView2.ClearSelection()

            ScatterGraph1.Plots(1).ClearData()
            DataGridView1.Refresh()
            DataGridView2.Refresh()

            Panel1.Visible = False
            Panel2.Visible = False
            DeleteFileToolStripMenuItem.Visible = True
            CopyToolStripMenuItem1.Visible = True
            PasteToolStripMenuItem.Visible = True
            CreateNewFolderToolStripMenuItem.Visible = True


            OpenAsNewSampleToolStripMenuItem.Enabled = False
            OpenAsSnapshotToolStripMenuItem.Enabled = False
            DeleteFileToolStripMenuItem.Enabled = False

            CopyToolStripMenuItem1.Enabled = False
            ' Paste is enabled only after a file name has been stored in CopiedFileName.
            If CopiedFileName <> "" Then PasteToolStripMenuItem.Enabled = True Else PasteToolStripMenuItem.Enabled = False

            CreateNewFolderToolStripMenuItem.Enabled = True


            Button10.Enabled = False


        End If

        ' The locks are released in order: RefreshNMAxisLocked is cleared before the refresh so it
        ' can redraw, and ReferenceListsLocked is cleared last so grid events raised meanwhile
        ' still skip loading.
        RefreshNMAxisLocked = False
        RefreshSnapShotAnnotations()
        ReferenceListsLocked = False

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        If CheckBox2.Checked = True Then
            YAxis1.ScaleType = ScaleType.Logarithmic
        Else
            YAxis1.ScaleType = ScaleType.Linear
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click ' Acq full scan 

        FullScanToolStripMenuItem.PerformClick()

    End Sub


    ''' <summary>
    ''' Saves the laser calibration value, unless LaserWavelengthLocked is set. The value goes to
    ''' Tools\&lt;ConnectedSpectrometer&gt;.ini when that file exists, for example Tools\ABC123.ini,
    ''' and otherwise to QuavaLia.ini beside the application. SpectrometerSpesificIniFileExists is
    ''' shared state and is recomputed on each change.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Dim file As IniFile
        If LaserWavelengthLocked = True Then Exit Sub

        file = New IniFile("")
        SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")

        If SpectrometerSpesificIniFileExists Then
            file.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
        Else
            file.SetFileName(App_Path() & "\QuavaLia.ini")
        End If


        file.WriteString("Settings", "LaserCalibration", NumericUpDown1.Value)

    End Sub
    ''' <summary>
    ''' Smooths the primary spectrum according to the mode. UVN and FTIR pass 5 and log "SavGol11",
    ''' and Ram passes 2 and logs "SavGol5", which matches a window of 2n+1 points (5 gives 11, 2
    ''' gives 5). In Ram mode with PelvoVexSG hardware, the button runs peak finding instead.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Cursor = Cursors.WaitCursor

        If SoftwareMode = "UVN" Then
            ' StoreTmp runs before SavGolSmooth, so the unsmoothed data is kept for the undo item
            ' enabled next.
            StoreTmp()
            SavGolSmooth(PrimarySpectrum, 5, True)
            PostProcessingLog &= "SavGol11 "
            UndoSpectrumModificationsToolStripMenuItem.Enabled = True
            RefreshNMAxis(CurrentNMAxisColor, False)
            ScatterGraph1.Plots(5).Visible = False
            ClearPeakFinds()
            RefreshSaturationWarning()
            TabControl1.SelectTab(0)
        End If
        If SoftwareMode = "Ram" Then


            If Hardware = "PelvoVexSG" Then
                FindPeaksToolStripMenuItem.PerformClick()
            Else
                StoreTmp()
                SavGolSmooth(PrimarySpectrum, 2, True)
                PostProcessingLog &= "SavGol5 "
                UndoSpectrumModificationsToolStripMenuItem.Enabled = True
                RefreshNMAxis(CurrentNMAxisColor, False)
                ScatterGraph1.Plots(5).Visible = False
                ClearPeakFinds()
                RefreshSaturationWarning()
                TabControl1.SelectTab(0)
            End If
        End If
        If SoftwareMode = "FTIR" Then
            StoreTmp()
            SavGolSmooth(PrimarySpectrum, 5, True)
            PostProcessingLog &= "SavGol11 "
            UndoSpectrumModificationsToolStripMenuItem.Enabled = True
            RefreshNMAxis(CurrentNMAxisColor, False)
            ScatterGraph1.Plots(5).Visible = False
            ClearPeakFinds()
            RefreshSaturationWarning()
            TabControl1.SelectTab(0)
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The same button does a different job in each mode. Ram corrects the background of the
    ''' cursor's plot when the cursor is visible, and otherwise of the primary spectrum. UVN
    ''' normalises. FTIR first requires an absorbance spectrum.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If SoftwareMode = "Ram" Then
            If ScatterGraph1.Cursors(0).Visible = True Then
                BkgCorr(LatestCursorPlotNumber)
            Else
                BkgCorr(PrimarySpectrum)
            End If
        ElseIf SoftwareMode = "UVN" Then

            Cursor = Cursors.WaitCursor

            Normalize(0, 0, 0)

            Cursor = Cursors.Default

        ElseIf SoftwareMode = "FTIR" Then

            If CurrentSpectrumType <> enumSpectrum.FourierAbsorbance Then
                MsgBox("Current spectrum type must be FTIR Absorption spectrum before executing this tool.", MsgBoxStyle.OkOnly, "Incorrect spectrum type")
                Exit Sub
            End If
            ' The caption is matched exactly; any other caption runs DiaAnalysis2.
            If Button6.Text = "Emerald Clarity Enhancement Analysis" Then
                FTIR_EmeOil()
            Else
                DiaAnalysis2()
            End If

        End If

    End Sub


End Class
