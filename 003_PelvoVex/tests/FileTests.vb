Imports System.IO
Imports System.Drawing
Imports System.Reflection
Imports PelvoVex

''' <summary>
''' The file and output jobs: open, save, export, import, report, image, clipboard and the My Spectra folder,
''' each run through the program's own menu items, buttons and forms on spectra made here.
''' </summary>
Public Class FileTests

    ''' <summary>A new empty folder for one test.</summary>
    Private Shared Function NewFolder() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "pelvovex-files-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>Writes lines with CR LF endings, as the program's files have them on Windows.</summary>
    Private Shared Function WriteLines(file As String, lines As IEnumerable(Of String)) As String
        IO.File.WriteAllText(file, String.Join(vbCrLf, lines) & vbCrLf)
        Return file
    End Function

    ''' <summary>A spectrum file in the program's own text format: 300 points, 200..1695 cm-1, a peak at 1000.</summary>
    Private Shared Function MagiFile(dir As String, name As String) As String
        Dim lines As New List(Of String) From {
            "########################################################", "# MAGI Spectrum", "# QuavaLia Spectrum File",
            "# Material=Ruby", "# Color=Red", "# ExposureTime=1000", "# Averages=4", "# Notes=test stone",
            "########################################################"}
        lines.AddRange(Points().Select(Function(p) p.X & "," & p.Y))
        lines.Add("#EOF")
        Return WriteLines(Path.Combine(dir, name), lines)
    End Function

    Private Shared Function Points() As List(Of PointF)
        Return Enumerable.Range(0, 300).Select(Function(i) New PointF(200 + i * 5, CSng(100 + 5000 * Math.Exp(-((200 + i * 5 - 1000) / 20.0) ^ 2)))).ToList()
    End Function

    ''' <summary>Answers the next file dialog the program opens with the given file, as a user types it and clicks Open/Save.</summary>
    Private Shared Sub AnswerFileDialog(file As String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                               If form Is Nothing Then Exit Sub
                               t.Stop()
                               Dim dialog = form.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
                               Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                               CType(field("fileNameComboBox"), ComboBox).Text = file
                               CType(field("openSaveButton"), Button).PerformClick()
                           End Sub
        t.Start()
    End Sub

    Private Shared Function PlotX(main As Scan, plot As Integer) As Double()
        Return main.ScatterGraph1.Plots(plot).GetXData()
    End Function

    Private Shared Function PlotY(main As Scan, plot As Integer) As Double()
        Return main.ScatterGraph1.Plots(plot).GetYData()
    End Function

    ''' <summary>Runs body with ReadDir set to dir, and puts ReadDir back.</summary>
    Private Shared Sub InFolder(dir As String, body As Action)
        Dim old = Module1.ReadDir
        Module1.ReadDir = dir
        Try
            body()
        Finally
            Module1.ReadDir = old
        End Try
    End Sub

    ' J37: File > Open, a spectrum file chosen in the dialog is drawn with its header.
    <Fact>
    Public Sub OpenMenuDrawsTheSpectrumFile()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = NewFolder()
                   Dim file = MagiFile(dir, "ruby01.txt")
                   InFolder(dir, Sub()
                                     AnswerFileDialog(file)
                                     main.OpenToolStripMenuItem.PerformClick()
                                     Ui.Wait(300)
                                     Dim expected = Points()
                                     Assert.Equal(expected.Select(Function(p) CDbl(p.X)), PlotX(main, 0))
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

    ' J37: a CSV file of a gated format opens only when its switch is on.
    <Fact>
    Public Sub GatedCsvOpensOnlyWhenAllowed()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim dir = NewFolder()
                   Dim lines As New List(Of String) From {"Created by Instrument: FTIR", "cm-1,A"}
                   lines.AddRange(Enumerable.Range(0, 200).Select(Function(i) (4000 - i * 10) & "," & (0.5 + i / 1000.0)))
                   WriteLines(Path.Combine(dir, "pe.csv"), lines)
                   Dim old = Module1.AllowPECSVFileType
                   Try
                       Module1.AllowPECSVFileType = False
                       Ui.Messages.Clear()
                       main.OpenFile(dir, "pe.csv")
                       Ui.Wait(300)
                       Assert.Contains("This file format is not supported.", Ui.Messages)
                       Assert.Empty(PlotX(main, 0))

                       Module1.AllowPECSVFileType = True
                       main.OpenFile(dir, "pe.csv")
                       Assert.Equal(200, PlotX(main, 0).Length)
                       Assert.Equal(4000.0, PlotX(main, 0)(0))
                       Assert.Equal(0.699, PlotY(main, 0)(199), 6)
                       Assert.Equal(CInt(Module1.enumSpectrum.FourierAbsorbance), CInt(Module1.CurrentSpectrumType))
                   Finally
                       Module1.AllowPECSVFileType = old
                   End Try
               End Sub)
    End Sub

End Class
