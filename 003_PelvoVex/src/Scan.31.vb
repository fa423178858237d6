' Event handlers for the main scanning form. They pass menu, toolbar and graph actions on to the
' acquisition forms, the shutter and 12 V output controls, and the spectrum-processing routines.
' Most handlers branch on the shared SoftwareMode string ("Ram" or "UVN"), and measurement
' handlers check TestPower first, aborting with a message when it returns 0. Handlers that change
' the displayed spectrum usually call StoreTmp first, then work on ScatterGraph1 plots by fixed
' index and finish by refreshing peaks, axes or annotations. The form-level flags
' ReferenceListsLocked and ScatterGraphAltMode are shared between handlers to block re-entry and
' to track the Shift key.
Imports System.Math

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region
#Region "subs"
    ''' <summary>
    ''' The two mode blocks are independent: Ram runs the power test before opening Screening, UVN
    ''' opens the wizard with no power test, and any other SoftwareMode value opens nothing.
    ''' </summary>
    Private Sub ColorlessDiamondScreeningToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorlessDiamondScreeningToolStripMenuItem.Click
        If SoftwareMode = "Ram" Then
            If TestPower() = 0 Then
                MsgBox("Power failure detected. Please verify the system is powered and try again.", MsgBoxStyle.Critical, "Measurement aborted")
                Exit Sub
            End If
            Screening.Owner = Me
            Screening.Show()
        End If
        If SoftwareMode = "UVN" Then
            UVNDiamondN3Wiz.Owner = Me
            UVNDiamondN3Wiz.Show()

            ' The averages count and UV option are captured after the wizard is shown but before
            ' its Button1 click is simulated, so they hold the form's settings as they were when
            ' the wizard opened.
            AveragesBeforeOpeningUVNDiamond3Wiz = NumericUpDownAverages.Value
            UseUVBeforeOpeningUVNDiamond3Wiz = UseUVOption
            UVNDiamondN3Wiz.Button1.PerformClick()
        End If
    End Sub
