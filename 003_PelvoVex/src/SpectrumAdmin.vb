''' <summary>
''' Keeps a spectra database in step with a folder of spectrum text files. Two batch imports read
''' the file of each published spectrum, store its points and header settings, draw it on
''' Scan.ScatterGraph1 and save the graph as a PNG. Two batch builds turn the stored points into
''' scaled rows, one per whole wavenumber, for searching. The fingerprint path runs Spectra2File
''' into RamanData and then RamanSearchData; the broad-scan path runs Spectra1File into RamanDataBS
''' and then RamanSearchDataBS, so each import must run before its build. Other handlers redo or
''' delete one spectrum chosen in Scan's grids, and every database handler opens its own connection
''' from the shared Databaselocation.
''' </summary>
Public Class SpectrumAdmin

    ''' <summary>
    ''' Fills the bound RamanSpectras table, then picks the default source folder from the shared
    ''' SoftwareMode: "Ram" uses MySpectraFolder, "FTIR" uses MySpectraFolderFTIR, and any other
    ''' value leaves TextBox1 as designed. Every import later reads its files from the folder in
    ''' TextBox1.
    ''' </summary>
    Private Sub SpectrumAdmin_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.RamanSpectrasTableAdapter.Fill(Me.QuavaLiaDataSet.RamanSpectras)
        If SoftwareMode = "Ram" Then
            TextBox1.Text = MySpectraFolder
        End If
        If SoftwareMode = "FTIR" Then
            TextBox1.Text = MySpectraFolderFTIR
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilds RamanData from the fingerprint file of every published spectrum. Each RamanView2
    ''' row that has a Spectra2File is parsed into points, which are stored under the row's id and
    ''' drawn on plot 0. Header lines fill the row's settings fields that end in 2, and the
    ''' captioned graph is saved as an image. Button4 reads the points written here.
    ''' </summary>
    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        ' The connection string points the ACE OLE DB provider at the Access file in
        ' Databaselocation; every other database handler builds the same string.
        Dim MyADOConnection As New ADODB.Connection
        MyADOConnection.ConnectionString = _
            "Provider=Microsoft.ACE.OLEDB.12.0;" & _
            "Data Source=" & Databaselocation & "" & _
            ";OLE DB Services=-1;" & _
            "Persist Security Info=False;"
        MyADOConnection.Open()
        Dim myADOCommand As New ADODB.Command
        ' Emptying the whole table first makes this a full rebuild; without it, a second run would
        ' store every point twice.
        myADOCommand.CommandText = "DELETE * FROM RamanData"
        myADOCommand.ActiveConnection = MyADOConnection
        myADOCommand.Execute()
        ' This client-side keyset recordset on RamanData serves only to append point rows with
        ' AddNew and Update, and it stays open for the whole loop.
        Dim myADORecordset As New ADODB.Recordset
        myADORecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        myADORecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        myADORecordset.LockType = ADODB.LockTypeEnum.adLockPessimistic
        myADORecordset.Open("select * from RamanData", MyADOConnection)
        Dim myADORecordset2 As New ADODB.Recordset
        myADORecordset2.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        myADORecordset2.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        ' The view recordset is updatable, so the header values parsed from each file can be
        ' written into its current row and sent back by Update at the end of each pass.
        myADORecordset2.LockType = ADODB.LockTypeEnum.adLockOptimistic
        ' Rows arrive in id order and only if they name a fingerprint file; the Published and
        ' length checks inside the loop narrow the set further.
        myADORecordset2.Open("select * from RamanView2 WHERE Spectra2File Is Not Null ORDER BY id", MyADOConnection)
        ProgressBar1.Minimum = 0
        ' A client-side cursor knows its RecordCount, so the bar's range is the number of rows; it
        ' advances once per row, skipped or not, and so ends full.
        ProgressBar1.Maximum = myADORecordset2.RecordCount
        ' Styles the shared graph for a fingerprint plot: light background, black captions and
        ' labels, plot 1 in chartreuse, and the second X axis with its caption and labels hidden.
        With Scan.ScatterGraph1
            .BackColor = Color.WhiteSmoke
            .CaptionForeColor = Color.Black
            .CaptionVisible = True
            .Plots(1).LineColor = Color.Chartreuse
            .YAxes(0).CaptionForeColor = Color.Black
            .YAxes(0).CaptionBackColor = Color.WhiteSmoke
            .XAxes(0).CaptionForeColor = Color.Black
            .XAxes(0).CaptionBackColor = Color.WhiteSmoke
            .XAxes(1).CaptionVisible = False
            .XAxes(1).CaptionVisible = False
            .YAxes(0).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .YAxes(0).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(0).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .XAxes(0).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(1).MajorDivisions.LabelVisible = False
            .XAxes(1).MajorDivisions.LabelVisible = False
            .XAxes(0).MajorDivisions.TickColor = Color.Black
            .Refresh()
        End With
        ' Each pass handles the current view row and always ends with Update, MoveNext and one
        ' step of the bar, whether or not a file was read.
        Do Until myADORecordset2.EOF()
            ' Unpublished rows and rows with an empty file name are skipped here, but they are
            ' still updated and counted below.
            If myADORecordset2.Fields("Published").Value = True And Len(myADORecordset2.Fields("Spectra2File").Value) > 0 Then
                Label2.Text = myADORecordset2.Fields("Spectra2File").Value
                Dim ImportFilePath As String
                Dim j As Integer
                Dim x As Double()
                Dim y As Double()
                Dim MainTitle As String
                Dim Exname As String
                ' Only the file-name part of the stored path is kept, joined to the folder in
                ' TextBox1; a stored "old\run\s12.txt" with folder F is read from "F\s12.txt". A
                ' missing file makes StreamReader raise an error that ends the handler.
                Dim loadFileName As String = TextBox1.Text & "\" & System.IO.Path.GetFileName(myADORecordset2.Fields("Spectra2File").Value)
                ' StreamReader takes the encoding from a byte-order mark when the file has one and
                ' otherwise reads UTF-8.
                Dim reader As System.IO.StreamReader = New System.IO.StreamReader(loadFileName)
                ImportFilePath = myADORecordset2.Fields("Spectra2File").Value
                ' The whole file is read into one string, and the reader is closed before parsing
                ' starts.
                Dim data As String = reader.ReadToEnd()
                ' The text is split on CR and on LF, so a CRLF ending leaves an empty piece,
                ' which is not a data line.
                Dim lines() As String = data.Split(New Char() {Microsoft.VisualBasic.ChrW(13), Microsoft.VisualBasic.ChrW(10)})

                reader.Close()
                ' Plot 0 is cleared so that the saved image holds only this spectrum's points.
                With Scan.ScatterGraph1
                    .Plots(0).ClearData()
                    Dim lngLine As Integer
                    j = 0
                    Dim strLine As String

                    ' Runs to the last piece, so a last line without a line ending is read too.
                    For lngLine = 0 To UBound(lines)
                        strLine = lines(lngLine) ' One line at a time from Lines
                        strLine = Replace(strLine, Microsoft.VisualBasic.ChrW(10), "")
                        strLine = Replace(strLine, vbCrLf, "")
                        strLine = Replace(strLine, vbCr, "")
                        'Manual trim of CR LF characters

                        strLine = Trim(strLine) ' Manual trim of spaces

                        ' Any non-blank line not starting with '#' counts as data, so every such
                        ' line must hold at least two comma-separated fields or SplitLine(1)
                        ' fails.
                        If strLine <> "" AndAlso Microsoft.VisualBasic.Left(strLine, 1) <> "#" Then 'No # sign tells me this is a data point line
                            ' Both arrays grow by one slot for each data point, with j as the next
                            ' free index; j restarts at 0 for every file.
                            ReDim Preserve x(j)
                            ReDim Preserve y(j)

                            Dim SplitLine() As Object = Split(strLine, ",") 'Splitting the line into its members
                            ' Val reads a leading number with a period as decimal separator and
                            ' gives 0 for text that does not start with one, so "1200.5, 34"
                            ' yields x = 1200.5 and y = 34 whatever the system locale.
                            x(j) = Val(Trim(SplitLine(0)))
                            y(j) = Val(Trim(SplitLine(1)))

                            ' Each point is drawn and stored in the same pass, so the plot and
                            ' RamanData hold the same points in file order.
                            .Plots(0).PlotXYAppend(x(j), y(j))

                            myADORecordset.AddNew()
                            ' SpectrumID links each stored point to the id of the view row being
                            ' read; Button4 selects points by this key.
                            myADORecordset.Fields("SpectrumID").Value = myADORecordset2.Fields("id").Value
                            myADORecordset.Fields("WaveNumber").Value = x(j)
                            myADORecordset.Fields("Count").Value = y(j)
                            myADORecordset.Update()
                            ' j advances only on data lines, so after the loop it equals the
                            ' number of points read.
                            j = j + 1

                        End If

                        ' Header lines start with '#' and so are never taken as data above; each
                        ' known key writes its value into the view row. CDbl reads the text after
                        ' the key in the current culture and raises an error if it is not a
                        ' number.
                        If Microsoft.VisualBasic.Left(strLine, 15) = "# ExposureTime=" Then
                            myADORecordset2.Fields("IntegrationTime2").Value = CDbl(Replace(strLine, "# ExposureTime=", ""))

                        End If
                        If Microsoft.VisualBasic.Left(strLine, 11) = "# Averages=" Then
                            myADORecordset2.Fields("Averages2").Value = CDbl(Replace(strLine, "# Averages=", ""))

                        End If
                        If Microsoft.VisualBasic.Left(strLine, 21) = "# IntensityCorrected=" Then

                            ' Only the exact words True and False set the flag to 1 or 0; any
                            ' other value leaves the field as it was.
                            If Replace(strLine, "# IntensityCorrected=", "") = "True" Then
                                myADORecordset2.Fields("IntCorr2").Value = 1
                            End If
                            If Replace(strLine, "# IntensityCorrected=", "") = "False" Then
                                myADORecordset2.Fields("IntCorr2").Value = 0
                            End If
                        End If
                        If Microsoft.VisualBasic.Left(strLine, 9) = "# BoxCar=" Then
                            myADORecordset2.Fields("BoxCar2").Value = CDbl(Replace(strLine, "# BoxCar=", ""))

                        End If
                        If Microsoft.VisualBasic.Left(strLine, 17) = "# Savitzky-Golay=" Then

                            If Replace(strLine, "# Savitzky-Golay=", "") = "True" Then
                                myADORecordset2.Fields("SavGol2").Value = 1
                            End If
                            If Replace(strLine, "# Savitzky-Golay=", "") = "False" Then
                                myADORecordset2.Fields("SavGol2").Value = 0
                            End If
                        End If
                        If Microsoft.VisualBasic.Left(strLine, 29) = "# LaserWavelengthCalibration=" Then
                            myADORecordset2.Fields("Laser2").Value = CDbl(Replace(strLine, "# LaserWavelengthCalibration=", ""))

                        End If

                    Next

                    ' The legend is "Gem, Color" for most classifications and "Gem, Type, Color"
                    ' for Synthetic or Artificial, with the synthesis method added when it is not
                    ' null. For example, a synthetic red ruby made by flux reads "Ruby, Synthetic,
                    ' Red, Flux".
                    If myADORecordset2.Fields("TypeClassification").Value = "Synthetic" Or myADORecordset2.Fields("TypeClassification").Value = "Artificial" Then

                        Exname = myADORecordset2.Fields("Gem").Value & ", " & myADORecordset2.Fields("TypeClassification").Value & ", " & myADORecordset2.Fields("Color").Value

                        If Not IsDBNull(myADORecordset2.Fields("SynthetisationMethod").Value) Then
                            Exname = myADORecordset2.Fields("Gem").Value & ", " & myADORecordset2.Fields("TypeClassification").Value & ", " & myADORecordset2.Fields("Color").Value & ", " & myADORecordset2.Fields("SynthetisationMethod").Value
                        End If
                    Else
                        Exname = myADORecordset2.Fields("Gem").Value & ", " & myADORecordset2.Fields("Color").Value
                    End If


                    ' The title is the fixed prefix, the spectrum id, the zone name and the
                    ' legend; for id 17 it ends in "Ref: 17 - Background corrected raman
                    ' fingerprint zone - " followed by the legend.
                    MainTitle = "QuavaLia-532 - Ref: "

                    MainTitle = MainTitle & myADORecordset2.Fields("id").Value
                    MainTitle = MainTitle & " - Background corrected raman fingerprint zone - "
                    MainTitle = MainTitle & Exname

                    ' The caption is set and the graph refreshed before ToImage, so the saved
                    ' picture shows the new caption and data.
                    .Caption = MainTitle
                    .Refresh()
                    ' The image goes to the images subfolder of MySpectraFolder and is named
                    ' "532FP" plus the id, for example 532FP17.png.
                    .ToImage.Save(MySpectraFolder & "/images/" & "532FP" & myADORecordset2.Fields("id").Value & ".png")


                End With
            End If
            ' Update sends the header values set during parsing back to the database before the
            ' cursor moves to the next row.
            myADORecordset2.Update()
            myADORecordset2.MoveNext()
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1

        Loop

        myADORecordset2.ActiveConnection = Nothing
        MyADOConnection.Close()
        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Cancelling the dialog leaves the folder unchanged; the chosen folder is used by every
        ' later import and redo.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TextBox1.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    ''' <summary>
    ''' Rebuilds RamanSearchData from RamanData. The points of each published spectrum are loaded
    ''' onto the plot in wavenumber order and read back as arrays. They are scaled so the highest
    ''' count becomes 1 and then linearly interpolated at each whole wavenumber inside the measured
    ''' range. Each row holds that value and the value at the previous whole wavenumber, so Button1
    ''' must have filled RamanData first.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor
        Dim MyADOConnection As New ADODB.Connection
        MyADOConnection.ConnectionString = _
            "Provider=Microsoft.ACE.OLEDB.12.0;" & _
            "Data Source=" & Databaselocation & "" & _
            ";OLE DB Services=-1;" & _
            "Persist Security Info=False;"
        MyADOConnection.Open()
        Dim myADOCommand As New ADODB.Command
        myADOCommand.CommandText = "DELETE * FROM RamanSearchData"
        myADOCommand.ActiveConnection = MyADOConnection
        myADOCommand.Execute()
        Dim myADORecordset3 As New ADODB.Recordset

        myADORecordset3.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        myADORecordset3.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        myADORecordset3.LockType = ADODB.LockTypeEnum.adLockReadOnly
        ' The spectrum list is read-only, because this pass writes only to RamanSearchData,
        ' through plain INSERT commands.
        myADORecordset3.Open("select * from RamanSpectras WHERE Spectra2File Is Not Null ORDER BY id", MyADOConnection)
        Dim strSQL As String
        ' MyRS is reused for every spectrum: it is opened with that spectrum's query and closed
        ' before the next one, because an ADO recordset that is already open cannot be opened
        ' again.
        Dim MyRS As New ADODB.Recordset
        MyRS.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        MyRS.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        MyRS.LockType = ADODB.LockTypeEnum.adLockReadOnly
        Dim i As Integer = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = myADORecordset3.RecordCount
        Do Until myADORecordset3.EOF()
            ' Same publish and file-name checks as the import, so only spectra that were imported
            ' get search rows.
            If myADORecordset3.Fields("Published").Value = True And Len(myADORecordset3.Fields("Spectra2File").Value) > 0 Then

                Label2.Text = myADORecordset3.Fields("Spectra2File").Value
                ' The label and form are repainted by hand because the handler keeps the UI thread
                ' busy until it finishes, and without this the file name would not show.
                Label2.Refresh()
                Me.Refresh()
                ' Ordering by WaveNumber gives the ascending x values that the bracketing search
                ' below depends on.
                strSQL = "SELECT * FROM RamanData WHERE SpectrumID=" & myADORecordset3.Fields("id").Value & " ORDER BY WaveNumber"
                MyRS.Open(strSQL, MyADOConnection)
                ' The plot serves as the buffer between database and arithmetic: points are
                ' appended to it, then fetched back as arrays through the XYPlot cast.
                Scan.ScatterGraph1.Plots(0).ClearData()
                Do Until MyRS.EOF()
                    Scan.ScatterGraph1.Plots(0).PlotXYAppend(MyRS.Fields("WaveNumber").Value, MyRS.Fields("Count").Value)
                    i = i + 1
                    MyRS.MoveNext()

                Loop

                i = 0

                Scan.ScatterGraph1.Refresh()
                ' Closing MyRS here is what allows the next spectrum to open it again.
                MyRS.Close()

                Dim ycte As Object
                Dim xc As Object
                ' The arrays are taken from plot 0 after all of this spectrum's points have been
                ' appended, so they hold the spectrum in ascending wavenumber order.
                ycte = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData()
                xc = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetXData()

                'Find max value and scale
                Dim maxAU As Double = 0

                ' maxAU starts at 0, so only positive counts can raise it. Dividing by it maps the
                ' largest count to 1, so counts 200, 800 and 400 become 0.25, 1 and 0.5.
                For m As Integer = 0 To UBound(ycte)

                    If ycte(m) > maxAU Then

                        maxAU = ycte(m)

                    End If

                Next

                For m As Integer = 0 To UBound(ycte)

                    ycte(m) = ycte(m) / maxAU

                Next

                'Convert any peak wavenumber values
                Dim peakwaveNr As Integer = Math.Round(xc(0)) + 1
                ' The output starts at the first whole wavenumber above the first measured x and
                ' ends at the rounded second-to-last x, with Math.Round sending halves to the even
                ' number. For x values 100.4, 101.2, 102.7 and 103.5 this gives 101 to 103.
                Dim highwaveNr As Integer = Math.Round(xc(UBound(xc) - 1))

                'Find range of peaks

                Dim peakWaveNumber(highwaveNr - peakwaveNr + 1) As Integer
                ' With bounds 101 and 103 the arrays get upper bound 3, that is four slots, and
                ' the loops below fill and write only indices 0 to 2, for wavenumbers 101, 102 and
                ' 103.
                Dim peakto(highwaveNr - peakwaveNr + 1) As Double
                Dim peakaup(highwaveNr - peakwaveNr + 1) As Double

                Dim p As Integer = 0


                ' For each target, the inner loop walks the ascending x values and keeps the last
                ' neighbouring pair whose left point lies below the target. Because the first
                ' target is above x(0), a pair is always set at least once.
                For cte As Integer = 0 To UBound(peakWaveNumber) - 1

                    peakWaveNumber(cte) = peakwaveNr + cte
                    Dim x1, y1, x2, y2 As Double

                    For j As Integer = 0 To UBound(xc) - 1

                        If xc(j) < peakWaveNumber(cte) Then

                            x1 = xc(j)
                            y1 = ycte(j)
                            x2 = xc(j + 1)
                            y2 = ycte(j + 1)

                            p = j - 10
                            If p < 0 Then
                                p = 0
                            End If
                        Else
                            Exit For
                        End If
                    Next

                    ' AUPrev holds the interpolated value of the previous whole wavenumber, and 0
                    ' for the first, so each row carries both its own value and its left
                    ' neighbour's.
                    If cte >= 1 Then
                        peakaup(cte) = peakto(cte - 1)
                    Else
                        peakaup(cte) = 0

                    End If

                    ' Linear interpolation on the chosen pair. With x1 = 100.4, y1 = 0.2, x2 =
                    ' 101.2, y2 = 0.6 and target 101, the slope is 0.5 and the result is 0.2 + 0.5
                    ' × 0.6 = 0.5.
                    peakto(cte) = y1 - (y2 - y1) / (x2 - x1) * (x1 - peakWaveNumber(cte))


                Next


                ' One INSERT per whole wavenumber. The doubles are formatted with the invariant
                ' culture, so the SQL always gets a period as decimal separator.
                For a As Integer = 0 To UBound(peakto) - 1

                    myADOCommand.CommandText = "INSERT INTO RamanSearchData (SpectrumID,WaveNumber,AU,AUPrev) VALUES (" & _
                    myADORecordset3.Fields("id").Value & "," & peakWaveNumber(a) & "," & peakto(a).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & peakaup(a).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                    myADOCommand.Execute()


                Next

            End If

            ' The bar advances for every spectrum row, skipped ones included, to match its
            ' RecordCount range.
            myADORecordset3.MoveNext()
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
        Loop

        myADORecordset3.ActiveConnection = Nothing
        MyADOConnection.Close()
        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds RamanDataBS from the broad-scan files named in Spectra1File, the same way Button1
    ''' handles fingerprint files. Points are stored under the row's id, header values go to the
    ''' settings fields without the 2 suffix, and each graph is saved with the prefix "532BS".
    ''' Button6 builds its search rows from this table.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Me.Cursor = Cursors.WaitCursor
        Dim MyADOConnection As New ADODB.Connection

        MyADOConnection.ConnectionString = _
            "Provider=Microsoft.ACE.OLEDB.12.0;" & _
            "Data Source=" & Databaselocation & "" & _
            ";OLE DB Services=-1;" & _
            "Persist Security Info=False;"
        MyADOConnection.Open()
        Dim myADOCommand As New ADODB.Command
        myADOCommand.CommandText = "DELETE * FROM RamanDataBS"
        myADOCommand.ActiveConnection = MyADOConnection
        myADOCommand.Execute()
        Dim myADORecordset As New ADODB.Recordset
        myADORecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        myADORecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        myADORecordset.LockType = ADODB.LockTypeEnum.adLockPessimistic
        myADORecordset.Open("select * from RamanDataBS", MyADOConnection)

        'ADDITIONAL GRAPH FORMATING
        With Scan.ScatterGraph1
            ' Unlike the fingerprint layout, the second X axis is shown here, with black caption,
            ' ticks and labels.
            .BackColor = Color.WhiteSmoke
            .CaptionForeColor = Color.Black
            .CaptionVisible = True
            .Plots(1).LineColor = Color.Chartreuse
            .YAxes(0).CaptionForeColor = Color.Black
            .YAxes(0).CaptionBackColor = Color.WhiteSmoke
            .XAxes(1).CaptionVisible = True
            .XAxes(1).CaptionVisible = True
            .XAxes(1).CaptionForeColor = Color.Black
            .XAxes(1).CaptionBackColor = Color.WhiteSmoke
            .XAxes(0).CaptionForeColor = Color.Black
            .XAxes(0).CaptionBackColor = Color.WhiteSmoke
            .XAxes(0).MajorDivisions.TickColor = Color.Black
            .XAxes(1).MajorDivisions.TickColor = Color.Black
            .YAxes(0).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .YAxes(0).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(0).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .XAxes(0).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(1).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .XAxes(1).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(1).MajorDivisions.LabelVisible = True
            .XAxes(1).MajorDivisions.LabelVisible = True
            .Refresh()
        End With

        'RECORD SET TO READ IN SPECTRA DATA FILES
        Dim rs As New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs.LockType = ADODB.LockTypeEnum.adLockOptimistic
        ' Same filter and ordering as the fingerprint import, but on Spectra1File; the recordset
        ' is updatable so that parsed header values can be written back row by row.
        rs.Open("select * from RamanView2 WHERE Spectra1File Is Not Null ORDER BY id", MyADOConnection)
        'ProgressBar SETUP
        ProgressBar1.Minimum = 0
        ' The range equals the number of view rows, since the bar advances once per row below.
        ProgressBar1.Maximum = rs.RecordCount
        Do Until rs.EOF()
            If rs.Fields("Published").Value = True And Len(rs.Fields("Spectra1File").Value) > 0 Then
                ' Open file - read into variable temp string

                Dim ImportFilePath As String
                Dim j As Integer
                Dim x As Double()
                Dim y As Double()
                Dim MainTitle As String
                Dim Exname As String
                ' As in the fingerprint import, only the bare file name is kept and read from the
                ' folder in TextBox1.
                Dim loadFileName As String = TextBox1.Text & "\" & System.IO.Path.GetFileName(rs.Fields("Spectra1File").Value)

                Dim reader As System.IO.StreamReader = New System.IO.StreamReader(loadFileName)
                ImportFilePath = rs.Fields("Spectra1File").Value
                Dim data As String = reader.ReadToEnd()
                Dim lines() As String = data.Split(New Char() {Microsoft.VisualBasic.ChrW(13), Microsoft.VisualBasic.ChrW(10)})
                reader.Close()

                With Scan.ScatterGraph1
                    .Plots(0).ClearData()
                    Dim lngLine As Integer
                    j = 0
                    Dim strLine As String

                    For lngLine = 0 To UBound(lines)
                        strLine = lines(lngLine) ' One line at a time from Lines
                        strLine = Replace(strLine, Microsoft.VisualBasic.ChrW(10), "")
                        strLine = Replace(strLine, vbCrLf, "")
                        strLine = Replace(strLine, vbCr, "")
                        'Manual trim of CR LF characters

                        strLine = Trim(strLine) ' Manual trim of spaces

                        ' A data line needs at least an x and a y separated by a comma; lines
                        ' starting with '#' are left to the key checks below.
                        If strLine <> "" AndAlso Microsoft.VisualBasic.Left(strLine, 1) <> "#" Then 'No # sign tells me this is a data point line
                            ReDim Preserve x(j)
                            ReDim Preserve y(j)

                            Dim SplitLine() As Object = Split(strLine, ",") 'Splitting the line into its members
                            x(j) = Val(Trim(SplitLine(0)))
                            y(j) = Val(Trim(SplitLine(1)))

                            .Plots(0).PlotXYAppend(x(j), y(j))

                            myADORecordset.AddNew()
                            myADORecordset.Fields("SpectrumID").Value = rs.Fields("id").Value
                            myADORecordset.Fields("WaveNumber").Value = x(j)
                            myADORecordset.Fields("Count").Value = y(j)
                            myADORecordset.Update()
                            j = j + 1

                        End If

                        ' These keys fill IntegrationTime, Averages, IntCorr, BoxCar, SavGol and
                        ' Laser, the broad-scan counterparts of the fields with the 2 suffix that
                        ' the fingerprint import sets.
                        If Microsoft.VisualBasic.Left(strLine, 15) = "# ExposureTime=" Then
                            rs.Fields("IntegrationTime").Value = CDbl(Replace(strLine, "# ExposureTime=", ""))

                        End If
                        If Microsoft.VisualBasic.Left(strLine, 11) = "# Averages=" Then
                            rs.Fields("Averages").Value = CDbl(Replace(strLine, "# Averages=", ""))

                        End If
                        If Microsoft.VisualBasic.Left(strLine, 21) = "# IntensityCorrected=" Then

                            If Replace(strLine, "# IntensityCorrected=", "") = "True" Then
                                rs.Fields("IntCorr").Value = 1
                            End If
                            If Replace(strLine, "# IntensityCorrected=", "") = "False" Then
                                rs.Fields("IntCorr").Value = 0
                            End If
                        End If
                        If Microsoft.VisualBasic.Left(strLine, 9) = "# BoxCar=" Then
                            rs.Fields("BoxCar").Value = CDbl(Replace(strLine, "# BoxCar=", ""))

                        End If
                        If Microsoft.VisualBasic.Left(strLine, 17) = "# Savitzky-Golay=" Then

                            If Replace(strLine, "# Savitzky-Golay=", "") = "True" Then
                                rs.Fields("SavGol").Value = 1
                            End If
                            If Replace(strLine, "# Savitzky-Golay=", "") = "False" Then
                                rs.Fields("SavGol").Value = 0
                            End If
                        End If
                        If Microsoft.VisualBasic.Left(strLine, 29) = "# LaserWavelengthCalibration=" Then
                            rs.Fields("Laser").Value = CDbl(Replace(strLine, "# LaserWavelengthCalibration=", ""))

                        End If

                    Next

                    ' The legend follows the same rule as the fingerprint import.
                    If rs.Fields("TypeClassification").Value = "Synthetic" Or rs.Fields("TypeClassification").Value = "Artificial" Then

                        Exname = rs.Fields("Gem").Value & ", " & rs.Fields("TypeClassification").Value & ", " & rs.Fields("Color").Value

                        If Not IsDBNull(rs.Fields("SynthetisationMethod").Value) Then
                            Exname = rs.Fields("Gem").Value & ", " & rs.Fields("TypeClassification").Value & ", " & rs.Fields("Color").Value & ", " & rs.Fields("SynthetisationMethod").Value
                        End If
                    Else
                        Exname = rs.Fields("Gem").Value & ", " & rs.Fields("Color").Value
                    End If


                    MainTitle = "QuavaLia-532 - Ref: "

                    MainTitle = MainTitle & rs.Fields("id").Value
                    ' Only the zone name differs from the fingerprint title, so the two kinds of
                    ' image are told apart by caption as well as by file prefix.
                    MainTitle = MainTitle & " - Raman/PL Broad Scan - "
                    MainTitle = MainTitle & Exname

                    .Caption = MainTitle
                    .Refresh()
                    ' The "532BS" prefix lets the broad-scan and fingerprint images of one
                    ' spectrum sit side by side, for example 532BS17.png and 532FP17.png.
                    .ToImage.Save(MySpectraFolder & "/images/" & "532BS" & rs.Fields("id").Value & ".png")


                End With
            End If
            ' Writes the parsed header values back before the cursor moves on.
            rs.Update()
            rs.MoveNext()
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1

        Loop

        rs.ActiveConnection = Nothing
        MyADOConnection.Close()

        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds RamanSearchDataBS from RamanDataBS with the same scaling and whole-wavenumber
    ''' interpolation as Button4, so Button5 must have filled RamanDataBS first.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Me.Cursor = Cursors.WaitCursor
        Dim MyADOConnection As New ADODB.Connection

        MyADOConnection.ConnectionString = _
            "Provider=Microsoft.ACE.OLEDB.12.0;" & _
            "Data Source=" & Databaselocation & "" & _
            ";OLE DB Services=-1;" & _
            "Persist Security Info=False;"
        MyADOConnection.Open()
        ' rowcounting is the step of the fill and insert loops. With 1, every whole wavenumber
        ' gets a row; a larger step would leave the skipped slots at 0 and write only the filled
        ' ones.
        Dim rowcounting As Integer = 1
        Dim myADOCommand As New ADODB.Command
        myADOCommand.CommandText = "DELETE * FROM RamanSearchDataBS"
        myADOCommand.ActiveConnection = MyADOConnection
        myADOCommand.Execute()
        Dim myADORecordset3 As New ADODB.Recordset

        myADORecordset3.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        myADORecordset3.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        myADORecordset3.LockType = ADODB.LockTypeEnum.adLockReadOnly
        ' The spectrum list is read-only, ordered by id and limited to rows that name a broad-scan
        ' file.
        myADORecordset3.Open("select * from RamanSpectras WHERE Spectra1File Is Not Null ORDER BY id", MyADOConnection)
        Dim strSQL As String
        Dim MyRS As New ADODB.Recordset
        MyRS.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        MyRS.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        MyRS.LockType = ADODB.LockTypeEnum.adLockReadOnly
        Dim i As Integer = 0
        'progressbar setup
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = myADORecordset3.RecordCount

        Do Until myADORecordset3.EOF()
            If myADORecordset3.Fields("Published").Value = True And Len(myADORecordset3.Fields("Spectra1File").Value) > 0 Then

                ' The label and form are repainted by hand so the current file name shows while
                ' the loop holds the UI thread.
                Label2.Text = myADORecordset3.Fields("Spectra1File").Value
                Label2.Refresh()
                Me.Refresh()
                ' The points come back in ascending wavenumber order, as the interpolation needs.
                strSQL = "SELECT * FROM RamanDataBS WHERE SpectrumID=" & myADORecordset3.Fields("id").Value & " ORDER BY WaveNumber"
                MyRS.Open(strSQL, MyADOConnection)

                Scan.ScatterGraph1.Plots(0).ClearData()
                Do Until MyRS.EOF()
                    Scan.ScatterGraph1.Plots(0).PlotXYAppend(MyRS.Fields("WaveNumber").Value, MyRS.Fields("Count").Value)
                    i = i + 1

                    MyRS.MoveNext()

                Loop

                i = 0

                Scan.ScatterGraph1.Refresh()
                MyRS.Close()

                Dim ycte As Object
                Dim xc As Object

                ycte = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData()
                xc = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetXData()

                'Find max value and scale
                Dim maxAU As Double = 0

                ' As in Button4, the largest positive count becomes 1 and every other value is
                ' scaled by the same factor.
                For m As Integer = 0 To UBound(ycte)

                    If ycte(m) > maxAU Then

                        maxAU = ycte(m)

                    End If

                Next

                For m As Integer = 0 To UBound(ycte)

                    ycte(m) = ycte(m) / maxAU

                Next

                'Convert any peak wavenumber values
                Dim peakwaveNr As Integer = Math.Round(xc(0)) + 1
                ' The range runs from one above the rounded first x to the rounded second-to-last
                ' x, exactly as in Button4.
                Dim highwaveNr As Integer = Math.Round(xc(UBound(xc) - 1))

                'Find range of peaks

                Dim peakWaveNumber(highwaveNr - peakwaveNr + 1) As Integer
                Dim peakto(highwaveNr - peakwaveNr + 1) As Double
                Dim peakaup(highwaveNr - peakwaveNr + 1) As Double

                Dim p As Integer = 0


                ' Targets are visited with the same bracketing search and linear interpolation as
                ' Button4, stepping by rowcounting.
                For cte As Integer = 0 To UBound(peakWaveNumber) - 1 Step rowcounting

                    peakWaveNumber(cte) = peakwaveNr + cte
                    Dim x1, y1, x2, y2 As Double

                    For j As Integer = 0 To UBound(xc) - 1

                        If xc(j) < peakWaveNumber(cte) Then

                            x1 = xc(j)
                            y1 = ycte(j)
                            x2 = xc(j + 1)
                            y2 = ycte(j + 1)

                            p = j - 10
                            If p < 0 Then
                                p = 0
                            End If
                        Else
                            Exit For
                        End If
                    Next

                    If cte >= 1 Then
                        ' AUPrev looks back by the step, so it always reads the slot that was
                        ' filled just before.
                        peakaup(cte) = peakto(cte - rowcounting)
                    Else
                        peakaup(cte) = 0

                    End If

                    peakto(cte) = y1 - (y2 - y1) / (x2 - x1) * (x1 - peakWaveNumber(cte))


                Next


                ' Uses the same step as the fill loop, so only slots that were computed are
                ' written.
                For a As Integer = 0 To UBound(peakto) - 1 Step rowcounting

                    myADOCommand.CommandText = "INSERT INTO RamanSearchDataBS (SpectrumID,WaveNumber,AU,AUPrev) VALUES (" & _
                    myADORecordset3.Fields("id").Value & "," & peakWaveNumber(a) & "," & peakto(a).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & peakaup(a).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                    myADOCommand.Execute()


                Next

            End If

            myADORecordset3.MoveNext()
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
        Loop

        myADORecordset3.ActiveConnection = Nothing

        MyADOConnection.Close()

        ProgressBar1.Value = 0
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Redoes the fingerprint data of the spectrum selected in Scan.DataGridView1. Its RamanData
    ''' and RamanSearchData rows are removed, its file is reimported as Button1 does, and its search
    ''' rows are rebuilt from the fresh points as Button4 does. The id comes from column 0 of the
    ''' current row, so a row must be selected.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        Me.Cursor = Cursors.WaitCursor
        Dim MyADOConnection As New ADODB.Connection
        MyADOConnection.ConnectionString = _
        "Provider=Microsoft.ACE.OLEDB.12.0;" & _
        "Data Source=" & Databaselocation & "" & _
        ";OLE DB Services=-1;" & _
        "Persist Security Info=False;"
        MyADOConnection.Open()
        Dim myADOCommand As New ADODB.Command
        myADOCommand.ActiveConnection = MyADOConnection
        ' CLng turns the grid cell into a whole number so the SQL gets a plain numeric id; a cell
        ' that is not numeric raises an error before anything is deleted.
        myADOCommand.CommandText = "DELETE * FROM RamanData WHERE SpectrumID=" & CLng(Scan.DataGridView1.Item(0, Scan.DataGridView1.CurrentRow.Index).Value)
        myADOCommand.Execute()
        myADOCommand.CommandText = "DELETE * FROM RamanSearchData WHERE SpectrumID=" & CLng(Scan.DataGridView1.Item(0, Scan.DataGridView1.CurrentRow.Index).Value)
        myADOCommand.Execute()
        ' MyRS is opened only so that the new point rows can be appended with AddNew and Update.
        Dim MyRS As New ADODB.Recordset
        MyRS.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        MyRS.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        MyRS.LockType = ADODB.LockTypeEnum.adLockPessimistic
        Dim strSQL As String
        strSQL = "select * from RamanData WHERE ID=" & CLng(Scan.DataGridView1.Item(0, Scan.DataGridView1.CurrentRow.Index).Value)
        MyRS.Open(strSQL, MyADOConnection)

        Dim rs As New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs.LockType = ADODB.LockTypeEnum.adLockOptimistic
        ' Fetches the selected spectrum only if it names a fingerprint file; the field reads below
        ' need this row to exist.
        rs.Open("select * from RamanView2 WHERE Spectra2File Is Not Null AND ID=" & CLng(Scan.DataGridView1.Item(0, Scan.DataGridView1.CurrentRow.Index).Value), MyADOConnection)
        'ADDITIONAL GRAPH FORMATING
        With Scan.ScatterGraph1
            .BackColor = Color.WhiteSmoke
            .CaptionForeColor = Color.Black
            .CaptionVisible = True
            .Plots(1).LineColor = Color.Chartreuse
            .YAxes(0).CaptionForeColor = Color.Black
            .YAxes(0).CaptionBackColor = Color.WhiteSmoke
            .XAxes(0).CaptionForeColor = Color.Black
            .XAxes(0).CaptionBackColor = Color.WhiteSmoke
            .XAxes(1).CaptionVisible = False
            .XAxes(1).CaptionVisible = False
            .YAxes(0).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .YAxes(0).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(0).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .XAxes(0).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(1).MajorDivisions.LabelVisible = False
            .XAxes(1).MajorDivisions.LabelVisible = False
            .XAxes(0).MajorDivisions.TickColor = Color.Black
            .Refresh()
        End With

        ' For an unpublished spectrum or an empty file name, the deletions above still stand and
        ' no new points are written.
        If rs.Fields("Published").Value = True And Len(rs.Fields("Spectra2File").Value) > 0 Then

            Label2.Text = rs.Fields("Spectra2File").Value

            Dim ImportFilePath As String
            Dim j As Integer
            Dim x As Double()
            Dim y As Double()
            Dim MainTitle As String
            Dim Exname As String
            ' The file is read from the TextBox1 folder by its bare name, as in the batch import.
            Dim loadFileName As String = TextBox1.Text & "\" & System.IO.Path.GetFileName(rs.Fields("Spectra2File").Value)
            Dim reader As System.IO.StreamReader = New System.IO.StreamReader(loadFileName)
            ImportFilePath = rs.Fields("Spectra2File").Value
            Dim data As String = reader.ReadToEnd()
            Dim lines() As String = data.Split(New Char() {Microsoft.VisualBasic.ChrW(13), Microsoft.VisualBasic.ChrW(10)})

            reader.Close()

            With Scan.ScatterGraph1
                .Plots(0).ClearData()
                Dim lngLine As Integer
                j = 0
                Dim strLine As String

                For lngLine = 0 To UBound(lines)
                    strLine = lines(lngLine) ' One line at a time from Lines
                    strLine = Replace(strLine, Microsoft.VisualBasic.ChrW(10), "")
                    strLine = Replace(strLine, vbCrLf, "")
                    strLine = Replace(strLine, vbCr, "")
                    'Manual trim of CR LF characters

                    strLine = Trim(strLine) ' Manual trim of spaces

                    ' Parsing matches the batch fingerprint import: non-blank lines without a
                    ' leading '#' are points, and header keys fill the fields with the 2 suffix.
                    If strLine <> "" AndAlso Microsoft.VisualBasic.Left(strLine, 1) <> "#" Then 'No # sign tells me this is a data point line
                        ReDim Preserve x(j)
                        ReDim Preserve y(j)

                        Dim SplitLine() As Object = Split(strLine, ",") 'Splitting the line into its members
                        x(j) = Val(Trim(SplitLine(0)))
                        y(j) = Val(Trim(SplitLine(1)))

                        .Plots(0).PlotXYAppend(x(j), y(j))

                        ' Points go through MyRS with the selected row's id as SpectrumID.
                        MyRS.AddNew()
                        MyRS.Fields("SpectrumID").Value = rs.Fields("id").Value
                        MyRS.Fields("WaveNumber").Value = x(j)
                        MyRS.Fields("Count").Value = y(j)
                        MyRS.Update()
                        j = j + 1

                    End If


                    If Microsoft.VisualBasic.Left(strLine, 15) = "# ExposureTime=" Then
                        rs.Fields("IntegrationTime2").Value = CDbl(Replace(strLine, "# ExposureTime=", ""))

                    End If
                    If Microsoft.VisualBasic.Left(strLine, 11) = "# Averages=" Then
                        rs.Fields("Averages2").Value = CDbl(Replace(strLine, "# Averages=", ""))

                    End If
                    If Microsoft.VisualBasic.Left(strLine, 21) = "# IntensityCorrected=" Then

                        If Replace(strLine, "# IntensityCorrected=", "") = "True" Then
                            rs.Fields("IntCorr2").Value = 1
                        End If
                        If Replace(strLine, "# IntensityCorrected=", "") = "False" Then
                            rs.Fields("IntCorr2").Value = 0
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(strLine, 9) = "# BoxCar=" Then
                        rs.Fields("BoxCar2").Value = CDbl(Replace(strLine, "# BoxCar=", ""))

                    End If
                    If Microsoft.VisualBasic.Left(strLine, 17) = "# Savitzky-Golay=" Then

                        If Replace(strLine, "# Savitzky-Golay=", "") = "True" Then
                            rs.Fields("SavGol2").Value = 1
                        End If
                        If Replace(strLine, "# Savitzky-Golay=", "") = "False" Then
                            rs.Fields("SavGol2").Value = 0
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(strLine, 29) = "# LaserWavelengthCalibration=" Then
                        rs.Fields("Laser2").Value = CDbl(Replace(strLine, "# LaserWavelengthCalibration=", ""))

                    End If

                Next
                If rs.Fields("TypeClassification").Value = "Synthetic" Or rs.Fields("TypeClassification").Value = "Artificial" Then
                    Exname = rs.Fields("Gem").Value & ", " & rs.Fields("TypeClassification").Value & ", " & rs.Fields("Color").Value

                    If Not IsDBNull(rs.Fields("SynthetisationMethod").Value) Then

                        Exname = rs.Fields("Gem").Value & ", " & rs.Fields("TypeClassification").Value & ", " & rs.Fields("Color").Value & ", " & rs.Fields("SynthetisationMethod").Value

                    End If

                Else
                    Exname = rs.Fields("Gem").Value & ", " & rs.Fields("Color").Value

                End If

                MainTitle = "QuavaLia-532 - Ref: "

                MainTitle = MainTitle & rs.Fields("id").Value
                MainTitle = MainTitle & " - Background corrected raman fingerprint zone - "
                MainTitle = MainTitle & Exname

                .Caption = MainTitle
                .Refresh()
                ' Unlike the batch import, the image path here is a fixed absolute folder rather
                ' than MySpectraFolder; the name is still "532FP" plus the id.
                .ToImage.Save("C:/QuavaLiaSpectrumFiles/532/images/" & "532FP" & rs.Fields("id").Value & ".png")


            End With
        End If
        ' The header values are saved before the search step, which reads only RamanData.
        rs.Update()
        Dim rs5 As New ADODB.Recordset
        rs5.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs5.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs5.LockType = ADODB.LockTypeEnum.adLockReadOnly

        Dim i As Integer = 0



        ' Builds the search rows for the same spectrum from the points just stored, under the same
        ' publish check.
        If rs.Fields("Published").Value = True And Len(rs.Fields("Spectra2File").Value) > 0 Then

            Label2.Text = rs.Fields("Spectra2File").Value
            Label2.Refresh()
            Me.Refresh()
            ' Reading the points back ordered by WaveNumber gives ascending x even if the file
            ' listed them in another order.
            Dim datastring As String = "SELECT * FROM RamanData WHERE SpectrumID=" & rs.Fields("id").Value & " ORDER BY WaveNumber"
            rs5.Open(datastring, MyADOConnection)
            Scan.ScatterGraph1.Plots(0).ClearData()

            Do Until rs5.EOF()
                Scan.ScatterGraph1.Plots(0).PlotXYAppend(rs5.Fields("WaveNumber").Value, rs5.Fields("Count").Value)
                i = i + 1
                rs5.MoveNext()

            Loop

            i = 0
            Scan.ScatterGraph1.Refresh()
            rs5.Close()
            Dim ycte As Object
            Dim xc As Object
            ycte = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData()
            xc = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetXData()

            'Find max value and scale
            Dim maxAU As Double = 0

            ' Same scaling and interpolation as Button4, applied to this one spectrum only.
            For m As Integer = 0 To UBound(ycte)

                If ycte(m) > maxAU Then

                    maxAU = ycte(m)

                End If

            Next

            For m As Integer = 0 To UBound(ycte)

                ycte(m) = ycte(m) / maxAU

            Next

            'Convert any peak wavenumber values
            Dim peakwaveNr As Integer = Math.Round(xc(0)) + 1
            Dim highwaveNr As Integer = Math.Round(xc(UBound(xc) - 1))

            'Find range of peaks

            Dim peakWaveNumber(highwaveNr - peakwaveNr + 1) As Integer
            Dim peakto(highwaveNr - peakwaveNr + 1) As Double
            Dim peakaup(highwaveNr - peakwaveNr + 1) As Double

            Dim p As Integer = 0


            ' Each whole wavenumber between the bounds gets a bracketing pair and an interpolated
            ' value; AUPrev is the previous value, or 0 for the first.
            For cte As Integer = 0 To UBound(peakWaveNumber) - 1

                peakWaveNumber(cte) = peakwaveNr + cte
                Dim x1, y1, x2, y2 As Double

                For j As Integer = 0 To UBound(xc) - 1

                    If xc(j) < peakWaveNumber(cte) Then

                        x1 = xc(j)
                        y1 = ycte(j)
                        x2 = xc(j + 1)
                        y2 = ycte(j + 1)

                        p = j - 10
                        If p < 0 Then
                            p = 0
                        End If
                    Else
                        Exit For
                    End If
                Next

                If cte >= 1 Then
                    peakaup(cte) = peakto(cte - 1)
                Else
                    peakaup(cte) = 0

                End If

                peakto(cte) = y1 - (y2 - y1) / (x2 - x1) * (x1 - peakWaveNumber(cte))


            Next

            ' One INSERT per whole wavenumber into RamanSearchData, with the values formatted in
            ' the invariant culture.
            For m As Integer = 0 To UBound(peakto) - 1

                myADOCommand.CommandText = "INSERT INTO RamanSearchData (SpectrumID,WaveNumber,AU,AUPrev) VALUES (" & _
                rs.Fields("id").Value & "," & peakWaveNumber(m) & "," & peakto(m).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & peakaup(m).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                myADOCommand.Execute()


            Next

        End If


        ' This handler never moves the progress bar, so there is nothing to reset here.
        rs.Close()
        rs.ActiveConnection = Nothing

        MyADOConnection.Close()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes the fingerprint points and search rows of the spectrum selected in
    ''' Scan.DataGridView1 without reimporting it; the spectrum row and its image are not touched.
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        Me.Cursor = Cursors.WaitCursor
        Dim MyADOConnection As New ADODB.Connection
        MyADOConnection.ConnectionString = _
            "Provider=Microsoft.ACE.OLEDB.12.0;" & _
            "Data Source=" & Databaselocation & "" & _
            ";OLE DB Services=-1;" & _
            "Persist Security Info=False;"
        MyADOConnection.Open()
        Dim myADOCommand As New ADODB.Command
        myADOCommand.ActiveConnection = MyADOConnection
        myADOCommand.CommandText = "DELETE * FROM RamanData WHERE SpectrumID=" & CLng(Scan.DataGridView1.Item(0, Scan.DataGridView1.CurrentRow.Index).Value)
        myADOCommand.Execute()
        myADOCommand.CommandText = "DELETE * FROM RamanSearchData WHERE SpectrumID=" & CLng(Scan.DataGridView1.Item(0, Scan.DataGridView1.CurrentRow.Index).Value)
        myADOCommand.Execute()
        MyADOConnection.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Does the same deletion for the broad-scan tables, taking the id from the current row of
    ''' Scan.DataGridView2.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Me.Cursor = Cursors.WaitCursor
        Dim MyADOConnection As New ADODB.Connection
        MyADOConnection.ConnectionString = _
            "Provider=Microsoft.ACE.OLEDB.12.0;" & _
            "Data Source=" & Databaselocation & "" & _
            ";OLE DB Services=-1;" & _
            "Persist Security Info=False;"
        MyADOConnection.Open()
        Dim myADOCommand As New ADODB.Command
        myADOCommand.ActiveConnection = MyADOConnection
        myADOCommand.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" & CLng(Scan.DataGridView2.Item(0, Scan.DataGridView2.CurrentRow.Index).Value)
        myADOCommand.Execute()
        myADOCommand.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" & CLng(Scan.DataGridView2.Item(0, Scan.DataGridView2.CurrentRow.Index).Value)
        myADOCommand.Execute()
        MyADOConnection.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Redoes the broad-scan data of the spectrum selected in Scan.DataGridView2. It deletes its
    ''' RamanDataBS and RamanSearchDataBS rows and reimports its Spectra1File with INSERT commands.
    ''' Its search rows are then taken from plot 0 after SPAMSPline_to_FTIRInteger is called, not
    ''' from the whole-wavenumber interpolation of Button6.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Me.Cursor = Cursors.WaitCursor

        Dim MyADOConnection As New ADODB.Connection
        ' Counts points since the last redraw, so the plot refreshes every 50 points while the
        ' file loads.
        Dim counter As Integer = 0
        MyADOConnection.ConnectionString = _
        "Provider=Microsoft.ACE.OLEDB.12.0;" & _
        "Data Source=" & Databaselocation & "" & _
        ";OLE DB Services=-1;" & _
        "Persist Security Info=False;"
        MyADOConnection.Open()
        Dim myADOCommand As New ADODB.Command
        myADOCommand.ActiveConnection = MyADOConnection
        myADOCommand.CommandText = "DELETE * FROM RamanDataBS WHERE SpectrumID=" & CLng(Scan.DataGridView2.Item(0, Scan.DataGridView2.CurrentRow.Index).Value)
        myADOCommand.Execute()
        myADOCommand.CommandText = "DELETE * FROM RamanSearchDataBS WHERE SpectrumID=" & CLng(Scan.DataGridView2.Item(0, Scan.DataGridView2.CurrentRow.Index).Value)
        myADOCommand.Execute()
        With Scan.ScatterGraph1
            .BackColor = Color.WhiteSmoke
            .CaptionForeColor = Color.Black
            .CaptionVisible = True
            .Plots(1).LineColor = Color.Chartreuse
            .YAxes(0).CaptionForeColor = Color.Black
            .YAxes(0).CaptionBackColor = Color.WhiteSmoke
            .XAxes(1).CaptionVisible = True
            .XAxes(1).CaptionVisible = True
            .XAxes(1).CaptionForeColor = Color.Black
            .XAxes(1).CaptionBackColor = Color.WhiteSmoke
            .XAxes(0).CaptionForeColor = Color.Black
            .XAxes(0).CaptionBackColor = Color.WhiteSmoke
            .XAxes(0).MajorDivisions.TickColor = Color.Black
            .XAxes(1).MajorDivisions.TickColor = Color.Black
            .YAxes(0).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .YAxes(0).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(0).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .XAxes(0).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(1).MajorDivisions.LabelBackColor = Color.WhiteSmoke
            .XAxes(1).MajorDivisions.LabelForeColor = Color.Black
            .XAxes(1).MajorDivisions.LabelVisible = True
            .XAxes(1).MajorDivisions.LabelVisible = True
            .Refresh()
        End With

        'RECORD SET TO READ IN SPECTRA DATA FILES
        Dim rs5 As New ADODB.Recordset

        rs5.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs5.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs5.LockType = ADODB.LockTypeEnum.adLockOptimistic
        ' Fetches the selected spectrum only if it names a broad-scan file; the row must exist for
        ' the field reads below and for the loop further down.
        rs5.Open("select * from RamanView2 WHERE Spectra1File Is Not Null AND ID=" & CLng(Scan.DataGridView2.Item(0, Scan.DataGridView2.CurrentRow.Index).Value), MyADOConnection)

        If rs5.Fields("Published").Value = True And Len(rs5.Fields("Spectra1File").Value) > 0 Then
            ' Open file - read into variable temp string
            Label2.Text = "Opening file: " & rs5.Fields("Spectra1File").Value
            Label2.Refresh()
            Me.Refresh()
            Dim ImportFilePath As String
            Dim j As Integer
            Dim x As Double()
            Dim y As Double()
            Dim MainTitle As String
            Dim Exname As String
            Dim loadFileName As String = TextBox1.Text & "\" & System.IO.Path.GetFileName(rs5.Fields("Spectra1File").Value)

            Dim reader As System.IO.StreamReader = New System.IO.StreamReader(loadFileName)
            ImportFilePath = rs5.Fields("Spectra1File").Value
            Dim data As String = reader.ReadToEnd()
            Dim lines() As String = data.Split(New Char() {Microsoft.VisualBasic.ChrW(13), Microsoft.VisualBasic.ChrW(10)})
            reader.Close()

            With Scan.ScatterGraph1
                .Plots(0).ClearData()
                Dim lngLine As Integer
                j = 0
                Dim strLine As String

                ' Here the bar tracks the file rather than spectra: its maximum is the number of
                ' split pieces, and it advances once per data point, so header lines and empty
                ' pieces keep it short of full.
                Me.ProgressBar1.Value = 0
                Me.ProgressBar1.Maximum = UBound(lines) + 1
                For lngLine = 0 To UBound(lines)
                    strLine = lines(lngLine) ' One line at a time from Lines
                    strLine = Replace(strLine, Microsoft.VisualBasic.ChrW(10), "")
                    strLine = Replace(strLine, vbCrLf, "")
                    strLine = Replace(strLine, vbCr, "")
                    'Manual trim of CR LF characters

                    strLine = Trim(strLine) ' Manual trim of spaces

                    If strLine <> "" AndAlso Microsoft.VisualBasic.Left(strLine, 1) <> "#" Then 'No # sign tells me this is a data point line
                        ReDim Preserve x(j)
                        ReDim Preserve y(j)

                        Dim SplitLine() As Object = Split(strLine, ",") 'Splitting the line into its members
                        x(j) = Val(Trim(SplitLine(0)))
                        y(j) = Val(Trim(SplitLine(1)))

                        .Plots(0).PlotXYAppend(x(j), y(j))
                        counter = counter + 1
                        ' After 50 points the graph is redrawn and the count restarts, so a
                        ' 1000-point file redraws 20 times.
                        If counter = 50 Then
                            .Refresh()
                            counter = 0
                        End If

                        ' Count is bracketed so the SQL reads it as a column name rather than the
                        ' aggregate function, and the doubles use the invariant culture so the
                        ' decimal separator is always a period.
                        myADOCommand.CommandText = "INSERT INTO RamanDataBS (SpectrumID,WaveNumber,[Count]) VALUES (" & _
                        rs5.Fields("id").Value & "," & x(j).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & y(j).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                        Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                        Me.ProgressBar1.Refresh()
                        myADOCommand.Execute()

                        j = j + 1

                    End If

                    If Microsoft.VisualBasic.Left(strLine, 15) = "# ExposureTime=" Then
                        rs5.Fields("IntegrationTime").Value = CDbl(Replace(strLine, "# ExposureTime=", ""))

                    End If
                    If Microsoft.VisualBasic.Left(strLine, 11) = "# Averages=" Then
                        rs5.Fields("Averages").Value = CDbl(Replace(strLine, "# Averages=", ""))

                    End If
                    If Microsoft.VisualBasic.Left(strLine, 21) = "# IntensityCorrected=" Then

                        If Replace(strLine, "# IntensityCorrected=", "") = "True" Then
                            rs5.Fields("IntCorr").Value = 1
                        End If
                        If Replace(strLine, "# IntensityCorrected=", "") = "False" Then
                            rs5.Fields("IntCorr").Value = 0
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(strLine, 9) = "# BoxCar=" Then
                        rs5.Fields("BoxCar").Value = CDbl(Replace(strLine, "# BoxCar=", ""))

                    End If
                    If Microsoft.VisualBasic.Left(strLine, 17) = "# Savitzky-Golay=" Then

                        If Replace(strLine, "# Savitzky-Golay=", "") = "True" Then
                            rs5.Fields("SavGol").Value = 1
                        End If
                        If Replace(strLine, "# Savitzky-Golay=", "") = "False" Then
                            rs5.Fields("SavGol").Value = 0
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(strLine, 29) = "# LaserWavelengthCalibration=" Then
                        rs5.Fields("Laser").Value = CDbl(Replace(strLine, "# LaserWavelengthCalibration=", ""))

                    End If
                    ' Only this handler reads the "# FTIR Resolution=" key, into the Res field.
                    If Microsoft.VisualBasic.Left(strLine, 18) = "# FTIR Resolution=" Then
                        rs5.Fields("Res").Value = CDbl(Replace(strLine, "# FTIR Resolution=", ""))

                    End If

                Next
                If rs5.Fields("TypeClassification").Value = "Synthetic" Or rs5.Fields("TypeClassification").Value = "Artificial" Then

                    Exname = rs5.Fields("Gem").Value & ", " & rs5.Fields("TypeClassification").Value & ", " & rs5.Fields("Color").Value

                    If Not IsDBNull(rs5.Fields("SynthetisationMethod").Value) Then
                        Exname = rs5.Fields("Gem").Value & ", " & rs5.Fields("TypeClassification").Value & ", " & rs5.Fields("Color").Value & ", " & rs5.Fields("SynthetisationMethod").Value
                    End If
                Else
                    Exname = rs5.Fields("Gem").Value & ", " & rs5.Fields("Color").Value
                End If

                MainTitle = "QuavaLia-532 - Ref: "

                MainTitle = MainTitle & rs5.Fields("id").Value
                MainTitle = MainTitle & " - Raman/PL Broad Scan - "
                MainTitle = MainTitle & Exname

                .Caption = MainTitle
                .Refresh()
                ' Saved to the same fixed folder as the fingerprint redo, with the "532BS" prefix
                ' and the id.
                .ToImage.Save("C:\QuavaLiaSpectrumFiles/532/images/" & "532BS" & rs5.Fields("id").Value & ".png")


            End With
        End If
        ' The header values are written back while rs5 is still on the selected row, which the
        ' loop below then processes.
        rs5.Update()
        ' v is the step of the insert loop; with 1, every point read back from the plot is
        ' considered.
        Dim v As Integer = 1
        'RECORD SET TO READ IN SPECTRA DATA FILES
        Dim rs As New ADODB.Recordset

        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
        Dim i As Integer = 0
        'ProgressBar SETUP
        ProgressBar1.Minimum = 0
        ' rs5 holds only the selected spectrum's row, and the bar's range is set again before the
        ' inserts below.
        ProgressBar1.Maximum = rs5.RecordCount

        Do Until rs5.EOF()
            If rs5.Fields("Published").Value = True And Len(rs5.Fields("Spectra1File").Value) > 0 Then

                ' Reads the points just stored back in ascending wavenumber order.
                Dim datastring As String = "SELECT * FROM RamanDataBS WHERE SpectrumID=" & rs5.Fields("id").Value & " ORDER BY WaveNumber"
                rs.Open(datastring, MyADOConnection)
                Scan.ScatterGraph1.Plots(0).ClearData()

                Do Until rs.EOF()
                    Scan.ScatterGraph1.Plots(0).PlotXYAppend(rs.Fields("WaveNumber").Value, rs.Fields("Count").Value)
                    i = i + 1
                    rs.MoveNext()

                Loop

                i = 0
                Scan.ScatterGraph1.Refresh()
                rs.Close()
                Dim ycte As Object
                Dim xc As Object
                ycte = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData()
                xc = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetXData()

                'Find max value and scale
                Dim maxAU As Integer

                ' maxAU is an Integer here, so the largest count is stored as a whole number
                ' before it scales the values.
                For m As Integer = 0 To UBound(ycte)

                    If ycte(m) > maxAU Then

                        maxAU = ycte(m)

                    End If

                Next

                For m As Integer = 0 To UBound(ycte)

                    ycte(m) = ycte(m) / maxAU

                Next

                Label2.Text = "Spline and normalization..."
                Label2.Refresh()
                Me.Refresh()
                ' After the call, the values to store are read back from plot 0, so whatever the
                ' call leaves on the plot becomes the search data.
                Call SPAMSPline_to_FTIRInteger(0, 0, True)
                Dim yc2te As Object = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData()
                Dim ycte2 As Object = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData()
                Dim xc2 As Object = CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetXData()
                ' maxAU is not reset, so it keeps the maximum found before the call and grows only
                ' if a value now on the plot exceeds it; every value is then divided by that
                ' maximum.
                For i2 As Integer = 0 To UBound(yc2te)

                    If yc2te(i2) > maxAU Then

                        maxAU = yc2te(i2)

                    End If

                Next

                For i3 As Integer = 0 To UBound(yc2te)

                    yc2te(i3) = yc2te(i3) / maxAU

                Next
                ' Index 0 gets 0 and every later index gets the scaled value one place to its
                ' left. Scaled values 0.2, 0.5 and 0.9 therefore give AUPrev values 0, 0.2 and
                ' 0.5.
                ycte2(0) = 0
                For i3 As Integer = 1 To UBound(xc2)

                    ycte2(i3) = yc2te(i3 - 1)

                Next

                Label2.Text = "Writing search data in to database..."
                Label2.Refresh()
                Me.Refresh()
                Me.ProgressBar1.Value = 0
                ' The bar tracks the inserts. The loop stops at UBound minus 1, so the last point
                ' is not written and the bar ends one short before the per-spectrum step adds one.
                Me.ProgressBar1.Maximum = UBound(yc2te) + 1
                For a As Integer = 0 To UBound(yc2te) - 1 Step v

                    ' WaveNumber here is the x value read back from the plot, converted with CDbl
                    ' and written in invariant format, not a computed whole number as in Button6.
                    myADOCommand.CommandText = "INSERT INTO RamanSearchDataBS (SpectrumID,WaveNumber,AU,AUPrev) VALUES (" & _
                    rs5.Fields("id").Value & "," & CDbl(xc2(a)).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(yc2te(a)).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CDbl(ycte2(a)).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                    myADOCommand.Execute()
                    Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                    Me.ProgressBar1.Refresh()
                Next
            End If
            rs5.MoveNext()
            Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
        Loop


        rs5.ActiveConnection = Nothing
        MyADOConnection.Close()
        Me.ProgressBar1.Value = 0

        ' The completion message is shown only after the connection has been closed and the bar
        ' reset.
        Label2.Text = "Compilation completed."
        Label2.Refresh()
        Me.Refresh()
        Me.Cursor = Cursors.Default
    End Sub
End Class
