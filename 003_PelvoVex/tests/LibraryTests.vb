Imports System.IO
Imports System.Reflection
Imports PelvoVex

''' <summary>
''' Spectral library jobs: searching the Raman and PL libraries, browsing them, choosing and creating library
''' databases, managing and importing reference spectra, compiling the search tables, adding and changing DBID.
''' Every library here is a new file made from the program's template, filled through the program's own import.
''' </summary>
Public Class LibraryTests

    ' ---- helpers ------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Writes a spectrum file in the program's own text format (CR LF lines, as the program writes them on
    ''' Windows): header lines, then "x,y" points from x0 to x1 with Gaussian peaks (centre, height) on a low base.
    ''' </summary>
    Private Shared Function WriteSpectrum(dir As String, name As String, material As String, x0 As Double, x1 As Double,
                                          stepX As Double, ParamArray peaks As Double()) As String
        Dim sb As New Text.StringBuilder
        sb.Append("# QuavaLia Spectrum File" & vbCrLf)
        sb.Append("# HardwareVersion=MAGI test" & vbCrLf)
        sb.Append("# ExposureTime=1000" & vbCrLf & "# Averages=2" & vbCrLf)
        sb.Append("# Material=" & material & vbCrLf & "# Color=Colorless" & vbCrLf)
        Dim x = x0
        While x <= x1
            Dim y = 50.0
            For p = 0 To peaks.Length - 2 Step 2
                y += peaks(p + 1) * Math.Exp(-((x - peaks(p)) / 6) ^ 2)
            Next
            sb.Append(x.ToString(Globalization.CultureInfo.InvariantCulture) & "," & y.ToString("0.###", Globalization.CultureInfo.InvariantCulture) & vbCrLf)
            x += stepX
        End While
        Dim f = Path.Combine(dir, name)
        File.WriteAllText(f, sb.ToString())
        Return f
    End Function

    ''' <summary>Closes a form of type T (a modal tip) as soon as the code shows it; Seen tells whether it came.</summary>
    Private Class Closer(Of T As Form)
        Public Seen As Boolean
        Private ReadOnly Timer As New System.Windows.Forms.Timer With {.Interval = 200}
        Public Sub New()
            AddHandler Timer.Tick, Sub()
                                       Dim f = Ui.OpenForm(Of T)()
                                       If f IsNot Nothing AndAlso f.Visible Then
                                           Seen = True
                                           f.Close()
                                       End If
                                   End Sub
            Timer.Start()
        End Sub
        Public Sub [Stop]()
            Timer.Stop()
        End Sub
    End Class

    ''' <summary>
    ''' Database › Create New Database…, answered with a new file: the program copies its template, opens the
    ''' copy as the current library and opens the library manager on it.
    ''' </summary>
    Private Shared Function UseNewLibrary(dir As String) As String
        Dim file = Path.Combine(dir, "Test.accdb")
        Ui.AnswerFileDialog(file)
        Ui.OpenForm(Of Scan)().CreateNewDatabaseToolStripMenuItem.PerformClick()
        Return file
    End Function

    ''' <summary>Back to the library the program ships, as the other tests expect.</summary>
    Private Shared Sub UseShippedLibrary()
        Ui.OpenForm(Of ManagLibRaman)()?.Close()
        ChangeDataBase(App_Path(), "QuavaLia.accdb")
    End Sub

    ''' <summary>
    ''' In the library manager (opened if needed): a new entry (New), its Raman spectrum and, if given, its PL
    ''' spectrum imported from files in the program's own format (Import…), published and saved. Returns its id.
    ''' </summary>
    Private Shared Function ImportRaman(file As String, Optional plFile As String = Nothing) As Integer
        Dim manager = Global.PelvoVex.My.MyProject.Forms.ManagLibRaman
        If Not manager.Visible Then manager.Show()
        manager.Button1.PerformClick()
        Dim id = CInt(Val(manager.TextBoxID.Text))
        ' The new entry is named "New"; emptied, the name comes from the file.
        manager.TextBoxRamGem.Text = ""
        ImportFile(manager.Button6, file)
        If plFile IsNot Nothing Then ImportFile(manager.Button7, plFile)
        manager.CheckBoxPublished.Checked = True
        manager.ButtonSave.PerformClick()
        Return id
    End Function

    Private Shared Sub ImportFile(importButton As Button, file As String)
        importButton.PerformClick()
        Dim import = Global.PelvoVex.My.MyProject.Forms.ManagLibRamanImport
        import.RadioButtonMAGI.Checked = True
        Ui.AnswerFileDialog(file)
        import.Button1.PerformClick()
    End Sub

    Private Shared Reference As String

    ''' <summary>
    ''' A library made once through the program (new database, three entries with Raman spectra, two of them
    ''' with PL spectra too); each test opens its own copy of it.
    ''' </summary>
    Private Shared Function OpenReferenceLibrary() As String
        If Reference Is Nothing Then
            Dim dir = Ui.NewFolder()
            Dim file = UseNewLibrary(dir)
            ImportRaman(WriteSpectrum(dir, "quartz.txt", "Quartz", 200, 1200, 2, 464, 1000, 206, 300),
                        WriteSpectrum(dir, "quartzpl.txt", "Quartz", 450, 850, 1, 550, 800))
            ImportRaman(WriteSpectrum(dir, "calcite.txt", "Calcite", 200, 1200, 2, 1086, 1000, 282, 250, 712, 200),
                        WriteSpectrum(dir, "calcitepl.txt", "Calcite", 450, 850, 1, 700, 900, 620, 300))
            ImportRaman(WriteSpectrum(dir, "diamond.txt", "Diamond", 200, 1200, 2, 1032, 1000))
            Ui.OpenForm(Of ManagLibRaman)().Close()
            Reference = file
        End If
        Dim copyDir = Ui.NewFolder()
        File.Copy(Reference, Path.Combine(copyDir, "Library.accdb"))
        ChangeDataBase(copyDir, "Library.accdb")
        Return copyDir
    End Function

    Private Shared Function IdOf(gem As String) As Integer
        Return CInt(Column("SELECT * FROM RamanSpectras WHERE Gem='" & gem & "'", "id"))
    End Function

    ''' <summary>Value of one column of one RamanSpectras row, read through the program's database layer.</summary>
    Private Shared Function Column(sql As String, name As String) As Object
        Dim cn As New ADODB.Connection
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";"
        cn.Open()
        Dim rs As New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open(sql, cn)
        Dim v As Object = If(rs.EOF, Nothing, rs.Fields(name).Value)
        rs.Close()
        cn.Close()
        Return v
    End Function

    ' ---- J30 -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' J30: Library manager › New, Import… a Raman spectrum file, Published, Save: the entry holds the file's
    ''' header values and points, its search points are compiled, and it is listed in the manager.
    ''' </summary>
    <Fact>
    Public Sub ManagerImportsARamanSpectrum()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   Try
                       UseNewLibrary(dir)
                       Dim file = WriteSpectrum(dir, "ruby.txt", "Ruby", 200, 1200, 2, 417, 1000, 750, 400)
                       Dim id = ImportRaman(file)
                       Assert.True(id > 0)
                       Assert.Equal("Ruby", Column("SELECT * FROM RamanSpectras WHERE id=" & id, "Gem"))
                       Assert.Equal(1000, CInt(Column("SELECT * FROM RamanSpectras WHERE id=" & id, "IntegrationTime2")))
                       Assert.Equal(501, CInt(Column("SELECT COUNT(*) AS n FROM RamanData WHERE SpectrumID=" & id, "n")))
                       Assert.True(CInt(Column("SELECT COUNT(*) AS n FROM RamanSearchData WHERE SpectrumID=" & id, "n")) > 900)
                       Dim manager = Ui.OpenForm(Of ManagLibRaman)()
                       Assert.Contains(manager.DataGridView1.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(0).Value) = CStr(id) AndAlso CStr(r.Cells(2).Value) = "Ruby")
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ''' <summary>J30: a PL spectrum file with LF line breaks only is imported whole.</summary>
    <Fact>
    Public Sub ManagerImportsAPLSpectrumWithLFLineBreaks()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   Try
                       UseNewLibrary(dir)
                       Dim pl = WriteSpectrum(dir, "rubypl.txt", "Ruby", 450, 850, 1, 694, 1000)
                       File.WriteAllText(pl, File.ReadAllText(pl).Replace(vbCrLf, vbLf))
                       Dim id = ImportRaman(WriteSpectrum(dir, "ruby.txt", "Ruby", 200, 1200, 2, 417, 1000), pl)
                       Assert.Equal(401, CInt(Column("SELECT COUNT(*) AS n FROM RamanDataBS WHERE SpectrumID=" & id, "n")))
                       Assert.Equal(1000, CInt(Column("SELECT * FROM RamanSpectras WHERE id=" & id, "IntegrationTime")))
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ''' <summary>J30: a PL spectrum whose values all stay below 0.5 is imported and its search points scaled to 1.</summary>
    <Fact>
    Public Sub ManagerImportsAPLSpectrumOfSmallValues()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   Try
                       UseNewLibrary(dir)
                       Dim sb As New Text.StringBuilder("# QuavaLia Spectrum File" & vbCrLf & "# Material=Glass" & vbCrLf)
                       For x = 450 To 850
                           sb.Append(x & "," & (0.1 + 0.3 * Math.Exp(-((x - 600) / 20) ^ 2)).ToString("0.####", Globalization.CultureInfo.InvariantCulture) & vbCrLf)
                       Next
                       Dim pl = Path.Combine(dir, "glasspl.txt")
                       File.WriteAllText(pl, sb.ToString())
                       Dim id = ImportRaman(WriteSpectrum(dir, "glass.txt", "Glass", 200, 1200, 2, 417, 1000), pl)
                       Assert.True(CInt(Column("SELECT COUNT(*) AS n FROM RamanSearchDataBS WHERE SpectrumID=" & id, "n")) > 300)
                       Assert.Equal(1.0, CDbl(Column("SELECT MAX(AU) AS m FROM RamanSearchDataBS WHERE SpectrumID=" & id, "m")), 2)
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ''' <summary>J30: deleting an entry's Raman spectrum keeps the entry's unsaved edits savable.</summary>
    <Fact>
    Public Sub DeletingASpectrumKeepsUnsavedEdits()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   Try
                       UseNewLibrary(dir)
                       Dim id = ImportRaman(WriteSpectrum(dir, "ruby.txt", "Ruby", 200, 1200, 2, 417, 1000))
                       Dim manager = Ui.OpenForm(Of ManagLibRaman)()
                       manager.TextBoxRamNotes.Text = "Heated"
                       manager.Button5.PerformClick()
                       Assert.Equal(0, CInt(Column("SELECT COUNT(*) AS n FROM RamanData WHERE SpectrumID=" & id, "n")))
                       Assert.True(manager.ButtonSave.Enabled)
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ' ---- J25 -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' J25: Tools › Search against the Raman library, with three imported references and the sample in the graph:
    ''' the list comes back ranked with the matching reference first; a sample that matches none gives the
    ''' no-result tip.
    ''' </summary>
    <Fact>
    Public Sub RamanSearchRanksTheMatchFirst()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   Try
                       OpenReferenceLibrary()
                       Dim calcite = IdOf("Calcite")

                       ' The sample: calcite measured on another grid, opened as a user opens a file.
                       WriteSpectrum(dir, "sample.txt", "Unknown", 150, 1300, 1.5, 1086, 900, 282, 240, 712, 170)
                       main.OpenFile(dir, "sample.txt")
                       Dim ready As New Closer(Of SearchRamReady)
                       main.SearchAgainstFingerprintLibraryToolStripMenuItem.PerformClick()
                       Ui.Wait(500)
                       ready.Stop()
                       Assert.True(ready.Seen, String.Join("|", Ui.Messages) & " M=" & CStr(Column("SELECT MAX([M%]) AS m FROM RamanSpectras", "m")) & " rows=" & main.DataGridView1.RowCount)
                       Assert.Equal(calcite, CInt(main.DataGridView1.Rows(0).Cells(0).Value))
                       Assert.True(CDbl(Column("SELECT * FROM RamanSpectras WHERE id=" & calcite, "M%")) > 80)

                       ' A sample with peaks where no reference has one.
                       WriteSpectrum(dir, "other.txt", "Other", 150, 1300, 1.5, 600, 900, 900, 500)
                       main.OpenFile(dir, "other.txt")
                       main.SearchAgainstFingerprintLibraryToolStripMenuItem.PerformClick()
                       Ui.Wait(300)
                       Dim tip = Ui.OpenForm(Of TipNoResult)()
                       Assert.NotNull(tip)
                       tip.Close()
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ' ---- J26 -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' J26: Tools › Search against the PL library with a PL sample in the graph: the PL list comes back ranked with
    ''' the matching reference first, and the PL tip is shown.
    ''' </summary>
    <Fact>
    Public Sub PLSearchRanksTheMatchFirst()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Try
                       Dim dir = OpenReferenceLibrary()
                       Dim calcite = IdOf("Calcite")
                       WriteSpectrum(dir, "plsample.txt", "Unknown", 440, 860, 0.5, 700, 850, 620, 280)
                       main.OpenFile(dir, "plsample.txt")
                       Dim tip As New Closer(Of TipPL)
                       main.SearchAgainstBroadScanLibraryToolStripMenuItem.PerformClick()
                       Ui.Wait(500)
                       tip.Stop()
                       Assert.True(tip.Seen)
                       Assert.Equal(2, main.DataGridView2.RowCount)
                       Assert.Equal(calcite, CInt(CType(main.DataGridView2.Rows(0).DataBoundItem, DataRowView)("id")))
                       Assert.True(CDbl(Column("SELECT * FROM RamanSpectras WHERE id=" & calcite, "M%BS")) > 80)
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ''' <summary>J26: the PL search on a weak sample, whose highest value is below 0.5 (as absorbance data are), ranks the match first too.</summary>
    <Fact>
    Public Sub PLSearchOfAWeakSampleRanksTheMatchFirst()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Try
                       Dim dir = OpenReferenceLibrary()
                       Dim calcite = IdOf("Calcite")
                       Dim file = WriteSpectrum(dir, "weak.txt", "Unknown", 440, 860, 0.5, 700, 850, 620, 280)
                       IO.File.WriteAllText(file, String.Join(vbCrLf, IO.File.ReadAllLines(file).Select(Function(l) If(l.StartsWith("#"), l,
                           l.Split(","c)(0) & "," & (Val(l.Split(","c)(1)) / 2000).ToString(Globalization.CultureInfo.InvariantCulture)))) & vbCrLf)
                       main.OpenFile(dir, "weak.txt")
                       Dim tip As New Closer(Of TipPL)
                       main.SearchAgainstBroadScanLibraryToolStripMenuItem.PerformClick()
                       Ui.Wait(500)
                       tip.Stop()
                       Assert.Equal(calcite, CInt(CType(main.DataGridView2.Rows(0).DataBoundItem, DataRowView)("id")))
                       Assert.True(CDbl(Column("SELECT * FROM RamanSpectras WHERE id=" & calcite, "M%BS")) > 80)
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ' ---- J27 -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' J27: the Raman tab lists the library's references; typing in its filter box narrows the list, and selecting
    ''' a reference draws its spectrum in the graph, and the grid's menu takes a snapshot of it; the filter's clear button
    ''' shows all again.
    ''' </summary>
    <Fact>
    Public Sub BrowseFilterAndShowAReference()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Try
                       OpenReferenceLibrary()
                       main.TabControl1.SelectTab(main.TabPage2)
                       Assert.Equal(3, main.DataGridView1.RowCount)
                       main.TextBox4.Text = "calc"
                       GetType(Scan).GetMethod("TextBox4_KeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {main.TextBox4, New KeyEventArgs(Keys.C)})
                       Assert.Equal(1, main.DataGridView1.RowCount)
                       main.DataGridView1.CurrentCell = main.DataGridView1.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                       main.DataGridView1_SelectionChanged(main.DataGridView1, EventArgs.Empty)
                       Dim x As Double() = main.ScatterGraph1.Plots(1).GetXData()
                       Assert.Equal(501, x.Length)
                       Assert.Equal(200.0, x(0))
                       ' The grids' own menu takes a snapshot of the reference shown.
                       Assert.Same(main.DataGridView1.ContextMenuStrip, main.DataGridView2.ContextMenuStrip)
                       Dim plots = main.ScatterGraph1.Plots.Count
                       main.DataGridView1.ContextMenuStrip.Items("TakeSnapshotToolStripMenuItem").PerformClick()
                       Assert.Equal(x, main.ScatterGraph1.Plots(plots).GetXData())
                       main.AllSnapshotsPeakLocationsLabelsToolStripMenuItem.PerformClick()
                       main.ButtonFilterRaman.PerformClick()
                       Assert.Equal(3, main.DataGridView1.RowCount)
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ' ---- J28 -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' J28: Database › Change Database › Custom… opens another library file and fills the lists from it; the
    ''' built-in item goes back to the library the program ships.
    ''' </summary>
    <Fact>
    Public Sub ChangeToACustomLibraryAndBack()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Try
                       Dim dir = OpenReferenceLibrary()
                       UseShippedLibrary()
                       Ui.AnswerFileDialog(Path.Combine(dir, "Library.accdb"))
                       main.CustomDatabaseToolStripMenuItem.PerformClick()
                       Assert.EndsWith("Library.accdb", Databaselocation)
                       Assert.True(main.CustomDatabaseToolStripMenuItem.Checked)
                       Assert.Equal(3, main.QuavaLiaDataSet.List1.Count)
                       main.MAGIDatabaseToolStripMenuItem.PerformClick()
                       Assert.Equal(App_Path() & "\QuavaLia.accdb", Databaselocation)
                       Assert.True(main.MAGIDatabaseToolStripMenuItem.Checked)
                       Assert.Equal(0, main.QuavaLiaDataSet.List1.Count)
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ' ---- J29 -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' J29: Database › Create New Database… copies the template to the new file, marks its first entry as a Raman
    ''' entry (DBID 0), makes it the current library and opens the manager on it. A name holding a shipped library's
    ''' name is refused.
    ''' </summary>
    <Fact>
    Public Sub CreateANewLibrary()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   Try
                       Dim file = UseNewLibrary(dir)
                       Assert.True(IO.File.Exists(file))
                       Assert.Equal(dir & "\Test.accdb", Databaselocation)
                       Assert.Equal(0, CInt(Column("SELECT * FROM RamanSpectras", "DBID")))
                       Assert.Contains("New database Test.accdb has been created.", Ui.Messages)
                       Assert.Contains("Test.accdb", Ui.OpenForm(Of ManagLibRaman)().Text)
                       UseShippedLibrary()

                       Ui.AnswerFileDialog(Path.Combine(dir, "QuavaLia.accdb"))
                       main.CreateNewDatabaseToolStripMenuItem.PerformClick()
                       Assert.StartsWith("This database name is forbidden.", Ui.Messages.Last())
                       Assert.False(IO.File.Exists(Path.Combine(dir, "QuavaLia.accdb")))
                   Finally
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ' ---- J31 -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' J31: Admin › Library Composition › Compose, "Compile selected F" with a reference selected in the Raman list:
    ''' its points are rebuilt from its file in the chosen folder (the library names it by the full path the import
    ''' stored), its search points compiled and its picture saved in the fixed images folder, which the test makes
    ''' (on Linux a folder "C:" under the working directory).
    ''' </summary>
    <Fact>
    Public Sub CompileTheSearchTables()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim picture As String = Nothing
                   Try
                       Dim dir = OpenReferenceLibrary()
                       Dim quartz = IdOf("Quartz")
                       ' The file the library names, in another folder, measured anew.
                       Assert.NotEqual(dir, Path.GetDirectoryName(CStr(Column("SELECT * FROM RamanSpectras WHERE id=" & quartz, "Spectra2File"))))
                       WriteSpectrum(dir, "quartz.txt", "Quartz", 200, 1200, 4, 464, 1000)
                       Directory.CreateDirectory("C:/QuavaLiaSpectrumFiles/532/images/")
                       picture = "C:/QuavaLiaSpectrumFiles/532/images/532FP" & quartz & ".png"
                       main.TabControl1.SelectTab(main.TabPage2)
                       main.DataGridView1.CurrentCell = main.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = quartz).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                       main.AddNewToolStripMenuItem.PerformClick()
                       Dim admin = Ui.OpenForm(Of SpectrumAdmin)()
                       admin.TextBox1.Text = dir
                       admin.Button7.PerformClick()
                       Assert.Equal(251, CInt(Column("SELECT COUNT(*) AS n FROM RamanData WHERE SpectrumID=" & quartz, "n")))
                       Assert.True(CInt(Column("SELECT COUNT(*) AS n FROM RamanSearchData WHERE SpectrumID=" & quartz, "n")) > 900)
                       Assert.True(IO.File.Exists(picture))
                       admin.Close()
                   Finally
                       If picture IsNot Nothing Then IO.File.Delete(picture)
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ''' <summary>J31: "Compile selected F" also reads a file that ends in a blank line.</summary>
    <Fact>
    Public Sub CompileReadsAFileEndingInABlankLine()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim picture As String = Nothing
                   Try
                       Dim dir = OpenReferenceLibrary()
                       Dim quartz = IdOf("Quartz")
                       File.AppendAllText(WriteSpectrum(dir, "quartz.txt", "Quartz", 200, 1200, 4, 464, 1000), vbCrLf)
                       Directory.CreateDirectory("C:/QuavaLiaSpectrumFiles/532/images/")
                       picture = "C:/QuavaLiaSpectrumFiles/532/images/532FP" & quartz & ".png"
                       main.TabControl1.SelectTab(main.TabPage2)
                       main.DataGridView1.CurrentCell = main.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = quartz).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                       main.AddNewToolStripMenuItem.PerformClick()
                       Dim admin = Ui.OpenForm(Of SpectrumAdmin)()
                       admin.TextBox1.Text = dir
                       admin.Button7.PerformClick()
                       Assert.True(CInt(Column("SELECT COUNT(*) AS n FROM RamanSearchData WHERE SpectrumID=" & quartz, "n")) > 900)
                       admin.Close()
                   Finally
                       If picture IsNot Nothing Then IO.File.Delete(picture)
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ' ---- J32 -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' J32: Admin › Library Composition › Add New stores the spectrum in the graph as a new library entry with its
    ''' points. The entry is made as the library manager's import makes one (a published entry with its file in the
    ''' spectra folder and its search points), so the Raman list shows it and the search finds it. The spectra folder
    ''' is the one the start leaves for a new user, the program folder's MySpectra.
    ''' </summary>
    <Fact>
    Public Sub AddTheSpectrumInTheGraph()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim saved As String = Nothing
                   Try
                       Dim dir = OpenReferenceLibrary()
                       ' A spectrum as the program saves a Raman measurement, with its laser and boxcar lines.
                       Dim spinel = WriteSpectrum(dir, "spinel.txt", "Spinel", 200, 1200, 2, 405, 1000, 766, 300)
                       File.WriteAllText(spinel, File.ReadAllText(spinel).Replace("# Averages=2", "# Averages=2" & vbCrLf & "# LaserWavelengthCalibration=532" & vbCrLf & "# BoxCar=1"))
                       main.OpenFile(dir, "spinel.txt")
                       main.AddNewToolStripMenuItem1.PerformClick()
                       Dim add = Ui.OpenForm(Of AddNew)()
                       add.TextBoxGem.Text = "Spinel"
                       add.Button1.PerformClick()
                       Dim id = IdOf("Spinel")
                       saved = Path.Combine(App_Path(), "MySpectra", "Spectrum" & id & ".txt")
                       Assert.Equal(501, CInt(Column("SELECT COUNT(*) AS n FROM RamanData WHERE SpectrumID=" & id, "n")))
                       Assert.Equal(0, CInt(Column("SELECT * FROM RamanSpectras WHERE id=" & id, "DBID")))
                       Assert.Equal(App_Path() & "\MySpectra\Spectrum" & id & ".txt", Column("SELECT * FROM RamanSpectras WHERE id=" & id, "Spectra2File"))
                       Assert.True(IO.File.Exists(saved))
                       Assert.Equal(-1, CInt(Column("SELECT * FROM RamanSpectras WHERE id=" & id, "Published")))
                       Assert.True(CInt(Column("SELECT COUNT(*) AS n FROM RamanSearchData WHERE SpectrumID=" & id, "n")) > 900)
                       Assert.Equal(4, main.DataGridView1.RowCount)
                       Dim ready As New Closer(Of SearchRamReady)
                       main.SearchAgainstFingerprintLibraryToolStripMenuItem.PerformClick()
                       Ui.Wait(500)
                       ready.Stop()
                       Assert.Equal(id, CInt(main.DataGridView1.Rows(0).Cells(0).Value))
                   Finally
                       If File.Exists(saved) Then File.Delete(saved)
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

    ' ---- J33 -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' J33: Admin › Change DBID shows the current sub-library number; OK with another number shows that sub-library
    ''' in the PL list.
    ''' </summary>
    <Fact>
    Public Sub ChangeTheDBIDOfTheList()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim saved = DBIDNumber
                   Dim savedFilter = main.List2BindingSource.Filter
                   Try
                       OpenReferenceLibrary()
                       main.ChangeDBIDToolStripMenuItem.PerformClick()
                       Dim form = Ui.OpenForm(Of PelvoVex.DBID)()
                       Assert.Equal(CStr(saved), form.TextBox1.Text)
                       ' Text that is no number leaves the dialog open and the number as it was.
                       form.TextBox1.Text = "x"
                       form.Button1.PerformClick()
                       Assert.True(form.Visible)
                       Assert.Equal(saved, DBIDNumber)
                       form.TextBox1.Text = "2"
                       form.Button1.PerformClick()
                       Assert.Equal(2, DBIDNumber)
                       Assert.Equal("DBID=2", main.List2BindingSource.Filter)
                       Assert.Equal(0, main.DataGridView2.RowCount)
                       main.ChangeDBIDToolStripMenuItem.PerformClick()
                       form = Ui.OpenForm(Of PelvoVex.DBID)()
                       form.TextBox1.Text = "0"
                       form.Button1.PerformClick()
                       Assert.Equal(2, main.DataGridView2.RowCount)
                   Finally
                       DBIDNumber = saved
                       main.List2BindingSource.Filter = savedFilter
                       UseShippedLibrary()
                   End Try
               End Sub)
    End Sub

End Class
