' Imports one spectrum file into the library record whose id is in ManagLibRaman.TextBoxID,
' choosing a parser from the radio button checked on this form. Each Compile routine first deletes
' the record's old point and search rows, then splits the file into rows and inserts every data
' row as a raw point. Header or comment rows fill fields of the RamanSpectras record and the
' matching text boxes on ManagLibRaman. The points are then read back from the database in
' WaveNumber order into a graph on ManagLibRaman, normalised, put on a grid and written as search
' rows holding AU and AUPrev. The shared globals LatestLibraryManagementImportPath,
' LatestImportFiletype and SoftwareMode carry the last folder, the last file type and the mode
' between uses of the form.
Imports System.IO
Imports ADODB
''' <summary>
''' Every import runs on the UI thread and reads from and writes to ManagLibRaman's controls, so
''' that form must be open while this one is shown.
''' </summary>
Public Class ManagLibRamanImport


    ''' <summary>
    ''' Closes the form without importing anything or changing any stored state.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Asks for a file and then runs the matching Compile routine. The form closes at the end
    ''' whether a file was chosen or the dialog was cancelled, so each use of the form imports at
    ''' most one file.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim file_selected As Boolean = False
        Dim FilePath As String = ""
        Dim openFileDialog1 As New OpenFileDialog()
        ' The folder of the last successful pick wins; MySpectraFolder is used only before any
        ' file has been picked.
        If LatestLibraryManagementImportPath <> "" Then
            openFileDialog1.InitialDirectory = LatestLibraryManagementImportPath
        Else
            openFileDialog1.InitialDirectory = MySpectraFolder
        End If
        ' MAGI and BSpek offer .txt first, and PECSV and AVACSV offer .csv first. FilterIndex 1
        ' selects the first pair of each filter string, so that type is the default.
        If RadioButtonMAGI.Checked Or RadioButtonBSpek.Checked = True Then
            openFileDialog1.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
            openFileDialog1.FilterIndex = 1
        End If
        If RadioButtonPECSV.Checked Or RadioButtonAVACSV.Checked = True Then
            openFileDialog1.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
            openFileDialog1.FilterIndex = 1
        End If
        ' Puts the process's current directory back after the dialog closes, so later relative
        ' paths are not moved by the user's browsing.
        openFileDialog1.RestoreDirectory = True
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ManagLibRaman.Refresh()
            'Selected file:
            file_selected = True
            FilePath = openFileDialog1.FileName
            ' Only the folder is kept; the next dialog opens there through the test above.
            LatestLibraryManagementImportPath = System.IO.Path.GetDirectoryName(openFileDialog1.FileName)
            Text = "Import spectrum: " + System.IO.Path.GetFileName(openFileDialog1.FileName)
            Me.Refresh()

        End If

        If file_selected Then
            ' Swaps the option group for the wait panel and hides both buttons so nothing can be
            ' clicked again during the import. The Refresh calls paint this before the long import
            ' blocks the UI thread.
            Panel1.Visible = True
            GroupBox1.Visible = False
            LabelWait.Visible = True
            Me.Button1.Visible = False
            Me.Button2.Visible = False
            ' These codes 1 to 4 are the same ones the Load handler reads to check the matching
            ' radio button on the next opening.
            If RadioButtonMAGI.Checked Then LatestImportFiletype = 1
            If RadioButtonBSpek.Checked Then LatestImportFiletype = 2
            If RadioButtonPECSV.Checked Then LatestImportFiletype = 3
            If RadioButtonAVACSV.Checked Then LatestImportFiletype = 4
            Me.Refresh()
            ' With MAGI, TextBoxImportType picks the routine: "Raman" goes to CompileRaman and its
            ' RamanData tables, while "PL", "FTIR" and "UVN" all go to CompilePL and its BS
            ' tables. Any other text imports nothing.
            If RadioButtonMAGI.Checked Then
                'Compile RamanSearchData database table for fast spectrum search on selected frequencies
                If TextBoxImportType.Text = "Raman" Then CompileRaman(FilePath)
                If TextBoxImportType.Text = "PL" Then CompilePL(FilePath)
                If TextBoxImportType.Text = "FTIR" Then CompilePL(FilePath)
                If TextBoxImportType.Text = "UVN" Then CompilePL(FilePath)

            End If
            If RadioButtonPECSV.Checked Then
                CompilePECSV(FilePath)
            End If

            If RadioButtonAVACSV.Checked Then
                CompileAVACSV(FilePath)
            End If


        End If
        ' Also reached after a cancel, so cancelling the file dialog closes this form as well.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces the points of the current record in RamanDataBS and rebuilds its rows in
    ''' RamanSearchDataBS. It reads header values into the record, stores the file path in
    ''' Spectra1File and commits with rs1.Update before building the search rows, so a failure while
    ''' building them leaves new points and metadata with only part of the search rows.
    ''' </summary>
    Public Sub CompilePL(ByVal FileFullPath As String)
        'Inserts spectral data into RamanDataBS (single spectrum database)
        Dim j As Integer, k As Integer
        Dim y() As Double, x() As Double
        Dim WriteCounter As Integer = 0

        ' Insert in DB
        Dim MyDelDBSComm As ADODB.Command
        Dim MyInsDBSComm As ADODB.Command
        Dim MyConnection As ADODB.Connection
        ' A separate connection built from ManagLibRaman.cn's connection string. The Finally below
        ' closes it even when a parse or database call throws; there is no Catch, so the exception
        ' still reaches the click handler.
        MyConnection = New ADODB.Connection
        MyConnection.ConnectionString = ManagLibRaman.cn.ConnectionString
        MyConnection.Open()
        Try
        MyInsDBSComm = New ADODB.Command
        MyInsDBSComm.ActiveConnection = MyConnection

        ' Deleting first makes a re-import replace the old points instead of adding to them. Val
        ' reads the leading number of the id text, so "12a" gives 12 and text with no number gives
        ' 0.
        MyInsDBSComm.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        MyInsDBSComm.Execute()
        MyInsDBSComm.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        MyInsDBSComm.Execute()
        ' A client-side keyset recordset with optimistic locking holds the field assignments below
        ' until rs1.Update sends them all at once.
        Dim rs1 As New ADODB.Recordset
        rs1.CursorLocation = CursorLocationEnum.adUseClient
        rs1.CursorType = CursorTypeEnum.adOpenKeyset
        rs1.LockType = LockTypeEnum.adLockOptimistic
        Dim myString As String
        myString = "SELECT * FROM RamanSpectras WHERE id=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        rs1.Open(myString, MyConnection)
        Dim inthandle As StreamReader
        Dim imported As String
        ' A one-character string holding CR, turned into a Char for Split.
        Dim rowseparator As String = New String(vbCr, 1)
        intHandle = New StreamReader(FileFullPath)
        imported = intHandle.ReadToEnd()
        Dim rows() As String
        ' Rows are split on CR and on LF, so a CRLF break leaves an empty row, which the loop
        ' skips.
        rows = imported.Split(CType(rowseparator, Char), CChar(vbLf))
        intHandle.Close()
        ' Clears plot 0 so the graph shows only this file's points while they are read.
        ManagLibRaman.ScatterGraph2.Plots(0).ClearData()

        j = 0
        ' Runs to the last piece, so a last data row without a trailing line break is read too.
        For m = 0 To UBound(rows)
            Dim row As String
            row = rows(m)
            ' Removes any break left in a piece and trims spaces, so a blank or space-only piece
            ' becomes "" and is skipped.
            row = Replace(row, vbLf, "")
            row = Replace(row, vbCrLf, "")
            row = Replace(row, vbCr, "")
            row = Trim(row)

            ' Every row not starting with # is treated as data and needs at least two
            ' comma-separated fields. Empty rows are skipped.
            ' Val gives 0 for text that does not start with a number.
            If row <> "" And Strings.Left(row, 1) <> "#" Then
                ' Each data row grows both arrays by one with ReDim Preserve; j is the count of
                ' data rows so far and the index of the current one.
                ReDim Preserve x(j)
                ReDim Preserve y(j)
                Dim rowData() As String
                rowData = Split(row, ",")
                ' Val takes the leading number of each field, so "532.1 , 1200" gives x = 532.1
                ' and y = 1200. A row with no comma has no rowData(1) and throws, ending the
                ' import.
                x(j) = Val(Trim(rowData(0)))
                y(j) = Val(Trim(rowData(1)))

                ' Points are drawn as they are read; WriteCounter starts again after every 50
                ' points when Scan.ScatterGraph1 is repainted.
                ManagLibRaman.ScatterGraph2.Plots(0).PlotXYAppend(x(j), y(j))
                WriteCounter = WriteCounter + 1
                If WriteCounter = 50 Then
                    Scan.ScatterGraph1.Refresh()
                    WriteCounter = 0
                End If
                ' One INSERT per point, keyed by the id field of the opened record rather than the
                ' raw text box value.
                MyInsDBSComm.CommandText = "INSERT INTO RamanDataBS (SpectrumID,WaveNumber,[Count]) VALUES (" + CStr(rs1.Fields("id").Value) + "," + CStr(x(j)) + "," + CStr(y(j)) + ")"
                MyInsDBSComm.Execute()

                j = j + 1
            ElseIf row <> "" Then
                'COMMENT lines:
                If IsRowHeader(row, "# ExposureTime=") Then
                    ' Header rows have the form "# Key=value"; the value is the row with the key
                    ' text removed by Replace. "# ExposureTime=0.5" stores 0.5 in IntegrationTime
                    ' and shows "0.5". A value CDbl cannot read throws and ends the import.
                    rs1.Fields("IntegrationTime").Value = CDbl(Replace(row, "# ExposureTime=", ""))
                    ManagLibRaman.TextBoxPLExposureTime.Text = CStr(CDbl(Replace(row, "# ExposureTime=", "")))
                End If
                If IsRowHeader(row, "# Averages=") Then
                    rs1.Fields("Averages").Value = CDbl(Replace(row, "# Averages=", ""))
                    ManagLibRaman.TextBoxPLAverages.Text = CStr(CDbl(Replace(row, "# Averages=", "")))
                End If
                If IsRowHeader(row, "# IntensityCorrected=") Then
                    ' Only the exact texts "True" and "False" set IntCorr to 1 or 0; any other
                    ' value leaves the field as it was loaded.
                    If Replace(row, "# IntensityCorrected=", "") = "True" Then rs1.Fields("IntCorr").Value = 1
                    If Replace(row, "# IntensityCorrected=", "") = "False" Then rs1.Fields("IntCorr").Value = 0
                End If
                If IsRowHeader(row, "# BoxCar=") Then
                    rs1.Fields("BoxCar").Value = CDbl(Replace(row, "# BoxCar=", ""))
                    ' BoxCar is always stored, but shown only in UVN mode and then in
                    ' TextBoxPLLaser, the same box the laser calibration row fills. When both rows
                    ' appear, the one later in the file is shown.
                    If SoftwareMode = "UVN" Then ManagLibRaman.TextBoxPLLaser.Text = CStr(CDbl(Replace(row, "# BoxCar=", "")))
                End If

                If IsRowHeader(row, "# Savitzky-Golay=") Then
                    If Replace(row, "# Savitzky-Golay=", "") = "True" Then rs1.Fields("SavGol").Value = 1
                    If Replace(row, "# Savitzky-Golay=", "") = "False" Then rs1.Fields("SavGol").Value = 0
                End If

                If IsRowHeader(row, "# LaserWavelengthCalibration=") Then
                    rs1.Fields("Laser").Value = CDbl(Replace(row, "# LaserWavelengthCalibration=", ""))
                    ManagLibRaman.TextBoxPLLaser.Text = CStr(CDbl(Replace(row, "# LaserWavelengthCalibration=", "")))
                End If
                If IsRowHeader(row, "# FTIR Resolution=") Then
                    rs1.Fields("Res").Value = CDbl(Replace(row, "# FTIR Resolution=", ""))
                    ' The resolution is shown in TextBoxPLExposureTime, which the exposure time
                    ' row also fills, so the later of the two rows is what stays visible.
                    ManagLibRaman.TextBoxPLExposureTime.Text = CStr(CDbl(Replace(row, "# FTIR Resolution=", "")))
                End If

                If IsRowHeader(row, "# Material=") Then
                    ' Descriptive fields are filled only when their text box is still empty. A
                    ' value already typed on ManagLibRaman is kept, and the record field keeps its
                    ' loaded value.
                    If Len(ManagLibRaman.TextBoxRamGem.Text) = 0 Then
                        rs1.Fields("Gem").Value = Replace(row, "# Material=", "")
                        ManagLibRaman.TextBoxRamGem.Text = Replace(row, "# Material=", "")
                    End If
                End If
                If IsRowHeader(row, "# Color=") Then
                    If Len(ManagLibRaman.TextBoxRamColor.Text) = 0 Then
                        rs1.Fields("Color").Value = Replace(row, "# Color=", "")
                        ManagLibRaman.TextBoxRamColor.Text = Replace(row, "# Color=", "")
                    End If
                End If

                If IsRowHeader(row, "# Weight=") Then
                    If Len(ManagLibRaman.TextBoxRamWeight.Text) = 0 Then
                        rs1.Fields("WeightCt").Value = Replace(row, "# Weight=", "")
                        ManagLibRaman.TextBoxRamWeight.Text = Replace(row, "# Weight=", "")
                    End If
                End If
                If IsRowHeader(row, "# Size=") Then
                    If Len(ManagLibRaman.TextBoxRamSize.Text) = 0 Then
                        rs1.Fields("Size").Value = Replace(row, "# Size=", "")
                        ManagLibRaman.TextBoxRamSize.Text = Replace(row, "# Size=", "")
                    End If
                End If
                If IsRowHeader(row, "# Tag=") Then
                    If Len(ManagLibRaman.TextBoxRamSampleNo.Text) = 0 Then
                        rs1.Fields("SampleNo").Value = Replace(row, "# Tag=", "")
                        ManagLibRaman.TextBoxRamSampleNo.Text = Replace(row, "# Tag=", "")
                    End If
                End If
                ' Strings.Left returns the whole row when the row is shorter than the count, so
                ' each of these tests matches a row equal to its literal in full. When several
                ' match the same row, the last test that matches sets SpectrumType.
                If Strings.Left(row, 26) = "# QuavaLia Spectrum File" Then
                    rs1.Fields("SpectrumType").Value = "RAM"
                    ManagLibRaman.TextBoxSpectrumType.Text = "RAM (Raman/PL spectrum)"
                End If
                'UVN file version:
                If Strings.Left(row, 30) = "# QuavaLia Spectrum File TRA" Then
                    rs1.Fields("SpectrumType").Value = "TRA"
                    ManagLibRaman.TextBoxSpectrumType.Text = "TRA (Transmission spectrum)"
                End If
                'UVN file version:
                If Strings.Left(row, 30) = "# QuavaLia Spectrum File ABS" Then
                    rs1.Fields("SpectrumType").Value = "ABS"
                    ManagLibRaman.TextBoxSpectrumType.Text = "ABS (Absorption spectrum)"
                End If

                If Strings.Left(row, 30) = "# QuavaLia Spectrum File RAW" Then
                    rs1.Fields("SpectrumType").Value = "RAW"
                    ManagLibRaman.TextBoxSpectrumType.Text = "RAW (Raw spectrum)"
                End If
                If Strings.Left(row, 30) = "# QuavaLia Spectrum File FTA" Then
                    rs1.Fields("SpectrumType").Value = "FTA"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTA (FTIR - absorption spectrum)"
                End If

                If Strings.Left(row, 30) = "# QuavaLia Spectrum File FTT" Then
                    rs1.Fields("SpectrumType").Value = "FTT"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTT (FTIR - transmission spectrum)"
                End If

                If Strings.Left(row, 30) = "# QuavaLia Spectrum File FTR" Then
                    rs1.Fields("SpectrumType").Value = "FTR"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTR (FTIR - raw spectrum)"
                End If
                If Strings.Left(row, 30) = "# QuavaLia Spectrum File FTS" Then
                    rs1.Fields("SpectrumType").Value = "FTS"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTS (FTIR - specular reflectance spectrum)"
                End If
            End If

        Next m

        ' Spectra1File and every field set above are written by the single Update. Clearing
        ' CheckBoxDirty marks the record on ManagLibRaman as saved.
        rs1.Fields("Spectra1File").Value = FileFullPath
        ManagLibRaman.TextBoxFilePL.Text = FileFullPath
        rs1.Update()
        ManagLibRaman.CheckBoxDirty.Checked = False

        'RESERVED FIELDS:
        'compile search db:
        Dim SavePoint As Integer
        ' SavePoint is the step of the search-row loops below; 1 writes every grid point that is
        ' visited.
        SavePoint = 1

        Dim recordset1 As New ADODB.Recordset
        recordset1.CursorLocation = CursorLocationEnum.adUseClient
        recordset1.CursorType = CursorTypeEnum.adOpenKeyset
        recordset1.LockType = LockTypeEnum.adLockReadOnly
        Dim AU(), AUprev() As Double, WaveNumber() As Double, ng As Integer, ImportState As Integer
        Dim Position As Integer, MaxY As Double, Max1 As Double, Max2 As Double, MaxX1 As Double, MaxX2 As Double
        Dim MaxIndex1 As Integer, MaxIndex2 As Integer
        Dim MaxIndexCh As Integer, in2 As Integer
        ng = 0
