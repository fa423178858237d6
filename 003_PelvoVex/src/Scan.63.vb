' Menu, button, drag-and-drop and key handlers of the Scan form that act on the ScatterGraph1
' spectrum plots and on the library database. The database handlers pick, create or manage an
' Access library file. A new library is made by copying a template and stamping a mode-dependent
' DBID through ADODB. The spectrum handlers shift, sum, squash or export plot data, and the two
' diamond tests copy part of a spectrum into plot 5, used as a scratch plot, then either sum band
' areas or run the SPAM peak finder over it. The filter text boxes share FiltersKeyIsDown between
' KeyDown and KeyUp, so a held key does not refilter the list on every auto-repeat.
Imports System.Data
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing
Imports System.Math
Imports NationalInstruments.UI
Imports System.Windows.Forms.DataGridViewColumnSortMode
Imports System.Windows.Forms.SortOrder
Imports NationalInstruments.UI.WindowsForms


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region 'Variables =========================================================================================


    Private Sub ManageCurrentDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageCurrentDatabaseToolStripMenuItem.Click
        ' Each InStr returns a nonzero position when the bundled file name occurs anywhere in
        ' Databaselocation, so a match on any of the three asks for confirmation before the
        ' library manager opens. Any other database opens it directly.
        If InStr(Databaselocation, "QuavaLia.accdb") Or InStr(Databaselocation, "SelladexFtir.accdb") Or InStr(Databaselocation, "SelladexSphere.accdb") Then
            Dim result As DialogResult = MessageBox.Show("You are opening Library Manager feature for Lumetra supplied database. Any changes to this database will be overwritten in the future library updates. Do you want to continue?", "Important Question", MessageBoxButtons.YesNo)

            If result = DialogResult.Yes Then
                ManagLibRaman.Owner = Me
                ManagLibRaman.Show()
            End If

        Else
            ManagLibRaman.Owner = Me
            ManagLibRaman.Show()
        End If
    End Sub


    ''' <summary>
    ''' Creates a library: asks for a new .accdb path, refuses existing files and reserved names,
    ''' copies the template, switches to the copy, writes the mode's DBID into RamanSpectras and
    ''' opens the library manager on it.
    ''' </summary>
    Private Sub CreateNewDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateNewDatabaseToolStripMenuItem.Click

        Dim newDBCancel As Boolean = False
        Dim newDBdir As String = ""
        Dim newDBfile As String = ""
        Dim saveFileDialog1 As New SaveFileDialog()

        saveFileDialog1.InitialDirectory = App_Path()
        saveFileDialog1.Filter = "Lumetra Database files (*.accdb)|*.accdb"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = True

        saveFileDialog1.Title = "Please give a name for new Database"
        saveFileDialog1.DefaultExt = ".accdb"


        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            newDBCancel = True
            newDBfile = System.IO.Path.GetFileName(saveFileDialog1.FileName)
            newDBdir = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(saveFileDialog1.FileName))

            ' Leaves any existing file untouched rather than overwriting it with the template.
            If My.Computer.FileSystem.FileExists(saveFileDialog1.FileName) Then
                MsgBox("This database already exists. Please give a new name for new database.", , "Notice")
                Exit Sub
            End If

            Dim BadName As Boolean = False
            ' The reserved-name checks match substrings of the chosen file name, so a name such as
            ' "MyQuavaLia.accdb" is refused as well.
            If InStr(System.IO.Path.GetFileName(saveFileDialog1.FileName), "QuavaLia.accdb") Then
                BadName = True
            End If
            If InStr(System.IO.Path.GetFileName(saveFileDialog1.FileName), "SelladexFtir.accdb") Then
                BadName = True
            End If
            If InStr(System.IO.Path.GetFileName(saveFileDialog1.FileName), "SelladexSphere.accdb") Then
                BadName = True
            End If
            If BadName Then
                MsgBox("This database name is forbidden. Database name can not contain 'QuavaLia', 'SelladexFtir' or 'SelladexSphere'", , "Notice")
                Exit Sub
            End If

            ' The template carries an .accdbX extension and is copied under the user's chosen
            ' .accdb name.
            Dim sourcePath As String = App_Path() & "\LibraryTemplate.accdbX"
            File.Copy(sourcePath, saveFileDialog1.FileName)

            'Allow the file copying to happen
            System.Threading.Thread.Sleep(1000)
            ' The switch to the new file happens before the connection below, which is built from
            ' Databaselocation.
            Call ChangeDataBase(newDBdir, newDBfile)
            Dim mcon As ADODB.Connection
            mcon = New ADODB.Connection
            mcon.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
            mcon.Open()
            Dim recset As ADODB.Recordset
            recset = New ADODB.Recordset
            ' A client-side keyset cursor with optimistic locking lets the recordset edit the
            ' current row and write it back with Update.
            recset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            recset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
            recset.LockType = ADODB.LockTypeEnum.adLockOptimistic
            recset.Open("SELECT * FROM RamanSpectras", mcon)
            ' DBID depends on the software mode: Ram gives 0, FTIR 100 and UVN 1001. It is written
            ' to the row the recordset is positioned on after opening.
            If SoftwareMode = "Ram" Then recset.Fields("DBID").Value = 0
            If SoftwareMode = "FTIR" Then recset.Fields("DBID").Value = 100
            If SoftwareMode = "UVN" Then recset.Fields("DBID").Value = 1001
            recset.Update()
            recset.Close()
            mcon = Nothing
            ' Reuses the Manage handler, so the library manager opens with this form as its owner.
            ManageCurrentDatabaseToolStripMenuItem.PerformClick()
            MsgBox("New database " & System.IO.Path.GetFileName(saveFileDialog1.FileName) & " has been created.", , "Success")
        End If

    End Sub

    Private Sub CustomDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomDatabaseToolStripMenuItem.Click

        AskDatabaseFile()

    End Sub

    ''' <summary>
    ''' Selects the bundled library for the current mode. Raman reads its name from the Name key of
    ''' the Database section of QuavaLia.ini, falling back to "(none)". FTIR and UVN use fixed file
    ''' names. The menu check marks and skin are then updated to match.
    ''' </summary>
    Private Sub MAGIDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MAGIDatabaseToolStripMenuItem.Click
        If SoftwareMode = "Ram" Then
            Dim MyIniFile As New IniFile(App_Path() & "\QuavaLia.ini")
            DatabaseName = MyIniFile.GetString("Database", "Name", "(none)")
        ElseIf SoftwareMode = "FTIR" Then
            DatabaseName = "SelladexFtir.accdb"
        ElseIf SoftwareMode = "UVN" Then
            DatabaseName = "SelladexSphere.accdb"
        End If

        CustomDatabaseToolStripMenuItem.Checked = False
        MAGIDatabaseToolStripMenuItem.Checked = True

        ChangeDataBase(App_Path(), DatabaseName)

        If SoftwareMode = "Ram" Then
            ModifySkin("R", True)
        ElseIf SoftwareMode = "FTIR" Then
            ModifySkin("F", False)
        ElseIf SoftwareMode = "UVN" Then
            ModifySkin("U", True)
        End If

    End Sub

    Private Sub BkgCorrectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BkgCorrectionToolStripMenuItem.Click
        Call BkgCorr(PrimarySpectrum)
    End Sub

    ''' <summary>
    ''' Sums Y over two X windows of plot 5, 430–440 and 600–610, after the spectrum has been
    ''' converted and trimmed to 400–800. It then flags the result when the scaled difference falls
    ''' below -0.0002.
    ''' </summary>
    Public Sub DiamondCapeTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiamondCapeTestToolStripMenuItem.Click

        SPAMSPline_to_FTIRInteger(0, 5, False)
        TrimX(400, 800, 5)

        Dim RatioResult As Double
        Dim Capeness As Boolean

        Dim G1400Area, G1550Area As Double

        Dim dataArray As Object = ScatterGraph1.Plots(5).GetYData
        Dim dataArrayX As Object = ScatterGraph1.Plots(5).GetXData

        G1400Area = 0
        G1550Area = 0

        ' Loops from 0 to UBound - 1, so the last array element is never added to either sum.
        For i = 0 To UBound(dataArray) - 1

            If dataArrayX(i) >= 430 And dataArrayX(i) <= 440 Then
                G1400Area = G1400Area + dataArray(i)
            End If

            If dataArrayX(i) >= 600 And dataArrayX(i) <= 610 Then
                G1550Area = G1550Area + dataArray(i)
            End If
        Next

        ' Each sum is divided by 10, and the difference is divided by 170. Example: G1400Area = 5
        ' and G1550Area = 3 give (0.3 - 0.5) / 170 ≈ -0.00118, which is below -0.0002, so Capeness
        ' is True.
        RatioResult = (G1550Area / 10 - G1400Area / 10) / 170

        If RatioResult < -0.0002 Then
            Capeness = True
        Else
            Capeness = False
        End If

        MsgBox("CapeRatio: " & RatioResult & vbNewLine & _
               "Cape series stone: " & Capeness)

    End Sub

    ''' <summary>
    ''' Runs the peak test on plot 0 over 410–420 and reports a peak only if one lands between 414.7
    ''' and 415.9.
    ''' </summary>
    Public Sub Diamond415Test()
        Dim N3Result As Boolean
        N3Result = TestForUVNPeak(0, 410, 420, 414.7, 415.9)


        If N3Result Then

            MsgBox("N3 present")

        Else
            MsgBox("No N3 present")
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the SPAM peak finder reports any peak between PeakStart and PeakStop,
    ''' searching only points whose X lies between RangeStart and RangeStop. Plot 5 is cleared,
    ''' hidden and overwritten with that slice as a side effect.
    ''' </summary>
    Public Function TestForUVNPeak(ByVal Plot As Integer, ByVal RangeStart As Double, ByVal RangeStop As Double, ByVal PeakStart As Double, ByVal PeakStop As Double) As Boolean

        Dim NewPeak As Double

        Dim ArrayX As Object
        Dim ArrayY As Object
        Dim MaxX As Double
        Dim AdvPeak As SPAM.NETAdvancedPeakFinding
        Dim SpecMath As SPAM.NETSpectralMath

        Dim NumMath As SPAM.NETNumericalMethods

        Dim N3Present As Boolean = False

        'Prepare data arrays for Spam
        Dim dataArray As Object = ScatterGraph1.Plots(Plot).GetYData
        Dim dataArrayX As Object = ScatterGraph1.Plots(Plot).GetXData

        'Find range maximum and Use it for calculating "Precision parameter" for SPAM

        NumMath = New SPAM.NETNumericalMethods()
        ' findLargestElement's result is used as an index into the Y data. MaxX therefore holds
        ' the largest Y value of the whole plot, not only of the range.
        MaxX = dataArray(NumMath.findLargestElement(dataArray))
        NumMath.Dispose()

        ScatterGraph1.Plots(5).ClearData()
        ScatterGraph1.Plots(5).Visible = False


        ' Copies only the in-range points into the hidden scratch plot 5, so the finder sees just
        ' the chosen window.
        For i = 0 To UBound(dataArray)
            If dataArrayX(i) >= RangeStart And dataArrayX(i) <= RangeStop Then
                ScatterGraph1.Plots(5).PlotXYAppend(dataArrayX(i), dataArray(i))
            End If
        Next

        'Prepare data arrays for Spam
        ArrayY = ScatterGraph1.Plots(5).GetYData
        ArrayX = ScatterGraph1.Plots(5).GetXData

        ' The finder's baseline is one hundredth of the largest value in the full plot, as in the
        ' other peak searches. Example: MaxX = 0.8 gives 0.008.
        Dim Precision As Double = (MaxX / 100) * 1.0
        NewPeak = 1
        Dim NewPeakType As Integer = 3

        ' The search starts from the first X of the full plot, which lies at or below RangeStart
        ' when X rises, so the first call begins before any in-range peak.
        Dim CurrentPeak As Double = dataArrayX(0)

        SpecMath = New SPAM.NETSpectralMath
        AdvPeak = SpecMath.createAdvancedPeakFindingObject()
        AdvPeak.allocateBuffers(UBound(ArrayX) - 1)

        For i = 0 To UBound(ArrayX) - 1
            AdvPeak.setBufferElements(i, ArrayY(i), ArrayX(i))
        Next

        ' Walks the peaks one at a time and stops once the finder returns a value of zero or less.
        ' A match anywhere in the walk keeps N3Present True.
        Do While NewPeak > 0
            NewPeak = AdvPeak.getNextPeakWavelength(CurrentPeak, NewPeakType, Precision)

            If NewPeak >= PeakStart And NewPeak <= PeakStop Then
                N3Present = True
            End If

            ' Moving the start 0.1 past the peak just found keeps the next call from returning
            ' that same peak again.
            CurrentPeak = NewPeak + 0.1

        Loop

        Return N3Present

    End Function

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        RGB2()
    End Sub

    Private Sub FromWavelengthnmToRamanShiftcm1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromWavelengthnmToRamanShiftcm1ToolStripMenuItem.Click

        StoreTmp() 'save for undo
        Call ModifyXaxisFromWavelenghtToWaveNumber(CurrentSpectrumLaserWavelength)

    End Sub

    ''' <summary>
    ''' Shifts every X of the primary spectrum down by 10 and leaves Y unchanged, so an X of 532
    ''' becomes 522. The plot is then redrawn from the modified arrays.
    ''' </summary>
    Private Sub Minus10nmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Minus10nmToolStripMenuItem.Click
        Dim YData, XData As Object

        YData = ScatterGraph1.Plots(PrimarySpectrum).GetYData
        XData = ScatterGraph1.Plots(PrimarySpectrum).GetXData

        For j = 0 To UBound(YData)
            XData(j) = XData(j) - 10
        Next

        ScatterGraph1.Plots(PrimarySpectrum).ClearData()
        ScatterGraph1.Plots(PrimarySpectrum).PlotXY(XData, YData)

    End Sub

    Private Sub CopyDataToClipboardforExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyDataToClipboardforExcelToolStripMenuItem.Click

        ' Holding Shift while choosing the item first shows the decimal separator that the export
        ' will use.
        If My.Computer.Keyboard.ShiftKeyDown = True Then
            MsgBox("Decimal separator of this computer is " & OperatingSystemNumFormat.NumberDecimalSeparator)
        End If

        Cursor = Cursors.WaitCursor

        Dim ExcelText As String = ""
        Dim XText As String
        Dim YText As String
        Dim XInput As Object
        Dim YInput As Object

        YInput = ScatterGraph1.Plots(0).GetYData
        XInput = ScatterGraph1.Plots(0).GetXData

        ' Writes one row per point, with X and Y separated by a tab, so the text pastes as two
        ' spreadsheet columns. With a "," separator, "532.5" becomes "532,5".
        For c As Integer = 0 To UBound(XInput)
            If OperatingSystemNumFormat.NumberDecimalSeparator <> "." Then
                XText = Replace(XInput(c), ".", OperatingSystemNumFormat.NumberDecimalSeparator)
                YText = Replace(YInput(c), ".", OperatingSystemNumFormat.NumberDecimalSeparator)
            Else
                XText = XInput(c)
                YText = YInput(c)
            End If
            ExcelText = ExcelText & XText & vbTab & YText & vbNewLine
        Next

        ' When plot 0 is empty no text is built, and the clipboard keeps its previous contents.
        If Len(ExcelText) > 0 Then Clipboard.SetDataObject(ExcelText)
        Cursor = Cursors.Default

    End Sub

    Private Sub SumSampleRefToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SumSampleRefToolStripMenuItem.Click
        ' As Sample - Reference: point by point with the reference in plot 1, on the shorter length.
        StoreTmp()
        Dim YY As Object = ScatterGraph1.Plots(PrimarySpectrum).GetYData
        Dim XX As Object = ScatterGraph1.Plots(PrimarySpectrum).GetXData
        Dim YY1 As Object = ScatterGraph1.Plots(1).GetYData
        ' MaxI takes the smaller upper bound, so neither array is read past its end. With 500 and
        ' 480 points, 480 summed points are plotted on the primary spectrum's X values.
        Dim MaxI As Integer = UBound(YY)
        If UBound(YY1) < MaxI Then MaxI = UBound(YY1)
        ScatterGraph1.Plots(PrimarySpectrum).ClearData()
        For I As Integer = 0 To MaxI
            ScatterGraph1.Plots(PrimarySpectrum).PlotXYAppend(XX(I), YY(I) + YY1(I))
        Next
        ' After the data changes, undo is enabled, the scratch plot is hidden, and the earlier
        ' peak marks and axis are refreshed.
        UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        ScatterGraph1.Plots(5).Visible = False
        ClearPeakFinds()
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
    End Sub

    Private Sub AnnRightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnRightToolStripMenuItem.Click
        AnnotationsLocation = "TopRight"
    End Sub

    Private Sub ColorAnalysisToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorAnalysisToolStripMenuItem1.Click

        ' Color analysis runs only on absorbance or transmittance spectra. Any other spectrum type
        ' stops with a message.
        If CurrentSpectrumType <> enumSpectrum.Absorbance And CurrentSpectrumType <> enumSpectrum.Transmittance Then
            MsgBox("Color Analysis requires absorption or transmission spectrum.", , "Spectrum type error")
            Exit Sub
        End If

        Call SPAMColor(0, 2)

    End Sub

    Private Sub DiamondColorGradingToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiamondColorGradingToolStripMenuItem2.Click

        DiaColor.Owner = Me
        DiaColor.Show()

    End Sub

    Private Sub SigmoidSquashToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SigmoidSquashToolStripMenuItem.Click
        Call SigmoidSquashing(0, 5, True)

    End Sub

    Private Sub SquareRootSquashingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SquareRootSquashingToolStripMenuItem.Click

        Call SquareRootSquashing(0, 0, True)
    End Sub

    Private Sub Scan_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        'If the data being dragged contains file drop data, allow copy, otherwise reject
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub Scan_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim MyFileOnly As String = ""
        Dim MyFile As String

        Dim FileList As String() = e.Data.GetData(DataFormats.FileDrop)

        ' Only the last file in a multi-file drop is kept and opened.
        For Each MyFile In FileList
            MyFileOnly = MyFile
        Next
        OpenFile(Path.GetDirectoryName(MyFileOnly), Path.GetFileName(MyFileOnly), False)

    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click

        Call UndoTmp()

    End Sub

    ''' <summary>
    ''' Ends the key cycle that KeyDown started. The list is refiltered only if the text differs
    ''' from what it was when the key went down.
    ''' </summary>
    Private Sub TextBox4_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox4.KeyUp
        FiltersKeyIsDown = False

        If LatestRamanListFilter = TextBox4.Text Then
            Exit Sub
        End If

        If TextBox4.Text <> "" Then
            ButtonFilterRaman.Enabled = True
            Dim FilterText As String = ""
            ' Escapes the text for the binding source's LIKE syntax. Wildcard and bracket
            ' characters are wrapped in brackets to match literally, and a quote is doubled so it
            ' stays inside the string literal. Example: "a*b" becomes "a[*]b" and "O'Neil" becomes
            ' "O''Neil".
            For Each FilterChar As Char In TextBox4.Text
                If FilterChar = "*"c Or FilterChar = "%"c Or FilterChar = "["c Or FilterChar = "]"c Then
                    FilterText = FilterText & "[" & FilterChar & "]"
                ElseIf FilterChar = "'"c Then
                    FilterText = FilterText & "''"
                Else
                    FilterText = FilterText & FilterChar
                End If
            Next
            ' The surrounding * wildcards make this a contains match on Expr1, combined with the
            ' base filter.
            List1BindingSource.Filter = BaseRamanListFilter & " AND Expr1 LIKE '*" & FilterText & "*'"
        Else
            ButtonFilterRaman.Enabled = False
            List1BindingSource.Filter = BaseRamanListFilter
        End If

    End Sub

    Private Sub ButtonFilterRaman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFilterRaman.Click
        TextBox4.Text = ""
        List1BindingSource.Filter = BaseRamanListFilter
        ButtonFilterRaman.Enabled = False
        DataGridView1.Focus()

    End Sub

    ''' <summary>
    ''' Escape clears the filter through the clear button. Shift and Enter return without starting a
    ''' key cycle.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox4.KeyDown

        If e.KeyCode = Keys.Escape Then
            ButtonFilterRaman.PerformClick()
            Exit Sub
        End If

        If e.KeyCode = Keys.ShiftKey Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            Exit Sub
        End If

        ' While a key is held, later auto-repeat presses are suppressed. The first press saves the
        ' text as it stood before the key, for the comparison in KeyUp.
        If FiltersKeyIsDown = True Then
            e.SuppressKeyPress = True
        Else
            FiltersKeyIsDown = True
            LatestRamanListFilter = TextBox4.Text

        End If

    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox5.KeyDown

        If e.KeyCode = Keys.Escape Then
            ButtonFilter2.PerformClick()
            Exit Sub
        End If

        If e.KeyCode = Keys.ShiftKey Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            Exit Sub
        End If

        ' Follows the same key cycle as TextBox4. The saved text goes to LatestBroadFilter in Ram
        ' mode and to LatestDRIFTFilter in FTIR or UVN mode.
        If FiltersKeyIsDown = True Then
            e.SuppressKeyPress = True
        Else
            FiltersKeyIsDown = True
            If SoftwareMode = "Ram" Then
                LatestBroadFilter = TextBox5.Text
            End If
            If SoftwareMode = "FTIR" Or SoftwareMode = "UVN" Then
                LatestDRIFTFilter = TextBox5.Text
            End If

        End If
    End Sub
End Class
