''' <summary>
''' Fills the Preferences dialog with the settings in use, so Save writes them back unchanged
''' unless the user edits them. Spectrometer-bound values come from the running program; values
''' kept only in QuavaLia.ini are read from it.
''' </summary>
Partial Public Class Options

    ''' <summary>
    ''' Only the exact text "True" checks the boxes that read QuavaLia.ini; when a key is missing,
    ''' ShowBoxCarTool starts unchecked and Gridlines and AutoConnect start checked.
    ''' </summary>
    Private Sub Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim MainIni As New IniFile(App_Path() & "\QuavaLia.ini")

        ' Tab 1: pre-scan limits.
        SetValue(NumericUpDown2, PreScanMaxTimeRaman)
        ' Every numeric value goes through SetValue so that a stored value outside a control's
        ' range still loads.
        SetValue(NumericUpDown1, PreScanMaxTimePL)
        SetValue(NumericUpDown3, PreScanMaxCountRaman)
        SetValue(NumericUpDown5, PreScanMaxCountPL)
        SetValue(NumericUpDown4, PreScanTimeRaman)

        ' Tab 2: spectrometer. Save writes these only while a spectrometer is connected.
        TextBox1.Text = HardwareKey
        SetValue(NumericUpDownBoxCar, Scan.NumericUpDownBoxCar.Value)
        CheckBox3.Checked = (MainIni.GetString("Settings", "ShowBoxCarTool", "False") = "True")
        CheckBoxNIST.Checked = UseIntensityCalibration
        CheckBoxSavGol.Checked = UseSavitzkyGolay
        CheckBoxCCD.Checked = UseCCDNonlinearityCorrection
        CheckBoxSat.Checked = DisplaySaturatedPixels
        CheckBoxSpline.Checked = SplineAfterFull
        ' The spectrometer tab is filled even when ConnectedSpectrometer is empty, but it is then
        ' disabled.
        TabControl1.TabPages(1).Enabled = (ConnectedSpectrometer <> "")

        ' Tab 3: Raman.
        TextBox2.Text = CStr(DefaultFingerprintZoneMin)
        TextBox3.Text = CStr(DefaultFingerprintZoneMax)
        ' Only "ADV" or "FDLS" selects a Raman search button here, and only "CO" or "ADV" selects
        ' a PL one.
        RadioButton2.Checked = (SearchAlgorithm = "ADV")
        RadioButton3.Checked = (SearchAlgorithm = "FDLS")
        CheckBoxSearchRaman.Checked = RunSearchAfterRamanAutoScan
        SetValue(NumericUpDownRSS, RamanSearchSpeed)

        ' Tab 4: PL.
        RadioButton4.Checked = (SearchAlgorithmPL = "CO")
        RadioButton1.Checked = (SearchAlgorithmPL = "ADV")
        CheckBoxSearchPL.Checked = RunSearchAfterPLAutoScan

        ' Tab 5: general.
        OriginalFolder = MySpectraFolder
        TextBox4.Text = MySpectraFolder
        TextBoxImgFolder.Text = MainIni.GetString("Settings", "ImageFolder", "")
        TextBoxCrystalSleuth.Text = MainIni.GetString("Settings", "CrystalSleuthInstallationFolder", "")
        ' A theme that is Nothing or missing from the list falls back to the first item.
        If CurrentColorTheme IsNot Nothing AndAlso ComboBoxColorTheme.Items.Contains(CurrentColorTheme) Then
            ComboBoxColorTheme.SelectedItem = CurrentColorTheme
        Else
            ComboBoxColorTheme.SelectedIndex = 0
        End If
        SetValue(NumericUpDownLineWidth, LineWidth)
        CheckBoxGridlines.Checked = (MainIni.GetString("Settings", "Gridlines", "True") = "True")
        CheckBoxAutoConn.Checked = (MainIni.GetString("Settings", "AutoConnect", "True") = "True")
        CheckBoxAutoSave.Checked = AutoSaveRaman
        CheckBoxMaxWin.Checked = MaximizeWindowOnStartup
        CheckBox2.Checked = RequireCalibration
        CheckBox1.Checked = WarnExpiredCalibration
        ' Only "F" selects Fahrenheit; any other value, including empty, selects Celsius, so
        ' exactly one button is checked.
        RadioButtonC.Checked = (TemperatureUnit <> "F")
        RadioButtonF.Checked = (TemperatureUnit = "F")
    End Sub

    ''' <summary>
    ''' Clamps to the control's limits, because the NumericUpDown.Value setter throws outside them;
    ''' with a range of 1 to 100, 250 becomes 100.
    ''' </summary>
    Private Sub SetValue(ByVal Control As NumericUpDown, ByVal Value As Decimal)
        If Value < Control.Minimum Then Value = Control.Minimum
        If Value > Control.Maximum Then Value = Control.Maximum
        Control.Value = Value
    End Sub

    ''' <summary>
    ''' Closes without writing anything back.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