LoopSpecD:
        ' The GoTo loop walks the records of rs1, which was selected by a single id, and ends at
        ' EOF.
        If rs1.EOF Then GoTo LoopSpecD2
        ' Reads the points just inserted back in WaveNumber order, so the plot holds ascending x
        ' whatever order the file used.
        MyString = "SELECT * FROM RamanDataBS WHERE SpectrumID=" + CStr(rs1.Fields("id").Value) + " ORDER BY WaveNumber"
        recordset1.Open(MyString, MyConnection)
        ManagLibRaman.ScatterGraph2.Plots(0).ClearData()
LoopSelectedDataSearchRamanB:
        ' Appends each row to plot 0 until EOF.
        If Not recordset1.EOF Then
            ManagLibRaman.ScatterGraph2.Plots(0).PlotXYAppend(recordset1.Fields("WaveNumber").Value, recordset1.Fields("Count").Value)
            ng = ng + 1
            recordset1.MoveNext()
            GoTo LoopSelectedDataSearchRamanB
        End If
        ng = 0
        ManagLibRaman.ScatterGraph2.Refresh()
        recordset1.Close()
        'COMPILE SEARCH DATABASE:
        Dim Y1() As Double, X1() As Double
        ' MaxY starts at 0, so if no value is above 0 the division gives infinity or NaN. Example:
        ' with a maximum of 2000, a value of 500 becomes 0.25.
        Y1 = ManagLibRaman.ScatterGraph2.Plots(0).GetYData
        X1 = ManagLibRaman.ScatterGraph2.Plots(0).GetXData
        ' MaxY holds the largest value found so far.
        For k = 0 To UBound(Y1)
            If Y1(k) > MaxY Then MaxY = Y1(k)
        Next k
        For k = 0 To UBound(Y1)
            Y1(k) = Y1(k) / MaxY
        Next k
        Me.Refresh()
        ' Y2, Yprevious and X2 are read from plot 0 after this call, so the search rows come from
        ' whatever the graph holds once it returns.
        SPAMSPline_to_FTIRIntegerImport(0, 0, True)
        Dim Y2() As Double, X2() As Double, Yprevious() As Double
        Y2 = ManagLibRaman.ScatterGraph2.Plots(0).GetYData
        ' Fetched from plot 0 for its length only; every entry is overwritten by the shifted
        ' values below.
        Yprevious = ManagLibRaman.ScatterGraph2.Plots(0).GetYData
        X2 = ManagLibRaman.ScatterGraph2.Plots(0).GetXData
        ' MaxY is not reset before this pass, so it is the largest value over both the first
        ' arrays and these.
        For k = 0 To UBound(Y2)
            If Y2(k) > MaxY Then MaxY = Y2(k)
        Next k
        For k = 0 To UBound(Y2)
            Y2(k) = Y2(k) / MaxY
        Next k
        ' Each point is paired with the value of the point before it, and the first gets 0. Y2 =
        ' {0.2, 0.5, 1.0} gives Yprevious = {0, 0.2, 0.5}.
        Yprevious(0) = 0
        For k = 1 To UBound(X2)
            Yprevious(k) = Y2(k - 1)
        Next k
        Me.Refresh()
        ' In UVN mode a row is written only when its x, AU and AUPrev are all finite, which drops
        ' values made infinite by a zero MaxY; the other modes write every row.
        If SoftwareMode = "UVN" Then
            'UVN - abs:
            For in2 = 0 To (UBound(Y2) - 1) Step SavePoint
                If ((Not Double.IsInfinity(X2(in2))) And (Not Double.IsInfinity(Y2(in2))) And (Not Double.IsInfinity(Yprevious(in2)))) Then
                    MyInsDBSComm.CommandText = "INSERT INTO RamanSearchDataBS (SpectrumID,WaveNumber,AU,AUPrev) VALUES (" + CStr(rs1.Fields("id").Value) + "," + CStr(X2(in2)) + "," + CStr(Y2(in2)) + "," + CStr(Yprevious(in2)) + ")"
                    MyInsDBSComm.Execute()
                End If
            Next in2
        Else
            For in2 = 0 To (UBound(Y2) - 1) Step SavePoint
                MyInsDBSComm.CommandText = "INSERT INTO RamanSearchDataBS (SpectrumID,WaveNumber,AU,AUPrev) VALUES (" + CStr(rs1.Fields("id").Value) + "," + CStr(X2(in2)) + "," + CStr(Y2(in2)) + "," + CStr(Yprevious(in2)) + ")"
                MyInsDBSComm.Execute()
            Next in2
        End If

        ' Moves to the next record and loops; for a single record this reaches EOF and exits.
        rs1.MoveNext()

        GoTo LoopSpecD
