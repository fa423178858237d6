''' <summary>
''' Preferences dialog that edits the connected spectrometer's .ini file and the main
''' QuavaLia.ini, and applies saved values to the running program.
''' </summary>
Public Class OptionsUVVisNIR


    ''' <summary>
    ''' Folder path as read from QuavaLia.ini when the dialog loads; Button1_Click compares the
    ''' textbox against it so the spectra folder is written and the list refreshed only when the
    ''' user changed it.
    ''' </summary>
    Public OriginalFolder As String

    ''' <summary>
    ''' Fills the controls from two ini files in turn: first the connected spectrometer's
    ''' Tools\&lt;serial&gt;.ini, if one exists, then QuavaLia.ini for folder, theme and display
    ''' options. If there is no spectrometer or its file is missing, both panels are greyed out and
    ''' disabled, so only the main settings can be edited.
    ''' </summary>
    Private Sub OptionsUVVisNIR_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        'Enable current spectrometer specific controls
        Dim objIniFile As New IniFile("")


        'Get spectrometer specific information if it is connected
        If ConnectedSpectrometer <> "" Then

            ' The result is stored in the shared flag rather than a local, so other code can see
            ' whether the spectrometer's settings file was found.
            SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
            If SpectrometerSpesificIniFileExists Then

                ' The wavelength bounds come from the spectrometer's range and are set before any
                ' Value is assigned. NumericUpDown rejects a Value outside Minimum..Maximum, so
                ' the DefaultTrimMin and DefaultTrimMax values read later must fall inside this
                ' range.
                NumericUpDownMinWavelength.Minimum = UVNMinWavelenght
                NumericUpDownMinWavelength.Maximum = UVNMaxWavelenght

                NumericUpDownMaxWavelength.Minimum = UVNMinWavelenght
                NumericUpDownMaxWavelength.Maximum = UVNMaxWavelenght

                'Read details from the ini-file and populate to controls
                objIniFile.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
                LabelSerialNumber.Text = ConnectedSpectrometer
                TextBoxDescription.Text = objIniFile.GetString("Spectrometer", "Description", "(none)")
                TextBoxLicenseKey.Text = objIniFile.GetString("Spectrometer", "Key", "(none)")
                NumericUpDownDefaultIntegrationTime.Value = objIniFile.GetInteger("Settings", "IntegrationTime", 20)
                NumericUpDownFirstPixel.Value = objIniFile.GetInteger("Spectrometer", "FirstPixel", 20)
                NumericUpDownDefaultAverages.Value = objIniFile.GetInteger("Settings", "Averages", 30)
                NumericUpDownDefaultBoxCar.Value = objIniFile.GetInteger("Settings", "BoxCar", 30)

                NumericUpDownUVVisNirLightSourceStabilizationTime.Value = objIniFile.GetInteger("Settings", "LightSourceStabilizationTime", 300)
                NumericUpDownUVVisNirLightSourceLongStabilizationTime.Value = objIniFile.GetInteger("Settings", "LongLightSourceStabilizationTime", 30000)

                ' UVCutout is stored in tenths. For example, a stored 21 shows as 2.1, and
                ' Button1_Click multiplies by 10 again when saving.
                NumericUpDownUVCutout.Value = objIniFile.GetInteger("AutoScan", "UVCutout", 21) / 10
                ' Stray-light correction is stored in hundredths. For example, a stored 150 shows
                ' as 1.5.
                NumericUpDownStray.Value = objIniFile.GetInteger("Settings", "StrayLightCorrection", 0) / 100

                ' The combo box is filled here rather than in the designer. Either item is
                ' selected only for the exact strings "ABS" or "TRA". Any other stored value
                ' leaves nothing selected, and then saving writes no DefaultReporting at all.
                ComboBoxABSTRA.Items.Add("Absorption")
                ComboBoxABSTRA.Items.Add("Transmission")
                If objIniFile.GetString("AutoScan", "DefaultReporting", "ABS") = "ABS" Then
                    ComboBoxABSTRA.SelectedItem = "Absorption"
                End If
                If objIniFile.GetString("AutoScan", "DefaultReporting", "ABS") = "TRA" Then
                    ComboBoxABSTRA.SelectedItem = "Transmission"
                End If

                NumericUpDownPreScanPercentage.Value = objIniFile.GetInteger("Settings", "PreScanPercentage", 80)

                NumericUpDownMinWavelength.Value = objIniFile.GetInteger("AutoScan", "DefaultTrimMin", 360)

                NumericUpDownPreScanSteps.Value = objIniFile.GetInteger("Settings", "PreScanStep", 1)
                NumericUpDownTreshold.Value = objIniFile.GetInteger("Settings", "PreScanTreshold", 0)
                NumericUpDownMaxWavelength.Value = objIniFile.GetInteger("AutoScan", "DefaultTrimMax", 1000)
                NumericUpDownPreAveraging.Value = objIniFile.GetInteger("AutoScan", "DefaultPreAveraging", 1)

                Dim SGStatus As String
                Dim NStatus As String
                Dim UVOP As String
                Dim UseUV As String
                ' The "(none)" default means a missing key leaves the box unchecked; only the
                ' exact text "True" checks it.
                SGStatus = objIniFile.GetString("Settings", "SavitzkyGolay", "(none)")
                If SGStatus = "True" Then
                    CheckBoxSavGol.Checked = True
                Else
                    CheckBoxSavGol.Checked = False
                End If
                NStatus = objIniFile.GetString("Settings", "Normalization", "(none)")
                If NStatus = "True" Then
                    CheckBoxNormalization.Checked = True
                Else
                    CheckBoxNormalization.Checked = False
                End If

                ' UVOption says whether the UV option is available at all. When it is not "True",
                ' the checkbox is disabled, and Button1_Click then skips writing UseUVOption, so
                ' the stored UseUVOption value is kept as it is.
                UVOP = objIniFile.GetString("Settings", "UVOption", "False")
                If UVOP = "True" Then
                    UseUV = objIniFile.GetString("Settings", "UseUVOption", "False")
                    If UseUV = "True" Then
                        CheckBoxUV.Enabled = True
                        CheckBoxUV.Checked = True
                    Else
                        CheckBoxUV.Enabled = True
                        CheckBoxUV.Checked = False
                    End If
                Else
                    CheckBoxUV.Checked = False
                    CheckBoxUV.Enabled = False
                End If


            Else
                ' A spectrometer is connected but has no settings file, so its serial label is
                ' replaced by this message and the spectrometer panels are locked.
                LabelSerialNumber.Text = "The .ini-file of connected specrometer is missing"

                Panel2.BackColor = Color.Gainsboro
                Panel2.Enabled = False
                Panel1.BackColor = Color.Gainsboro
                Panel1.Enabled = False

            End If

        Else
            ' With no spectrometer connected, the same panels are locked and the spectrometer
            ' controls keep their designer values.
            Panel2.BackColor = Color.Gainsboro
            Panel2.Enabled = False
            Panel1.BackColor = Color.Gainsboro
            Panel1.Enabled = False
        End If


        Dim bAutoConnect As String
        Dim bAutoSave As String
        Dim sVisibleSpectrum As String

        Dim objIniFileMain As New IniFile("")

        'Get settings from the QuavaLia.ini file
        If My.Computer.FileSystem.FileExists(App_Path() & "\QuavaLia.ini") Then
            objIniFileMain.SetFileName(App_Path() & "\QuavaLia.ini")
        Else
            ' Without QuavaLia.ini the dialog closes here, before any main settings are read.
            ' Because of this, Button1_Click can only be reached once this file was found at load.
            Me.Close()
            Exit Sub
        End If

        TextBoxMySpectraFolder.Text = objIniFileMain.GetString("Settings", "MySpectraFolderUVVisNIR", "(none)")
        ' Remember the loaded folder so a later change can be detected on save.
        OriginalFolder = TextBoxMySpectraFolder.Text
        TextBoxImgFolder.Text = objIniFileMain.GetString("Settings", "ImageFolderUVVisNIR", "(none)")

        PopulateThemeList(ComboBoxColorTheme)
        ' The theme and the maximize option are taken from the running program's globals, not
        ' re-read from the ini file, so the dialog shows the state currently in effect.
        ComboBoxColorTheme.SelectedItem = CurrentColorTheme
        NumericUpDownLineWidth.Value = objIniFileMain.GetInteger("Settings", "Linewidth", 1)
        Dim bGridLines As String
        bGridLines = objIniFileMain.GetString("Settings", "Gridlines", "True")
        If bGridLines = "True" Then
            CheckBoxGridlines.Checked = True
        Else
            CheckBoxGridlines.Checked = False
        End If

        If MaximizeWindowOnStartUp Then
            CheckBoxMaxWin.Checked = True
        Else
            CheckBoxMaxWin.Checked = False
        End If

        bAutoConnect = objIniFileMain.GetString("Settings", "AutoConnect", "True")
        If bAutoConnect = "True" Then
            CheckBoxAutoConn.Checked = True
        Else
            CheckBoxAutoConn.Checked = False
        End If


        bAutoSave = objIniFileMain.GetString("Settings", "AutoSaveUVVisNir", "False")
        If bAutoSave = "True" Then
            CheckBoxAutoSave.Checked = True
        Else
            CheckBoxAutoSave.Checked = False
        End If


        ' As with the other flags, only the exact text "True" checks the box; a missing key reads
        ' as "(none)" and leaves it unchecked.
        sVisibleSpectrum = objIniFileMain.GetString("Settings", "VisibleSpectrumUVVisNIR", "(none)")
        If sVisibleSpectrum = "True" Then
            CheckBoxVisibleSpectrum.Checked = True
        Else
            CheckBoxVisibleSpectrum.Checked = False
        End If

    End Sub

    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click

    End Sub

    Private Sub NumericUpDownDefaultIntegrationTime_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownDefaultIntegrationTime.ValueChanged

    End Sub

    ''' <summary>
    ''' Saves the dialog and applies it to the running program. Spectrometer values are written only
    ''' when that ini file exists. Main settings are always written to QuavaLia.ini. Each setting
    ''' that the program uses while running is also copied into its global variable, and the
    ''' gridlines, theme, line width and visible-spectrum settings are pushed to the Scan window
    ''' right away.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim CanSave As Boolean = False

        'Check and save changes to the connected spectrometer's .ini file
        Dim objIniFileSpectrometer As New IniFile("")

        ' File existence is checked again at save time instead of reusing the result from Load.
        SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")
        If SpectrometerSpesificIniFileExists Then
            objIniFileSpectrometer.SetFileName(App_Path() & "\Tools\" & ConnectedSpectrometer & ".ini")

            CanSave = True
        Else
            CanSave = False
        End If

        If CanSave Then
            objIniFileSpectrometer.WriteString("Spectrometer", "Description", TextBoxDescription.Text)
            objIniFileSpectrometer.WriteString("Spectrometer", "Key", TextBoxLicenseKey.Text)
            objIniFileSpectrometer.WriteInteger("Settings", "IntegrationTime", NumericUpDownDefaultIntegrationTime.Value)
            objIniFileSpectrometer.WriteInteger("Spectrometer", "FirstPixel", NumericUpDownFirstPixel.Value)
            objIniFileSpectrometer.WriteInteger("Settings", "Averages", NumericUpDownDefaultAverages.Value)
            objIniFileSpectrometer.WriteInteger("Settings", "BoxCar", NumericUpDownDefaultBoxCar.Value)
            objIniFileSpectrometer.WriteInteger("Settings", "PreScanPercentage", NumericUpDownPreScanPercentage.Value)
            ' The stored value and the runtime factor use different scales. For example, 1.5 in
            ' the control is stored as 150, while UVNStrayFactor becomes 1.5 / 10000 = 0.00015.
            ' Zero or less stores 0 and clears the factor.
            If NumericUpDownStray.Value > 0 Then
                objIniFileSpectrometer.WriteInteger("Settings", "StrayLightCorrection", NumericUpDownStray.Value * 100)
                UVNStrayFactor = NumericUpDownStray.Value / 10000
            Else
                objIniFileSpectrometer.WriteInteger("Settings", "StrayLightCorrection", 0)
                UVNStrayFactor = 0
            End If
            objIniFileSpectrometer.WriteInteger("AutoScan", "DefaultTrimMin", NumericUpDownMinWavelength.Value)
            objIniFileSpectrometer.WriteInteger("AutoScan", "DefaultTrimMax", NumericUpDownMaxWavelength.Value)
            objIniFileSpectrometer.WriteInteger("Settings", "PreScanStep", NumericUpDownPreScanSteps.Value)
            objIniFileSpectrometer.WriteInteger("Settings", "PreScanTreshold", NumericUpDownTreshold.Value)
            ' Copying to the global makes the new threshold take effect without restarting.
            UVVisNirPreScanTreshold = NumericUpDownTreshold.Value

            objIniFileSpectrometer.WriteInteger("AutoScan", "DefaultPreAveraging", NumericUpDownPreAveraging.Value)
            ' Written back in tenths (2.1 becomes 21), but the global keeps the value as
            ' displayed, 2.1.
            objIniFileSpectrometer.WriteInteger("AutoScan", "UVCutout", NumericUpDownUVCutout.Value * 10)
            UVCutout = NumericUpDownUVCutout.Value

            objIniFileSpectrometer.WriteInteger("Settings", "LightSourceStabilizationTime", NumericUpDownUVVisNirLightSourceStabilizationTime.Value)
            UVVisNirLightSourceStabilizationTime = NumericUpDownUVVisNirLightSourceStabilizationTime.Value
            objIniFileSpectrometer.WriteInteger("Settings", "LongLightSourceStabilizationTime", NumericUpDownUVVisNirLightSourceLongStabilizationTime.Value)
            UVVisNirLongLightSourceStabilizationTime = NumericUpDownUVVisNirLightSourceLongStabilizationTime.Value

            ' With no item selected, neither branch runs and the stored reporting mode is left as
            ' it was.
            If ComboBoxABSTRA.SelectedItem = "Absorption" Then
                objIniFileSpectrometer.WriteString("AutoScan", "DefaultReporting", "ABS")
            End If
            If ComboBoxABSTRA.SelectedItem = "Transmission" Then
                objIniFileSpectrometer.WriteString("AutoScan", "DefaultReporting", "TRA")
            End If
            If CheckBoxSavGol.Checked Then
                objIniFileSpectrometer.WriteString("Settings", "SavitzkyGolay", "True")
                UseSavitzkyGolay = True
            Else
                objIniFileSpectrometer.WriteString("Settings", "SavitzkyGolay", "False")
                UseSavitzkyGolay = False
            End If
            If CheckBoxNormalization.Checked Then
                objIniFileSpectrometer.WriteString("Settings", "Normalization", "True")
                UVNWizNormalizeAfterAutoScan = True
            Else
                objIniFileSpectrometer.WriteString("Settings", "Normalization", "False")
                UVNWizNormalizeAfterAutoScan = False
            End If

            ' Written only when Load enabled the box, meaning the spectrometer has the UV option.
            If CheckBoxUV.Enabled Then
                If CheckBoxUV.Checked Then
                    objIniFileSpectrometer.WriteString("Settings", "UseUVOption", "True")
                    UseUVOption = True
                Else
                    objIniFileSpectrometer.WriteString("Settings", "UseUVOption", "False")
                    UseUVOption = False

                End If
            End If


        End If

        Dim objIniFileMain As New IniFile("")

        ' Load closes the dialog when this file is missing, so it was present when the dialog
        ' opened.
        objIniFileMain.SetFileName(App_Path() & "\QuavaLia.ini")



        ' The theme is saved, stored in the global and then applied at once through ChangeTheme.
        objIniFileMain.WriteString("Settings", "ColorTheme", ComboBoxColorTheme.SelectedItem)

        CurrentColorTheme = ComboBoxColorTheme.SelectedItem
        ChangeTheme(CurrentColorTheme)

        ' Both gridline menu items in Scan are kept in step with the saved setting, and
        ' AdjustGridVisibility applies it to the display.
        If CheckBoxGridlines.Checked = True Then
            objIniFileMain.WriteString("Settings", "Gridlines", "True")
            Scan.ShowGridlinesToolStripMenuItem1.Checked = True
            Scan.ShowGridlinesToolStripMenuItem2.Checked = True
            AdjustGridVisibility(True)
        Else
            objIniFileMain.WriteString("Settings", "Gridlines", "False")
            Scan.ShowGridlinesToolStripMenuItem1.Checked = False
            Scan.ShowGridlinesToolStripMenuItem2.Checked = False
            AdjustGridVisibility(False)
        End If

        ' AutoConnect is only written here; no global is changed.
        If CheckBoxAutoConn.Checked Then
            objIniFileMain.WriteString("Settings", "AutoConnect", "True")
        Else
            objIniFileMain.WriteString("Settings", "AutoConnect", "False")
        End If

        If CheckBoxAutoSave.Checked Then
            objIniFileMain.WriteString("Settings", "AutoSaveUVVisNir", "True")
            AutoSaveUvVisNir = True
        Else
            objIniFileMain.WriteString("Settings", "AutoSaveUVVisNir", "False")
            AutoSaveUvVisNir = False
        End If

        objIniFileMain.WriteInteger("Settings", "Linewidth", NumericUpDownLineWidth.Value)
        ' Plots 0 through 8 of Scan's graph, nine in all, get the new width. Each of those indexes
        ' must exist in ScatterGraph1.Plots.
        LineWidth = NumericUpDownLineWidth.Value

        'Apply the line width to the plots in Scan window
        For i = 0 To 8 Step 1

            Scan.ScatterGraph1.Plots(i).LineWidth = LineWidth


        Next


        ' Only the global and the ini value change here; the current window state is left alone.
        If CheckBoxMaxWin.Checked Then
            MaximizeWindowOnStartUp = True
            objIniFileMain.WriteString("Settings", "MaximizeWindowOnStartUp", "True")
        Else
            MaximizeWindowOnStartUp = False
            objIniFileMain.WriteString("Settings", "MaximizeWindowOnStartUp", "False")
        End If

        ' When the option is unchecked, the custom divisions on Scan's first X axis are cleared.
        If CheckBoxVisibleSpectrum.Checked = True Then
            objIniFileMain.WriteString("Settings", "VisibleSpectrumUVVisNIR", "True")
            Call RGB2()

        Else
            objIniFileMain.WriteString("Settings", "VisibleSpectrumUVVisNIR", "False")
            Scan.ScatterGraph1.XAxes(0).CustomDivisions.Clear()

        End If

        ' The folder is saved, and the spectra list reloaded, only when the text differs from what
        ' Load read. ReadDir and MySpectraFolder are both moved to the new folder.
        If OriginalFolder <> TextBoxMySpectraFolder.Text Then

            'Save the changed folder
            objIniFileMain.WriteString("Settings", "MySpectraFolderUVVisNIR", TextBoxMySpectraFolder.Text)

            MySpectraFolder = TextBoxMySpectraFolder.Text
            ReadDir = TextBoxMySpectraFolder.Text
            RefreshMySpectraFolderList()

        End If

        ' The image folder is written every time, changed or not.
        objIniFileMain.WriteString("Settings", "ImageFolderUVVisNIR", TextBoxImgFolder.Text)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything, so neither the ini files nor the globals change.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Puts the current read directory back into the textbox. If that differs from
        ' OriginalFolder, saving still counts it as a change.
        TextBoxMySpectraFolder.Text = ReadDir
    End Sub
End Class
