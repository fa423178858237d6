' Holds the options dialog's save, reset and color-picker handlers. Saving writes each setting to
' an INI file, copies it into a shared global variable, and pushes some changes straight into the
' Scan form's graph, menus, timer and spectrometer wrapper. Settings that depend on the
' spectrometer are written only while one is connected, and go to a per-spectrometer file when one
' exists. General settings always go to the main settings file. The reset buttons hand a group
' number to ResetOptionsToDefaults, and OriginalFolder lets saving tell whether the spectra folder
' was changed.
Imports NationalInstruments.UI.WindowsForms

Partial Public Class Options
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spectra folder the dialog started with; saving compares it with TextBox4, and only a
    ''' difference rewrites MySpectraFolder and ReadDir. VB string comparison treats Nothing as
    ''' equal to an empty string, so when this is unset an empty TextBox4 does not count as a
    ''' change.
    ''' </summary>
    Public OriginalFolder As String

    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonF As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonC As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCrystalSleuth As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownBoxCar As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxNIST As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSavGol As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCD As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSearchRaman As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxSearchPL As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSat As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxColorTheme As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxSpline As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownRSS As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxMaxWin As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxGridlines As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoConn As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoSave As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxImgFolder As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Saves every setting and then closes the dialog. The only early exit is the fingerprint-zone
    ''' check below, and by that point the hardware key has already been written and copied into
    ''' HardwareKey.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim ConfigFileSettings As New IniFile("")
        ' Picks the target file. With no spectrometer this is the main settings file; otherwise it
        ' is Tools\<name>.ini beside the app when that file exists, for example Tools\ABC.ini when
        ' ConnectedSpectrometer is "ABC", and the main file when it does not.
        If ConnectedSpectrometer = "" Then
            ConfigFileSettings.SetFileName(App_Path() & "\QuavaLia.ini")
        Else
            ' Updates the shared SpectrometerSpesificIniFileExists flag as a side effect each time
            ' settings are saved with a spectrometer connected.
            SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
            If SpectrometerSpesificIniFileExists = True Then
                ConfigFileSettings.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
            Else
                ConfigFileSettings.SetFileName(App_Path() & "\QuavaLia.ini")
            End If
        End If

        Dim sectionNum As Integer

        ' Everything in this block is skipped with no spectrometer, so those stored values and
        ' their globals keep whatever they held before.
        If ConnectedSpectrometer <> "" Then

            ConfigFileSettings.WriteString("Spectrometer", "Key", TextBox1.Text)
            HardwareKey = TextBox1.Text
            ' CInt throws on empty or non-numeric text. Both zone values are converted before any
            ' of them is written, so on bad input no zone is saved and the dialog stays open.
            Dim zoneMin As Integer
            Dim zoneMax As Integer
            Try
                zoneMin = CInt(TextBox2.Text)
                zoneMax = CInt(TextBox3.Text)
            Catch ex As InvalidCastException
                MsgBox("Please enter whole numbers for the fingerprint zone.", vbExclamation, "Notice!")
                Exit Sub
            Catch ex As OverflowException
                MsgBox("Please enter whole numbers for the fingerprint zone.", vbExclamation, "Notice!")
                Exit Sub
            End Try
            ConfigFileSettings.WriteInteger("Settings", "DefaultFingerprintZoneMin", zoneMin)
            DefaultFingerprintZoneMin = zoneMin
            ConfigFileSettings.WriteInteger("Settings", "DefaultFingerprintZoneMax", zoneMax)
            DefaultFingerprintZoneMax = zoneMax

            ' Each NumericUpDown value is a Decimal; CInt rounds it to the nearest integer, halves
            ' to even (2.5 becomes 2), before it is stored in the file and in the matching global.
            ConfigFileSettings.WriteInteger("Settings", "PreScanMaxTimeRaman", CInt(NumericUpDown2.Value))
            ConfigFileSettings.WriteInteger("Settings", "PreScanMaxTimePL", CInt(NumericUpDown1.Value))
            ConfigFileSettings.WriteInteger("Settings", "PreScanMaxCountRaman", CInt(NumericUpDown3.Value))
            ConfigFileSettings.WriteInteger("Settings", "PreScanMaxCountPL", CInt(NumericUpDown5.Value))
            ConfigFileSettings.WriteInteger("Settings", "PreScanTimeRaman", CInt(NumericUpDown4.Value))
            PreScanMaxTimeRaman = CInt(NumericUpDown2.Value)
            PreScanMaxTimePL = CInt(NumericUpDown1.Value)
            PreScanMaxCountRaman = CInt(NumericUpDown3.Value)
            PreScanMaxCountPL = CInt(NumericUpDown5.Value)
            PreScanTimeRaman = CInt(NumericUpDown4.Value)

            ' In "Ram" mode the boxcar width is forced to 0 in three places: the settings file,
            ' the Scan form's control, and the device through the wrapper.
            If SoftwareMode = "Ram" Then

                ConfigFileSettings.WriteInteger("Settings", "BoxCar", 0)

                Scan.NumericUpDownBoxCar.Value = 0
                If ConnectedSpectrometer <> "" Then
                    Scan.wrapper.setBoxcarWidth(spectrometerIndex, 0)
                End If
            End If
            ' The boxcar tool is hidden and ShowBoxCarTool saved as False whenever a spectrometer
            ' is connected, whatever the mode.
            Scan.Label11.Visible = False
            Scan.NumericUpDownBoxCar.Visible = False
            ConfigFileSettings.WriteString("Settings", "ShowBoxCarTool", "False")

            ' ReadIntensityCalibrationFile runs in both branches after UseIntensityCalibration has
            ' been set, so it sees the new value.
            If CheckBoxNIST.Checked = True Then
                UseIntensityCalibration = True
                ConfigFileSettings.WriteString("Settings", "UseIntensityCalibration", "True")
                ReadIntensityCalibrationFile()
            Else
                UseIntensityCalibration = False
                ConfigFileSettings.WriteString("Settings", "UseIntensityCalibration", "False")
                ReadIntensityCalibrationFile()
            End If

            ' CalculateSaturationTreshold runs after UseCCDNonlinearityCorrection changes and
            ' before the wrapper is told to turn detector nonlinearity correction on (1) or off
            ' (0).
            If CheckBoxCCD.Checked = True Then
                UseCCDNonlinearityCorrection = True
                ConfigFileSettings.WriteString("Settings", "UseCCDNonlinearityCorrection", "True")
                If ConnectedSpectrometer <> "" Then
                    CalculateSaturationTreshold()
                    Scan.wrapper.setCorrectForDetectorNonlinearity(spectrometerIndex, 1)
                End If
            Else
                UseCCDNonlinearityCorrection = False
                ConfigFileSettings.WriteString("Settings", "UseCCDNonlinearityCorrection", "False")
                If ConnectedSpectrometer <> "" Then
                    CalculateSaturationTreshold()
                    Scan.wrapper.setCorrectForDetectorNonlinearity(spectrometerIndex, 0)
                End If
            End If
            If CheckBoxSavGol.Checked = True Then
                UseSavitzkyGolay = True
                ConfigFileSettings.WriteString("Settings", "SavitzkyGolay", "True")
            Else
                UseSavitzkyGolay = False
                ConfigFileSettings.WriteString("Settings", "SavitzkyGolay", "False")
            End If
            If CheckBoxSpline.Checked = True Then
                ConfigFileSettings.WriteString("Settings", "RunSplineAfterFull", "True")
                SplineAfterFull = True
            Else
                ConfigFileSettings.WriteString("Settings", "RunSplineAfterFull", "False")
                SplineAfterFull = False
            End If
            If CheckBoxSat.Checked = True Then
                DisplaySaturatedPixels = True
                ConfigFileSettings.WriteString("Settings", "DisplaySaturatedPixels", "True")
            Else
                DisplaySaturatedPixels = False
                ConfigFileSettings.WriteString("Settings", "DisplaySaturatedPixels", "False")
            End If

        End If

        ' Reuses the same IniFile object; from here on every write goes to the main settings file,
        ' even if the block above wrote to a per-spectrometer file.
        ConfigFileSettings.SetFileName(App_Path() & "\QuavaLia.ini")

        ConfigFileSettings.WriteString("Settings", "CrystalSleuthInstallationFolder", TextBoxCrystalSleuth.Text)

        ' The theme name is saved, stored globally and applied at once through ChangeTheme, so the
        ' open forms change without a restart.
        ConfigFileSettings.WriteString("Settings", "ColorTheme", ComboBoxColorTheme.SelectedItem)
        CurrentColorTheme = ComboBoxColorTheme.SelectedItem
        ChangeTheme(CurrentColorTheme)

        ' The integer is what gets saved, while LineWidth takes the control's value directly
        ' before it is applied to the plots.
        ConfigFileSettings.WriteInteger("Settings", "LineWidth", CInt(NumericUpDownLineWidth.Value))
        LineWidth = NumericUpDownLineWidth.Value

        ' Applies the width to plots 0 through 8, so ScatterGraph1 needs at least nine plots or
        ' Plots.Item fails.
        For sectionNum = 0 To 8
            Scan.ScatterGraph1.Plots.Item(sectionNum).LineWidth = LineWidth
        Next

        ' Both gridline menu items on the Scan form are kept in step with the checkbox, and
        ' AdjustGridVisibility applies the choice.
        If CheckBoxGridlines.Checked = True Then
            ConfigFileSettings.WriteString("Settings", "Gridlines", "True")
            Scan.ShowGridlinesToolStripMenuItem1.Checked = True
            Scan.ShowGridlinesToolStripMenuItem2.Checked = True
            AdjustGridVisibility(True)
        Else
            ConfigFileSettings.WriteString("Settings", "Gridlines", "False")
            Scan.ShowGridlinesToolStripMenuItem1.Checked = False
            Scan.ShowGridlinesToolStripMenuItem2.Checked = False
            AdjustGridVisibility(False)
        End If

        If CheckBoxAutoConn.Checked = True Then
            ConfigFileSettings.WriteString("Settings", "AutoConnect", "True")
        Else
            ConfigFileSettings.WriteString("Settings", "AutoConnect", "False")
        End If

        ' Each search-algorithm key is written only from whichever of its buttons is checked:
        ' RadioButton2 or RadioButton3 for Raman, RadioButton4 or RadioButton1 for PL. If none is
        ' checked, the stored value stays as it was.
        If RadioButton2.Checked = True Then
            ConfigFileSettings.WriteString("Settings", "SearchAlgorithm", "ADV")
            SearchAlgorithm = "ADV"
        End If
        If RadioButton3.Checked = True Then
            ConfigFileSettings.WriteString("Settings", "SearchAlgorithm", "FDLS")
            SearchAlgorithm = "FDLS"
        End If
        If RadioButton4.Checked = True Then
            ConfigFileSettings.WriteString("Settings", "SearchAlgorithmPL", "CO")
            SearchAlgorithmPL = "CO"
        End If
        If RadioButton1.Checked = True Then
            ConfigFileSettings.WriteString("Settings", "SearchAlgorithmPL", "ADV")
            SearchAlgorithmPL = "ADV"
        End If
        ' Stopping and then starting Scan.Timer1 restarts its interval count, so its next tick
        ' comes one full interval after the unit change.
        If RadioButtonC.Checked = True Then
            ConfigFileSettings.WriteString("Settings", "TemperatureUnit", "C")
            TemperatureUnit = "C"
            Scan.Timer1.Stop()
            Scan.Timer1.Start()
        End If
        If RadioButtonF.Checked = True Then
            ConfigFileSettings.WriteString("Settings", "TemperatureUnit", "F")
            TemperatureUnit = "F"
            Scan.Timer1.Stop()
            Scan.Timer1.Start()
        End If
        If CheckBox2.Checked = True Then
            RequireCalibration = True
            ConfigFileSettings.WriteString("Settings", "RequireCalibration", "True")
        Else
            RequireCalibration = False
            ConfigFileSettings.WriteString("Settings", "RequireCalibration", "False")
        End If

        If CheckBox1.Checked = True Then
            WarnExpiredCalibration = True
            ConfigFileSettings.WriteString("Settings", "WarnExpiredCalibration", "True")
        Else
            WarnExpiredCalibration = False
            ConfigFileSettings.WriteString("Settings", "WarnExpiredCalibration", "False")
        End If

        If CheckBoxSearchRaman.Checked = True Then
            RunSearchAfterRamanAutoScan = True
            ConfigFileSettings.WriteString("Settings", "RunSearchAfterRamanAutoScan", "True")
        Else
            RunSearchAfterRamanAutoScan = False
            ConfigFileSettings.WriteString("Settings", "RunSearchAfterRamanAutoScan", "False")
        End If
        ' The speed is rounded to an integer and stored in the global first; that same value is
        ' then written to the file.
        RamanSearchSpeed = CInt(NumericUpDownRSS.Value)
        ConfigFileSettings.WriteInteger("Settings", "RamanSearchSpeed", RamanSearchSpeed)

        If CheckBoxSearchPL.Checked = True Then
            RunSearchAfterPLAutoScan = True
            ConfigFileSettings.WriteString("Settings", "RunSearchAfterPLAutoScan", "True")
        Else
            RunSearchAfterPLAutoScan = False
            ConfigFileSettings.WriteString("Settings", "RunSearchAfterPLAutoScan", "False")
        End If

        If CheckBoxMaxWin.Checked = True Then
            MaximizeWindowOnStartup = True
            ConfigFileSettings.WriteString("Settings", "MaximizeWindowOnStartUp", "True")
        Else
            MaximizeWindowOnStartup = False
            ConfigFileSettings.WriteString("Settings", "MaximizeWindowOnStartUp", "False")
        End If

        ' A changed folder is saved, made the current read folder and refreshed here; the refresh
        ' below then runs on every save, so a changed folder is listed twice.
        If OriginalFolder <> TextBox4.Text Then
            ConfigFileSettings.WriteString("Settings", "MySpectraFolder", TextBox4.Text)
            MySpectraFolder = TextBox4.Text
            ReadDir = TextBox4.Text
            RefreshMySpectraFolderList()
        End If

        ' The image folder is only written to the file here; no global is updated from it.
        ConfigFileSettings.WriteString("Settings", "ImageFolder", TextBoxImgFolder.Text)

        ' The "AutoSave" key drives AutoSaveRaman.
        If CheckBoxAutoSave.Checked = True Then
            ConfigFileSettings.WriteString("Settings", "AutoSave", "True")
            AutoSaveRaman = True
        Else
            ConfigFileSettings.WriteString("Settings", "AutoSave", "False")
            AutoSaveRaman = False
        End If

        RefreshMySpectraFolderList()

        ' Peak finds are cleared on every successful save, whether or not any setting changed.
        ClearPeakFinds()

        ' Reached only when the zone check passed; a failed check exits earlier and leaves the
        ' dialog open.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Each reset button passes its own group number to ResetOptionsToDefaults: Button3 passes 1,
    ''' Button7 passes 2, Button4 passes 3 and Button6 passes 4.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ResetOptionsToDefaults(1)
    End Sub

    Private Sub RadioButtonC_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonC.CheckedChanged

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ResetOptionsToDefaults(3)
    End Sub

    ''' <summary>
    ''' Cancel leaves everything as it was. Otherwise the chosen color goes through an ARGB integer
    ''' and is shown only as Button5's back color; saving does not write it.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim result As DialogResult
        Dim argbValue As Integer
        Dim originalColor As Color

        result = ColorDialog1.ShowDialog()
        If (result = Windows.Forms.DialogResult.Cancel) Then
            Return
        Else
            argbValue = ColorDialog1.Color.ToArgb()
            Button5.BackColor = Color.FromArgb(argbValue)
        End If

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ResetOptionsToDefaults(4)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ResetOptionsToDefaults(2)
    End Sub

    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub Label68_Click(sender As Object, e As EventArgs) Handles Label68.Click

    End Sub

    Private Sub CheckBoxSavGol_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSavGol.CheckedChanged

    End Sub

    ''' <summary>
    ''' Click fires after the checkbox has toggled, so Checked is the new state; the notice appears
    ''' only when smoothing is switched on while Hardware has this one value, and it does not undo
    ''' the tick.
    ''' </summary>
    Private Sub CheckBoxSavGol_Click(sender As Object, e As EventArgs) Handles CheckBoxSavGol.Click
        If CheckBoxSavGol.Checked = True And Hardware = "PelvoVexSG" Then
            MsgBox("Activating Savitzky-Golay Smoothing Filter is not needed or recommended with QuavaLia-532SG spectrometer.", vbInformation, "Notice!")
        End If
    End Sub

    Private Sub Button7_Click_1(sender As Object, e As EventArgs)
        TextBox4.Text = ReadDir
    End Sub
End Class
