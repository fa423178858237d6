' Sends a curve to the external CrystalSleuth program and computes a normalized first derivative,
' both through plot 5 of ScatterGraph1. The export clicks the preview item, writes plot 5 as "x,y"
' lines to new.rruff, clears plot 5 and starts CrystalSleuth on that file. The derivative writes a
' plot's Y values to Tools\tempA.txt, runs GETDIF on a worker thread, then reads Tools\tempB.txt
' back and rescales it into plot 5.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Threading
Imports System.IO

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Private Sub Export2ndDerivativeToCrystalSleuthToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles Export2ndDerivativeToCrystalSleuthToolStripMenuItem1.Click
        ' With no current spectrum, the handler returns before reading settings or files.
        If CurrentSpectrumExists = False Then
            Exit Sub
        End If
        Dim Ini As New IniFile(App_Path() & "\QuavaLia.ini")
        ' "(none)" is returned when the setting is missing, so the existence check below fails and
        ' the message is shown.
        Dim CrystalSleuthInstallationFolder As String = Ini.GetString("Settings", "CrystalSleuthInstallationFolder", "(none)")
        If Not File.Exists(CrystalSleuthInstallationFolder & "\crystalsleuth.exe") Then
            MsgBox("CrystalSleuth software was not found. Please make sure the software has been installed to the folder " & CrystalSleuthInstallationFolder & " or change 'CrystalSleuth Path'- setting in QuavaLia software settings. CrystalSleuth software can be downloaded free of charge from http://rruff.info/about/about_software.php", MsgBoxStyle.OkOnly, "CrystalSleuth was not found")
            Exit Sub
        End If
        ' PerformClick runs the preview item's Click handler synchronously, before plot 5 is read.
        Me.PreviewToolStripMenuItem1.PerformClick()
        Dim FNAME As Object = CrystalSleuthInstallationFolder & "/RazorSoft/new.rruff"
        Dim A As Object = ScatterGraph1.Plots(5).GetYData
        Dim b As Object = A
        Dim x As Object = ScatterGraph1.Plots(5).GetXData
        Dim objWriter As TextWriter
        ' CreateText overwrites any earlier new.rruff, so each export replaces the last one.
        objWriter = File.CreateText(FNAME)
        For j As Integer = 0 To UBound(x)
            objWriter.WriteLine(x(j) & "," & A(j))
        Next
        objWriter.Close()
        ' Plot 5 is emptied once written, so the exported curve leaves the graph.
        ScatterGraph1.Plots(5).ClearData()
        Dim processB As New Process
        ' CrystalSleuth is started on the file itself, so the export does not rest on a
        ' file-type association for .rruff (there is none outside Windows).
        Dim startinfoB As New ProcessStartInfo(CrystalSleuthInstallationFolder & "/crystalsleuth.exe", Chr(34) & FNAME & Chr(34))
        startinfoB.UseShellExecute = True
        startinfoB.WindowStyle = ProcessWindowStyle.Normal
        processB.StartInfo = startinfoB
        processB.Start()
    End Sub

    Sub NormalizedFirstDerivative(Optional PlotNumber As Integer = 0)
        StoreTmp()
        Dim age As Object
        Dim X As Object
        age = ScatterGraph1.Plots(PlotNumber).GetYData
        X = ScatterGraph1.Plots(PlotNumber).GetXData
        Dim objWriter As TextWriter
        objWriter = File.CreateText(App_Path() & "\Tools\tempA.txt")
        Dim FNAME As String

        For j As Integer = 0 To UBound(age)
            objWriter.WriteLine(age(j))
        Next
        objWriter.Close()

        FNAME = App_Path() & "\Tools\tempB.txt"
        ' A leftover tempB.txt is deleted so the check after the thread reflects only this run.
        If System.IO.File.Exists(FNAME) = True Then
            System.IO.File.Delete(FNAME)
        End If
        Dim processA As New Thread(AddressOf GETDIF)
        processA.Start()
        ' The result is read only if tempB.txt exists once this delay ends and the helper
        ' thread has finished; otherwise Plots(5) keeps its old data.
        Thread.Sleep(BackgroundCorrectionDelay)
        processA.Join()
        If File.Exists(App_Path() & "\Tools\tempB.txt") Then

            ScatterGraph1.Plots(5).ClearData()

            Dim strArray() As String = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            Dim i As Integer = 0
            Dim Mulfactor As Double
            ' GetMax runs before CurrentSpectrumMax is read for the scaling below.
            GetMax()
            For Each myitem As String In strArray
                ' The first line of tempB.txt is skipped; line i pairs with X(i-1), so the second
                ' line goes with the first X value.
                If i > 0 Then ScatterGraph1.Plots(5).PlotXYAppend(X(i - 1), myitem)
                i = i + 1
            Next
            age = ScatterGraph1.Plots(5).GetYData
            X = ScatterGraph1.Plots(5).GetXData
            Dim max As Double = 0
            For j As Integer = 0 To UBound(age)
                If age(j) > max Then
                    max = age(j)
                End If
            Next
            ' Scales the curve so its largest value equals CurrentSpectrumMax; a peak of 0.5 with
            ' CurrentSpectrumMax 2000 gives Mulfactor 4000, so 0.5 plots at 2000.
            Mulfactor = CurrentSpectrumMax / max

            'back to Display 
            ScatterGraph1.Plots(5).ClearData()

            For j As Integer = 0 To UBound(age)
                age(j) = age(j) * Mulfactor
                ScatterGraph1.Plots(5).PlotXYAppend(X(j), age(j))
            Next

        End If

        FNAME = App_Path() & "\Tools\tempB.txt"
        ' Removing tempB.txt again keeps the next call from picking up this result.
        If System.IO.File.Exists(FNAME) = True Then
            System.IO.File.Delete(FNAME)
        End If
        ' Plot 5 is shown even when no result was read, with whatever data it still holds.
        ScatterGraph1.Plots(5).Visible = True
    End Sub
End Class
