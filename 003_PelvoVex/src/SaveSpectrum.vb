''' <summary>
''' Collects metadata for the spectrum currently shown on the Scan form and writes it, with the
''' plotted data points, to a text file. SaveSpectrumLoadData copies values from Scan's labels into
''' the edit boxes, rearranges the controls for CurrentSpectrumType and sets the three-letter code
''' in Spectrumtype. Button1_Click later reads that code back to choose which header keys to write,
''' so the loader has to run before a save. Button3 picks folder and name through a save dialog and
''' sets CheckBoxNameVerified, which skips the overwrite question, while any edit of the name or
''' folder clears that flag again. A non-empty TextBoxAutoScanFileName switches the save to a quiet
''' mode that skips name checks, the progress window and the copy-back to Scan.
''' </summary>
Public Class SaveSpectrum
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes without writing a file and without copying any edited value back to the Scan
        ' form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' A Scan label holding "-" means no value, so the matching box keeps whatever it held before;
    ''' the last three text fields below test for an empty label instead. Spectrumtype.Text, set at
    ''' the end, is the code Button1_Click branches on.
    ''' </summary>
    Sub SaveSpectrumLoadData()
        Dim FName As String

        If Scan.Label59.Text <> "-" Then
            FName = Scan.Label59.Text
            ' The box holds the bare name because Button1_Click appends ".txt" again, e.g.
            ' "quartz1.txt" becomes "quartz1".
            If Microsoft.VisualBasic.Right(FName, 4) = ".txt" Then FName = Microsoft.VisualBasic.Left(FName, Len(FName) - 4)
        Else
            FName = ""
        End If

        ' Giving these two boxes new text raises their TextChanged handlers, which clear
        ' CheckBoxNameVerified, so a fresh load does not carry over an earlier dialog
        ' confirmation.
        TextBoxFolder.Text = ReadDir
        TextBoxFileName.Text = FName
        If Scan.Label49.Text <> "-" Then TextBoxMaterial.Text = Scan.Label49.Text
        If Scan.Label51.Text <> "-" Then TextBoxColor.Text = Scan.Label51.Text
        ' Decimal commas become periods, e.g. "1,25" becomes "1.25"; the same replacement is
        ' repeated when the file is written, in case the user types a comma.
        If Scan.Label62.Text <> "-" Then TextBoxWeight.Text = Replace(Scan.Label62.Text, ",", ".")
        If Scan.Label44.Text <> "-" Then TextBoxTimeStamp.Text = Scan.Label44.Text
        If Scan.Label56.Text <> "-" Then TextBoxExpTime.Text = Scan.Label56.Text
        If Scan.Label52.Text <> "-" Then TextBoxAverages.Text = Scan.Label52.Text
        If Scan.Label25.Text <> "-" Then TextBoxLaserPower.Text = Scan.Label25.Text
        If Scan.Label54.Text <> "-" Then TextBoxBoxCar.Text = Scan.Label54.Text
        If Scan.TextBox3.Text <> "-" Then TextBoxNotes.Text = Scan.TextBox3.Text

        ' Only the exact text "True" ticks the box; "-" or any other text leaves it unticked.
        If Scan.Label64.Text = "True" Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        If Scan.Label67.Text <> "-" Then TextBoxWavelength.Text = Scan.Label67.Text


        If Scan.Label69.Text = "True" Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If

        If Scan.LabelHW.Text <> "-" Then TextBoxHW.Text = Scan.LabelHW.Text
        If Scan.LabelSN.Text <> "-" Then TextBoxSN.Text = Scan.LabelSN.Text
        If Scan.LabelSWver.Text <> "-" Then TextBoxSWver.Text = Scan.LabelSWver.Text

        If Scan.LabelSTag.Text <> "-" Then TextBoxTag.Text = Scan.LabelSTag.Text
        If Scan.LabelSize.Text <> "-" Then TextBoxSize.Text = Scan.LabelSize.Text
        If Scan.LabelFTIRRes.Text <> "-" Then TextBoxFTIRResolution.Text = Scan.LabelFTIRRes.Text
        If Scan.LabelFTIRGain.Text <> "-" Then TextBoxFTIRGain.Text = Scan.LabelFTIRGain.Text
        ' These three are tested against the empty string, not "-", so a "-" here would be copied
        ' into the box.
        If Scan.LabelCut.Text <> "" Then TextBoxCut.Text = Scan.LabelCut.Text
        If Scan.LabelOperator.Text <> "" Then TextBoxOperator.Text = Scan.LabelOperator.Text
        If Scan.LabelOwner.Text <> "" Then TextBoxOwner.Text = Scan.LabelOwner.Text


        Dim sep As String
        ' The space goes in only when there is a log, e.g. "smoothed" with an empty log gives
        ' "smoothed", and "A" with log "B" gives "A B".
        sep = ""
        If PostProcessingLog <> "" Then sep = " "
        TextBox1.Text = Scan.TextBoxPost.Text & sep & PostProcessingLog


        '## disable fields that are not needed.... ##
        If CurrentSpectrumType <> enumSpectrum.Raman And CurrentSpectrumType <> enumSpectrum.RawSpectrometer Then
            ' Only Raman and raw spectra keep the laser wavelength, laser power and
            ' intensity-correction controls; the save writes the matching keys only for RAM and
            ' RAW, laser power only for RAM.
            Label13.Visible = False
            TextBoxWavelength.Visible = False
            Label10.Visible = False
            TextBoxLaserPower.Visible = False
            CheckBox1.Visible = False
        End If

        If CurrentSpectrumType = enumSpectrum.Raman Then
            ' If CurrentSpectrumType matches none of the cases below, Spectrumtype keeps its
            ' earlier text and the save writes no type line and no optional keys.
            Spectrumtype.Text = "RAM"
            SpectrumTypeExplanation.Text = "(Raman/PL spectrum)"
        End If

        If CurrentSpectrumType = enumSpectrum.RawSpectrometer Then
            Spectrumtype.Text = "RAW"
            SpectrumTypeExplanation.Text = "(Raw spectrum)"
        End If

        If CurrentSpectrumType = enumSpectrum.Absorbance Then
            Spectrumtype.Text = "ABS"
            SpectrumTypeExplanation.Text = "(Absorption spectrum)"
        End If

        If CurrentSpectrumType = enumSpectrum.Transmittance Then
            Spectrumtype.Text = "TRA"
            SpectrumTypeExplanation.Text = "(Transmission spectrum)"
        End If

        If CurrentSpectrumType = enumSpectrum.FourierAbsorbance Then
            Spectrumtype.Text = "FTA"
            SpectrumTypeExplanation.Text = "(FTIR - absorption spectrum)"
            ' FTIR types have no exposure time or boxcar; the resolution and gain controls are
            ' moved onto the spots of the exposure-time and wavelength controls they replace.
            TextBoxExpTime.Visible = False
            Label9.Visible = False
            TextBoxBoxCar.Visible = False

            Dim leftDuringFTIR As Integer
            Dim TopDuringFtir As Integer
            ' Each step reads the position of the control about to be hidden, gives it to its FTIR
            ' counterpart, then hides the old one, so the FTIR fields line up with the grid.
            leftDuringFTIR = Label7.Left
            TopDuringFtir = Label7.Top
            LabelFTIRResolution.Left = leftDuringFTIR
            LabelFTIRResolution.Top = TopDuringFtir
            LabelFTIRResolution.Visible = True
            Label7.Visible = False

            leftDuringFTIR = TextBoxExpTime.Left
            TopDuringFtir = TextBoxExpTime.Top
            TextBoxFTIRResolution.Left = leftDuringFTIR
            TextBoxFTIRResolution.Top = TopDuringFtir
            TextBoxFTIRResolution.Visible = True
            TextBoxExpTime.Visible = False

            leftDuringFTIR = Label13.Left
            TopDuringFtir = Label13.Top
            LabelFTIRGain.Left = leftDuringFTIR
            LabelFTIRGain.Top = TopDuringFtir
            LabelFTIRGain.Visible = True
            Label13.Visible = False

            leftDuringFTIR = TextBoxWavelength.Left
            TopDuringFtir = TextBoxWavelength.Top
            TextBoxFTIRGain.Left = leftDuringFTIR
            TextBoxFTIRGain.Top = TopDuringFtir
            TextBoxFTIRGain.Visible = True
            TextBoxWavelength.Visible = False
            ' The save writes no Savitzky-Golay key for FTIR types, so the box is hidden.
            CheckBox2.Visible = False

        End If

        ' Same layout change as the FTA case; only the code and the explanation text differ.
        If CurrentSpectrumType = enumSpectrum.FourierTransmittance Then
            Spectrumtype.Text = "FTT"
            SpectrumTypeExplanation.Text = "(FTIR - transmission spectrum)"
            TextBoxExpTime.Visible = False
            Label9.Visible = False
            TextBoxBoxCar.Visible = False

            Dim leftDuringFTIR As Integer
            Dim TopDuringFtir As Integer
            leftDuringFTIR = Label7.Left
            TopDuringFtir = Label7.Top
            LabelFTIRResolution.Left = leftDuringFTIR
            LabelFTIRResolution.Top = TopDuringFtir
            LabelFTIRResolution.Visible = True
            Label7.Visible = False

            leftDuringFTIR = TextBoxExpTime.Left
            TopDuringFtir = TextBoxExpTime.Top
            TextBoxFTIRResolution.Left = leftDuringFTIR
            TextBoxFTIRResolution.Top = TopDuringFtir
            TextBoxFTIRResolution.Visible = True
            TextBoxExpTime.Visible = False

            leftDuringFTIR = Label13.Left
            TopDuringFtir = Label13.Top
            LabelFTIRGain.Left = leftDuringFTIR
            LabelFTIRGain.Top = TopDuringFtir
            LabelFTIRGain.Visible = True
            Label13.Visible = False

            leftDuringFTIR = TextBoxWavelength.Left
            TopDuringFtir = TextBoxWavelength.Top
            TextBoxFTIRGain.Left = leftDuringFTIR
            TextBoxFTIRGain.Top = TopDuringFtir
            TextBoxFTIRGain.Visible = True
            TextBoxWavelength.Visible = False
            CheckBox2.Visible = False

        End If

        ' Same layout change as FTA and FTT, with its own code and explanation.
        If CurrentSpectrumType = enumSpectrum.FourierTransform Then
            Spectrumtype.Text = "FTS"
            SpectrumTypeExplanation.Text = "(FTIR - specular reflectance spectrum)"
            TextBoxExpTime.Visible = False
            Label9.Visible = False
            TextBoxBoxCar.Visible = False

            Dim leftDuringFTIR As Integer
            Dim TopDuringFtir As Integer
            leftDuringFTIR = Label7.Left
            TopDuringFtir = Label7.Top
            LabelFTIRResolution.Left = leftDuringFTIR
            LabelFTIRResolution.Top = TopDuringFtir
            LabelFTIRResolution.Visible = True
            Label7.Visible = False

            leftDuringFTIR = TextBoxExpTime.Left
            TopDuringFtir = TextBoxExpTime.Top
            TextBoxFTIRResolution.Left = leftDuringFTIR
            TextBoxFTIRResolution.Top = TopDuringFtir
            TextBoxFTIRResolution.Visible = True
            TextBoxExpTime.Visible = False

            leftDuringFTIR = Label13.Left
            TopDuringFtir = Label13.Top
            LabelFTIRGain.Left = leftDuringFTIR
            LabelFTIRGain.Top = TopDuringFtir
            LabelFTIRGain.Visible = True
            Label13.Visible = False

            leftDuringFTIR = TextBoxWavelength.Left
            TopDuringFtir = TextBoxWavelength.Top
            TextBoxFTIRGain.Left = leftDuringFTIR
            TextBoxFTIRGain.Top = TopDuringFtir
            TextBoxFTIRGain.Visible = True
            TextBoxWavelength.Visible = False
            CheckBox2.Visible = False

        End If

        ' Unlike the other FTIR cases, only the two labels are moved here; the resolution and gain
        ' text boxes keep their own position and visibility.
        If CurrentSpectrumType = enumSpectrum.FourierRaman Then
            Spectrumtype.Text = "FTR"
            SpectrumTypeExplanation.Text = "(FTIR - raw spectrum)"
            Label7.Visible = False
            TextBoxExpTime.Visible = False
            Label9.Visible = False
            TextBoxBoxCar.Visible = False

            Dim leftDuringFTIR As Integer
            Dim TopDuringFtir As Integer
            leftDuringFTIR = Label7.Left
            TopDuringFtir = Label7.Top
            LabelFTIRResolution.Left = leftDuringFTIR
            LabelFTIRResolution.Top = TopDuringFtir
            LabelFTIRResolution.Visible = True

            leftDuringFTIR = Label13.Left
            TopDuringFtir = Label13.Top
            LabelFTIRGain.Left = leftDuringFTIR
            LabelFTIRGain.Top = TopDuringFtir
            LabelFTIRGain.Visible = True

            CheckBox2.Visible = False


        End If

    End Sub

    ''' <summary>
    ''' The window icon is chosen by SoftwareMode and read from the application folder; any other
    ''' mode keeps the form's default icon.
    ''' </summary>
    Private Sub SaveSpectrum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If SoftwareMode = "Ram" Then
            Dim ic As New Icon(App_Path() & "\GRIco.ico")
            Me.Icon = ic
            Me.Refresh()
        End If

        If SoftwareMode = "UVN" Then
            Dim ic As New Icon(App_Path() & "\GSIco.ico")
            Me.Icon = ic
            Me.Refresh()
        End If

        If SoftwareMode = "FTIR" Then
            Dim ic As New Icon(App_Path() & "\GFIco.ico")
            Me.Icon = ic
            Me.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Steps run in order: pick and check the name, confirm overwrite, show progress, write header,
    ''' peak labels and data, then copy values back to Scan. An early Exit Sub leaves no file.
    ''' </summary>
    Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim AutoscanOn As Boolean = False
        ' Any text in the autoscan box turns on quiet mode, and that text is then used as the file
        ' name.
        If TextBoxAutoScanFileName.Text <> "" Then AutoscanOn = True

        Dim FName As String
        If AutoscanOn = False Then
            FName = TextBoxFileName.Text
            ' InStr gives the position or 0, and Or combines the positions bitwise, so any match
            ' makes the test non-zero, e.g. "a/b" gives 0 Or 2 = 2, which counts as True.
            If InStr(FName, "\") Or InStr(FName, "/") Or InStr(FName, ":") Or InStr(FName, "*") Or InStr(FName, "?") Or InStr(FName, "<") Or InStr(FName, ">") Or InStr(FName, "|") Or InStr(FName, Chr(34)) Then
                Dim ersmsg As String = "Filename can not contain any of the following characters: \ / : * ? < > | " & Chr(34) & vbCrLf & vbCrLf
                ersmsg = ersmsg & "Characters that are valid for naming files or folders include any combination of letters (A-Z) and numbers (0-9), plus the following special characters:" & vbCrLf & vbCrLf
                ersmsg = ersmsg & "^   Accent circumflex (caret)" & vbCrLf
                ersmsg = ersmsg & "&   Ampersand" & vbCrLf
                ersmsg = ersmsg & "'   Apostrophe (single quotation mark)" & vbCrLf
                ersmsg = ersmsg & "@   At sign" & vbCrLf
                ersmsg = ersmsg & "{   Brace left" & vbCrLf
                ersmsg = ersmsg & "}   Brace right" & vbCrLf
                ersmsg = ersmsg & "[   Bracket opening" & vbCrLf
                ersmsg = ersmsg & "]   Bracket closing" & vbCrLf
                ersmsg = ersmsg & ",   Comma" & vbCrLf
                ersmsg = ersmsg & "$   Dollar sign" & vbCrLf
                ersmsg = ersmsg & "=   Equal sign" & vbCrLf
                ersmsg = ersmsg & "!   Exclamation point" & vbCrLf
                ersmsg = ersmsg & "-   Hyphen" & vbCrLf
                ersmsg = ersmsg & "#   Number sign" & vbCrLf
                ersmsg = ersmsg & "(   Parenthesis opening" & vbCrLf
                ersmsg = ersmsg & ")   Parenthesis closing" & vbCrLf
                ersmsg = ersmsg & "%   Percent" & vbCrLf
                ersmsg = ersmsg & ".   Period" & vbCrLf
                ersmsg = ersmsg & "+   Plus" & vbCrLf
                ersmsg = ersmsg & "~   Tilde" & vbCrLf
                ersmsg = ersmsg & "_   Underscore"
                MsgBox(ersmsg, MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If
            ' The trailing ".txt" is stripped once so the path below does not end in ".txt.txt".
            If Microsoft.VisualBasic.Right(FName, 4) = ".txt" Then FName = Microsoft.VisualBasic.Left(FName, Len(FName) - 4)
            Scan.Label59.Text = FName
        Else
            ' The autoscan name skips the character check and the ".txt" stripping.
            FName = TextBoxAutoScanFileName.Text
        End If

        ' A name confirmed through the dialog already went through its overwrite prompt, so the
        ' question is asked only for typed names. Yes falls through to the write, No stops before
        ' the file is opened, and No is the default button.
        If CheckBoxNameVerified.Checked = False Then
            If My.Computer.FileSystem.FileExists(TextBoxFolder.Text & "\" & FName & ".txt") Then
                Select Case MessageBox.Show("File already exists. Do you want to overwrite?", "Warning", _
                 MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

                    Case DialogResult.Yes
                    Case DialogResult.No
                        Exit Sub
                End Select
            End If
        End If

        If AutoscanOn = False Then
            ' Sleep halts the UI thread's message loop, so the Refresh calls paint the hidden form
            ' and the progress window before the pause.
            Me.Visible = False
            Me.Refresh()
            Saving.Owner = Me
            Saving.Show()
            Saving.Refresh()
            Me.Cursor = Cursors.WaitCursor

            Threading.Thread.Sleep(500)
        End If

        ' The file is created, or replaced if it exists, at folder & "\" & name & ".txt", written
        ' in UTF-8.
        Dim sw As New System.IO.StreamWriter(TextBoxFolder.Text & "\" & FName & ".txt")
        ' Lines end in CR LF on every system.
        sw.NewLine = vbCrLf

        ' Every header line starts with "#"; this rule line both opens and closes the header
        ' block.
        sw.WriteLine("########################################################")
        sw.WriteLine("# XLAB - Example Lab Devices")

        ' These flags pick which optional header keys each spectrum type writes; a code that
        ' matches no branch leaves all of them False, so only the common keys are written.
        Dim LaserPowerSpectrum As Boolean
        Dim ExposureTimeSpectrum As Boolean
        Dim IntensityCorrectedSpectrum As Boolean
        Dim BoxCarSpectrum As Boolean
        Dim FTIRSpectrum As Boolean
        Dim FTIRGainSpectrum As Boolean
        Dim WavelengthSpectrum As Boolean
        Dim SavitzkyGolaySpectrum As Boolean

        ' RAM writes every optional key except the two FTIR ones.
        If Spectrumtype.Text = "RAM" Then
            sw.WriteLine("# QuavaLia Spectrum File")
            WavelengthSpectrum = True
            LaserPowerSpectrum = True
            BoxCarSpectrum = True
            ExposureTimeSpectrum = True
            FTIRSpectrum = False
            FTIRGainSpectrum = False
            IntensityCorrectedSpectrum = True
            SavitzkyGolaySpectrum = True
        End If

        ' RAW is like RAM but drops laser power and boxcar.
        If Spectrumtype.Text = "RAW" Then
            sw.WriteLine("# QuavaLia Spectrum File RAW")
            WavelengthSpectrum = True
            LaserPowerSpectrum = False
            BoxCarSpectrum = False
            ExposureTimeSpectrum = True
            FTIRSpectrum = False
            FTIRGainSpectrum = False
            IntensityCorrectedSpectrum = True
            SavitzkyGolaySpectrum = True
        End If

        ' ABS and TRA share the same flags: boxcar, exposure time and Savitzky-Golay only.
        If Spectrumtype.Text = "ABS" Then
            sw.WriteLine("# QuavaLia Spectrum File ABS")
            WavelengthSpectrum = False
            LaserPowerSpectrum = False
            BoxCarSpectrum = True
            ExposureTimeSpectrum = True
            FTIRSpectrum = False
            FTIRGainSpectrum = False
            IntensityCorrectedSpectrum = False
            SavitzkyGolaySpectrum = True
        End If

        If Spectrumtype.Text = "TRA" Then
            sw.WriteLine("# QuavaLia Spectrum File TRA")
            WavelengthSpectrum = False
            LaserPowerSpectrum = False
            BoxCarSpectrum = True
            ExposureTimeSpectrum = True
            FTIRSpectrum = False
            FTIRGainSpectrum = False
            IntensityCorrectedSpectrum = False
            SavitzkyGolaySpectrum = True
        End If

        ' The four FTIR codes share the same flags: FTIR resolution and gain only, with no
        ' exposure time.
        If Spectrumtype.Text = "FTA" Then
            sw.WriteLine("# QuavaLia Spectrum File FTA")
            WavelengthSpectrum = False
            LaserPowerSpectrum = False
            BoxCarSpectrum = False
            ExposureTimeSpectrum = False
            FTIRSpectrum = True
            FTIRGainSpectrum = True
            IntensityCorrectedSpectrum = False
            SavitzkyGolaySpectrum = False
        End If

        If Spectrumtype.Text = "FTT" Then
            sw.WriteLine("# QuavaLia Spectrum File FTT")
            WavelengthSpectrum = False
            LaserPowerSpectrum = False
            BoxCarSpectrum = False
            ExposureTimeSpectrum = False
            FTIRSpectrum = True
            FTIRGainSpectrum = True
            IntensityCorrectedSpectrum = False
            SavitzkyGolaySpectrum = False
        End If

        If Spectrumtype.Text = "FTR" Then
            sw.WriteLine("# QuavaLia Spectrum File FTR")
            WavelengthSpectrum = False
            LaserPowerSpectrum = False
            BoxCarSpectrum = False
            ExposureTimeSpectrum = False
            FTIRSpectrum = True
            FTIRGainSpectrum = True
            IntensityCorrectedSpectrum = False
            SavitzkyGolaySpectrum = False
        End If

        If Spectrumtype.Text = "FTS" Then
            sw.WriteLine("# QuavaLia Spectrum File FTS")
            WavelengthSpectrum = False
            LaserPowerSpectrum = False
            BoxCarSpectrum = False
            ExposureTimeSpectrum = False
            FTIRSpectrum = True
            FTIRGainSpectrum = True
            IntensityCorrectedSpectrum = False
            SavitzkyGolaySpectrum = False
        End If


        ' These keys are written for every type, in this fixed order, as "# Key=value";
        ' FileVersion is a constant.
        sw.WriteLine("# HardwareVersion=" & TextBoxHW.Text)
        sw.WriteLine("# SerialNumber=" & TextBoxSN.Text)
        sw.WriteLine("# SoftwareVersion=" & TextBoxSWver.Text)
        sw.WriteLine("# FileVersion=2.01")

        If WavelengthSpectrum = True Then sw.WriteLine("# LaserWavelengthCalibration=" & TextBoxWavelength.Text)

        sw.WriteLine("# Tag=" & TextBoxTag.Text)
        sw.WriteLine("# Material=" & TextBoxMaterial.Text)
        sw.WriteLine("# Color=" & TextBoxColor.Text)
        sw.WriteLine("# Cut=" & TextBoxCut.Text)
        ' The weight is normalized again because the box can have been edited since loading.
        sw.WriteLine("# Weight=" & Replace(TextBoxWeight.Text, ",", "."))
        sw.WriteLine("# Size=" & TextBoxSize.Text)
        sw.WriteLine("# Operator=" & TextBoxOperator.Text)
        sw.WriteLine("# Owner=" & TextBoxOwner.Text)
        sw.WriteLine("# TimeStamp=" & TextBoxTimeStamp.Text)
        ' Optional keys keep their fixed place in the sequence and are simply left out when their
        ' flag is off.
        If ExposureTimeSpectrum = True Then sw.WriteLine("# ExposureTime=" & TextBoxExpTime.Text)
        sw.WriteLine("# Averages=" & TextBoxAverages.Text)
        If LaserPowerSpectrum = True Then sw.WriteLine("# LaserPower=" & TextBoxLaserPower.Text)
        If BoxCarSpectrum = True Then sw.WriteLine("# BoxCar=" & TextBoxBoxCar.Text)
        If FTIRSpectrum = True Then sw.WriteLine("# FTIR Resolution=" & TextBoxFTIRResolution.Text)
        If FTIRGainSpectrum = True Then sw.WriteLine("# FTIR Gain=" & TextBoxFTIRGain.Text)

        ' The intensity-correction state is written as literal True or False text.
        If IntensityCorrectedSpectrum = True Then
            If CheckBox1.Checked = True Then
                sw.WriteLine("# IntensityCorrected=True")
            Else
                sw.WriteLine("# IntensityCorrected=False")
            End If
        End If

        If SavitzkyGolaySpectrum = True Then
            If CheckBox2.Checked = True Then
                sw.WriteLine("# Savitzky-Golay=True")
            Else
                sw.WriteLine("# Savitzky-Golay=False")
            End If
        End If

        Dim Notefield As String
        ' Notes must fit on one header line, so line breaks are removed without adding a space,
        ' e.g. "ab" & vbCrLf & "cd" becomes "abcd".
        Notefield = TextBoxNotes.Text
        Notefield = Replace(Notefield, Chr(10), "")
        Notefield = Replace(Notefield, vbCrLf, "")
        Notefield = Replace(Notefield, Chr(13), "")
        sw.WriteLine("# Notes=" & Notefield)

        sw.WriteLine("# PostProcessLog=" & TextBox1.Text)

        ' Annotations are walked from the last down to index 1, so index 0 is never written and
        ' labels come out in reverse order; only those whose Tag contains "PeakFind" are kept.
        If CheckBoxLabels.Checked = True Then

            For i As Integer = Scan.ScatterGraph1.Annotations.Count - 1 To 1 Step -1

                If InStr(CStr(Scan.ScatterGraph1.Annotations(i).Tag), "PeakFind") Then
                    Dim SingleAnnotation() As String
                    ' The tooltip is split on commas and its first two parts are used, so a
                    ' tooltip with no comma makes the index 1 access throw. Tooltip "532.1,1200",
                    ' caption "Si", arrow shown and offsets 0 and -20 give "#
                    ' Label=532.1;1200;Si;1;0;-20".
                    SingleAnnotation = Split(CType(Scan.ScatterGraph1.Annotations(i), NationalInstruments.UI.Annotation).ToolTip, ",")
                    Dim sline As String
                    sline = "# Label="
                    sline = sline & SingleAnnotation(0) & ";"
                    sline = sline & SingleAnnotation(1) & ";"
                    sline = sline & CType(Scan.ScatterGraph1.Annotations(i), NationalInstruments.UI.Annotation).Caption & ";"
                    If CType(Scan.ScatterGraph1.Annotations(i), NationalInstruments.UI.Annotation).ArrowVisible = True Then
                        sline = sline & "1;"
                    Else
                        sline = sline & "0;"
                    End If
                    sline = sline & CType(Scan.ScatterGraph1.Annotations(i), NationalInstruments.UI.Annotation).CaptionAlignment.XOffset & ";"
                    sline = sline & CType(Scan.ScatterGraph1.Annotations(i), NationalInstruments.UI.Annotation).CaptionAlignment.YOffset
                    sw.WriteLine(sline)
                End If
            Next
        End If

        sw.WriteLine("########################################################")

        Dim yVal As Object
        ' The data come from the first plot only; both arrays are held as Object and indexed
        ' late-bound below.
        yVal = CType(CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetYData, Object)

        Dim xVal As Object
        xVal = CType(CType(Scan.ScatterGraph1.Plots(0), NationalInstruments.UI.XYPlot).GetXData, Object)

        ' Each row is "x,y". The y array is read with the same index, so it needs at least as many
        ' entries as the x array.
        For i As Integer = 0 To UBound(xVal)
            sw.WriteLine(xVal(i) & "," & yVal(i))
        Next


        ' "#EOF" marks the end after the last data row.
        sw.WriteLine("#EOF")
        sw.Close()

        ' Only interactive saves copy the edited metadata back to Scan, so the main window shows
        ' what was saved; the notes go back without their line breaks.
        If AutoscanOn = False Then
            Scan.Label59.Text = FName
            Scan.Label49.Text = TextBoxMaterial.Text
            Scan.LabelCut.Text = TextBoxCut.Text
            Scan.LabelOperator.Text = TextBoxOperator.Text
            Scan.LabelOwner.Text = TextBoxOwner.Text
            Scan.LabelSTag.Text = TextBoxTag.Text
            Scan.Label51.Text = TextBoxColor.Text
            Scan.Label62.Text = TextBoxWeight.Text
            Scan.LabelSize.Text = TextBoxSize.Text
            Scan.TextBox3.Text = Notefield

            ' The sample annotation text, graph caption and folder list are brought up to date
            ' with the new file name.
            AnnotationTextSample = "Sample: " & FName & ".txt"
            Scan.ScatterGraph1.Caption = FName
            RefreshSnapShotAnnotations()
            RefreshMySpectraFolderList()
        End If

        If AutoscanOn = False Then
            ' The progress window shows "Saved" for 300 ms, then closes.
            Saving.Label2.Text = "          Saved"
            Saving.Label2.ForeColor = Color.ForestGreen
            Saving.Label2.Refresh()
            Saving.Refresh()
            Threading.Thread.Sleep(300)
            Saving.Close()
        End If

        ' Both modes hand focus back to Scan and close this form.
        Scan.Focus()
        Me.Close()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' FilterIndex is 1-based, so index 1 selects the txt filter.
        SaveFileDialog1.Filter = "txt files (*.txt)|*.txt|rruff files (*.rruff)|*.rruff|All files (*.*)|*.*"

        ' Select the first file type
        SaveFileDialog1.FilterIndex = 1

        ' Default file extension
        SaveFileDialog1.DefaultExt = "txt"

        ' Append default extension if user omited
        SaveFileDialog1.AddExtension = True

        ' Set the initial directory
        SaveFileDialog1.InitialDirectory = MySpectraFolder
        ' The folder in the box wins over MySpectraFolder when the two differ.
        If MySpectraFolder <> TextBoxFolder.Text Then SaveFileDialog1.InitialDirectory = TextBoxFolder.Text
        ' Prompt for overwrite if the filename specified already exists
        SaveFileDialog1.OverwritePrompt = True

        ' Set the dialog caption
        SaveFileDialog1.Title = "Save spectrum"

        ' Preset initial filename
        If Len(TextBoxFileName.Text) > 0 Then
            ' The bare name gets ".txt" so the dialog opens with the full file name filled in.
            SaveFileDialog1.FileName = TextBoxFileName.Text & ".txt"
        End If

        ' Show the dialog
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

            ' The chosen extension is dropped here; Button1_Click always writes the name plus
            ' ".txt".
            TextBoxFolder.Text = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)

            TextBoxFileName.Text = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
            ' Setting the folder and name boxes above raises their TextChanged handlers, which
            ' clear this flag, so it has to be set after both.
            CheckBoxNameVerified.Checked = True
        Else
            ' Cancelling leaves the flag clear, so a later save asks before overwriting.
            CheckBoxNameVerified.Checked = False
        End If
    End Sub

    Private Sub FB_HelpRequest(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' A new random GUID in its 36-character text form replaces whatever tag was there.
        TextBoxTag.Text = System.Guid.NewGuid().ToString()
    End Sub

    Private Sub TextBoxFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFileName.TextChanged
        ' Any edit to the name means the overwrite question is asked again at save time.
        CheckBoxNameVerified.Checked = False
    End Sub

    Private Sub TextBoxFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFolder.TextChanged
        ' Any edit to the folder also clears the dialog confirmation.
        CheckBoxNameVerified.Checked = False
    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

    End Sub
End Class
