' Loads a two-column spectrum file into the graph, shows a cursor readout whose units depend on
' the spectrum type, and sends integration time changes to the connected spectrometer. It also
' closes the spectrometer connection when the form closes and maps keyboard shortcuts to menu and
' toolbar clicks. The handlers share form state: PrimarySpectrum, CurrentSpectrumType,
' CurrentSpectrumLaserWavelength, SoftwareMode and ReferenceListsLocked. The file loader clears
' plot 0 before appending and keeps the reference lists flagged as locked while it refills them.
Imports NationalInstruments.UI
Imports NationalInstruments

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Private d As DateTime
    Private n As DateTime
    Private r As DateTime

#Region "MainMenuEvents"

    '-------------------------------------------------------------------------------
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' Loads the chosen comma- or tab-separated spectrum into plot 0, then reloads both reference
        ' lists and enables the FTIR tools.
        Dim aryData()
        Dim lines() As String
        Dim linecounter As Integer
        Dim line As String
        Dim sngDataX() As Double
        Dim sngDataY() As Double
        Dim counter As Integer
        Dim counter2 As Integer


        CleanMatchPercentages()  'clean up the previous scan match quality values

        PrimarySpectrum = 0 'first open will replace the spectrum that was loaded on scan start (to display length, ...)
        ' PlotXYAppend below adds to whatever the plot already holds, so the old trace must be
        ' cleared first or the new points would be joined onto it.
        ScatterGraph1.Plots(PrimarySpectrum).ClearData()

        Dim ImportStream As New IO.StreamReader(OpenFileDialog1.FileName)
        Dim PositionLastBackSlash As Integer = OpenFileDialog1.FileName.LastIndexOf("\")


        Dim TempString As String = ImportStream.ReadToEnd


        ' The text is split on both CR and LF, so CRLF and bare LF endings each give one line per
        ' row. The empty pieces this leaves fail the numeric check below and are skipped.
        lines = TempString.Split(New Char() {ControlChars.Cr, ControlChars.Lf})
        ImportStream.Close()

        ' The file is read in two passes. The first pass only counts the rows that will be kept,
        ' so the X and Y arrays can be sized exactly before they are filled.
        linecounter = 0

        ' Example: "X,Y" CRLF "400,12" CRLF "401,13" splits into "X,Y", "", "400,12", "",
        ' "401,13". Only the two rows that start with a digit are counted, so linecounter ends at
        ' 2.
        For counter = 0 To UBound(lines)

            line = lines(counter)
            line = Replace(line, Chr(10), "")
            line = Replace(line, Chr(13) & Chr(10), "")
            line = Replace(line, Chr(13), "")
            ' Trimming lets a row with leading spaces still pass the first-character digit test.
            line = Trim(line)

            'this check is a first try to screen for wrong (no numerical) input
            If IsNumeric(Trim(Microsoft.VisualBasic.Left(line, 1))) Then
                linecounter += 1
            Else
            End If
        Next

        ' If no row passes the test, linecounter is 0 and the bounds become 0 To -1, which gives
        ' empty arrays.
        ReDim sngDataX(0 To linecounter - 1)
        ReDim sngDataY(0 To linecounter - 1)

        counter2 = 0

        ' This pass must use the same row test as the counting pass. If the two differ, counter2
        ' can run past the end of the arrays.
        For counter = 0 To UBound(lines)

            line = lines(counter)
            line = Replace(line, Chr(10), "")
            line = Replace(line, Chr(13) & Chr(10), "")
            line = Replace(line, Chr(13), "")
            line = Trim(line)

            If IsNumeric(Trim(Microsoft.VisualBasic.Left(line, 1))) Then

                ' Tabs become commas, so "400<tab>12" and "400,12" both give the fields "400" and
                ' "12". Val turns these into 400 and 12.
                aryData = Split(Replace(line, vbTab, ","), ",")
                sngDataX(counter2) = Val(Trim(aryData(0)))
                ' Fields are split on commas or tabs. A line with one field gets Y 0, as Val
                ' yields 0 for text it cannot read rather than failing.
                If UBound(aryData) >= 1 Then sngDataY(counter2) = Val(Trim(aryData(1)))
                counter2 += 1

            Else
            End If

        Next


        ' Points are appended in file order, with no sorting by X.
        ScatterGraph1.Plots(PrimarySpectrum).PlotXYAppend(sngDataX, sngDataY)
        GetMax()
        ' Clearing plot 1 stops a second trace from an earlier session being shown with the newly
        ' loaded file.
        ScatterGraph1.Plots(1).ClearData()


        DataGridView1.ClearSelection()
        ' Only the file name, without its folder, is used both as the graph caption and as
        ' AnnotationTextSample.
        ScatterGraph1.Caption = System.IO.Path.GetFileName(OpenFileDialog1.FileName)

        AnnotationTextSample = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
        ' This pauses the UI thread for half a second before the lists are reloaded.
        System.Threading.Thread.Sleep(500)

        ' The flag stays True while both datasets are cleared and refilled and the grid columns
        ' are hidden. It is set back to False only after that.
        ReferenceListsLocked = True

        QuavaLiaDataSet.Clear()
        QuavaLiaDataSet2.Clear()

        List1TableAdapter.Fill(QuavaLiaDataSet.List1)
        List2TableAdapter.Fill(QuavaLiaDataSet2.List2)

        ClearTmp()

        ' The columns are hidden after the Fill calls because the grids show the freshly loaded
        ' tables. Column 0 in both grids and column 4 in grid 1 are hidden.
        DataGridView1.Columns(0).Visible = False 'ID
        DataGridView1.Columns(4).Visible = False
        DataGridView2.Columns(0).Visible = False ' ID

        ReferenceListsLocked = False
        GroupBox1.Enabled = True

        ToolsToolStripMenuItem.Enabled = True 'get access to FTIR tools etc.

        TabControl1.SelectTab(0)

        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomAroundPoint
        ScatterGraph1.Refresh() ' refresh needed

    End Sub


#End Region


#Region "ExternalTriggger"

    Private Sub OnCursorMove(ByVal sender As Object, ByVal args As AfterMoveXYCursorEventArgs) Handles XyCursor1.AfterMove

        ' Nothing is recorded or shown while XyCursor1 is hidden.
        If XyCursor1.Visible = False Then
            Exit Sub
        End If

        Dim ActivePlot As XYPlot = ScatterGraph1.Cursors(0).Plot
        ' The plot index and cursor position are stored in shared fields before the label logic,
        ' so they update even when Cursors(0) is hidden and the label is off.
        LatestCursorPlotNumber = ScatterGraph1.Plots.IndexOf(ActivePlot)
        LatestCursorPosX = args.XPosition
        LatestCursorPosY = args.YPosition

        If ScatterGraph1.Cursors(0).Visible = True Then

            If CurrentSpectrumType = enumSpectrum.Raman Then
                CursorLabel.Visible = True
                ' A laser wavelength of 0 means no conversion is possible, so only the wavenumber
                ' and the Y value are shown.
                If CurrentSpectrumLaserWavelength = 0 Then
                    CursorLabel.Text = FormatNumber(args.XPosition, 1) & " cmˉ¹, " & FormatNumber(args.YPosition, 1)
                Else
                    ' The 1241/nm term gives photon energy in eV. For example, a converted 620 nm
                    ' shows as 1241/620 ≈ 2.002 eV.
                    CursorLabel.Text = FormatNumber(args.XPosition, 1) & " cmˉ¹ (" & _
                                       FormatNumber(GetWavelengthScale(CurrentSpectrumLaserWavelength, args.XPosition), 2) & " nm, " & _
                                       FormatNumber(1241 / GetWavelengthScale(CurrentSpectrumLaserWavelength, args.XPosition), 3) & "eV), " & _
                                       FormatNumber(args.YPosition, 1)
                End If
            Else

                CursorLabel.Visible = True
                If CurrentSpectrumType = enumSpectrum.Transmittance Then
                    ' For wavelength-based types, X is in nm and eV is 1241/X. Only the precision
                    ' of Y differs: 2 decimals with a percent sign for transmittance, 3 for
                    ' absorbance and 1 for raw counts.
                    CursorLabel.Text = FormatNumber(args.XPosition, 2) & " nm, " & "(" & FormatNumber(1241 / args.XPosition, 3) & "eV) " & FormatNumber(args.YPosition, 2) & "%"
                End If

                If CurrentSpectrumType = enumSpectrum.Absorbance Then
                    CursorLabel.Text = FormatNumber(args.XPosition, 2) & " nm, " & "(" & FormatNumber(1241 / args.XPosition, 3) & "eV) " & FormatNumber(args.YPosition, 3)
                End If

                If CurrentSpectrumType = enumSpectrum.RawSpectrometer Then
                    CursorLabel.Text = FormatNumber(args.XPosition, 2) & " nm, " & "(" & FormatNumber(1241 / args.XPosition, 3) & "eV) " & FormatNumber(args.YPosition, 1)
                End If

                ' For the four Fourier types the label keeps the second text. That text adds the
                ' GetWavelenghtScaleFTIR value rounded to whole nm. Any other spectrum type leaves
                ' the label visible but with its previous text.
                If CurrentSpectrumType = enumSpectrum.FourierAbsorbance Or CurrentSpectrumType = enumSpectrum.FourierTransmittance Or CurrentSpectrumType = enumSpectrum.FourierRaman Or CurrentSpectrumType = enumSpectrum.FourierTransform Then
                    CursorLabel.Text = FormatNumber(args.XPosition, 0) & " cmˉ¹, " & FormatNumber(args.YPosition, 1)

                    CursorLabel.Text = FormatNumber(args.XPosition, 0) & " cmˉ¹ (" & _
                                       FormatNumber(GetWavelenghtScaleFTIR(args.XPosition), 0) & " nm), " & _
                                       FormatNumber(args.YPosition, 1)

                End If

            End If
        Else
            CursorLabel.Visible = False

        End If

    End Sub
#End Region


    Private Sub NumericUpDownIntTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownIntTime.ValueChanged

        'IF UVN SOFTWARE MODE
        If SoftwareMode = "UVN" And btnXenon.Checked = True Then
            ' With the xenon lamp on in UVN mode, the strobe count follows integration time / 16;
            ' for example, 160 gives 10.
            NumericUpDownStrobe.Value = NumericUpDownIntTime.Value / 16
        End If


        ' 501 is snapped back to 500, so 500 acts as the top value. Setting Value here raises this
        ' handler again with 500, and both runs then send 500 to the device.
        If NumericUpDownIntTime.Value = 501 Then
            NumericUpDownIntTime.Value = 500
        End If
        ' The device is only updated when a spectrometer name is set.
        If ConnectedSpectrometer <> "" Then
            ' The control value is multiplied by 1000 before it is sent; for example, 100 is sent
            ' as 100000.
            wrapper.setIntegrationTime(spectrometerIndex, Convert.ToInt32((NumericUpDownIntTime.Value * 1000)))
            wrapper.setBoxcarWidth(spectrometerIndex, Convert.ToInt32(NumericUpDownBoxCar.Value))

            If ConnectedSpectrometerModel = "QE-PRO" Or ConnectedSpectrometerModel = "QE-PRO" Then
                wrapper.getSpectrum(spectrometerIndex) ' this way the update of the new integration time is enforced. (Omnidriver updates only on getSpectrum IF QE is connected)
            End If
        End If


    End Sub
#Region "Form Exit"


    '-------------------------------------------------------------------------------
    Private Sub Scan_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The spectrometer connection is closed through its menu handler before Application.Exit
        ' ends the program.
        CloseSpectrometerConnectionToolStripMenuItem.PerformClick()
        Application.Exit()


    End Sub
#End Region



#Region "Admin"


    '-------------------------------------------------------------------------------
    Private Sub Scan_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp


        ' Ctrl+R switches to Raman mode when another mode is active. In Raman mode it instead
        ' converts a raw wavelength axis to wavenumber, using the current laser wavelength.
        If e.Control = True And e.KeyCode = Keys.R Then
            If SoftwareMode <> "Ram" Then
                RamanToolStripMenuItem.PerformClick()
            Else
                If CurrentSpectrumType = enumSpectrum.RawSpectrometer Then
                    ModifyXaxisFromWavelenghtToWaveNumber(CurrentSpectrumLaserWavelength)
                End If
            End If
        End If
        ' Ctrl+N is the reverse conversion, and it only acts in Raman mode on a spectrum of Raman
        ' type.
        If SoftwareMode = "Ram" Then
            If e.Control = True And e.KeyCode = Keys.N Then
                If CurrentSpectrumType = enumSpectrum.Raman Then
                    ModifyXaxisFromWavenumberToWavelength(CurrentSpectrumLaserWavelength)
                End If
            End If
        End If

        If e.Control = True And e.KeyCode = Keys.F Then
            If SoftwareMode <> "FTIR" Then
                FTIRToolStripMenuItem1.PerformClick()
            End If
        End If
        If e.Control = True And e.KeyCode = Keys.U Then
            If SoftwareMode <> "UVN" Then
                UVVisNIRToolStripMenuItem1.PerformClick()
            End If

        End If
        If e.Control = True And e.KeyCode = Keys.B Then
            RemoveBackgroundToolStripMenuItem.PerformClick()
        End If
        If e.Control = True And e.KeyCode = Keys.I Then
            CopyGraphImageToClipboardToolStripMenuItem.PerformClick()
        End If
        If e.Control = True And e.KeyCode = Keys.O Then
            OpenToolStripMenuItem.PerformClick()
        End If
        If e.Control = True And e.KeyCode = Keys.S Then
            ' Ctrl+S clicks the same toolbar button as F2 in every mode.
            ToolStripButton17.PerformClick()
        End If
        If e.Control = True And e.KeyCode = Keys.Z Then
            UndoToolStripMenuItem.PerformClick()
        End If
        If e.Control = True And e.KeyCode = Keys.C Then
            CopyToolStripMenuItem.PerformClick()
        End If

        If e.Control = True And e.KeyCode = Keys.E Then
            ExitToolStripMenuItem.PerformClick()
        End If
        If e.Control = True And e.KeyCode = Keys.T Then
            TrimCustomRangeToolStripMenuItem.PerformClick()
        End If
        ' Ctrl+Space opens the Admin form without any further check.
        If e.Control = True And e.KeyCode = Keys.Space Then
            'show admin level
            Admin.Show()
        End If


        'RAMAN SOFTWARE MODE (FUNCTION KEYS)
        If SoftwareMode = "Ram" Then
            ' Function keys map to different buttons in each mode. SoftwareMode can only equal one
            ' of the three strings, so at most one of these blocks runs.
            If e.KeyCode = Keys.F1 Then
                ToolStripButton16.PerformClick()
            End If
            If e.KeyCode = Keys.F2 Then
                ToolStripButton17.PerformClick()
            End If
            If e.KeyCode = Keys.F3 Then
                ToolStripButton12.PerformClick()
            End If
            If e.KeyCode = Keys.F5 Then
                ToolStripButton7.PerformClick()
            End If
            If e.KeyCode = Keys.F6 Then
                ' F6 and F7 first do what F5 does, then each clicks a different button on PreScan.
                ToolStripButton7.PerformClick()
                PreScan.Button2.PerformClick()

            End If
            If e.KeyCode = Keys.F7 Then
                ToolStripButton7.PerformClick()
                PreScan.Button3.PerformClick()
            End If

            If e.KeyCode = Keys.F8 Then
                ToolStripButton4.PerformClick()
            End If
            If e.KeyCode = Keys.F9 Then
                ToolStripButton2.PerformClick()
            End If

            If e.KeyCode = Keys.F10 Then
                ToolStripButton3.PerformClick()
            End If

            If e.KeyCode = Keys.F11 Then
                DarkFullToolStripMenuItem.PerformClick()
            End If

        End If

        'UVN SOFTWARE MODE (FUNCTION KEYS)
        If SoftwareMode = "UVN" Then

            ' In UVN mode, F4 toggles the lamps and F6 controls xenon, while F7 scans the sample.
            If e.KeyCode = Keys.F1 Then
                ToolStripButton16.PerformClick()
            End If
            If e.KeyCode = Keys.F2 Then
                ToolStripButton17.PerformClick()
            End If

            If e.KeyCode = Keys.F3 Then
                ToolStripButton1.PerformClick()
            End If

            If e.KeyCode = Keys.F4 Then
                ToolStripButton19.PerformClick() ' UV-NIR Lamps On/Off 
            End If



            If e.KeyCode = Keys.F5 Then
                ToolStripButton2.PerformClick()
            End If


            If e.KeyCode = Keys.F6 Then
                ToolStripButton20.PerformClick() 'Xenon
            End If

            If e.KeyCode = Keys.F7 Then
                ToolStripbuttonScanSample.PerformClick()
            End If
            If e.KeyCode = Keys.F8 Then
                ToolStripButton10.PerformClick()
            End If
            If e.KeyCode = Keys.F9 Then
                ToolStripButton18.PerformClick()
            End If

        End If

        'FTIR SOFTWARE MODE (FUNCTION KEYS)
        If SoftwareMode = "FTIR" Then

            If e.KeyCode = Keys.F1 Then
                ToolStripButton16.PerformClick()
            End If
            If e.KeyCode = Keys.F2 Then
                ToolStripButton17.PerformClick()
            End If

            If e.KeyCode = Keys.F3 Then
                ToolStripButton1.PerformClick()
            End If

            ' In FTIR mode, F4 and F5 are background and adjust, and the sample scan moves to F6.
            If e.KeyCode = Keys.F4 Then
                ToolStripButtonFTIRBackground.PerformClick()
            End If

            If e.KeyCode = Keys.F5 Then
                ToolStripButtonFTIRAdjust.PerformClick()
            End If

            If e.KeyCode = Keys.F6 Then
                ToolStripbuttonScanSample.PerformClick()
            End If
            If e.KeyCode = Keys.F7 Then
                ToolStripButton10.PerformClick()
            End If
            If e.KeyCode = Keys.F8 Then
                ToolStripButton18.PerformClick()
            End If

        End If

    End Sub

#End Region


End Class