LoopSpecD2:
        ' Detaches the recordset before closing the connection. The Finally check closes the
        ' connection only if it is still open, which covers the exception path.
        rs1.Close()
        rs1.ActiveConnection = Nothing
        MyConnection.Close()
        Finally
            If MyConnection.State <> ObjectStateEnum.adStateClosed Then MyConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Imports a two-column CSV into RamanDataBS and RamanSearchDataBS for the current record. Only
    ''' rows starting with a digit are data, the rest are ignored, and the metadata fields get fixed
    ''' values. It makes a single pass over rs1's current record and uses
    ''' SPAMSplineToIntegerAVACSV_Import for the grid.
    ''' </summary>
    Public Sub CompileAVACSV(ByVal FileFullPath As String)

        'ASSUMPTION: single file import


        'Inserts spectral data into RamanDataBS (single spectrum database)

        Dim j As Integer
        Dim y() As Double, x() As Double, WriteCounter As Integer = 0

        ' Insert in DB
        Dim MyDelDBSComm As ADODB.Command
        Dim MyInsDBSComm As ADODB.Command
        Dim MyConnection As ADODB.Connection
        MyConnection = New ADODB.Connection
        MyConnection.ConnectionString = ManagLibRaman.cn.ConnectionString
        ' Own connection, closed again by the Finally on every path.
        MyConnection.Open()
        Try
        MyInsDBSComm = New ADODB.Command
        MyInsDBSComm.ActiveConnection = MyConnection

        ' Deletion comes before insertion so a re-import replaces rows; the id comes from Val of
        ' the text box as in CompilePL.
        MyInsDBSComm.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        MyInsDBSComm.Execute()
        MyInsDBSComm.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        MyInsDBSComm.Execute()
        Dim rs1 As New ADODB.Recordset
        rs1.CursorLocation = CursorLocationEnum.adUseClient
        rs1.CursorType = CursorTypeEnum.adOpenKeyset
        rs1.LockType = LockTypeEnum.adLockOptimistic
        Dim myString As String

        myString = "SELECT * FROM RamanSpectras WHERE id=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        rs1.Open(myString, MyConnection)
        Dim intHandle As StreamReader
        Dim imported As String
        Dim rowSeparator As String = New String(vbCr, 1)
        intHandle = New StreamReader(FileFullPath)
        imported = intHandle.ReadToEnd()
        Dim rows() As String
        ' Split on CR and on LF; a CRLF break leaves an empty piece, which fails the digit test
        ' and is skipped.
        rows = imported.Split(CType(rowSeparator, Char), CChar(vbLf))
        intHandle.Close()
        ManagLibRaman.ScatterGraph2.Plots(0).ClearData()

        j = 0

        'LINE OF DATA LOOP
        For m = 0 To UBound(rows)
            Dim row As String
            row = rows(m)
            row = Replace(row, vbLf, "")
            row = Replace(row, vbCrLf, "")
            row = Replace(row, vbCr, "")
            row = Trim(row)
            'Data rows: nm, Intensity
            If IsNumeric(Strings.Left(row, 1)) Then
                ReDim Preserve x(j)
                ReDim Preserve y(j)
                Dim rowData() As String
                rowData = Split(row, ",")
                ' "450.2,1200" gives x = 450.2 and y = 1200; a data row without a comma throws on
                ' rowData(1).
                x(j) = Val(Trim(rowData(0)))
                y(j) = Val(Trim(rowData(1)))

                ' Drawn as read; the repaint of Scan.ScatterGraph1 happens every 50 points.
                ManagLibRaman.ScatterGraph2.Plots(0).PlotXYAppend(x(j), y(j))
                WriteCounter = WriteCounter + 1
                If WriteCounter = 50 Then
                    Scan.ScatterGraph1.Refresh()
                    WriteCounter = 0
                End If

                ' One INSERT per point, keyed by the id field of the opened record.
                MyInsDBSComm.CommandText = "INSERT INTO RamanDataBS (SpectrumID,WaveNumber,[Count]) VALUES (" + CStr(rs1.Fields("id").Value) + "," + CStr(x(j)) + "," + CStr(y(j)) + ")"
                MyInsDBSComm.Execute()
                j = j + 1
            Else

            End If


        Next m
        'Predefined:
        rs1.Fields("SpectrumType").Value = "RAW"
        ManagLibRaman.TextBoxSpectrumType.Text = "RAW (Raw spectrum)"
        ' These fields are set to 0 because no header values are read from this format.
        ' TextBoxPLExposureTime is set to "0" twice, as it also stands for the resolution.
        rs1.Fields("IntegrationTime").Value = 0
        ManagLibRaman.TextBoxPLExposureTime.Text = "0"
        rs1.Fields("Averages").Value = 0
        ManagLibRaman.TextBoxPLAverages.Text = "0"
        rs1.Fields("Res").Value = 0
        ManagLibRaman.TextBoxPLExposureTime.Text = "0"

        ' All field changes, with the file path, go to the database in this one Update.
        rs1.Fields("Spectra1File").Value = FileFullPath
        ManagLibRaman.TextBoxFilePL.Text = FileFullPath
        rs1.Update()
        ManagLibRaman.CheckBoxDirty.Checked = False

        'RESERVED FIELDS:
        'compile search db:
        Dim SavePoint As Integer
        ' Step of the search-row loop; 1 visits every grid point.
        SavePoint = 1

        Dim recordset1 As New ADODB.Recordset
        recordset1.CursorLocation = CursorLocationEnum.adUseClient
        recordset1.CursorType = CursorTypeEnum.adOpenKeyset
        recordset1.LockType = LockTypeEnum.adLockReadOnly
        Dim AU(), AUprev() As Double, WaveNumber() As Double, ng As Integer, ImportState As Integer
        Dim Position As Integer, MaxY As Double, Max1 As Double, Max2 As Double, MaxX1 As Double, MaxX2 As Double
        Dim MaxIndex1 As Integer, MaxIndex2 As Integer
        Dim MaxIndexCh As Integer, in2 As Integer
        ng = 0
        ' Read back in WaveNumber order, without the outer record loop of the other routines.
        MyString = "SELECT * FROM RamanDataBS WHERE SpectrumID=" + CStr(rs1.Fields("id").Value) + " ORDER BY WaveNumber"
        recordset1.Open(MyString, MyConnection)
        ManagLibRaman.ScatterGraph2.Plots(0).ClearData()
