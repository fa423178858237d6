' Handles the spectrum window's menu and toolbar commands. These copy and paste spectrum files
' through a staging file in the Tools folder, merge a selected plot into the primary spectrum,
' open the acquisition, prescan and FTIR forms, and switch between software modes with their
' reference databases. The handlers share form-level state such as ReadDir, CopiedFileName,
' SelectedPlot, PrimarySpectrum, SoftwareMode and DatabaseName. Copy must run before Paste:
' copying writes Tools\Copy.txt, records the name and enables Paste, and pasting uses up both and
' disables itself. Mode switches hide the graph and lock the reference lists while the database
' changes, then undo both.
Imports System.IO
Imports NationalInstruments.UI
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Text

Imports System.Environment
Imports System.Data.OleDb
Imports System.Data.Common
Imports NationalInstruments
Imports NationalInstruments.UI.WindowsForms
Imports System.Security.Permissions
Imports System.Security.AccessControl
Imports System.Runtime.InteropServices
Imports Thorlabs.PM100D_32.Interop
Imports System.Runtime.CompilerServices

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

#Region "Menu Strip"

    ''' <summary>
    ''' Stages the selected file as Tools\Copy.txt. Any earlier staged copy is deleted first because
    ''' File.Copy without overwrite throws when the destination exists. If the source file is
    ''' missing, the name is still recorded and Paste enabled, but nothing is staged, so a later
    ''' Paste does nothing.
    ''' </summary>
    Private Sub CopyToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        Dim Src As String
        Dim Dst As String

        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("No file was selected for copy", , "Notice")
        Else
            ' Only the first selected item is used when several are selected.
            CopiedFileName = ListView1.SelectedItems.Item(0).Text
            Src = ReadDir & "\" & CopiedFileName
            Dst = App_Path() & "\Tools\Copy.txt"
            If File.Exists(Dst) Then
                File.Delete(Dst)
            End If
            If File.Exists(Src) Then
                File.Copy(Src, Dst)
            End If
            PasteToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' ReadDir is read at paste time, so the staged file lands in whichever folder is current then,
    ''' under its original name. An empty CopiedFileName or a missing staged file makes this a
    ''' no-op. On a name clash nothing is deleted, so the staged copy survives for a paste into
    ''' another folder.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If My.Computer.FileSystem.FileExists(App_Path() & "\Tools\Copy.txt") = True Then
            If Not (CopiedFileName) = "" Then
                If Not My.Computer.FileSystem.FileExists(ReadDir & "\" & CopiedFileName) Then
                    File.Copy(App_Path() & "\Tools\Copy.txt", ReadDir & "\" & CopiedFileName)
                    File.Delete(App_Path() & "\Tools\Copy.txt")
                    CopiedFileName = ""
                    PasteToolStripMenuItem.Enabled = False
                    Thread.Sleep(250)
                    RefreshMySpectraFolderList()
                Else
                    MsgBox("A file with the same name already exists in this folder.", , "Notice.")
                End If
            End If
        End If
    End Sub

    Private Sub CreateNewFolderToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CreateNewFolderToolStripMenuItem.Click
        NewFolder.Owner = Me
        NewFolder.Show()
    End Sub

    ''' <summary>
    ''' Concatenates the selected plot's points onto the primary spectrum, then empties the selected
    ''' plot and removes its peak finds. Both data sets are read before ClearData, which discards
    ''' them. Only the first X values decide the order, with no sorting or overlap removal. Example:
    ''' if the selected plot starts at 400 and the primary at 700, the selected points come first,
    ''' then the primary points.
    ''' </summary>
    Private Sub JoinSelectedPlotToCurrentSpectrumToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles JoinSelectedPlotToCurrentSpectrumToolStripMenuItem.Click
        Dim SelectedPlotLaserLineColor As Color
        Dim CurrentXvalues, CurrentYvalues, SelectedPlotXValues, SelectedPlotYValues As Object
        SelectedPlotYValues = CType(ScatterGraph1.Plots.Item(SelectedPlot), XYPlot).GetYData
        SelectedPlotXValues = CType(ScatterGraph1.Plots.Item(SelectedPlot), XYPlot).GetXData
        CurrentYvalues = CType(ScatterGraph1.Plots.Item(PrimarySpectrum), XYPlot).GetYData
        CurrentXvalues = CType(ScatterGraph1.Plots.Item(PrimarySpectrum), XYPlot).GetXData
        ScatterGraph1.Plots.Item(PrimarySpectrum).ClearData()
        ClearPeakFindsOfPlot(SelectedPlot)
        ScatterGraph1.Plots.Item(SelectedPlot).ClearData()
        If SelectedPlotXValues(0) < CurrentXvalues(0) Then
            For i As Integer = 0 To UBound(SelectedPlotXValues)
                ScatterGraph1.Plots.Item(PrimarySpectrum).PlotXYAppend(SelectedPlotXValues(i), SelectedPlotYValues(i))
            Next
            For i As Integer = 0 To UBound(CurrentXvalues)
                ScatterGraph1.Plots.Item(PrimarySpectrum).PlotXYAppend(CurrentXvalues(i), CurrentYvalues(i))
            Next
        Else
            For i As Integer = 0 To UBound(CurrentXvalues)
                ScatterGraph1.Plots.Item(PrimarySpectrum).PlotXYAppend(CurrentXvalues(i), CurrentYvalues(i))
            Next
            For i As Integer = 0 To UBound(SelectedPlotXValues)
                ScatterGraph1.Plots.Item(PrimarySpectrum).PlotXYAppend(SelectedPlotXValues(i), SelectedPlotYValues(i))
            Next
        End If
        SelectedPlotLaserLineColor = CType(ScatterGraph1.Plots.Item(SelectedPlot), Plot).LineColor
        ' Clears the custom snapshot flag and its two data slots for the emptied plot, so snapshot
        ' annotations rebuilt below no longer reference it.
        If CustomSnapShots(SelectedPlot, 0) = True Then
            CustomSnapShots(SelectedPlot, 0) = False
            CustomSnapShots(SelectedPlot, 1) = VariantType.Null
            CustomSnapShots(SelectedPlot, 2) = VariantType.Null
        End If
        RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSaturationWarning()
        RefreshSnapShotAnnotations()
        ' Simulates a click so ToolStripButton11's handler runs after the merge.
        ToolStripButton11.PerformClick()
    End Sub

    Private Sub ThermoelectricCoolingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ThermoelectricCoolingToolStripMenuItem.Click
        Thermo.Owner = Me
        Thermo.Show()
    End Sub

    Private Sub Open12VOutWithShutterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Open12VOutWithShutterToolStripMenuItem.Click
        ' Keeps the menu check mark and the Open12VOutWithShutter flag in step by flipping both
        ' together.
        If Open12VOutWithShutterToolStripMenuItem.Checked = True Then
            Open12VOutWithShutterToolStripMenuItem.Checked = False
            Open12VOutWithShutter = False
        Else
            Open12VOutWithShutterToolStripMenuItem.Checked = True
            Open12VOutWithShutter = True
        End If
    End Sub

    Private Sub AutoScanUVVisNirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AutoScanUVVisNirToolStripMenuItem.Click
        UVNWiz.Owner = Me
        UVNWiz.Show()
    End Sub

    ''' <summary>
    ''' The prescan step defaults to 3 and is overridden by Settings/PreScanStep only in UVN mode,
    ''' when a spectrometer is connected and Tools holds an ini named after it. The X axis is set to
    ''' the wavelength span from FirstPixelOfTheSpectrometer to the last pixel before either wizard
    ''' starts. With btnXenon checked the Probe wizard runs instead of PreScan.
    ''' </summary>
    Public Sub PreScanuvvisnirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PreScanuvvisnirToolStripMenuItem.Click
        Dim PreScanTime As Integer = 3

        ' The ini object starts with no file name; a name is set and read only when the
        ' spectrometer's ini exists, so otherwise the default of 3 stands.
        Dim INI As New IniFile("")

        If SoftwareMode = "UVN" Then
            If Not ConnectedSpectrometer = "" Then
                SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
                If SpectrometerSpesificIniFileExists = True Then
                    INI.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
                    PreScanTime = INI.GetInteger("Settings", "PreScanStep", 3)
                End If
            End If
        End If

        Dim wavelengths() As Double = wrapper.getWavelengths(spectrometerIndex)
        Dim Start1 As Double = wavelengths(FirstPixelOfTheSpectrometer)
        Dim End1 As Double = wavelengths(UBound(wavelengths))

        CType(CType(ScatterGraph1, WindowsForms.XYGraph).XAxes.Item(0), Scale).Range = New Range(Start1, End1)
        CType(CType(ScatterGraph1, WindowsForms.XYGraph).XAxes.Item(0), Axis).Caption = "Wavelength (nm)"

        If btnXenon.Checked = True Then
            Probe.Owner = Me
            Probe.Show()
            Probe.ProbeWizard()
        Else
            AutoScanIsInitiated = False
            PreScan.Owner = Me
            PreScan.Show()
            ' Hides the PreScan controls not used in this exposure-time search, leaving only the
            ' waiting message.
            PreScan.Label5.Visible = False
            PreScan.CheckBoxFast.Visible = False
            PreScan.PanelR.Visible = False
            PreScan.PanelP.Visible = False
            PreScan.Button2.Visible = False
            PreScan.Button3.Visible = False
            PreScan.Label1.Text = "Finding exposure time. Please wait."
            PreScan.Label8.Visible = False
            PreScan.Label4.Visible = False
            PreScan.Label6.Visible = False
            PreScan.Label7.Visible = False
            PreScan.Label9.Visible = False
            PreScan.Label10.Visible = False
            PreScan.Label11.Visible = False
            PreScan.Label13.Visible = False
            PreScan.Refresh()

            AutoScanType = PreScanTypePL
            ' When the spectrometer's minimum integration time exceeds 10000, fixed arguments 10
            ' and 100 replace the configured step and 10.
            If wrapper.getMinimumIntegrationTime(spectrometerIndex) > 10000 Then
                PreScan.PreScanWizard(PreScanTypePL, 10, 100)
            Else

                PreScan.PreScanWizard(PreScanTypePL, PreScanTime, 10)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Source and Sample acquisitions share the Full form and are told apart by its caption and the
    ''' tag string passed to AcquireSpectrum; the average count comes from NumericUpDownAverages.
    ''' </summary>
    Public Sub ScanSourceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ScanSourceToolStripMenuItem.Click
        Full.Owner = Me
        Full.Show()
        Full.Text = "ScanSource"
        Full.Label2.Text = "Acquiring light source spectrum"
        Full.AcquireSpectrum(Convert.ToInt32(NumericUpDownAverages.Value), "Source")
    End Sub

    Public Sub ScanSampleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ScanSampleToolStripMenuItem.Click
        Full.Owner = Me
        Full.Show()
        Full.Text = "ScanSample"
        Full.Label2.Text = "Acquiring sample spectrum"
        Full.AcquireSpectrum(Convert.ToInt32(NumericUpDownAverages.Value), "Sample")
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        FileItemChanged()
    End Sub

    ''' <summary>
    ''' Any tab change locks the reference lists and NM-axis refreshing; this handler does not
    ''' unlock them.
    ''' </summary>
    Private Sub TabControl1_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ReferenceListsLocked = True
        RefreshNMAxisLocked = True
    End Sub