#Region "FileMenu"
    ''' <summary>
    ''' Unlike the screening handler, the power test here runs before either mode branch. Both
    ''' branches set PhotoBleachingMode and relabel the shared Full form before starting
    ''' acquisition.
    ''' </summary>
    Private Sub PhotoBleachingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PhotoBleachingToolStripMenuItem.Click
        If TestPower() = 0 Then
            MsgBox("Power failure detected. Please verify the system is powered and try again.", MsgBoxStyle.Critical, "Measurement aborted")
            Exit Sub
        End If
        If SoftwareMode = "Ram" Then
            PhotoBleachingMode = True
            Full.Owner = Me
            Full.Show()
            Full.Label4.Visible = False
            Full.Tank1.Visible = False
            Full.Text = "Photo-Bleaching"
            Full.Label2.Text = "Photo-Bleaching"
            Full.ScatterGraph1.Plots(1).Visible = True
            Full.Label5.Text = "Please keep the lid closed during photo-bleaching"
            Full.Button1.Text = "Stop process"
            Dim averages As Integer = 0
            ' The averages count scales inversely with integration time. For example, an
            ' integration time of 100 gives CInt(90000 / 100) = 900, and 7 gives 90000 / 7 ≈
            ' 12857.14, which CInt rounds to 12857.
            averages = CInt(90000 / NumericUpDownIntTime.Value)
            Full.AcquireSpectrum(averages, "Normal")
        End If
        If SoftwareMode = "UVN" Then
            PhotoBleachingMode = True
            Full.Owner = Me
            Full.Show()
            Full.Label4.Visible = False
            Full.Tank1.Visible = False
            Full.Text = "Continuous Scanning"
            Full.Label1.Text = "Scanning continuously until aborted."
            Full.Label2.Text = "Continuous Scanning"
            Full.ScatterGraph1.Plots(1).Visible = True
            Full.Label5.Text = "Please keep the lid closed during Continuous Scanning"
            Full.Button1.Text = "Abort"
            Dim averages As Integer = 0
            ' UVN mode uses a fixed, very large averages count rather than one derived from
            ' integration time, which matches the "until aborted" text shown on Full.
            averages = 1000000
            Full.AcquireSpectrum(averages, "Normal")
        End If
    End Sub
#End Region
#Region "Window Menu"
#End Region

    Private Sub OpenToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles OpenToolStripMenuItem2.Click
        ' When Open12VOutWithShutter is set, the 12 V output opens with the same ShutterOpenDelay
        ' as the shutter. The close handler below mirrors this by closing both.
        OpenShutter(ShutterOpenDelay)
        If Open12VOutWithShutter Then Open12VOut(ShutterOpenDelay)
    End Sub
    Private Sub CloseToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles CloseToolStripMenuItem1.Click
        CloseShutter()
        If Open12VOutWithShutter Then Close12VOut()
    End Sub
    ''' <summary>
    ''' Drives the 12 V output on its own, without the shutter, but still uses ShutterOpenDelay.
    ''' </summary>
    Private Sub OpenToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles OpenToolStripMenuItem3.Click
        Open12VOut(ShutterOpenDelay)
    End Sub

    Private Sub CloseToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles CloseToolStripMenuItem2.Click
        Close12VOut()
    End Sub

    Private Sub CheckBoxAutoScale_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxAutoScale.CheckedChanged

    End Sub

    ''' <summary>
    ''' Only Ram mode uses SuperImpose. Every other mode value, not just UVN, goes to
    ''' SuperImposeUVVISNIR.
    ''' </summary>
    Private Sub SuperimposeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SuperimposeToolStripMenuItem.Click
        If SoftwareMode = "Ram" Then
            SuperImpose(SelectedPlot)
        Else
            SuperImposeUVVISNIR(SelectedPlot)
        End If
    End Sub

    Private Sub NormalizedFirstDerivativeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NormalizedFirstDerivativeToolStripMenuItem.Click
        NormalizedFirstDerivative(0)
    End Sub

    ''' <summary>
    ''' No power test and no mode check here. Acquisition uses the averages from
    ''' NumericUpDownAverages and the "Phos" mode string.
    ''' </summary>
    Private Sub PhosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PhosToolStripMenuItem.Click
        Full.Show()
        Full.AcquireSpectrum(NumericUpDownAverages.Value, "Phos")
    End Sub

    ''' <summary>
    ''' Multiplies the primary spectrum point by point by plot 1's Y values, pairing points by index
    ''' rather than by X value. The primary spectrum keeps its own X values.
    ''' </summary>
    Private Sub SampleXReferenceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SampleXReferenceToolStripMenuItem.Click
        Dim TempPlotData As Object, TempPlotX As Object, TempPlotDataSample As Object, TempPlotXSample As Object
        Dim I As Integer, MaxI As Integer
        TempPlotData = ScatterGraph1.Plots(PrimarySpectrum).GetYData
        TempPlotX = ScatterGraph1.Plots(PrimarySpectrum).GetXData
        TempPlotDataSample = ScatterGraph1.Plots(1).GetYData
        TempPlotXSample = ScatterGraph1.Plots(1).GetXData
        ' All four arrays are read before ClearData, so the primary spectrum's original values
        ' remain available for rebuilding it.
        ScatterGraph1.Plots(PrimarySpectrum).ClearData()
        MaxI = UBound(TempPlotData)
        ' The result is as long as the shorter input. For example, a primary UBound of 1023 and a
        ' plot 1 UBound of 511 gives MaxI 511, so 512 points are kept and the rest of the primary
        ' spectrum is dropped.
        If UBound(TempPlotDataSample) < MaxI Then MaxI = UBound(TempPlotDataSample)
        For I = 0 To MaxI
            ScatterGraph1.Plots(PrimarySpectrum).PlotXYAppend(TempPlotX(I), TempPlotData(I) * TempPlotDataSample(I))
        Next
        ' After the spectrum is replaced, undo is enabled, plot 5 is hidden, earlier peak finds
        ' are cleared and the nm axis and saturation warning are redrawn.
        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFinds()
        TabControl1.SelectTab(0)
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
    End Sub

    Private Sub Panel3_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub EmeraldPhotolumToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EmeraldPhotolumToolStripMenuItem.Click
        Dim Query As String, QueryPoints As String
        Dim TempScatterPlot1 As NationalInstruments.UI.ScatterPlot
        Dim TempSnapshotAnnotation As String
        ' Does nothing unless a current spectrum exists. StoreTmp then runs before any database
        ' access.
        If Not CurrentSpectrumExists Then Exit Sub
        StoreTmp()
        Dim Appidtoquery As Integer = 1
        Dim ConnectionNew As ADODB.Connection
        'Open connection
        Dim RecordsetApp As ADODB.Recordset
        Dim RecordsetAppPoints As ADODB.Recordset
        ConnectionNew = New ADODB.Connection()
        ' Opens the Access database at Databaselocation through the ACE OLEDB provider. Both
        ' recordsets use client-side cursors, so RecordCount is available for sizing arrays below.
        ConnectionNew.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        ConnectionNew.Open()
        RecordsetApp = New ADODB.Recordset
        RecordsetApp.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        RecordsetApp.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        RecordsetApp.LockType = ADODB.LockTypeEnum.adLockReadOnly
        RecordsetAppPoints = New ADODB.Recordset
        RecordsetAppPoints.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        RecordsetAppPoints.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        RecordsetAppPoints.LockType = ADODB.LockTypeEnum.adLockReadOnly
        'Check that Database is new enough

        Query = "SELECT * FROM DBVer"
        RecordsetApp.Open(Query, ConnectionNew, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
        ' A library version below 50 shows the update message and closes the recordset and
        ' connection before the spectrum is trimmed.
        If RecordsetApp.Fields("Version").Value < 50 Then
            MsgBox("Library update is needed for this Special Application. " &
                    "Please update the library from Settings -> Check for Online Library Updates", MsgBoxStyle.OkOnly, Title:="Library update is needed")
            RecordsetApp.Close()
            ConnectionNew.Close()
            Exit Sub
        End If
        RecordsetApp.Close()

        'Make sure that X-axis trimming is acceptable and trim X-axis
        TrimX(4050, 4300, 0)
        ' The current spectrum is trimmed and background-corrected with fixed arguments before the
        ' reference spectra are overlaid on it.
        BkgCorr(0)

        'Records in "ApplicationSpectra" table for given application
        Query = "SELECT * FROM ApplicationSpectra WHERE ApplicationID = " & Appidtoquery & " ORDER BY DisplayOrder"
        ' Each ApplicationSpectra row for application 1, taken in DisplayOrder, becomes one added
        ' reference plot.
        RecordsetApp.Open(Query, ConnectionNew, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

        'Loop for all records in "ApplicationSpectra" table for given application
        Do Until RecordsetApp.EOF

            'Reads number of all data points for given spectra and application
            QueryPoints = "SELECT * FROM ApplicationView1 WHERE ApplicationID = " & Appidtoquery
            ' Fetches the points of one reference spectrum, ordered by ID so that the X values
            ' come out in stored order.
            QueryPoints = QueryPoints & " AND ApplicationSpectraID = " & RecordsetApp.Fields("ID").Value & " ORDER BY ID"
            RecordsetAppPoints.Open(QueryPoints, ConnectionNew, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            ' The arrays hold exactly RecordCount points, filled by the loop below.
            Dim ArrayXValues(RecordsetAppPoints.RecordCount - 1) As Double
            Dim ArrayYValues(RecordsetAppPoints.RecordCount - 1) As Double
            Dim cntr As Integer = 0

            'Annotation for Spectrum title for given spectra
            'Sets it to empty if no text is in database
            If RecordsetAppPoints.Fields("Annotation").Value.ToString() Is Nothing OrElse RecordsetAppPoints.Fields("Annotation").Value.ToString() _
            = String.Empty Then
                TempSnapshotAnnotation = ""
            Else
                TempSnapshotAnnotation = RecordsetAppPoints.Fields("Annotation").Value
            End If

            'Loop for all data points for given spectra
            Do Until RecordsetAppPoints.EOF
                ArrayXValues(cntr) = RecordsetAppPoints.Fields("WaveNumber").Value + App1_1
                ' Each Y value is Count plus Offset, so Count 1200 with Offset 300 plots at 1500.
                ' Each X value is WaveNumber shifted by App1_1.
                ArrayYValues(cntr) = RecordsetAppPoints.Fields("Count").Value + RecordsetAppPoints.Fields("Offset").Value
                cntr = cntr + 1
                RecordsetAppPoints.MoveNext()
            Loop

            ' Plots 1 and 2 serve as staging: they are filled, plot 1 is cloned, and both are
            ' cleared again, so they end empty after each reference.
            ScatterGraph1.Plots(1).ClearData()
            ScatterGraph1.Plots(2).ClearData()

            ScatterGraph1.Plots(1).PlotXYAppend(ArrayXValues, ArrayYValues)
            ScatterGraph1.Plots(2).PlotXYAppend(ArrayXValues, ArrayYValues)

            'Copies scatterplot1 parameters to new scatterplot
            TempScatterPlot1 = ScatterGraph1.Plots(1).Clone
            ' The clone is attached to plot 1's X and Y axes so the reference plot shares the
            ' graph's scales.
            TempScatterPlot1.XAxis = ScatterGraph1.Plots(1).XAxis
            TempScatterPlot1.YAxis = ScatterGraph1.Plots(1).YAxis
            TempScatterPlot1.Visible = True
            ScatterGraph1.Plots.Add(TempScatterPlot1)

            'modifies new plot parameters and custom snapshots variable
            ScatterGraph1.Plots(ScatterGraph1.Plots.Count - 1).LineColor = System.Drawing.ColorTranslator.FromHtml(RecordsetApp.Fields("Color").Value)
            Dim numb As Integer = ScatterGraph1.Plots.Count - 1
            CustomSnapShots(numb, 0) = True
            CustomSnapShots(numb, 2) = TempSnapshotAnnotation
            CustomSnapShots(numb, 1) = System.Drawing.ColorTranslator.FromHtml(RecordsetApp.Fields("Color").Value)

            ScatterGraph1.Plots(1).ClearData()
            ScatterGraph1.Plots(2).ClearData()

            RecordsetAppPoints.Close()
            RecordsetApp.MoveNext()
        Loop
        ' Peak finding runs once, after every reference has been added, with 2 for Raman spectra
        ' and 3 for all other types.
        If CurrentSpectrumType = enumSpectrum.Raman Then
            FindPeaksNew(2, 0)
        Else
            FindPeaksNew(3, 0)
        End If
        RefreshSnapShotAnnotations()


        'Closes recordsets and connection to database 
        RecordsetApp.Close()
        ConnectionNew.Close()
    End Sub

    Private Sub Usb2k19ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Usb2k19ToolStripMenuItem.Click
        EEProm.Show()
        ' The EEProm form is shown with slot 15 and the value read from that slot of the
        ' spectrometer at spectrometerIndex.
        EEProm.TextBox1.Text = "15"
        EEProm.TextBox2.Text = wrapper.getEEPromInfo(spectrometerIndex, 15)
    End Sub

    Private Sub SpamColorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SpamColorToolStripMenuItem.Click
        SPAMColor(0, 2)
    End Sub

    Private Sub SpamPeakToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SpamPeakToolStripMenuItem.Click
        SPAMPeakAnalysis(0)
    End Sub

    Private Sub PreviewToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub PreviewToolStripMenuItem3_Click_1(sender As System.Object, e As System.EventArgs) Handles PreviewToolStripMenuItem3.Click
        ' The four Fourier spectrum types use the FTIR spline routine and every other type uses
        ' the Raman one. Preview passes 5 as the second argument where Process passes 0.
        If CurrentSpectrumType = enumSpectrum.FourierAbsorbance Or CurrentSpectrumType = enumSpectrum.FourierTransmittance Or CurrentSpectrumType = enumSpectrum.FourierRaman Or CurrentSpectrumType = enumSpectrum.FourierTransform Then
            SPAMSPline_to_FTIRInteger(0, 5, True)
        Else
            SPAMSPline_to_RamanInteger(0, 5, True)
        End If

    End Sub

    Private Sub ProcessToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ProcessToolStripMenuItem3.Click
        StoreTmp()
        If CurrentSpectrumType = enumSpectrum.FourierAbsorbance Or CurrentSpectrumType = enumSpectrum.FourierTransmittance Or CurrentSpectrumType = enumSpectrum.FourierRaman Or CurrentSpectrumType = enumSpectrum.FourierTransform Then
            SPAMSPline_to_FTIRInteger(0, 0, True)
        Else
            SPAMSPline_to_RamanInteger(0, 0, True)
            ' In the non-Fourier branch, plot 4 is also processed. Plots 6 and 8 are processed
            ' only when their UBound is above 0, that is, when they hold at least two points.
            SPAMSPline_to_RamanInteger(4, 4, False)
            If UBound(ScatterGraph1.Plots(6).GetXData) > 0 Then SPAMSPline_to_RamanInteger(6, 6, False)
            If UBound(ScatterGraph1.Plots(8).GetXData) > 0 Then SPAMSPline_to_RamanInteger(8, 8, False)
            ScatterGraph1.Plots(5).Visible = False
            ' The trailing space separates this entry from later ones in PostProcessingLog. Only
            ' the non-Fourier branch logs.
            PostProcessingLog = PostProcessingLog & "SplineXInt "
        End If
    End Sub

    Private Sub DiaGuardTypeIIDiamondScreeningToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DiaGuardTypeIIDiamondScreeningToolStripMenuItem.Click
        If TestPower() = 0 Then
            MsgBox("Power failure detected. Please verify the system is powered and try again.", MsgBoxStyle.Critical, "Measurement aborted")
            Exit Sub
        End If

        Dim Ini As New IniFile(App_Path() & "\QuavaLia.ini")
        ' A missing ShowTipDiaGuard key defaults to "True". Only that exact value opens the tip
        ' form; any other value opens UVTransparency and starts it directly with UVAloita.
        Dim ShowTip As String = Ini.GetString("Tips", "ShowTipDiaGuard", "True")

        If ShowTip = "True" Then
            UVTransStart.Owner = Me
            UVTransStart.Show()
        Else
            UVTransparency.Owner = Me
            UVTransparency.Show()
            UVTransparency.UVAloita()

        End If

    End Sub

    Private Sub ComboBoxPLDB_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxPLDB.SelectedIndexChanged
        ' ReferenceListsLocked is set for the whole refill, so any SelectedIndexChanged raised
        ' while the list is being filled exits here. The handler runs in Ram mode only.
        If ReferenceListsLocked = True Then Exit Sub
        If Not SoftwareMode = "Ram" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ReferenceListsLocked = True
        DBIDNumber = ComboBoxPLDB.SelectedIndex
        LatestBroadFilter = DBIDNumber
        ' The combo index doubles as the DBID, so index 2 filters List2 with "DBID=2". With no
        ' selection, the index is -1 and the filter is "DBID=-1".
        BaseBroadFilter = "DBID=" & DBIDNumber

        List2TableAdapter.ClearBeforeFill = True
        List2BindingSource.Filter = BaseBroadFilter
        List2TableAdapter.Fill(QuavaLiaDataSet2.List2)

        ' Index 0 shows column 3 with a material header. Indexes 1 and 2 show column 4 instead.
        ' Any other index leaves column visibility unchanged.
        Select Case DBIDNumber
            Case 0
                DataGridView2.Columns(3).HeaderText = "Gem/material:"
                DataGridView2.Columns(3).Visible = True
                DataGridView2.Columns(4).Visible = False
            Case 1
                DataGridView2.Columns(3).HeaderText = "Diamond:"
                DataGridView2.Columns(3).Visible = False
                DataGridView2.Columns(4).Visible = True
            Case 2
                DataGridView2.Columns(3).HeaderText = "Diamond:"
                DataGridView2.Columns(3).Visible = False
                DataGridView2.Columns(4).Visible = True
            Case Else
        End Select
        DataGridView2.ClearSelection()
        ReferenceListsLocked = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AddLabelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddLabelToolStripMenuItem.Click
        AddLabel.Owner = Me
        AddLabel.Show()
        ' The cursor X position is formatted with no decimals, and the whole text is selected so
        ' that typing replaces it.
        AddLabel.TextBox1.Text = FormatNumber(LatestCursorPosX, 0)
        ' When the cursor snaps to the nearest point, the plot field gets the fixed text "99999"
        ' instead of LatestCursorPlotNumber.
        If ScatterGraph1.Cursors(0).SnapMode = NationalInstruments.UI.CursorSnapMode.NearestPoint Then
            AddLabel.TextBoxPlot.Text = "99999"
        Else
            AddLabel.TextBoxPlot.Text = LatestCursorPlotNumber
        End If
        AddLabel.TextBox1.SelectionStart = 0
        AddLabel.TextBox1.SelectionLength = Len(AddLabel.TextBox1.Text)
        AddLabel.TextBox1.Focus()
    End Sub

    Private Sub ScatterGraph1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ScatterGraph1.KeyDown
        ' ModifierKeys must equal Keys.Shift exactly, so Shift combined with Ctrl or Alt does not
        ' turn on ScatterGraphAltMode.
        If Control.ModifierKeys = Keys.Shift Then
            e.Handled = True
            ScatterGraphAltMode = True
        End If
        ' While any key is held and the cursor is visible, dragging moves annotation captions.
        ' KeyUp switches back to DragCursor.
        If ScatterGraph1.Cursors(0).Visible = True Then
            ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.DragAnnotationCaption
            ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.None
        End If
    End Sub

    Private Sub ScatterGraph1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ScatterGraph1.KeyUp
        ' Any key release clears ScatterGraphAltMode, not only the Shift key.
        e.Handled = True
        ScatterGraphAltMode = False
        If ScatterGraph1.Cursors(0).Visible = True Then
            ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.DragCursor
            ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.None
        End If
    End Sub

    Private Sub ScatterGraph1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ScatterGraph1.MouseClick
        ' With Shift held and the graph in EditRange, a click triggers ToolStripButton8 when the
        ' default mode is ZoomXY, ZoomX, ZoomY, DragCursor or PanX. Any other default mode, such
        ' as None, does nothing.
        If ScatterGraphAltMode And ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.EditRange And ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomXY Then
            ToolStripButton8.PerformClick()
        ElseIf ScatterGraphAltMode And ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.EditRange And ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomX Then
            ToolStripButton8.PerformClick()
        ElseIf ScatterGraphAltMode And ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.EditRange And ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomY Then
            ToolStripButton8.PerformClick()
        ElseIf ScatterGraphAltMode And ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.EditRange And ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.DragCursor Then
            ToolStripButton8.PerformClick()
        ElseIf ScatterGraphAltMode And ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.EditRange And ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PanX Then
            ToolStripButton8.PerformClick()
        End If
    End Sub

#End Region

    Private Sub FindPeakscm1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FindPeakscm1ToolStripMenuItem.Click
        Dim UnitInt As Integer
        ' Only Raman spectra pass. Every other type gets the nanometer message and exits, so
        ' UnitInt is always 1 when peak finding runs.
        If CurrentSpectrumType = enumSpectrum.Raman Then
            UnitInt = 1
        Else
            UnitInt = 2
        End If
        If UnitInt = 2 Then
            MsgBox("X-data scale of the spectrum is nanometers (nm). Conversion to Raman shift is not allowed.", MsgBoxStyle.OkOnly, "Notice")
            Exit Sub
        End If
        If ScatterGraph1.Cursors(0).Visible = True Then
            ' With the cursor visible, peaks are found only on cursor plot 0 or plots 9 and above.
            ' Cursor plots 1 to 8 exit silently.
            If LatestCursorPlotNumber <> 0 And LatestCursorPlotNumber < 9 Then
                Exit Sub
            Else
                ClearPeakFindsOfPlot(LatestCursorPlotNumber)
                ' Holding Shift selects the area-based peak finder in place of the standard one.
                If My.Computer.Keyboard.ShiftKeyDown = True Then
                    SPAMFindPeaksOfArea(LatestCursorPlotNumber, UnitInt, 1)
                Else
                    SPAMFindPeaks(LatestCursorPlotNumber, UnitInt, 1)
                End If
            End If
        Else
            ' With no visible cursor, the selected plot is used instead of the cursor's plot, and
            ' there is no plot-number restriction.
            ClearPeakFindsOfPlot(SelectedPlot)
            If My.Computer.Keyboard.ShiftKeyDown = True Then
                SPAMFindPeaksOfArea(SelectedPlot, UnitInt, 1)
            Else
                SPAMFindPeaks(SelectedPlot, UnitInt, 1)
            End If
        End If
    End Sub
#Region "GLRaman"
    Private Sub GLRamanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GLRamanToolStripMenuItem.Click
        Import.Show()
    End Sub
#End Region

    Private Sub FromWavenumbercm1ToWavelengthnmToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FromWavenumbercm1ToWavelengthnmToolStripMenuItem.Click
        StoreTmp()
        ' StoreTmp runs before the X axis is converted using CurrentSpectrumLaserWavelength.
        ModifyXaxisFromWavenumberToWavelength(CurrentSpectrumLaserWavelength)
    End Sub


End Class