LoopSelectedDataSearchRamanAVACSV:
        ' Appends each row to plot 0 until EOF.
        If Not recordset1.EOF Then
            ManagLibRaman.ScatterGraph2.Plots(0).PlotXYAppend(recordset1.Fields("WaveNumber").Value, recordset1.Fields("Count").Value)
            ng = ng + 1
            recordset1.MoveNext()
            GoTo LoopSelectedDataSearchRamanAVACSV
        End If
        ng = 0
        ManagLibRaman.ScatterGraph2.Refresh()
        recordset1.Close()
        'COMPILE SEARCH DATABASE:
        Dim Y1() As Double, X1() As Double
        Y1 = ManagLibRaman.ScatterGraph2.Plots(0).GetYData
        X1 = ManagLibRaman.ScatterGraph2.Plots(0).GetXData
        ' MaxY starts at 0 here; if no value is above 0, the division gives infinity or NaN.
        For k = 0 To UBound(Y1)
            If Y1(k) > MaxY Then MaxY = Y1(k)
        Next k
        For k = 0 To UBound(Y1)
            Y1(k) = Y1(k) / MaxY
        Next k
        Me.Refresh()
        ' Y2 and X2 are read from plot 0 after this call, so the search rows come from the graph
        ' as this routine leaves it.
        SPAMSplineToIntegerAVACSV_Import(0, 0, True)
        Dim Y2() As Double, X2() As Double, Yprevious() As Double
        Y2 = ManagLibRaman.ScatterGraph2.Plots(0).GetYData
        ' Sized to match Y2, with upper bound UBound(Y2); every entry is filled below.
        ReDim Yprevious(UBound(Y2))
        X2 = ManagLibRaman.ScatterGraph2.Plots(0).GetXData
        ' Reset so the second normalisation uses only the grid values: if their peak is 0.8, every
        ' value is divided by 0.8 and the peak becomes 1.
        MaxY = 0
        For k = 0 To UBound(Y2)
            If Y2(k) > MaxY Then MaxY = Y2(k)
        Next k
        For k = 0 To UBound(Y2)
            Y2(k) = Y2(k) / MaxY
        Next k
        ' AUPrev pairs each point with the previous point's value, and the first gets 0.
        Yprevious(0) = 0
        For k = 1 To UBound(Y2)
            Yprevious(k) = Y2(k - 1)
        Next k
        Me.Refresh()
        ' Stops one short of the last index, so the last grid point is not written.
        For in2 = 0 To (UBound(Y2) - 1) Step SavePoint
            MyInsDBSComm.CommandText = "INSERT INTO RamanSearchDataBS (SpectrumID,WaveNumber,AU,AUPrev) VALUES (" + CStr(rs1.Fields("id").Value) + "," + CStr(X2(in2)) + "," + CStr(Y2(in2)) + "," + CStr(Yprevious(in2)) + ")"
            MyInsDBSComm.Execute()
        Next in2

        ' Detaches the recordset before closing; the Finally check closes the connection only if
        ' an exception skipped this line.
        rs1.Close()
        rs1.ActiveConnection = Nothing

        MyConnection.Close()
        Finally
            If MyConnection.State <> ObjectStateEnum.adStateClosed Then MyConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Imports a CSV into RamanDataBS and RamanSearchDataBS for the current record. Rows starting
    ''' with a digit are data, and zero intensities are raised to 0.01. A non-data row containing a
    ''' column caption sets the spectrum type. The search rows use the same grid routine as
    ''' CompilePL.
    ''' </summary>
    Public Sub CompilePECSV(ByVal FileFullPath As String)
        'Inserts spectral data into RamanDataBS (single spectrum database)
        Dim j As Integer, k As Integer
        Dim y() As Double, x() As Double
        Dim WriteCounter As Integer = 0

        ' Insert in DB
        Dim MyDelDBSComm As ADODB.Command
        Dim MyInsDBSComm As ADODB.Command
        Dim MyConnection As ADODB.Connection
        MyConnection = New ADODB.Connection
        MyConnection.ConnectionString = ManagLibRaman.cn.ConnectionString
        ' Own connection; the Finally closes it on every path.
        MyConnection.Open()
        Try
        MyInsDBSComm = New ADODB.Command
        MyInsDBSComm.ActiveConnection = MyConnection

        ' Old points and search rows go first, so a re-import replaces them.
        MyInsDBSComm.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        MyInsDBSComm.Execute()
        MyInsDBSComm.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        MyInsDBSComm.Execute()
        Dim rs1 As New ADODB.Recordset
        rs1.CursorLocation = CursorLocationEnum.adUseClient
        rs1.CursorType = CursorTypeEnum.adOpenKeyset
        rs1.LockType = LockTypeEnum.adLockOptimistic
        Dim myString As String
        myString = "SELECT * FROM RamanSpectras WHERE id=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        rs1.Open(myString, MyConnection)
        Dim intHandle As StreamReader
        Dim imported As String
        Dim rowseparator As String = New String(vbCr, 1)
        intHandle = New StreamReader(FileFullPath)
        imported = intHandle.ReadToEnd()
        Dim rows() As String
        ' Split on CR and on LF; empty pieces fail the digit test below.
        rows = imported.Split(CType(rowseparator, Char), CChar(vbLf))
        intHandle.Close()
        ManagLibRaman.ScatterGraph2.Plots(0).ClearData()

        j = 0
        For m = 0 To UBound(rows)
            Dim row As String
            row = rows(m)
            row = Replace(row, vbLf, "")
            row = Replace(row, vbCrLf, "")
            row = Replace(row, vbCr, "")
            row = Trim(row)
            'Data rows: nm, Intensity
            If IsNumeric(Strings.Left(row, 1)) Then
                ReDim Preserve x(j)
                ReDim Preserve y(j)
                Dim rowData() As String
                rowData = Split(row, ",")
                x(j) = Val(Trim(rowData(0)))
                y(j) = Val(Trim(rowData(1)))
                ' A zero intensity, including "0.0" read by Val, is stored and drawn as 0.01, so
                ' no zero value reaches RamanDataBS from this format.
                If y(j) = 0 Then y(j) = 0.01
                ManagLibRaman.ScatterGraph2.Plots(0).PlotXYAppend(x(j), y(j))
                WriteCounter = WriteCounter + 1
                If WriteCounter = 50 Then
                    Scan.ScatterGraph1.Refresh()
                    WriteCounter = 0
                End If
                ' One INSERT per point, keyed by the record's id field.
                MyInsDBSComm.CommandText = "INSERT INTO RamanDataBS (SpectrumID,WaveNumber,[Count]) VALUES (" + CStr(rs1.Fields("id").Value) + "," + CStr(x(j)) + "," + CStr(y(j)) + ")"
                MyInsDBSComm.Execute()

                j = j + 1
            Else
                'COMMENT lines:
                If InStr(row, "cm-1,%T") <> 0 Then
                    rs1.Fields("SpectrumType").Value = "FTT"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTT (FTIR - transmission spectrum)"
                End If

                If InStr(row, "cm-1,A") <> 0 Then
                    rs1.Fields("SpectrumType").Value = "FTA"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTA (FTIR - absorption spectrum)"
                End If


            End If

        Next m
        'Predefined:
        rs1.Fields("IntegrationTime").Value = 0
        ' Fixed zeros for values this format does not supply; TextBoxPLExposureTime is written
        ' twice, standing for both time and resolution.
        ManagLibRaman.TextBoxPLExposureTime.Text = "0"
        rs1.Fields("Averages").Value = 0
        ManagLibRaman.TextBoxPLAverages.Text = "0"
        rs1.Fields("Res").Value = 0
        ManagLibRaman.TextBoxPLExposureTime.Text = "0"

        ' The path and all field changes are committed in one Update.
        rs1.Fields("Spectra1File").Value = FileFullPath
        ManagLibRaman.TextBoxFilePL.Text = FileFullPath
        rs1.Update()
        ManagLibRaman.CheckBoxDirty.Checked = False

        'RESERVED FIELDS:
        'compile search db:
        Dim SavePoint As Integer
        ' Step of the search-row loop; 1 visits every grid point.
        SavePoint = 1

        Dim recordset1 As New ADODB.Recordset
        recordset1.CursorLocation = CursorLocationEnum.adUseClient
        recordset1.CursorType = CursorTypeEnum.adOpenKeyset
        recordset1.LockType = LockTypeEnum.adLockReadOnly
        Dim AU(), AUprev() As Double, WaveNumber() As Double, ng As Integer, ImportState As Integer
        Dim Position As Integer, MaxY As Double, Max1 As Double, Max2 As Double, MaxX1 As Double, MaxX2 As Double
        Dim MaxIndex1 As Integer, MaxIndex2 As Integer
        Dim MaxIndexCh As Integer, in2 As Integer
        ng = 0
