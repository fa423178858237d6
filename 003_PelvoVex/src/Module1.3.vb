' Holds spectrometer helper routines that act on the main Scan form and module-level state. They
' cover spectrum maths on the graph, loading a per-device intensity calibration file and encoding
' laser-power values for the I2C bus. They also keep a per-mode temporary folder for undo, drive
' the SaveSpectrum form unseen to write files, fill the file browser list, and switch controls on
' or off with the connection. ConnectedSpectrometer, spectrometerIndex, AverageRange, SoftwareMode
' and ReadDir are the shared state that ties these routines together.
Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Bitmap
Imports Microsoft.VisualBasic
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.Font
Imports iTextSharp.text.pdf
Imports System.Data.SqlClient
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports Microsoft.VisualBasic.PowerPacks

Partial Module Module1
    
    ''' <summary>
    ''' Reads the X and Y arrays of plot PlotNumberIn, applies the Kubelka-Munk function
    ''' (1-R)^2/(2R) to each Y value, and redraws plot PlotNumberOut point by point from those
    ''' arrays. For example, R = 0.5 gives 0.25 / 1 = 0.25, and R = 0.2 gives 0.64 / 0.4 = 1.6.
    ''' </summary>
    Public Sub KubelkaMunk(PlotNumberIn, PlotNumberOut, OutPlotVisible)
        Dim MyY As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetYData
        Dim MyX As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetXData
        'Kubelka - Munk transformation
        Dim ArraySize = UBound(MyY)

        For pixel = 0 To ArraySize
            MyY(pixel) = ((1 - MyY(pixel)) ^ 2) / (2 * MyY(pixel))
        Next

        ' The output plot is emptied first so that PlotXYAppend builds a fresh curve rather than
        ' extending the old one.
        Scan.ScatterGraph1.Plots(PlotNumberOut).ClearData()

        'Draws the new values in the plot
        For pixel = 0 To ArraySize
            Scan.ScatterGraph1.Plots(PlotNumberOut).PlotXYAppend(MyX(pixel), MyY(pixel))
        Next

        If OutPlotVisible = True Then
            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = True
        Else
            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Sets the module-level AverageRange by rounding the averages count up to a fixed bucket, and
    ''' only when box-car smoothing is 0; any box-car value forces 0. For example, 50 averages gives
    ''' 60, 12 gives 12 and 130 gives 150. An averages value of 0 matches no branch, so AverageRange
    ''' keeps whatever it held before.
    ''' </summary>
    Public Sub IntensityCalibrationFileName()

        If Scan.NumericUpDownBoxCar.Value = 0 Then

            If Scan.NumericUpDownAverages.Value >= 150 Then AverageRange = 150
            If Scan.NumericUpDownAverages.Value >= 121 Then AverageRange = 150
            If Scan.NumericUpDownAverages.Value >= 76 And Scan.NumericUpDownAverages.Value <= 120 Then AverageRange = 100
            If Scan.NumericUpDownAverages.Value >= 46 And Scan.NumericUpDownAverages.Value <= 75 Then AverageRange = 60
            If Scan.NumericUpDownAverages.Value >= 28 And Scan.NumericUpDownAverages.Value <= 45 Then AverageRange = 30
            If Scan.NumericUpDownAverages.Value >= 24 And Scan.NumericUpDownAverages.Value <= 27 Then AverageRange = 25
            If Scan.NumericUpDownAverages.Value >= 19 And Scan.NumericUpDownAverages.Value <= 23 Then AverageRange = 20
            If Scan.NumericUpDownAverages.Value >= 14 And Scan.NumericUpDownAverages.Value <= 18 Then AverageRange = 15
            If Scan.NumericUpDownAverages.Value >= 11 And Scan.NumericUpDownAverages.Value <= 13 Then AverageRange = 12
            If Scan.NumericUpDownAverages.Value >= 9 And Scan.NumericUpDownAverages.Value <= 10 Then AverageRange = 10
            If Scan.NumericUpDownAverages.Value = 8 Then AverageRange = 8
            If Scan.NumericUpDownAverages.Value = 7 Then AverageRange = 7
            If Scan.NumericUpDownAverages.Value >= 1 And Scan.NumericUpDownAverages.Value <= 6 Then AverageRange = 6

        Else

            AverageRange = 0

        End If

    End Sub

    Public Sub ReadIntensityCalibrationFile()

        ' With no spectrometer connected, as after DisableAllSpectrometerRelatedControls, the
        ' routine does nothing and the status text is left unchanged.
        If ConnectedSpectrometer = "" Then
        Else

            Dim ICFile As String

            If AverageRange = 0 Then
                ICFile = App_Path() & "\Tools\ICALIB_BC" & Scan.NumericUpDownBoxCar.Value & "_" & Scan.wrapper.getSerialNumber(spectrometerIndex) & ".txt"
            Else
                ICFile = App_Path() & "\Tools\ICALIB_BC" & Scan.NumericUpDownBoxCar.Value & "_A" & AverageRange & "_" & Scan.wrapper.getSerialNumber(spectrometerIndex) & ".txt"
            End If

            ICFile = App_Path() & "\Tools\ICALIB_BC" & Scan.NumericUpDownBoxCar.Value & "_" & Scan.wrapper.getSerialNumber(spectrometerIndex) & ".txt"

            Dim ICFileOld As String = App_Path() & "\Tools\ICALIB_" & Scan.wrapper.getSerialNumber(spectrometerIndex) & ".txt"
            If System.IO.File.Exists(ICFile) Then
                Dim reader As New System.IO.StreamReader(ICFile)
                Dim data = reader.ReadToEnd()
                ' The text is split on CR only, and each line's LF is stripped below. The loop
                ' stops at UBound-1, so the segment after the last CR is skipped.
                Dim lines As String() = data.Split(New [String](vbCr, 1))
                reader.Close()
                Dim Counter As Integer = 0
                Dim ICWave() As Double
                Dim ICIntensity() As Double
                Dim values As Object()
                Dim Text As String

                For lineNumber = 0 To UBound(lines) - 1
                    Text = lines(lineNumber)
                    Text = Replace(Text, vbLf, "")
                    Text = Replace(Text, vbCrLf, "")
                    Text = Replace(Text, vbCr, "")
                    Text = Trim(Text)
                    ' Lines beginning with # are skipped. Every other line must have at least two
                    ' comma-separated fields, a wavelength followed by an intensity, each parsed
                    ' with Val.
                    If Left(Text, 1) = "#" Then   'remove lines starting with # (comment)
                    Else
                        ReDim Preserve ICWave(0 To Counter)
                        ReDim Preserve ICIntensity(0 To Counter)
                        values = Split(Text, ",")
                        ICWave(Counter) = Val(Trim(CStr(values(0))))
                        ICIntensity(Counter) = Val(Trim(CStr(values(1))))
                        Counter = Counter + 1
                    End If
                Next

                Dim ICName As String = ""
                For multiSpecPixel = 0 To UBound(ICWave)
                    ' Only the intensities are kept, in column 7 of CurrentSpectrum, offset by the
                    ' spectrometer's first pixel. With FirstPixelOfTheSpectrometer = 1024, data
                    ' row 0 goes to CurrentSpectrum(1024, 7). The wavelength column only sets how
                    ' many rows are copied.
                    CurrentSpectrum((multiSpecPixel + FirstPixelOfTheSpectrometer), 7) = ICIntensity(multiSpecPixel)
                Next

                IntensityCalibrationExists = True

                ' The file counts as loaded either way; UseIntensityCalibration only decides
                ' whether the status bar reports it as active.
                If UseIntensityCalibration Then
                    Scan.ToolStripStatusIntensityCalibrationFileLoaded.Text = "Intensity calibration: Active"
                Else
                    Scan.ToolStripStatusIntensityCalibrationFileLoaded.Text = "Intensity calibration: Not in use"
                End If
            Else
                IntensityCalibrationExists = False
                Scan.ToolStripStatusIntensityCalibrationFileLoaded.Text = "Intensity calibration: Not found"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Turns a percentage of the 3.32 V controller maximum into a 0-255 step count scaled to the
    ''' supply voltage, and also sets the module-level ControllerMaxOutputVoltage. For example, 50 %
    ''' at 3.32 V gives 1.66 * 255 / 3.32 = 127.5, which Math.Round rounds to the even value 128. An
    ''' InputVoltage of 0 divides to infinity, and CInt then throws an overflow.
    ''' </summary>
    Public Function NumberToSendToI2CController(ByVal Percentage As Integer, ByVal InputVoltage As Double) As Integer
        ControllerMaxOutputVoltage = 3.32
        Dim MaxControllerNumber = 255
        Dim VoltageToSet As Double
        VoltageToSet = ControllerMaxOutputVoltage / 100 * Percentage
        NumberToSendToI2CController = CInt(Math.Round(VoltageToSet * MaxControllerNumber / InputVoltage))
    End Function

    Public Sub UndoTmp()
        'Receives last file in tmp and opens it. It is re-saved when the spectrum is turned on/off in the datagrid

        'Finds folder under different modes
        Dim DirectoryString As String = ""
        ' Any SoftwareMode other than these three leaves the path empty, so Directory.Exists fails
        ' and nothing is undone.
        If SoftwareMode = "FTIR" Then DirectoryString = App_Path() & "/Tools/tmp/SelladexFtir"
        If SoftwareMode = "Ram" Then DirectoryString = App_Path() & "/Tools/tmp/QuavaLia"
        If SoftwareMode = "UVN" Then DirectoryString = App_Path() & "/Tools/tmp/SelladexSphere"
        Dim Filename As String
        Dim FilenameAndPath As String = ""
        Dim TemporaryPath As String = ""
        Dim NumberOfFiles As Integer = 0
        ' Nothing for a Date is Date.MinValue, so the first file read is always newer.
        Dim LastWriteTime As Date = Nothing
        If Directory.Exists(DirectoryString) Then
            Dim Files() As String = Directory.GetFiles(DirectoryString)
            Array.Sort(Files)
            For Each f As String In Files
                ' NumberOfFiles counts how often a newer file replaced the current choice while
                ' walking the sorted names, not how many files the folder holds. Because StoreTmp
                ' names files by timestamp, name order usually matches write order.
                If System.IO.File.GetLastWriteTime(f) > LastWriteTime Then
                    LastWriteTime = System.IO.File.GetLastWriteTime(f)
                    FilenameAndPath = f
                    NumberOfFiles += 1
                End If
            Next
        End If

        If FilenameAndPath = "" Then
        Else
            Filename = System.IO.Path.GetFileName(FilenameAndPath)
            ' The newest snapshot is opened and then deleted, so each call steps back by one saved
            ' state; Undo is switched off when at most one newer file was seen.
            Scan.OpenFile(DirectoryString, Filename, True)
            System.IO.File.Delete(FilenameAndPath)
            If NumberOfFiles = 1 Or NumberOfFiles = 0 Then Scan.UndoToolStripMenuItem.Enabled = False
        End If

    End Sub

    Public Sub ClearTmp()
        'Delete tmp directory

        'Finds folder under different modes
        Dim DirectoryString As String = ""
        If SoftwareMode = "FTIR" Then DirectoryString = App_Path() & "/Tools/tmp/SelladexFtir"
        If SoftwareMode = "Ram" Then DirectoryString = App_Path() & "/Tools/tmp/QuavaLia"
        If SoftwareMode = "UVN" Then DirectoryString = App_Path() & "/Tools/tmp/SelladexSphere"

        If Directory.Exists(DirectoryString) Then
            ' Only files are deleted; subfolders and the folder itself remain.
            For Each f As String In Directory.GetFiles(DirectoryString)
                System.IO.File.Delete(f)
            Next
        End If

    End Sub

    Public Sub StoreTmp()
        'Saves spectrum under tmp folder (without prompting for year, month and day). Called after each scan

        'Finds folder under different modes
        Dim DirectoryString As String = ""
        If SoftwareMode = "FTIR" Then DirectoryString = App_Path() & "/Tools/tmp/SelladexFtir"
        If SoftwareMode = "Ram" Then DirectoryString = App_Path() & "/Tools/tmp/QuavaLia"
        If SoftwareMode = "UVN" Then DirectoryString = App_Path() & "/Tools/tmp/SelladexSphere"

        'Filename = date with minutes and seconds
        Dim Filename As String = DateTime.Now.ToString("yyyyMMdd") & "_" & DateTime.Now.ToString("HHmmssffffff")

        'Opens save form in 0 opacity (transparent) and clicks on save button
        SaveSpectrum.Opacity = 0
        SaveSpectrum.Show()
        ' The form is shown and loaded before its name and folder boxes are filled, so the values
        ' written here are the ones in place when Button1 is clicked to save.
        SaveSpectrum.SaveSpectrumLoadData()
        SaveSpectrum.TextBoxAutoScanFileName.Text = Filename
        SaveSpectrum.TextBoxFolder.Text = DirectoryString
        SaveSpectrum.Button1.PerformClick()

        Scan.UndoToolStripMenuItem.Enabled = True

    End Sub

    Public Sub AutoSave()

        'Saves spectrum under autosave folder with date and time in the name of the file (year, month, day, hour, minutes, seconds)

        'Filename
        Dim Filename As String = DateTime.Now.ToString("yyyyMMdd") & "_" & DateTime.Now.ToString("HHmmss")

        'Opens save form in 0 opacity (transparent) and clicks on save button
        SaveSpectrum.Opacity = 0
        SaveSpectrum.Show()

        SaveSpectrum.SaveSpectrumLoadData()

        SaveSpectrum.TextBoxAutoScanFileName.Text = "AutoSave " & Filename
        SaveSpectrum.TextBoxFolder.Text = ReadDir
        SaveSpectrum.Button1.PerformClick()

    End Sub

    Public Sub AutoSave_DeleteOldest()

    End Sub

    Public Function AdjustLaserPower(ByVal AdjValue As Short) As Integer

        Dim adjustment As Short = AdjValue
        Dim i2cAddress As Short = &H4C
        i2cAddress = &H62

        ' CByte throws if AdjValue is outside 0-255. Byte shifts drop the bits moved out, so for
        ' 171 (&HAB) the first byte is &H0A and the second is &HB0.
        Dim i2cBytesToWrite1 As Byte = CByte(adjustment) >> 4
        Dim i2cBytesToWrite2 As Byte = CByte(adjustment) << 4

        'Construct the command.
        Dim command = New SByte() {ConvertToSByte(i2cBytesToWrite1), ConvertToSByte(i2cBytesToWrite2)}
        Dim bytesLength As Short = CShort(command.Length)
        Dim i2cBus As OmniDriver.NETI2CBus = Scan.wrapper.getFeatureControllerI2CBus(spectrometerIndex)
        ' The bus call takes signed bytes, so the address, the length and both data bytes go
        ' through ConvertToSByte. The function returns 1 only when setI2CBytes reports 1, and 0
        ' otherwise.
        If (Scan.wrapper.getWrapperExtensions().setI2CBytes(i2cBus, ConvertToSByte(i2cAddress), ConvertToSByte(bytesLength), command) = 1) Then
            AdjustLaserPower = 1
        Else
            AdjustLaserPower = 0
        End If

        Return AdjustLaserPower

    End Function

    ''' <summary>
    ''' Keeps the low 8 bits and maps 128-255 onto -128 to -1 with the same bit pattern. For
    ''' example, &amp;HB0 = 176 becomes (176 And 127) - 128 = -80.
    ''' </summary>
    Private Function ConvertToSByte(ByVal shortValue As Short) As SByte
        Dim unsignedValue = shortValue And &HFF
        If (unsignedValue > &H7F) Then
            Return CSByte((unsignedValue And &H7F) - &H80)
        Else
            Return CSByte(unsignedValue)
        End If
    End Function

    Public Sub RefreshMySpectraFolderList()

        Scan.Cursor = Cursors.WaitCursor
        Scan.ListView1.Items.Clear()
        ' The ".." entry is added before the folder is checked, so a missing ReadDir leaves a list
        ' holding only that entry. Image indexes mark the entries: 0 for folders, 1 for "..", 2
        ' for files.
        Scan.ListView1.Items.Add("..", 1)

        Dim myFolder As New System.IO.DirectoryInfo(ReadDir)

        If Not myFolder.Exists Then
            Scan.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            For Each myDirectory As System.IO.DirectoryInfo In myFolder.GetDirectories
                Scan.ListView1.Items.Add(myDirectory.Name, 0)
            Next
        Catch ex As Exception
            Scan.Cursor = Cursors.Default
            MsgBox("Access to this folder was denied. Check security settings.", MsgBoxStyle.Critical, "Notice")
            Exit Sub
        End Try

        Try
            For Each myFile As System.IO.FileInfo In myFolder.GetFiles
                ' The extension test is case-sensitive, so a file ending in .TXT is not listed.
                If myFile.Extension = ".txt" Or myFile.Extension = ".rruff" Or myFile.Extension = ".csv" Then
                    Scan.ListView1.Items.Add(myFile.Name, 2)
                End If
            Next
        Catch ex As Exception
            Scan.Cursor = Cursors.Default
            MsgBox("Access to this file was denied. Check security settings.", MsgBoxStyle.Critical, "Notice")
            Exit Sub
        End Try

        ' Freshly listed items have no selection, so the menu items that act on a chosen file are
        ' turned off. Paste stays on only while a copied file name is held.
        Scan.OpenAsNewSampleToolStripMenuItem.Enabled = False
        Scan.OpenAsSnapshotToolStripMenuItem.Enabled = False
        Scan.DeleteFileToolStripMenuItem.Enabled = False
        Scan.CopyToolStripMenuItem1.Enabled = False
        If Not CopiedFileName = "" Then
            Scan.PasteToolStripMenuItem.Enabled = True
        Else
            Scan.PasteToolStripMenuItem.Enabled = False
        End If
        Scan.CreateNewFolderToolStripMenuItem.Enabled = True

        Scan.Button10.Enabled = False
        Scan.Cursor = Cursors.Default

    End Sub

    Public Sub EnableAllSpectrometerRelatedControls()

        Scan.ToolStripButton12.Enabled = True
        Scan.ToolStripButton4.Enabled = True
        Scan.ToolStripButton2.Enabled = True
        Scan.ToolStripButton3.Enabled = True
        Scan.ToolStripButton7.Enabled = True
        Scan.ToolStripButton21.Enabled = True
        Scan.ToolStripButton19.Enabled = True
        Scan.ToolStripButton1.Enabled = True
        Scan.ToolStripbuttonScanSample.Enabled = True
        'enable direct button
        Scan.ToolStripButton20.Enabled = True

        'FTIR
        Scan.ToolStripButtonFTIRBackground.Enabled = True
        Scan.ToolStripbuttonScanSample.Enabled = True
        Scan.ToolStripButtonFTIRAdjust.Enabled = True

        'Main menu
        Scan.AcquireToolStripMenuItem.Enabled = True

    End Sub

    Public Sub DisableAllSpectrometerRelatedControls()

        'Step 1. Close other forms

        If Connecting.IsHandleCreated Then
            ' The Connecting form is closed only if its window handle exists, which avoids
            ' creating the form just to close it.
            Connecting.Close()
        End If

        'Step 2: disable toolstrip acquire/scan buttons
        Scan.ToolStripButton12.Enabled = False
        Scan.ToolStripButton4.Enabled = False
        Scan.ToolStripButton2.Enabled = False
        Scan.ToolStripButton3.Enabled = False
        Scan.ToolStripButton7.Enabled = False
        Scan.ToolStripButton21.Enabled = False
        Scan.ToolStripButton19.Enabled = False
        Scan.ToolStripButton1.Enabled = False
        Scan.AcquireToolStripMenuItem.Enabled = False
        Scan.ToolStripbuttonScanSample.Enabled = False
        'disable direct button
        Scan.ToolStripButton20.Enabled = False
        'Step 3: disable left lightsource subpanel
        Scan.LightsourcePanel.Enabled = False

        'Step3b: clear left panel
        Scan.ToolStripStatusLabelSpectrometer.Text = "Spectrometer: No connection"
        Scan.Celsiuslabel.Text = "Spectrometer temp: -"
        Scan.LabelCalibration.Text = "Laser calibration: -"
        Scan.ToolStripStatusIntensityCalibrationFileLoaded.Text = "Intensity calibration: Not in use"

        'Step 4. reset the connected spectrometer
        spectrometerIndex = -1
        ConnectedSpectrometerModel = ""
        ConnectedSpectrometer = ""


        'FTIR
        Scan.ToolStripButtonFTIRBackground.Enabled = False
        Scan.ToolStripbuttonScanSample.Enabled = False
        Scan.ToolStripButtonFTIRAdjust.Enabled = False

        Scan.ToolStripStatusLabelSpectrometer.Text = "Spectrometer: No connection"
        ConnectedSpectrometerModel = ""
        ConnectedSpectrometer = ""

        ' The dark-reference label wording depends on the mode, and any other mode leaves the
        ' label unchanged.
        If SoftwareMode = "Ram" Or SoftwareMode = "UVN" Then
            Scan.StatusDark.Text = "Dark spectrum: -"
        End If
        If SoftwareMode = "FTIR" Then
            Scan.StatusDark.Text = "Current Background: -"
        End If

    End Sub

End Module