#End Region

    Private Sub MD5CalculatorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MD5CalculatorToolStripMenuItem.Click
        MD5Calculator.Show()
    End Sub

    Private Sub LatestRamanSearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LatestRamanSearchToolStripMenuItem.Click
        ' Shows the stored search duration in seconds with six decimals.
        MsgBox(LatestRamanSearchTime.TotalSeconds.ToString("0.000000"))
    End Sub

    Private Sub JadepeaksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JadepeaksToolStripMenuItem.Click
        ' Places labels on plot 0 at a fixed list of X positions.
        CreatePlotLabel(0, 641)
        CreatePlotLabel(0, 828)
        CreatePlotLabel(0, 921)
        CreatePlotLabel(0, 1114)
        CreatePlotLabel(0, 1187)
        CreatePlotLabel(0, 1298)
        CreatePlotLabel(0, 1251)
        CreatePlotLabel(0, 1233)
        CreatePlotLabel(0, 1459)
        CreatePlotLabel(0, 1607)
        CreatePlotLabel(0, 2716)
        CreatePlotLabel(0, 2760)
        CreatePlotLabel(0, 2874)
        CreatePlotLabel(0, 2932)
        CreatePlotLabel(0, 2965)
        CreatePlotLabel(0, 3068)
        CreatePlotLabel(0, 3213)

    End Sub

    Private Sub LatestPLSearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LatestPLSearchToolStripMenuItem.Click
        MsgBox(LatestPLSearchTime.TotalSeconds.ToString("0.000000"))
    End Sub

    Private Sub InitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InitToolStripMenuItem.Click


        dl_UsbShw()

    End Sub


    ''' <summary>
    ''' Subtracts a scaled standard from plot 0 inside the inclusive X range 4900 to 5800. Two text
    ''' files are read one number per line into arrays with slots 0 to 1100. The second-derivative
    ''' command is then run, and plot 5 supplies its result. The k-th in-range sample point pairs
    ''' with line k of each file and with plot 5's point at the same index. Plot 5 must therefore
    ''' hold at least as many points as plot 0, in matching order.
    ''' </summary>
    Private Sub WaterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WaterToolStripMenuItem.Click
        Dim y As Double
        Dim SampleYValues, SampleXValues, StandardXValues, StandardYValues As Object
        Dim StandardWavelength() As Double
        Dim StandardIntensity() As Double
        Dim StandardSample As Double

        ' The sample data is captured before the second-derivative click, so it reflects plot 0 as
        ' it was beforehand.
        SampleYValues = CType(ScatterGraph1.Plots.Item(0), XYPlot).GetYData
        SampleXValues = CType(ScatterGraph1.Plots.Item(0), XYPlot).GetXData

        ReDim StandardWavelength(1100)
        Using sr As New StreamReader(App_Path() & "\Tools\W4900_4b_2nd.txt")

        Dim ii As Integer = 0
        Do While sr.Peek() <> -1
            ' Each line is converted implicitly to Double, so a non-numeric line raises a
            ' conversion error.
            StandardWavelength(ii) = sr.ReadLine
            ii = ii + 1
        Loop
        End Using


        ReDim StandardIntensity(1100)

        Using zr As New StreamReader(App_Path() & "\Tools\W4900_4_B.txt")

        Dim jj As Integer = 0
        Do While zr.Peek() <> -1
            StandardIntensity(jj) = zr.ReadLine
            jj = jj + 1
        Loop
        End Using

        ' Running the second-derivative handler fills plot 5, which is read immediately after.
        Calculate2ndDiffToolStripMenuItem.PerformClick()
        CType(ScatterGraph1.Plots(5), XYPlot).Visible = True
        StandardYValues = CType(ScatterGraph1.Plots(5), XYPlot).GetYData
        StandardXValues = CType(ScatterGraph1.Plots(5), XYPlot).GetXData


        Dim jjj As Integer = 0
        For i As Integer = 0 To UBound(SampleYValues)
            If (SampleXValues(i) >= 4900 And SampleXValues(i) <= 5800) Then
                ' Zero values in plot 5 are replaced by 1e-7 to avoid dividing by zero.
                If StandardYValues(i) = 0 Then
                    StandardYValues(i) = 0.0000001
                End If
                ' Example: a first-file value of 2 over a plot 5 value of 0.5 gives y = 4; a
                ' second-file value of 3 then gives 12, which is subtracted from the sample point.
                y = StandardWavelength(jjj) / StandardYValues(i)
                StandardSample = StandardIntensity(jjj) * y

                SampleYValues(i) = (SampleYValues(i) - StandardSample)
                jjj = jjj + 1
            End If
        Next


        ' Plot 0 is rebuilt from the modified arrays, including the points outside the range,
        ' which are left unchanged.
        ScatterGraph1.Plots.Item(0).ClearData()
        For i As Integer = 0 To UBound(SampleXValues)
            ScatterGraph1.Plots.Item(0).PlotXYAppend(SampleXValues(i), SampleYValues(i))
        Next
        CType(ScatterGraph1.Plots(5), XYPlot).Visible = True

        ScatterGraph1.Refresh()


    End Sub

    Private Sub RunAveragedToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RunAveragedToolStripMenuItem.Click
        FTIRScan.Show()
    End Sub

    Private Sub ToolStripButtonFTIRBackground_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFTIRBackground.Click
        ' If the FTIRScan form's handle already exists, the click does nothing; otherwise it shows
        ' the form and starts a threaded scan with argument 0.
        If FTIRScan.IsHandleCreated = True Then

        Else
            FTIRScan.Owner = Me
            FTIRScan.Show()
            FTIRScan.ScanFTIRSpectrumThreaded(0)
        End If

    End Sub
    ''' <summary>
    ''' Does nothing when already in Raman mode. Holding Shift makes the user pick the database
    ''' file; otherwise the configured name is loaded from the application folder. The graph stays
    ''' hidden and the reference lists locked until the database, match percentages and skin have
    ''' all been switched.
    ''' </summary>
    Public Sub RamanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RamanToolStripMenuItem.Click
        If SoftwareMode = "Ram" Then
        Else
            ScatterGraph1.Visible = False
            ReferenceListsLocked = True
            Dim INI As New IniFile(App_Path() & "\QuavaLia.ini")
            ' The Raman database name comes from QuavaLia.ini, with "(none)" when the key is
            ' missing.
            DatabaseName = INI.GetString("Database", "Name", "(none)")

            If My.Computer.Keyboard.ShiftKeyDown Then
                AskDatabaseFile()
            Else
                ChangeDataBase(App_Path, DatabaseName)
            End If
            CleanMatchPercentages()
            ModifySkin("R", True)
            ReferenceListsLocked = False
            ScatterGraph1.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Mirrors the Raman switch for UVN mode, but uses a fixed database name instead of reading it
    ''' from the ini file.
    ''' </summary>
    Public Sub UVVisNIRToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles UVVisNIRToolStripMenuItem1.Click
        If SoftwareMode = "UVN" Then
        Else
            ScatterGraph1.Visible = False

            ReferenceListsLocked = True
            DatabaseName = "SelladexSphere.accdb"
            If My.Computer.Keyboard.ShiftKeyDown Then
                AskDatabaseFile()
            Else
                ChangeDataBase(App_Path, DatabaseName)
            End If
            CleanMatchPercentages()
            ModifySkin("U", True)
            ReferenceListsLocked = False
            ScatterGraph1.Visible = True
        End If

    End Sub
End Class