LoopSpecD:
        ' Walks rs1's records with GoTo; a selection by one id normally gives one pass.
        If rs1.EOF Then GoTo LoopSpecD2
        ' Read back ordered by WaveNumber so plot 0 holds ascending x.
        MyString = "SELECT * FROM RamanDataBS WHERE SpectrumID=" + CStr(rs1.Fields("id").Value) + " ORDER BY WaveNumber"
        recordset1.Open(MyString, MyConnection)
        ManagLibRaman.ScatterGraph2.Plots(0).ClearData()
LoopSelectedDataSearchRamanB:
        ' Appends each row to plot 0 until EOF.
        If Not recordset1.EOF Then
            ManagLibRaman.ScatterGraph2.Plots(0).PlotXYAppend(recordset1.Fields("WaveNumber").Value, recordset1.Fields("Count").Value)
            ng = ng + 1
            recordset1.MoveNext()
            GoTo LoopSelectedDataSearchRamanB
        End If
        ng = 0
        ManagLibRaman.ScatterGraph2.Refresh()
        recordset1.Close()
        'COMPILE SEARCH DATABASE:
        Dim Y1() As Double, X1() As Double
        Y1 = ManagLibRaman.ScatterGraph2.Plots(0).GetYData
        X1 = ManagLibRaman.ScatterGraph2.Plots(0).GetXData
        ' MaxY starts at 0, so a file whose intensities are all 0.01 gives MaxY 0.01 and every
        ' value becomes 1.
        For k = 0 To UBound(Y1)
            If Y1(k) > MaxY Then MaxY = Y1(k)
        Next k
        For k = 0 To UBound(Y1)
            Y1(k) = Y1(k) / MaxY
        Next k
        Me.Refresh()
        ' The arrays below are read from plot 0 after this call returns.
        SPAMSPline_to_FTIRIntegerImport(0, 0, True)
        Dim Y2() As Double, X2() As Double, Yprevious() As Double
        Y2 = ManagLibRaman.ScatterGraph2.Plots(0).GetYData
        Yprevious = ManagLibRaman.ScatterGraph2.Plots(0).GetYData
        X2 = ManagLibRaman.ScatterGraph2.Plots(0).GetXData
        ' MaxY is not reset, so it keeps the first pass's maximum unless a grid value is larger.
        For k = 0 To UBound(Y2)
            If Y2(k) > MaxY Then MaxY = Y2(k)
        Next k
        For k = 0 To UBound(Y2)
            Y2(k) = Y2(k) / MaxY
        Next k
        ' First AUPrev is 0, each later one the previous normalised value.
        Yprevious(0) = 0
        For k = 1 To UBound(X2)
            Yprevious(k) = Y2(k - 1)
        Next k
        Me.Refresh()


        ' Every row is written here, with no check for infinite values, and the last grid index is
        ' left out.
        For in2 = 0 To (UBound(Y2) - 1) Step SavePoint
            MyInsDBSComm.CommandText = "INSERT INTO RamanSearchDataBS (SpectrumID,WaveNumber,AU,AUPrev) VALUES (" + CStr(rs1.Fields("id").Value) + "," + CStr(X2(in2)) + "," + CStr(Y2(in2)) + "," + CStr(Yprevious(in2)) + ")"
            MyInsDBSComm.Execute()
        Next in2


        ' Next record, then back to the EOF test.
        rs1.MoveNext()

        GoTo LoopSpecD
