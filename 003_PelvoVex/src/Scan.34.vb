Imports System.Threading
Imports System.Reflection
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.UI
Imports System.Reflection.Emit


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the form into FTIR mode and returns at once if it is already in it. The graph stays
    ''' hidden and ReferenceListsLocked stays True until the database has been swapped, the match
    ''' percentages cleared and the skin rebuilt; both are restored only at the end.
    ''' </summary>
    Sub FTIRToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTIRToolStripMenuItem1.Click
        If SoftwareMode = "FTIR" Then Exit Sub
        ScatterGraph1.Visible = False
        ReferenceListsLocked = True
        DatabaseName = "SelladexFtir.accdb"
        ' Holding Shift while choosing the item lets the user pick a database through
        ' AskDatabaseFile. Otherwise the default FTIR database is loaded from the application
        ' folder.
        If My.Computer.Keyboard.ShiftKeyDown Then AskDatabaseFile() Else ChangeDataBase(App_Path(), DatabaseName)
        CleanMatchPercentages()
        ModifySkin("F", True)
        ReferenceListsLocked = False
        ScatterGraph1.Visible = True
    End Sub

    ''' <summary>
    ''' Connects the FTIR spectrometer. It closes the FTIR app window and shows the Connecting
    ''' dialog, then checks that the license ini exists and verifies its key. Next it reads the
    ''' acquisition settings, maps the chosen resolution to a device code and sends everything
    ''' through dl_SendParams. The controls, status label and title are then set from the return
    ''' code.
    ''' </summary>
    Sub ConnectFTIRspectrometerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectFTIRspectrometerToolStripMenuItem.Click
        Dim ConnectionReturnCode, CutLeft, CenterShift, LaserFill, LaserWaveLength, FilterChoice As Integer
        Dim Gain As Byte
        Dim MyLaserWavelengthAsDouble, MD, MW As Double
        Dim DirectionIdx As Integer
        Dim SampFreq As Double
        Dim FTIRResolution As Integer
        Dim FTIRMinWavenumberDisplayedInSpectrum, Zero_Filling As Integer

        If FTIRApp.IsHandleCreated Then FTIRApp.Close()

        Cursor = Cursors.WaitCursor

        Connecting.Owner = Me
        Connecting.Show()
        Connecting.Label2.Refresh()
        Connecting.Refresh()
        ' The Refresh calls paint the dialog, and the 0.7 s pause on the UI thread keeps it on
        ' screen before the work starts.
        Threading.Thread.Sleep(700)

        ' A missing license ini closes the whole form, not just this connection attempt.
        If My.Computer.FileSystem.FileExists(App_Path() & "\SelladexFtir.ini") = False Then
            MsgBox("FTIR license file was not found. Please find SelladexFtir.ini- file " _
                       & "from the supplied USB flash drive and copy it to software installation folder " _
                       & App_Path() & ". Then restart the software.", , "Notice!")
            ConnectedSpectrometer = ""
            DisableAllSpectrometerRelatedControls()
            ToolStripStatusLabelSpectrometer.Text = "Spectrometer: No connection."
            Hardware = ""
            Me.Close()
            Exit Sub
        End If

        ' Device and acquisition settings are read from the FTIR ini. The verified serial number
        ' is written into the general parameters ini.
        Dim GetFTIRshift As New IniFile(App_Path() & "\SelladexFtir.ini")
        Dim GetParams As New IniFile(App_Path() & "\QuavaLia.ini")

        ' Each value is read as a string and converted implicitly by VB when it is assigned to a
        ' numeric variable. A non-numeric entry raises an InvalidCastException.
        MW = GetFTIRshift.GetString("FTIR", "MinWavenumber", "450")
        MD = GetFTIRshift.GetString("FTIR", "MaxWavenumber", "7300")
        Hardware = GetFTIRshift.GetString("FTIR", "Hardware", "")
        HardwareKey = GetFTIRshift.GetString("USB", "FTIRKey", "(none)")
        ConnectedSpectrometer = GetFTIRshift.GetString("USB", "Device_Serial_Number", "")
        ' The connection goes ahead only if the stored key contains the MD5 hash of a fixed prefix
        ' joined to the serial number, which ties the key to that serial. On a match the serial is
        ' copied into the parameters ini; otherwise the controls are disabled and the method
        ' stops.
        If InStr(HardwareKey, getMD5Hash("korecmm2" & ConnectedSpectrometer)) > 0 Then
            GetParams.WriteString("USB", "Device_Serial_Number", ConnectedSpectrometer)
        Else
            ConnectedSpectrometer = ""
            DisableAllSpectrometerRelatedControls()
            Cursor = Cursors.Default
            Connecting.Close()
            MsgBox("FTIR license key not found.", , "Notice!")
            Exit Sub
        End If

        DirectionIdx = GetFTIRshift.GetString("FTIR", "DirectionIdx", "2")
        SampFreq = GetFTIRshift.GetString("FTIR", "SampFreq", "6.3")
        ' A sampling frequency above 19 is divided by ten. For example, 63 becomes 6.3, the
        ' default value.
        If SampFreq > 19 Then SampFreq = SampFreq / 10
        Gain = GetFTIRshift.GetString("FTIR", "Gain", "0")
        CutLeft = GetFTIRshift.GetString("FTIR", "CutPoints", "2000")
        CenterShift = GetFTIRshift.GetString("FTIR", "Centershift", "0")
        LaserFill = GetFTIRshift.GetString("FTIR", "LaserFill", "2")
        ' The ini key is read under the spelling "LaserWavelenght", so the ini file must use that
        ' same spelling.
        LaserWaveLength = GetFTIRshift.GetString("FTIR", "LaserWavelenght", "6788")
        MyLaserWavelengthAsDouble = LaserWaveLength
        Zero_Filling = GetFTIRshift.GetString("FTIR", "ZeroFillingFactor", "1")
        FilterChoice = GetFTIRshift.GetString("FTIR", "ApodNr", "5")

        ' The displayed resolutions 1, 2, 4, 8, 16 and 32 map to the device codes 1 to 6. Any
        ' other text leaves FTIRResolution at 0.
        If ComboBoxFTIRResolution.Text = "1" Then FTIRResolution = 1
        If ComboBoxFTIRResolution.Text = "2" Then FTIRResolution = 2
        If ComboBoxFTIRResolution.Text = "4" Then FTIRResolution = 3
        If ComboBoxFTIRResolution.Text = "8" Then FTIRResolution = 4
        If ComboBoxFTIRResolution.Text = "16" Then FTIRResolution = 5
        If ComboBoxFTIRResolution.Text = "32" Then FTIRResolution = 6
        ' This raises the same flag that the averages, resolution and result handlers set, and
        ' that the sample scan sets when the background does not match.
        FTIRAnyOfTheAcquisitionParametersHasChanged = True

        ConnectionReturnCode = dl_SendParams(FTIRResolution, DirectionIdx, SampFreq, Gain, CutLeft, CenterShift, LaserFill, LaserWaveLength)

        ' A return code of 0 counts as "no spectrometer found"; any other value counts as
        ' connected.
        If ConnectionReturnCode = 0 Then
            Cursor = Cursors.Default
            MsgBox("FTIR-spectrometer was not found. Please reconnect the USB-cable and try again.", , "Notice!")
            ConnectedSpectrometer = ""
            DisableAllSpectrometerRelatedControls()
            ToolStripStatusLabelSpectrometer.Text = "Spectrometer: No connection."
            Hardware = ""
            Connecting.Close()
        Else
            Cursor = Cursors.Default

            EnableAllSpectrometerRelatedControls()
            ToolStripStatusLabelSpectrometer.Text = "Spectrometer: Connected."

            ' The window title changes only when the Hardware entry matches this exact string.
            If Hardware = "SYRADEX SelladexFtir" Then Text = "Fabrikam Optics - SelladexFtir - Fourier Transform Infrared Spectrometer"

            Connecting.Label2.Text = "          Spectrometer connected"
            Connecting.Label2.ForeColor = Color.ForestGreen
            Connecting.Label2.Refresh()
            Connecting.Opacity = 100
            Connecting.Refresh()
            ' The green "connected" message stays up for 0.7 s before the dialog closes.
            Threading.Thread.Sleep(700)
            Connecting.Close()
        End If
    End Sub
    Private Sub NumericUpDownFTIRAverages_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownFTIRAverages.ValueChanged
        FTIRAnyOfTheAcquisitionParametersHasChanged = True
    End Sub
    Private Sub ComboBoxFTIRResolution_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFTIRResolution.SelectionChangeCommitted
        FTIRAnyOfTheAcquisitionParametersHasChanged = True
    End Sub

    ''' <summary>
    ''' Clips the Y values of the given plot to LatestCursorPosY, but only for points whose X lies
    ''' inside the visible X range. The plot is rebuilt by appending each point back in its original
    ''' order. For example, with a range of 400 to 4000 and a cursor Y of 0.8, the point (1000, 1.2)
    ''' becomes (1000, 0.8) and the point (5000, 1.2) is unchanged.
    ''' </summary>
    Sub CutYAxis(ByVal PlotNumber As Integer)
        Dim j As Integer
        Dim MYSuggestion1 As Double
        Dim MYSuggestion2 As Double
        Dim ImpulseY As Object
        Dim ImpulseX As Object

        Cursor = Cursors.WaitCursor

        MYSuggestion2 = ScatterGraph1.XAxes(0).Range.Minimum
        MYSuggestion1 = ScatterGraph1.XAxes(0).Range.Maximum

        ImpulseY = ScatterGraph1.Plots(PlotNumber).GetYData()
        ImpulseX = ScatterGraph1.Plots(PlotNumber).GetXData()
        ' Both arrays are copied out before ClearData so that the loop can append every point
        ' again.
        ScatterGraph1.Plots(PlotNumber).ClearData()

        For j = 0 To UBound(ImpulseX)
            If (ImpulseX(j) >= MYSuggestion2) And (ImpulseX(j) <= MYSuggestion1) Then
                If ImpulseY(j) >= LatestCursorPosY Then ImpulseY(j) = LatestCursorPosY
            End If
            ScatterGraph1.Plots(PlotNumber).PlotXYAppend(ImpulseX(j), ImpulseY(j))
        Next

        ScatterGraph1.Refresh()

        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Writes the primary spectrum to tempA.txt and runs GETNOI on a worker thread. It then reads
    ''' tempB.txt into plot 5 and replaces plot 5 with the spectrum plus twice that result. The
    ''' temporary files are then deleted and the graph is left with its cursor hidden, the trim
    ''' commands off and range-edit interaction.
    ''' </summary>
    Public Sub KillNoise()
        Dim MYK As Integer
        Dim strFilePath As String
        Dim ImpulseY, ImpulseX, ImpulseY_FL As Object
        Dim sw As IO.TextWriter
        Dim iThread As Thread

        Cursor = Cursors.WaitCursor

        ImpulseY = ScatterGraph1.Plots(PrimarySpectrum).GetYData()
        ImpulseX = ScatterGraph1.Plots(PrimarySpectrum).GetXData()

        sw = File.CreateText(App_Path() & "\Tools\tempA.txt")
        ' The header line holds the first X value and the step X(1) - X(0), with one Y value per
        ' line after it. This format needs at least two points and treats X as evenly spaced.
        sw.WriteLine(ImpulseX(0) & "," & ImpulseX(1) - ImpulseX(0))
        For MYS1 = 0 To UBound(ImpulseY)
            sw.WriteLine(ImpulseY(MYS1))
        Next
        sw.Close()

        iThread = New Thread(AddressOf GETNOI)
        iThread.Start()
        ' Join blocks the UI thread until GETNOI returns, so the file check below runs only after
        ' that.
        iThread.Join()

        MYK = 0
        If File.Exists(App_Path() & "\Tools\tempB.txt") Then
            ScatterGraph1.Plots(5).ClearData()
            Dim ImpulseIn() As String = System.IO.File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            GetMax()

            For Each datalines As String In ImpulseIn
                ' MYK starts at 0, so the first line of tempB.txt is skipped and line n is paired
                ' with X(n-1).
                If MYK > 0 Then ScatterGraph1.Plots(5).PlotXYAppend(ImpulseX(MYK - 1), datalines)
                MYK = MYK + 1
            Next

        End If

        ' The loop below indexes ImpulseY_FL for every index of ImpulseX, so plot 5 must hold at
        ' least as many points as the primary spectrum. If tempB.txt was absent, plot 5 still
        ' holds its earlier data.
        ImpulseY_FL = ScatterGraph1.Plots(5).GetYData()
        ScatterGraph1.Plots(5).ClearData()

        For k = 0 To UBound(ImpulseX)
            ' Each point becomes the original Y plus twice the plot 5 value. For example, Y = 0.5
            ' with a plot 5 value of 0.1 gives 0.7.
            ScatterGraph1.Plots(5).PlotXYAppend(ImpulseX(k), ImpulseY(k) + (2 * ImpulseY_FL(k)))
        Next

        strFilePath = App_Path() & "\Tools\tempB.txt"

        ' Both temporary files are removed after use, so a later call cannot read an old tempB.txt
        ' through the File.Exists check.
        If File.Exists(strFilePath) Then File.Delete(strFilePath)

        strFilePath = App_Path() & "\Tools\tempA.txt"

        If File.Exists(strFilePath) Then File.Delete(strFilePath)

        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = True

        ScatterGraph1.InteractionMode = GraphInteractionModes.EditRange
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomAroundPoint
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False

        GetMax()
        RefreshNMAxis(CurrentNMAxisColor, False)

        Cursor = Cursors.Default

    End Sub

    Private Sub CutYaxisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutYaxisToolStripMenuItem.Click
        CutYAxis(0)
    End Sub

    ''' <summary>
    ''' This handler does not call KillNoise. It enables the spectrometer controls, sets the status
    ''' label and title as a connection does, and hides the administrator menu.
    ''' </summary>
    Private Sub KillNoiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KillNoiseToolStripMenuItem.Click

        EnableAllSpectrometerRelatedControls()
        ToolStripStatusLabelSpectrometer.Text = "Spectrometer: Connected."

        Text = "Fabrikam Optics - SelladexFtir - Fourier Transform Infrared Spectrometer"

        AdministratorToolsToolStripMenuItem.Visible = False

    End Sub

    Private Sub AlexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlexToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Mode 0 starts a background scan. The click is ignored while the scan window is already open.
    ''' </summary>
    Private Sub FTIRScanBackgroundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTIRScanBackgroundToolStripMenuItem.Click

        If FTIRScan.IsHandleCreated Then Exit Sub
        FTIRScan.Owner = Me
        FTIRScan.Show()

        FTIRScan.ScanFTIRSpectrumThreaded(0)

    End Sub

    ''' <summary>
    ''' In FTIR mode a sample scan needs a recorded background; if the background's averages or
    ''' resolution is still 0, the user is asked to take one first. In any other mode the click is
    ''' passed on to the general Scan Sample item.
    ''' </summary>
    Sub FTIRScanSampleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FTIRScanSampleToolStripMenuItem.Click

        If SoftwareMode = "FTIR" Then

            If FTIRScan.IsHandleCreated Then FTIRScan.Close()

            If FTIRLatestBackgroundAverages = 0 Or
                FTIRLatestBackgroundResolution = 0 Then
                FTIRAnyOfTheAcquisitionParametersHasChanged = True
                MsgBox("No background spectrum recorded. Please remove the sample from the sample stage and perform a BkgScan.", vbOKOnly, "Background spectrum missing")
                Exit Sub
            End If

            ' If the averages, resolution or gain differ from those of the latest background, the
            ' user must confirm, and No is the default button. Resolution and gain are compared as
            ' the combo box text.
            If Not NumericUpDownFTIRAverages.Value = FTIRLatestBackgroundAverages Or
                Not ComboBoxFTIRResolution.Text = FTIRLatestBackgroundResolution Or
                    Not ComboBoxFTIRGain.Text = FTIRLatestBackgroundGain Then
                FTIRAnyOfTheAcquisitionParametersHasChanged = True
                Select Case MessageBox.Show("Measurement parameters (Averages, Resolution or Gain) does not match with current background spectrum. Do you still want to proceed the sample acquisition?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                    Case DialogResult.Yes

                    Case DialogResult.No : Exit Sub
                End Select
            End If

            FTIRScan.Owner = Me
            FTIRScan.Show()

            FTIRScan.ScanFTIRSpectrumThreaded(1)

        Else

            ScanSampleToolStripMenuItem.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Starts continuous acquisition (mode 10) in a taller scan window. Unlike the toolbar button,
    ''' it does not first check whether the window is already open.
    ''' </summary>
    Private Sub AdjustSignalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdjustSignalToolStripMenuItem.Click

        FTIRScan.Show()
        FTIRScan.Height = 555
        FTIRScan.Button5.Visible = False
        FTIRScan.Button4.Text = "Stop"
        FTIRScan.Label4.Visible = 0
        FTIRScan.Tank1.Visible = 0
        FTIRScan.Refresh()

        FTIRScan.ScanFTIRSpectrumThreaded(10)

    End Sub

    ''' <summary>
    ''' Same continuous mode 10, but the click is ignored if the scan window is already open. This
    ''' variant also hides both tanks and the C label and shows the adjust panel.
    ''' </summary>
    Private Sub ToolStripButtonFTIRAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFTIRAdjust.Click
        If FTIRScan.IsHandleCreated Then Exit Sub
        FTIRScan.Owner = Me
        FTIRScan.Show()
        FTIRScan.Button4.Text = "Stop"
        FTIRScan.Label4.Visible = 0
        FTIRScan.Tank1.Visible = 0
        FTIRScan.Tank2.Visible = 0
        FTIRScan.LabelC.Visible = False
        FTIRScan.PanelAdjust.Visible = 1
        FTIRScan.Label1.Text = "Acquiring spectra in continuous mode."
        FTIRScan.Refresh()
        FTIRScan.ScanFTIRSpectrumThreaded(10)

    End Sub

    Private Sub ComboBoxFTIRResult_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFTIRResult.SelectedIndexChanged
        FTIRAnyOfTheAcquisitionParametersHasChanged = True
    End Sub

    Private Sub SearchDiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchDiaToolStripMenuItem.Click
        ' Shows the result of FTIRDiamondMatchPercentage in a message box.
        MsgBox(FTIRDiamondMatchPercentage())
    End Sub

    Private Sub EmeraldToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmeraldToolStripMenuItem.Click
        FTIR_Emerald()
    End Sub

    Private Sub FTIRWizardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FTIRWizardToolStripMenuItem.Click
        FTIRWizard.Owner = Me
        FTIRWizard.Show()
    End Sub
End Class
