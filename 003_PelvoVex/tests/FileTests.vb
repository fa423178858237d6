Imports System.IO
Imports System.Drawing
Imports System.Reflection
Imports PelvoVex

''' <summary>
''' The file and output jobs: open, save, export, import, report, image, clipboard and the My Spectra folder,
''' each run through the program's own menu items, buttons and forms on spectra made here.
''' </summary>
Public Class FileTests

    ''' <summary>Writes lines with CR LF endings, as the program's files have them on Windows.</summary>
    Private Shared Function WriteLines(file As String, lines As IEnumerable(Of String)) As String
        ' Joins the lines with CR LF and adds one more CR LF after the last line, so the file ends
        ' with a line break. The save check further down expects the program's own output to end
        ' the same way ("#EOF" followed by CR LF).
        IO.File.WriteAllText(file, String.Join(vbCrLf, lines) & vbCrLf)
        Return file
    End Function

    ''' <summary>A spectrum file in the program's own text format: 300 points, 200..1695 cm-1, a peak at 1000.</summary>
    Private Shared Function MagiFile(dir As String, name As String) As String
        ' The header is a block of "#" lines between two rows of hashes, with Key=Value fields.
        ' The open and print checks read back Material, Color, ExposureTime and Notes from here:
        ' "Ruby", "Red", "1000 ms" and "test stone".
        Dim lines As New List(Of String) From {
            "########################################################", "# MAGI Spectrum", "# QuavaLia Spectrum File",
            "# Material=Ruby", "# Color=Red", "# ExposureTime=1000", "# Averages=4", "# Notes=test stone",
            "########################################################"}
        ' Each point becomes "x,y" through the default string conversion of Single, so the peak
        ' row reads "1000,5100". The file ends with the "#EOF" marker line.
        lines.AddRange(Points().Select(Function(p) p.X & "," & p.Y))
        lines.Add("#EOF")
        Return WriteLines(Path.Combine(dir, name), lines)
    End Function

    Private Shared Function Points() As List(Of PointF)
        ' Gives 300 points with x = 200 + 5i, from 200 up to 1695. y is a Gaussian of width 20 on
        ' a baseline of 100. In VB, ^ binds tighter than unary minus, so the exponent is
        ' -(d/20)^2. At i = 160, x = 1000 and y = 100 + 5000 = 5100. At i = 159, x = 995, the
        ' exponent is -0.0625, and y is about 4797.
        Return Enumerable.Range(0, 300).Select(Function(i) New PointF(200 + i * 5, CSng(100 + 5000 * Math.Exp(-((200 + i * 5 - 1000) / 20.0) ^ 2)))).ToList()
    End Function

    Private Shared Function PlotX(main As Scan, plot As Integer) As Double()
        ' Reads the X values the graph now holds for the plot at this index. Every check in this
        ' class reads plot 0 to see what the program drew.
        Return main.ScatterGraph1.Plots(plot).GetXData()
    End Function

    Private Shared Function PlotY(main As Scan, plot As Integer) As Double()
        Return main.ScatterGraph1.Plots(plot).GetYData()
    End Function

    ''' <summary>Runs body with ReadDir set to dir, and puts ReadDir back.</summary>
    Private Shared Sub InFolder(dir As String, body As Action)
        ' ReadDir is shared module state. Opening a file through the dialog changes it, so its old
        ' value is kept here.
        Dim old = Module1.ReadDir
        Module1.ReadDir = dir
        Try
            body()
        Finally
            ' Restored in Finally, so a failed assertion in body does not leave later tests in the
            ' same process pointing at a temporary folder.
            Module1.ReadDir = old
        End Try
    End Sub

    ' J37: File > Open, a spectrum file chosen in the dialog is drawn with its header.
    <Fact>
    Public Sub OpenMenuDrawsTheSpectrumFile()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   Dim file = MagiFile(dir, "ruby01.txt")
                   InFolder(dir, Sub()
                                     ' The dialog answer is queued before the click, so the file
                                     ' dialog that the menu item opens returns this file without
                                     ' user input.
                                     Ui.AnswerFileDialog(file)
                                     main.OpenToolStripMenuItem.PerformClick()
                                     Ui.Wait(300)
                                     Dim expected = Points()
                                     ' The graph's X values must equal the file's 300 X values, in
                                     ' order.
                                     Assert.Equal(expected.Select(Function(p) CDbl(p.X)), PlotX(main, 0))
                                     ' Index 160 is the peak at x = 1000, where y = 5100. The
                                     ' comparison allows 2 decimals, since the expected value is
                                     ' Single and the graph holds Double.
                                     Assert.Equal(expected(160).Y, PlotY(main, 0)(160), 2)
                                     Assert.Equal("ruby01.txt", main.Label59.Text)
                                     Assert.Equal("Ruby", main.Label49.Text)
                                     Assert.Equal("Red", main.Label51.Text)
                                     Assert.True(main.SaveSpectrumToolStripMenuItem.Enabled)
                                     ' The chosen folder becomes the Files tab's folder.
                                     Assert.Equal(dir, Module1.ReadDir)
                                 End Sub)
               End Sub)
    End Sub

    ' J37: a spectrum file with line-feed endings opens with all its points.
    <Fact>
    Public Sub OpenReadsAFileWithLineFeedEndings()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   Dim file = MagiFile(dir, "lf.txt")
                   ' Rewrites the same file with every CR LF replaced by a bare LF. Only the line
                   ' endings differ from the normal file.
                   IO.File.WriteAllText(file, IO.File.ReadAllText(file).Replace(vbCrLf, vbLf))
                   ' Clearing first means any message raised while opening, such as a format
                   ' error, makes the Empty check fail.
                   Ui.Messages.Clear()
                   main.OpenFile(dir, "lf.txt")
                   Assert.Empty(Ui.Messages)
                   Assert.Equal(Points().Select(Function(p) CDbl(p.X)), PlotX(main, 0))
               End Sub)
    End Sub

    ' J37: a CSV file of a gated format opens only when its switch is on.
    <Fact>
    Public Sub GatedCsvOpensOnlyWhenAllowed()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   ' A first line naming the instrument, then a "cm-1,A" column header, is the
                   ' layout this gated format is recognised by.
                   Dim lines As New List(Of String) From {"Created by Instrument: FTIR", "cm-1,A"}
                   lines.AddRange(Enumerable.Range(0, 200).Select(Function(i) (4000 - i * 10) & "," & (0.5 + i / 1000.0)))
                   WriteLines(Path.Combine(dir, "pe.csv"), lines)
                   ' The switch is shared state. It is saved here and put back in Finally whatever
                   ' the assertions do.
                   Dim old = Module1.AllowPECSVFileType
                   Try
                       Module1.AllowPECSVFileType = False
                       Ui.Messages.Clear()
                       main.OpenFile(dir, "pe.csv")
                       Ui.Wait(300)
                       Assert.Contains("This file format is not supported.", Ui.Messages)
                       ' An empty plot shows the refused file drew nothing. This relies on the
                       ' freshly started program having no spectrum yet.
                       Assert.Empty(PlotX(main, 0))

                       ' The same file is opened again with the switch on, and this time it must
                       ' be read in full.
                       Module1.AllowPECSVFileType = True
                       main.OpenFile(dir, "pe.csv")
                       Assert.Equal(200, PlotX(main, 0).Length)
                       Assert.Equal(4000.0, PlotX(main, 0)(0))
                       Assert.Equal(0.699, PlotY(main, 0)(199), 6)
                       ' Both sides are cast to Integer, so Assert.Equal compares the numeric
                       ' values of the spectrum type.
                       Assert.Equal(CInt(Module1.enumSpectrum.FourierAbsorbance), CInt(Module1.CurrentSpectrumType))
                   Finally
                       Module1.AllowPECSVFileType = old
                   End Try
               End Sub)
    End Sub

    ' J38: File > Save writes the spectrum with its header; opening the saved file gives the same data and fields.
    <Fact>
    Public Sub SavedSpectrumReopensWithTheSameData()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   MagiFile(dir, "ruby01.txt")
                   InFolder(dir, Sub()
                                     main.OpenFile(dir, "ruby01.txt")
                                     ' The drawn data is captured before saving, so the reopened
                                     ' file can be compared with it exactly.
                                     Dim x = PlotX(main, 0), y = PlotY(main, 0)
                                     main.SaveSpectrumToolStripMenuItem.PerformClick()
                                     ' OpenForm returns the open instance of the form type. The
                                     ' import check below shows it returns Nothing once the form
                                     ' has closed.
                                     Dim form = Ui.OpenForm(Of SaveSpectrum)()
                                     ' The save form proposes the opened file's name without its
                                     ' ".txt" extension.
                                     Assert.Equal("ruby01", form.TextBoxFileName.Text)
                                     Assert.Equal("Ruby", form.TextBoxMaterial.Text)
                                     form.TextBoxFileName.Text = "ruby02"
                                     form.TextBoxWeight.Text = "1,25"
                                     form.Button1.PerformClick()
                                     Ui.Wait(300)
                                     Dim text = File.ReadAllText(Path.Combine(dir, "ruby02.txt"))
                                     Assert.Contains("# Material=Ruby" & vbCrLf, text)
                                     Assert.Contains("# Weight=1.25" & vbCrLf, text)
                                     ' The saved file must close with the same "#EOF" line and CR
                                     ' LF ending that MagiFile writes.
                                     Assert.EndsWith("#EOF" & vbCrLf, text)

                                     main.OpenFile(dir, "ruby02.txt")
                                     ' Exact equality: the save and open round trip must not lose
                                     ' any digits of X or Y.
                                     Assert.Equal(x, PlotX(main, 0))
                                     Assert.Equal(y, PlotY(main, 0))
                                     Assert.Equal("ruby02.txt", main.Label59.Text)
                                     Assert.Equal("Ruby", main.Label49.Text)
                                     Assert.Equal("1.25", main.Label62.Text)
                                     Assert.Equal("test stone", main.TextBox3.Text)
                                 End Sub)
               End Sub)
    End Sub

    ' J38: a file name holding a path character is refused and nothing is written.
    <Fact>
    Public Sub SaveRefusesAPathCharacterInTheName()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   MagiFile(dir, "ruby01.txt")
                   InFolder(dir, Sub()
                                     main.OpenFile(dir, "ruby01.txt")
                                     main.SaveSpectrumToolStripMenuItem.PerformClick()
                                     Dim form = Ui.OpenForm(Of SaveSpectrum)()
                                     form.TextBoxFileName.Text = "a/b"
                                     Ui.Messages.Clear()
                                     form.Button1.PerformClick()
                                     Ui.Wait(300)
                                     ' Single() requires exactly one message, the refusal. Any
                                     ' other dialog raised by the save makes this fail.
                                     Assert.StartsWith("Filename can not contain", Ui.Messages.Single())
                                     ' Only the original ruby01.txt may be in the folder, so
                                     ' nothing at all was written for "a/b".
                                     Assert.Single(Directory.GetFiles(dir))
                                     ' A refused save leaves the form open, so it is closed here
                                     ' before the next test.
                                     form.Close()
                                 End Sub)
               End Sub)
    End Sub

    ' J40: File > Import > GL Raman opens the Import form, which reads a GL Raman .rruff file when that type is allowed.
    <Fact>
    Public Sub ImportReadsAGLRamanFile()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   ' The import file holds only "x,y" lines, with no header and no "#EOF". It uses
                   ' the same 300 points as the program's own format.
                   Dim file = WriteLines(Path.Combine(dir, "gl.rruff"), Points().Select(Function(p) p.X & "," & p.Y))
                   ' The import switch is shared state, saved here and restored in Finally.
                   Dim old = Module1.AllowGLRamanFiles
                   Try
                       Module1.AllowGLRamanFiles = True
                       main.GLRamanToolStripMenuItem.PerformClick()
                       Dim form = Ui.OpenForm(Of Import)()
                       form.TextBox1.Text = file
                       ' Button2 reads the path typed in TextBox1. The asserts that follow run
                       ' straight after the click, without a wait.
                       form.Button2.PerformClick()
                       Assert.Equal(300, PlotX(main, 0).Length)
                       Assert.Equal(1000.0, PlotX(main, 0)(160))
                       ' The import sets the current laser wavelength to 532.2, although the file
                       ' itself holds no such value.
                       Assert.Equal(532.2, Module1.CurrentSpectrumLaserWavelength)
                       Assert.Equal("gl.rruff", main.Label59.Text)
                       ' After a successful import the Import form has closed.
                       Assert.Null(Ui.OpenForm(Of Import)())
                   Finally
                       Module1.AllowGLRamanFiles = old
                   End Try
               End Sub)
    End Sub

    ' J39: the panel's Export button writes the spectrum for CrystalSleuth in its folder and starts it on that file.
    <Fact>
    Public Sub ExportWritesTheSpectrumForCrystalSleuth()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   MagiFile(dir, "ruby01.txt")
                   Dim cs = Path.Combine(dir, "CrystalSleuth")
                   Directory.CreateDirectory(Path.Combine(cs, "RazorSoft"))
                   ' A stand-in for the CrystalSleuth program that notes the file it was started on.
                   File.WriteAllText(Path.Combine(cs, "crystalsleuth.exe"), "#!/bin/sh" & vbLf & "printf %s ""$1"" > """ & cs & "/started.txt""" & vbLf)
                   ' The script must be marked executable before the program can start it. This
                   ' step needs a Unix-like system where chmod exists.
                   Process.Start("chmod", "+x " & Path.Combine(cs, "crystalsleuth.exe")).WaitForExit()
                   ' The setting lives in QuavaLia.ini in the program folder. The old value is
                   ' read with "(none)" as the default, so there is always something to write back
                   ' in Finally.
                   Dim ini As New IniFile(App_Path() & "\QuavaLia.ini")
                   Dim old = ini.GetString("Settings", "CrystalSleuthInstallationFolder", "(none)")
                   Try
                       ini.WriteString("Settings", "CrystalSleuthInstallationFolder", cs)
                       main.OpenFile(dir, "ruby01.txt")
                       main.Button3.PerformClick()
                       ' The exported file must hold exactly one line per point (300), with no
                       ' header.
                       Dim lines = File.ReadAllLines(Path.Combine(cs, "RazorSoft", "new.rruff"))
                       Assert.Equal(300, lines.Length)
                       ' The exported row for the peak matches the graph's values, written as
                       ' "x,y" with the default number formatting.
                       Assert.Equal(PlotX(main, 0)(160) & "," & PlotY(main, 0)(160), lines(160))
                       ' The script is started as a separate process and is not waited for, so the
                       ' loop polls for its output file for up to 5 seconds.
                       Dim until = Now.AddSeconds(5)
                       While Not File.Exists(Path.Combine(cs, "started.txt")) And Now < until
                           Ui.Wait(100)
                       End While
                       ' The script writes its first argument without a newline, so the file's
                       ' whole text must be the full path of the exported file.
                       Assert.Equal(Path.Combine(cs, "RazorSoft", "new.rruff"), File.ReadAllText(Path.Combine(cs, "started.txt")))
                   Finally
                       ini.WriteString("Settings", "CrystalSleuthInstallationFolder", old)
                   End Try
               End Sub)
    End Sub

    ' J39: without CrystalSleuth in the folder set, the export says so and writes nothing.
    <Fact>
    Public Sub ExportWithoutCrystalSleuthSaysSo()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   MagiFile(dir, "ruby01.txt")
                   Dim ini As New IniFile(App_Path() & "\QuavaLia.ini")
                   Dim old = ini.GetString("Settings", "CrystalSleuthInstallationFolder", "(none)")
                   Try
                       ' The configured folder is set to a folder that holds only the spectrum and
                       ' no program file, so the export cannot find it.
                       ini.WriteString("Settings", "CrystalSleuthInstallationFolder", dir)
                       main.OpenFile(dir, "ruby01.txt")
                       Ui.Messages.Clear()
                       ' This goes through the menu item, where the test above used the panel
                       ' button. Both paths are covered.
                       main.ExportToCrystalSleuthToolStripMenuItem1.PerformClick()
                       Ui.Wait(300)
                       ' Single() requires the not-found notice to be the only message raised.
                       Assert.StartsWith("CrystalSleuth software was not found.", Ui.Messages.Single())
                   Finally
                       ini.WriteString("Settings", "CrystalSleuthInstallationFolder", old)
                   End Try
               End Sub)
    End Sub

    ' J41: File > Print writes the PDF report holding the sample's data and the graph.
    <Fact>
    Public Sub PrintWritesAReportWithDataAndGraph()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   MagiFile(dir, "ruby01.txt")
                   main.OpenFile(dir, "ruby01.txt")
                   ' The report is written to a fixed file in the Tools folder. Deleting it first
                   ' means an old report cannot pass the checks.
                   Dim pdf = Path.Combine(App_Path(), "Tools", "tpmpdf.pdf")
                   If File.Exists(pdf) Then File.Delete(pdf)
                   Dim size = main.ScatterGraph1.Size
                   main.PrintToolStripMenuItem.PerformClick()
                   Assert.Equal(size, main.ScatterGraph1.Size)
                   ' The PDF's text is extracted with layout kept and written to standard output
                   ' ("-"), and the checks search that text.
                   Dim text = Tool("pdftotext", "-layout """ & pdf & """ -")
                   Assert.Contains("ruby01.txt", text)
                   Assert.Contains("Ruby", text)
                   Assert.Contains("test stone", text)
                   ' "1000 ms" comes from the header's ExposureTime=1000.
                   Assert.Contains("1000 ms", text)
                   ' The graph is in the PDF as an 800 x 600 image.
                   Assert.Matches("\b800\s+600\b", Tool("pdfimages", "-list """ & pdf & """"))
               End Sub)
    End Sub

    Private Shared Function Tool(name As String, args As String) As String
        ' Standard output is redirected, which needs UseShellExecute off.
        Dim p = Process.Start(New ProcessStartInfo(name, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The output is read to the end before waiting for exit, so the child cannot block on a
        ' full pipe.
        Dim output = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function

    ' J42: Edit > Create Image saves the graph as an image file of the size chosen in the form, and copies it to the clipboard.
    <Fact>
    Public Sub CreateImageSavesTheGraphAsPng()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   MagiFile(dir, "ruby01.txt")
                   main.OpenFile(dir, "ruby01.txt")
                   Dim size = main.ScatterGraph1.Size
                   main.CopyGraphImageToClipboardToolStripMenuItem.PerformClick()
                   Dim form = Ui.OpenForm(Of CopyImage)()
                   form.RadioButtonSizeMini.Checked = True
                   Dim png = Path.Combine(dir, "graph.png")
                   ' The save dialog answer is queued before Button4 opens it.
                   Ui.AnswerFileDialog(png)
                   form.Button4.PerformClick()
                   Using image = New Bitmap(png)
                       Assert.Equal(New Size(400, 300), image.Size)
                       ' The spectrum's line is drawn: the image is not one colour.
                       Dim colours As New HashSet(Of Integer)
                       ' Every third pixel is sampled: 134 columns (0 to 399) by 100 rows (0 to
                       ' 297), or 13,400 reads.
                       For x = 0 To 399 Step 3
                           For y = 0 To 299 Step 3
                               colours.Add(image.GetPixel(x, y).ToArgb())
                           Next
                       Next
                       ' More than two distinct colours means more than a background and one other
                       ' colour, so something like the spectrum's line was drawn.
                       Assert.True(colours.Count > 2)
                   End Using
                   ' Making the image must leave the on-screen graph at its old size.
                   Assert.Equal(size, main.ScatterGraph1.Size)
                   ' The form closes after saving the image.
                   Assert.Null(Ui.OpenForm(Of CopyImage)())
                   ' Copy to Clipboard puts the graph on the clipboard, which stays readable (Mono's clipboard tells
                   ' that it holds an image but gives none back).
                   main.CopyGraphImageToClipboardToolStripMenuItem.PerformClick()
                   ' A fresh form is opened, and its Button3 copies the graph to the clipboard.
                   Ui.OpenForm(Of CopyImage)().Button3.PerformClick()
                   Assert.True(Clipboard.ContainsImage())
               End Sub)
    End Sub

    ' J45: Admin > Make Image for website saves the graph in the images folder of My Spectra, which is the
    ' program folder's MySpectra as the start leaves it for a new user.
    <Fact>
    Public Sub WebsiteImageIsSavedInTheImagesFolder()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   MagiFile(dir, "ruby01.txt")
                   main.OpenFile(dir, "ruby01.txt")
                   Dim colour = main.ScatterGraph1.BackColor
                   ' The expected name is "BS", then the link label's text, then ".png", under
                   ' MySpectra\images in the program folder.
                   Dim png = Path.Combine(App_Path(), "MySpectra", "images", "BS" & main.LinkLabel1.Text & ".png")
                   Try
                       main.MakeImageForWebsiteToolStripMenuItem.PerformClick()
                       Using image = New Bitmap(png)
                           Assert.Equal(main.ScatterGraph1.Size, image.Size)
                           ' Pixel (2,2) sits in the background, which the exported image paints
                           ' WhiteSmoke whatever the graph's own back colour is.
                           Assert.Equal(Color.WhiteSmoke.ToArgb(), image.GetPixel(2, 2).ToArgb())
                       End Using
                   Finally
                       ' The image is deleted in Finally, so the program's own folder is left as
                       ' it was.
                       If File.Exists(png) Then File.Delete(png)
                   End Try
                   Assert.Equal(colour, main.ScatterGraph1.BackColor)
               End Sub)
    End Sub

    ' J43: Edit > Copy Data to Clipboard puts the spectrum on the clipboard as "x,y" lines, and the
    ' "for Excel" item as tab-separated columns.
    <Fact>
    Public Sub CopyDataPutsTheSpectrumOnTheClipboard()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   MagiFile(dir, "ruby01.txt")
                   main.OpenFile(dir, "ruby01.txt")
                   Dim x = PlotX(main, 0), y = PlotY(main, 0)
                   main.CopyToolStripMenuItem.PerformClick()
                   ' Splits on CR LF or LF and drops empty entries, so a trailing line break does
                   ' not count as an extra line.
                   Dim lines = Clipboard.GetText().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                   Assert.Equal(x.Length, lines.Length)
                   ' Row 160 is the peak, written as "x,y" with the same number formatting as the
                   ' graph values.
                   Assert.Equal(x(160) & "," & y(160), lines(160))

                   main.CopyDataToClipboardforExcelToolStripMenuItem.PerformClick()
                   lines = Clipboard.GetText().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                   ' The Excel variant puts a tab between x and y, with one row per point.
                   Assert.Equal(x(160) & vbTab & y(160), lines(160))
                   Assert.Equal(x.Length, lines.Length)
               End Sub)
    End Sub

    Private Shared Function Items(main As Scan) As List(Of String)
        ' Returns the text of each list row in display order, so whole listings can be compared as
        ' arrays.
        Return main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
    End Function

    Private Shared Sub SelectItem(main As Scan, text As String)
        ' The selection is cleared first, so exactly one item is selected. First throws if no row
        ' has this text.
        main.ListView1.SelectedItems.Clear()
        main.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = text).Selected = True
    End Sub

    ' J44: on the Files tab, refresh the list, make a folder, copy a spectrum into it, and delete the copy.
    <Fact>
    Public Sub MySpectraFolderRefreshNewFolderCopyPasteDelete()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   Dim file = MagiFile(dir, "ruby01.txt")
                   InFolder(dir, Sub()
                                     ' TabPage4 is the Files tab.
                                     main.TabControl1.SelectedTab = main.TabPage4
                                     ' Button9 refreshes the list, which shows ".." first, then
                                     ' the folder's entries.
                                     main.Button9.PerformClick()
                                     Assert.Equal({"..", "ruby01.txt"}, Items(main))

                                     main.CreateNewFolderToolStripMenuItem.PerformClick()
                                     Dim form = Ui.OpenForm(Of PelvoVex.NewFolder)()
                                     form.TextBox1.Text = "Rubies"
                                     form.Button1.PerformClick()
                                     Assert.True(Directory.Exists(Path.Combine(dir, "Rubies")))
                                     Assert.Equal({"..", "Rubies", "ruby01.txt"}, Items(main))

                                     SelectItem(main, "ruby01.txt")
                                     main.CopyToolStripMenuItem1.PerformClick()
                                     ' A double click on the folder opens it.
                                     SelectItem(main, "Rubies")
                                     ' The private double-click handler is called through
                                     ' reflection, with the list as sender. PerformClick cannot
                                     ' produce a double click. Renaming the handler or changing
                                     ' its access would break this call.
                                     GetType(Scan).GetMethod("ListView1_DoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {main.ListView1, EventArgs.Empty})
                                     ' Inside the new, empty folder the list holds only "..".
                                     Assert.Equal({".."}, Items(main))
                                     ' Paste copies the file chosen by the earlier copy into the
                                     ' folder now shown.
                                     main.PasteToolStripMenuItem.PerformClick()
                                     Dim copy = Path.Combine(dir, "Rubies", "ruby01.txt")
                                     ' The copy must match the source byte for byte as text.
                                     Assert.Equal(IO.File.ReadAllText(file), IO.File.ReadAllText(copy))
                                     Assert.Equal({"..", "ruby01.txt"}, Items(main))

                                     SelectItem(main, "ruby01.txt")
                                     ' Yes confirms the delete question. It is set back to OK in
                                     ' Finally so later tests get the default answer.
                                     Ui.Answer = DialogResult.Yes
                                     Try
                                         main.DeleteFileToolStripMenuItem.PerformClick()
                                     Finally
                                         Ui.Answer = DialogResult.OK
                                     End Try
                                     Assert.False(IO.File.Exists(copy))
                                     ' Only the copy is deleted; the original in the parent folder
                                     ' stays.
                                     Assert.True(IO.File.Exists(file))
                                     Assert.Equal({".."}, Items(main))
                                     ' Switches back to the first tab so the next test starts from
                                     ' the same tab.
                                     main.TabControl1.SelectTab(0)
                                 End Sub)
               End Sub)
    End Sub

    ' J44: a folder that holds files is not deleted.
    <Fact>
    Public Sub DeleteRefusesAFolderThatHoldsFiles()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = Ui.NewFolder()
                   ' The folder is given one file, so deleting it must be refused.
                   Directory.CreateDirectory(Path.Combine(dir, "Rubies"))
                   MagiFile(Path.Combine(dir, "Rubies"), "ruby01.txt")
                   InFolder(dir, Sub()
                                     main.TabControl1.SelectedTab = main.TabPage4
                                     main.Button9.PerformClick()
                                     SelectItem(main, "Rubies")
                                     Ui.Messages.Clear()
                                     main.DeleteFileToolStripMenuItem.PerformClick()
                                     Ui.Wait(300)
                                     ' The message text must match exactly, including the count of
                                     ' 1 entry.
                                     Assert.Equal("There is 1 subfolders and/or files in the folder. Only empty folders can be deleted.", Ui.Messages.Single())
                                     ' The refused delete must leave the file inside the folder in
                                     ' place.
                                     Assert.True(IO.File.Exists(Path.Combine(dir, "Rubies", "ruby01.txt")))
                                     main.TabControl1.SelectTab(0)
                                 End Sub)
               End Sub)
    End Sub

End Class