LoopSpecD2:
        ' Detach and close; the Finally covers the exception path.
        rs1.Close()
        rs1.ActiveConnection = Nothing
        MyConnection.Close()
        Finally
            If MyConnection.State <> ObjectStateEnum.adStateClosed Then MyConnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Imports a Raman text file into RamanData and RamanSearchData for the current record. It
    ''' stores metadata in the fields ending in 2 and the file path in Spectra2File, and uses
    ''' ScatterGraph1. Points are added through a recordset rather than INSERT commands. The search
    ''' grid is built here by linear interpolation at whole wavenumbers instead of by a separate
    ''' routine.
    ''' </summary>
    Public Sub CompileRaman(ByVal FileFullPath As String)
        Dim T1 As Double, T2 As Double, W1 As Double, W2 As Double, i As Integer
        Dim j As Integer, k As Integer
        Dim ZeroP As Integer, Ch As Double, Step1 As Integer
        Dim y() As Double, x() As Double

        ' Insert in DB
        Dim MyDelDBSComm As ADODB.Command
        Dim MyInsDBSComm As ADODB.Command
        Dim MyConnection As ADODB.Connection
        MyConnection = New ADODB.Connection
        MyConnection.ConnectionString = ManagLibRaman.cn.ConnectionString
        ' Own connection; the Finally closes it on every path.
        MyConnection.Open()
        Try
        MyInsDBSComm = New ADODB.Command
        MyInsDBSComm.ActiveConnection = MyConnection

        ' Removes old points and search rows for the id so the new import replaces them.
        MyInsDBSComm.CommandText = "DELETE * FROM RamanData WHERE SpectrumID=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        MyInsDBSComm.Execute()
        MyInsDBSComm.CommandText = "DELETE * FROM RamanSearchData WHERE SpectrumID=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        MyInsDBSComm.Execute()

        Dim rs3 As New ADODB.Recordset
        rs3.CursorLocation = CursorLocationEnum.adUseClient
        rs3.CursorType = CursorTypeEnum.adOpenKeyset
        ' A client-side keyset recordset with pessimistic locking, opened on RamanData only as the
        ' target of AddNew below.
        rs3.LockType = LockTypeEnum.adLockPessimistic
        Dim myString As String, q1 As String

        myString = "SELECT * from RamanData WHERE ID=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        rs3.Open(myString, MyConnection)

        Dim rs1 As New ADODB.Recordset
        rs1.CursorLocation = CursorLocationEnum.adUseClient
        rs1.CursorType = CursorTypeEnum.adOpenKeyset
        rs1.LockType = LockTypeEnum.adLockOptimistic
        ' The RamanSpectras record that receives the header values and the file path.
        q1 = "SELECT * FROM RamanSpectras WHERE id=" + CStr(Val(ManagLibRaman.TextBoxID.Text))
        rs1.Open(q1, MyConnection)

        Dim intHandle As StreamReader
        Dim imported As String
        Dim rowSeparator As String = New String(vbCr, 1)
        intHandle = New StreamReader(FileFullPath)
        imported = intHandle.ReadToEnd()
        Dim rows() As String
        ' Split on CR and on LF; a CRLF break leaves an empty piece, which is skipped.
        rows = imported.Split(CType(rowSeparator, Char), CChar(vbLf))
        intHandle.Close()
        ManagLibRaman.ScatterGraph1.Plots(0).ClearData()

        j = 0
        For m = 0 To UBound(rows)
            Dim row As String
            row = rows(m)
            row = Replace(row, vbLf, "")
            row = Replace(row, vbCrLf, "")
            row = Replace(row, vbCr, "")
            row = Trim(row)

            ' A non-empty row not starting with # is data and needs a comma; "1001.5,3200" gives x
            ' = 1001.5 and y = 3200.
            If row <> "" And Strings.Left(row, 1) <> "#" Then
                ReDim Preserve x(j)
                ReDim Preserve y(j)
                Dim rowData() As String
                rowData = Split(row, ",")
                x(j) = Val(Trim(rowData(0)))
                y(j) = Val(Trim(rowData(1)))
                ManagLibRaman.ScatterGraph1.Plots(0).PlotXYAppend(x(j), y(j))

                ' AddNew followed by Update writes each point as its own row at once.
                rs3.AddNew()
                rs3.Fields("SpectrumID").Value = rs1.Fields("id").Value
                rs3.Fields("WaveNumber").Value = x(j)
                rs3.Fields("Count").Value = y(j)
                rs3.Update()

                j = j + 1
            ElseIf row <> "" Then
                'COMMENT lines:
                If IsRowHeader(row, "# ExposureTime=") Then
                    ' Values go to the fields ending in 2 and the Ram text boxes, apart from the
                    ' PL ones CompilePL fills. A value CDbl cannot read throws and ends the
                    ' import.
                    rs1.Fields("IntegrationTime2").Value = CDbl(Replace(row, "# ExposureTime=", ""))
                    ManagLibRaman.TextBoxRamExposureTime.Text = CStr(CDbl(Replace(row, "# ExposureTime=", "")))
                End If
                If IsRowHeader(row, "# Averages=") Then
                    rs1.Fields("Averages2").Value = CDbl(Replace(row, "# Averages=", ""))
                    ManagLibRaman.TextBoxRamAverages.Text = CStr(CDbl(Replace(row, "# Averages=", "")))
                End If


                If IsRowHeader(row, "# LaserWavelengthCalibration=") Then
                    rs1.Fields("Laser2").Value = CDbl(Replace(row, "# LaserWavelengthCalibration=", ""))
                    ManagLibRaman.TextBoxRamLaser.Text = CStr(CDbl(Replace(row, "# LaserWavelengthCalibration=", "")))
                End If

                If IsRowHeader(row, "# IntensityCorrected=") Then
                    ' Only the exact texts "True" and "False" change IntCorr2.
                    If Replace(row, "# IntensityCorrected=", "") = "True" Then rs1.Fields("IntCorr2").Value = 1
                    If Replace(row, "# IntensityCorrected=", "") = "False" Then rs1.Fields("IntCorr2").Value = 0
                End If

                If IsRowHeader(row, "# BoxCar=") Then
                    ' BoxCar2 is stored but shown in no text box.
                    rs1.Fields("BoxCar2").Value = CDbl(Replace(row, "# BoxCar=", ""))
                End If

                If IsRowHeader(row, "# Savitzky-Golay=") Then
                    If Replace(row, "# Savitzky-Golay=", "") = "True" Then rs1.Fields("SavGol2").Value = 1
                    If Replace(row, "# Savitzky-Golay=", "") = "False" Then rs1.Fields("SavGol2").Value = 0

                End If

                If IsRowHeader(row, "# Material=") Then
                    ' Descriptive fields are filled only if the box is empty, keeping anything the
                    ' user typed.
                    If Len(ManagLibRaman.TextBoxRamGem.Text) = 0 Then
                        rs1.Fields("Gem").Value = Replace(row, "# Material=", "")
                        ManagLibRaman.TextBoxRamGem.Text = Replace(row, "# Material=", "")
                    End If
                End If
                If IsRowHeader(row, "# Color=") Then
                    If Len(ManagLibRaman.TextBoxRamColor.Text) = 0 Then
                        rs1.Fields("Color").Value = Replace(row, "# Color=", "")
                        ManagLibRaman.TextBoxRamColor.Text = Replace(row, "# Color=", "")
                    End If
                End If
                If IsRowHeader(row, "# Weight=") Then
                    If Len(ManagLibRaman.TextBoxRamWeight.Text) = 0 Then
                        rs1.Fields("WeightCt").Value = Replace(row, "# Weight=", "")
                        ManagLibRaman.TextBoxRamWeight.Text = Replace(row, "# Weight=", "")
                    End If
                End If
                If IsRowHeader(row, "# Size=") Then
                    If Len(ManagLibRaman.TextBoxRamSize.Text) = 0 Then
                        rs1.Fields("Size").Value = Replace(row, "# Size=", "")
                        ManagLibRaman.TextBoxRamSize.Text = Replace(row, "# Size=", "")
                    End If
                End If
                If IsRowHeader(row, "# Tag=") Then
                    If Len(ManagLibRaman.TextBoxRamSampleNo.Text) = 0 Then
                        rs1.Fields("SampleNo").Value = Replace(row, "# Tag=", "")
                        ManagLibRaman.TextBoxRamSampleNo.Text = Replace(row, "# Tag=", "")
                    End If
                End If
                ' The 26-character test matches every "# QuavaLia Spectrum File" header, the
                ' TRA, ABS, RAW and FT variants included. So RAM is set first and the 30-character
                ' tests below overwrite it for the same row. Keep this test ahead of them.
                If Strings.Left(row, 26) = "# QuavaLia Spectrum File" Then
                    rs1.Fields("SpectrumType").Value = "RAM"
                    ManagLibRaman.TextBoxSpectrumType.Text = "RAM (Raman/PL spectrum)"
                End If
                'UVN file version:
                If Strings.Left(row, 30) = "# QuavaLia Spectrum File TRA" Then
                    rs1.Fields("SpectrumType").Value = "TRA"
                    ManagLibRaman.TextBoxSpectrumType.Text = "TRA (Transmission spectrum)"
                End If
                'UVN file version:
                If Strings.Left(row, 30) = "# QuavaLia Spectrum File ABS" Then
                    rs1.Fields("SpectrumType").Value = "ABS"
                    ManagLibRaman.TextBoxSpectrumType.Text = "ABS (Absorption spectrum)"
                End If
                If Strings.Left(row, 30) = "# QuavaLia Spectrum File RAW" Then
                    rs1.Fields("SpectrumType").Value = "RAW"
                    ManagLibRaman.TextBoxSpectrumType.Text = "RAW (Raw spectrum)"
                End If
                If Strings.Left(row, 30) = "# QuavaLia Spectrum File FTA" Then
                    rs1.Fields("SpectrumType").Value = "FTA"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTA (FTIR - absorption spectrum)"
                End If

                If Strings.Left(row, 30) = "# QuavaLia Spectrum File FTT" Then
                    rs1.Fields("SpectrumType").Value = "FTT"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTT (FTIR - transmission spectrum)"
                End If

                If Strings.Left(row, 30) = "# QuavaLia Spectrum File FTR" Then
                    rs1.Fields("SpectrumType").Value = "FTR"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTR (FTIR - raw spectrum)"
                End If
                If Strings.Left(row, 30) = "# QuavaLia Spectrum File FTS" Then
                    rs1.Fields("SpectrumType").Value = "FTS"
                    ManagLibRaman.TextBoxSpectrumType.Text = "FTS (FTIR - specular reflectance spectrum)"
                End If
            End If
        Next m

        ' The path goes to Spectra2File, so a PL import and a Raman import of the same record keep
        ' separate paths.
        rs1.Fields("Spectra2File").Value = FileFullPath
        ManagLibRaman.TextBoxFileRam.Text = FileFullPath
        rs1.Update()
        ManagLibRaman.CheckBoxDirty.Checked = False

        Dim recordset1 As New ADODB.Recordset
        recordset1.CursorLocation = CursorLocationEnum.adUseClient
        recordset1.CursorType = CursorTypeEnum.adOpenKeyset
        recordset1.LockType = LockTypeEnum.adLockReadOnly
        Dim q4 As String
        'Compile seqarch database:
        Dim n As Integer
        Dim AU(), AUprev() As Double, WaveNumber() As Double, ng As Integer, ImportState As Integer
        Dim Position As Integer, MaxY As Double, Max1 As Double, Max2 As Double, MaxX1 As Double, MaxX2 As Double
        Dim MaxIndex1 As Integer, MaxIndex2 As Integer
        Dim MaxIndexCh As Integer, in2 As Integer
        ng = 0
        Me.Refresh()
        'Import to ScatterGraph1 which is used for SPAM import (USED FOR SCANNING)
        q4 = "SELECT * FROM RamanData WHERE SpectrumID=" + CStr(rs1.Fields("id").Value) + " ORDER BY WaveNumber"
        ' Reads the new points back in WaveNumber order into ScatterGraph1's plot 0, replacing
        ' what the parse loop drew.
        recordset1.Open(q4, MyConnection)
        ManagLibRaman.ScatterGraph1.Plots(0).ClearData()
LoopSelectedDataSearchRaman:
        ' Appends each row until EOF.
        If Not recordset1.EOF Then
            ManagLibRaman.ScatterGraph1.Plots(0).PlotXYAppend(recordset1.Fields("WaveNumber").Value, recordset1.Fields("Count").Value)
            ng = ng + 1
            recordset1.MoveNext()
            GoTo LoopSelectedDataSearchRaman
        End If
        ng = 0
        ManagLibRaman.ScatterGraph1.Refresh()
        recordset1.Close()
        'COMPILE SEARCH DATABASE:
        Dim Y1() As Double, X1() As Double, i1 As Integer
        Dim n11 As Integer
        Y1 = ManagLibRaman.ScatterGraph1.Plots(0).GetYData
        X1 = ManagLibRaman.ScatterGraph1.Plots(0).GetXData
        ' Reset so the normalisation uses only these points: a maximum of 4000 turns 1000 into
        ' 0.25. Y1 is the normalised input of the interpolation below.
        MaxY = 0
        For k = 0 To UBound(Y1)
            If Y1(k) > MaxY Then MaxY = Y1(k)
        Next k
        For k = 0 To UBound(Y1)
            Y1(k) = Y1(k) / MaxY
        Next k
        ' The grid runs over whole numbers from round(first x) + 1 to round(second-to-last x).
        ' With X1 = {100.4, 101.2, …, 1999.6, 2000.3} it runs from 101 to 2000, 1900 points, and
        ' the extra last slot of each array is never filled.
        n11 = CInt(Math.Round(X1(0))) + 1
        i1 = CInt(Math.Round(X1(UBound(X1) - 1)))
        Dim XX() As Integer, YY() As Double, YY2() As Double
        ' Upper bound i1 - n11 + 1, one more than the loops below visit.
        ReDim YY(i1 - n11 + 1), YY2(i1 - n11 + 1), XX(i1 - n11 + 1)

        ng = 0
        For k = 0 To UBound(YY) - 1
            XX(k) = n11 + k
            ' For each grid point the scan starts again at index 0 and stops at the first sample
            ' not below it. The bracket is left holding the last sample below the point and the
            ' one after. Because n11 is above X1(0), the first sample always sets it.
            For g = 0 To UBound(X1) - 1
                If X1(g) < XX(k) Then
                    W1 = X1(g)
                    W2 = Y1(g)
                    T1 = X1(g + 1)
                    T2 = Y1(g + 1)
                    ng = g - 10
                    If ng < 0 Then ng = 0
                Else : Exit For
                End If
            Next g
            ' AUPrev is the previous grid point's value, which is already computed, and the first
            ' point gets 0.
            If k >= 1 Then
                YY2(k) = YY(k - 1)
            Else
                YY2(k) = 0
            End If

            ' Straight-line interpolation, W2 + slope × (XX − W1). With W1 = 100.4, W2 = 0.2, T1 =
            ' 101.2, T2 = 0.6 and XX = 101, the slope is 0.5 and YY = 0.2 + 0.5 × 0.6 = 0.5. Two
            ' samples with the same x give T1 = W1 and an infinite or NaN value.
            YY(k) = W2 - ((T2 - W2) / (T1 - W1)) * (W1 - XX(k))
        Next k
        ' Writes grid points 0 through UBound − 1, the same range that was computed.
        For in2 = 0 To UBound(YY) - 1
            MyInsDBSComm.CommandText = "INSERT INTO RamanSearchData (SpectrumID,WaveNumber,AU,AUPrev) VALUES (" + CStr(rs1.Fields("id").Value) + "," + CStr(XX(in2)) + "," + CStr(YY(in2)) + "," + CStr(YY2(in2)) + ")"
            MyInsDBSComm.Execute()
        Next in2
        rs1.Close()
        rs1.ActiveConnection = Nothing
        ' Detach and close; the Finally closes the connection if an exception skipped this.
        MyConnection.Close()
        Finally
            If MyConnection.State <> ObjectStateEnum.adStateClosed Then MyConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The mode enables the file types first. The three Allow flags can then only disable further,
    ''' never enable. The last used type is then checked, with 0 (nothing imported yet) falling back
    ''' to MAGI.
    ''' </summary>
    Private Sub ManagLibRamanImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If SoftwareMode = "Ram" Then
            RadioButtonMAGI.Enabled = True
            RadioButtonBSpek.Enabled = True
            RadioButtonPECSV.Enabled = False
            RadioButtonAVACSV.Enabled = True
        End If
        If SoftwareMode = "FTIR" Then
            RadioButtonMAGI.Enabled = True
            RadioButtonBSpek.Enabled = False
            RadioButtonPECSV.Enabled = True
            RadioButtonAVACSV.Enabled = False
        End If
        If SoftwareMode = "UVN" Then
            RadioButtonMAGI.Enabled = True
            RadioButtonBSpek.Enabled = False
            RadioButtonPECSV.Enabled = False
            RadioButtonAVACSV.Enabled = False
        End If
        ' These checks run after the mode blocks, so a false flag disables a type in every mode.
        If AllowBWTekFileType = False Then RadioButtonBSpek.Enabled = False
        If AllowPECSVFileType = False Then RadioButtonPECSV.Enabled = False
        If AllowAvaSoftCSVFiletype = False Then RadioButtonAVACSV.Enabled = False

        ' Restores the choice made on the last import through the codes Button1_Click stores.
        If LatestImportFiletype = 0 Or LatestImportFiletype = 1 Then RadioButtonMAGI.Checked = True
        If LatestImportFiletype = 2 Then RadioButtonBSpek.Checked = True
        If LatestImportFiletype = 3 Then RadioButtonPECSV.Checked = True
        If LatestImportFiletype = 4 Then RadioButtonAVACSV.Checked = True

    End Sub


End Class
