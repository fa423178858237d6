''' <summary>
''' Lets the user view and edit FTIR and general settings stored in two ini files in the application
''' folder, and applies the saved values to the running program. The load handler fills the controls
''' from both files. Button1 writes them back and also updates shared globals, the theme, and the
''' Scan form's graph and menus. Both handlers need both ini files to exist, and close the form as
''' soon as one is missing. OriginalFolder keeps the spectra folder read at load, so saving
''' refreshes the folder list only when that path was changed. Button2 closes without saving, and
''' Button7 resets the folder box to ReadDir.
''' </summary>
Public Class OptionsFTIR
    ''' <summary>
    ''' Set by the load handler to the spectra folder value read from the ini; the save handler
    ''' compares against it to detect a user change.
    ''' </summary>
    Public OriginalFolder As String

    Private Sub NumericUpDownLineWidth_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownLineWidth.ValueChanged

    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Fills the controls in file order. If the second ini is missing, the FTIR fields are already
    ''' filled but the form closes anyway.
    ''' </summary>
    Private Sub OptionsFTIR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim FileName As String
        Dim AutoConn As String
        Dim AutoSave As String

        'New object declarations

        Dim RepositoryIni As IniFile
        ' Created with an empty name and pointed at the real file only after its existence is
        ' confirmed.
        RepositoryIni = New IniFile("")

        'Load existing values from the ini files into form fields

        If My.Computer.FileSystem.FileExists(App_Path() & "\SelladexFtir.ini") = True Then
            RepositoryIni.SetFileName(App_Path() & "\SelladexFtir.ini")
        Else
            ' Without the FTIR ini nothing is loaded and the form closes.
            Me.Close()
            Exit Sub
        End If

        'FILLING THE FTIR SETTINGS FORM AREA

        TextBoxSerialNumber.Text = RepositoryIni.GetString("USB", "Device_Serial_Number", "")
        TextBoxLicenseKey.Text = RepositoryIni.GetString("USB", "FTIRKey", "")
        ' A NumericUpDown throws ArgumentOutOfRangeException when assigned a value outside its
        ' Minimum and Maximum, so stored values must fit each control's range.
        NumericUpDownLaserWavelength.Value = RepositoryIni.GetInteger("FTIR", "LaserWavelenght", 6767)
        ' ApodNr is stored 1-based while SelectedIndex is 0-based, so the default 5 selects the
        ' fifth entry (index 4); the save handler adds 1 back.
        ComboBoxApo.SelectedIndex = RepositoryIni.GetInteger("FTIR", "ApodNr", 5) - 1
        NumericUpDownGain.Value = RepositoryIni.GetInteger("FTIR", "Gain", 0)
        NumericUpDownCutpoints.Value = RepositoryIni.GetInteger("FTIR", "CutPoints", 2000)
        NumericUpDownCenterShift.Value = RepositoryIni.GetInteger("FTIR", "CenterShift", 0)
        NumericUpDownLaserFill.Value = RepositoryIni.GetInteger("FTIR", "LaserFill", 2)
        NumericUpDownMinWavenumber.Value = RepositoryIni.GetInteger("FTIR", "MinWavenumber", 450)
        NumericUpDownMaxWavenumber.Value = RepositoryIni.GetInteger("FTIR", "MaxWavenumber", 7300)
        ' Unlike ApodNr, DirectionIdx is stored as the 0-based index itself, so the default 2
        ' selects the third entry.
        ComboBoxDirection.SelectedIndex = RepositoryIni.GetInteger("FTIR", "DirectionIdx", 2)
        NumericUpDownZeroFillingFactor.Value = RepositoryIni.GetInteger("FTIR", "ZeroFillingFactor", 1)
        ComboBoxFTIRResolution.SelectedText = RepositoryIni.GetString("FTIR", "DefaultResolution", "4")
        NumericUpDownAverages.Value = RepositoryIni.GetInteger("FTIR", "DefaultAverages", 8)


        ' Flags are stored as the strings "True" or "False". Any other value, including the
        ' "(none)" default for a missing key, leaves the box unchecked.
        If RepositoryIni.GetString("FTIR", "SavitzkyGolay", "(none)") = "True" Then
            CheckBoxSavGol.Checked = True
        Else
            CheckBoxSavGol.Checked = False
        End If

        If RepositoryIni.GetString("FTIR", "Spline", "(none)") = "True" Then
            CheckBoxSpline.Checked = True
        Else
            CheckBoxSpline.Checked = False
        End If

        If RepositoryIni.GetString("FTIR", "Normalize", "(none)") = "True" Then
            CheckBoxNormalization.Checked = True
        Else
            CheckBoxNormalization.Checked = False
        End If

        'FILLING THE MISC SETTING SECTION OF THE FORM

        Dim RamanIni As IniFile
        RamanIni = New IniFile("")

        If My.Computer.FileSystem.FileExists(App_Path() & "\QuavaLia.ini") = True Then
            RamanIni.SetFileName(App_Path() & "\QuavaLia.ini")
        Else
            Me.Close()
            Exit Sub
        End If

        TextBoxMySpectraFolder.Text = RamanIni.GetString("Settings", "MySpectraFolderFTIR", "(none)")
        ' Captured straight after filling the box, before any user edit, as the baseline for the
        ' change check on save.
        OriginalFolder = TextBoxMySpectraFolder.Text
        TextBoxImgFolder.Text = RamanIni.GetString("Settings", "ImageFolderFTIR", "(none)")

        'Note: Since themes are being manipulated in module1, it is added there.

        PopulateThemeList(ComboBoxColorTheme)
        ' The theme comes from the shared CurrentColorTheme, not from the ini. PopulateThemeList
        ' runs first so that the item is in the list before it is selected.
        ComboBoxColorTheme.SelectedItem = CurrentColorTheme

        NumericUpDownLineWidth.Value = RamanIni.GetInteger("Settings", "Linewidth", 1)
        ' FileName is reused to hold the gridlines flag; the default "True" shows gridlines
        ' checked when the key is absent.
        FileName = RamanIni.GetString("Settings", "Gridlines", "True")

        If FileName = "True" Then
            CheckBoxGridlines.Checked = True
        Else

            CheckBoxGridlines.Checked = False
        End If

        ' Taken from the shared MaximizeWindowOnStartup flag rather than read from the ini.
        If MaximizeWindowOnStartup = True Then
            CheckBoxMaxWin.Checked = True
        Else
            CheckBoxMaxWin.Checked = False
        End If

        AutoConn = RamanIni.GetString("Settings", "AutoConnect", "True")
        If AutoConn = "True" Then
            CheckBoxAutoConn.Checked = True
        Else
            CheckBoxAutoConn.Checked = False
        End If

        ' Defaults to "False", so a missing key leaves auto-save unchecked.
        AutoSave = RamanIni.GetString("Settings", "AutoSaveFTIR", "False")
        If AutoSave = "True" Then
            CheckBoxAutoSave.Checked = True
        Else
            CheckBoxAutoSave.Checked = False
        End If


    End Sub

    ''' <summary>
    ''' Closes without writing anything.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the FTIR ini first. If the second ini is missing, the FTIR values are already saved
    ''' when the form closes, and the misc settings and live updates are skipped.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim RepositoryIni As IniFile
        RepositoryIni = New IniFile("")
        If My.Computer.FileSystem.FileExists(App_Path() & "\SelladexFtir.ini") = True Then
            RepositoryIni.SetFileName(App_Path() & "\SelladexFtir.ini")
        Else
            Me.Close()
            Exit Sub
        End If


        RepositoryIni.WriteString("USB", "Device_Serial_Number", TextBoxSerialNumber.Text)
        RepositoryIni.WriteString("USB", "FTIRKey", TextBoxLicenseKey.Text)
        RepositoryIni.WriteInteger("FTIR", "LaserWavelenght", NumericUpDownLaserWavelength.Value)
        ' Converts back to the 1-based number that the load handler subtracts 1 from.
        RepositoryIni.WriteInteger("FTIR", "ApodNr", ComboBoxApo.SelectedIndex + 1)
        RepositoryIni.WriteInteger("FTIR", "Gain", NumericUpDownGain.Value)
        RepositoryIni.WriteInteger("FTIR", "CutPoints", NumericUpDownCutpoints.Value)
        RepositoryIni.WriteInteger("FTIR", "CenterShift", NumericUpDownCenterShift.Value)
        RepositoryIni.WriteInteger("FTIR", "LaserFill", NumericUpDownLaserFill.Value)
        RepositoryIni.WriteInteger("FTIR", "MinWavenumber", NumericUpDownMinWavenumber.Value)
        RepositoryIni.WriteInteger("FTIR", "MaxWavenumber", NumericUpDownMaxWavenumber.Value)
        RepositoryIni.WriteInteger("FTIR", "DirectionIdx", ComboBoxDirection.SelectedIndex)
        RepositoryIni.WriteInteger("FTIR", "ZeroFillingFactor", NumericUpDownZeroFillingFactor.Value)
        RepositoryIni.WriteInteger("FTIR", "DefaultResolution", ComboBoxFTIRResolution.Text)
        RepositoryIni.WriteInteger("FTIR", "DefaultAverages", NumericUpDownAverages.Value)

        If CheckBoxSavGol.Checked Then
            RepositoryIni.WriteString("FTIR", "SavitzkyGolay", "True")
        Else
            RepositoryIni.WriteString("FTIR", "SavitzkyGolay", "False")
        End If
        If CheckBoxSpline.Checked Then
            RepositoryIni.WriteString("FTIR", "Spline", "True")
        Else
            RepositoryIni.WriteString("FTIR", "Spline", "False")
        End If

        If CheckBoxNormalization.Checked Then
            RepositoryIni.WriteString("FTIR", "Normalize", "True")
        Else
            RepositoryIni.WriteString("FTIR", "Normalize", "False")
        End If


        Dim RamanIni As IniFile
        RamanIni = New IniFile("")

        If My.Computer.FileSystem.FileExists(App_Path() & "\QuavaLia.ini") = True Then
            RamanIni.SetFileName(App_Path() & "\QuavaLia.ini")
        Else
            Me.Close()
            Exit Sub
        End If

        ' The theme is saved, copied into the shared CurrentColorTheme, and applied at once
        ' through ChangeTheme.
        RamanIni.WriteString("Settings", "ColorTheme", ComboBoxColorTheme.SelectedItem)
        CurrentColorTheme = ComboBoxColorTheme.SelectedItem
        ChangeTheme(CurrentColorTheme)

        If CheckBoxGridlines.Checked = True Then
            RamanIni.WriteString("Settings", "Gridlines", "True")
            ' Keeps both gridline menu items on the Scan form in step with the saved setting
            ' before AdjustGridVisibility applies it.
            Scan.ShowGridlinesToolStripMenuItem1.Checked = True
            Scan.ShowGridlinesToolStripMenuItem2.Checked = True
            AdjustGridVisibility(True)
        Else
            RamanIni.WriteString("Settings", "Gridlines", "False")
            Scan.ShowGridlinesToolStripMenuItem1.Checked = False
            Scan.ShowGridlinesToolStripMenuItem2.Checked = False
            AdjustGridVisibility(False)
        End If

        If CheckBoxAutoConn.Checked = True Then
            RamanIni.WriteString("Settings", "AutoConnect", "True")

        Else
            RamanIni.WriteString("Settings", "AutoConnect", "False")

        End If


        If CheckBoxAutoSave.Checked = True Then
            RamanIni.WriteString("Settings", "AutoSaveFtir", "True")
            AutoSaveFTIR = True
        Else
            RamanIni.WriteString("Settings", "AutoSaveFtir", "False")
            AutoSaveFTIR = False
        End If

        RamanIni.WriteInteger("Settings", "Linewidth", NumericUpDownLineWidth.Value)
        ' Updates the shared LineWidth first, so the loop below applies the new value.
        LineWidth = NumericUpDownLineWidth.Value

        ' Sets plots 0 through 8 of Scan.ScatterGraph1, nine in all, so the graph must hold at
        ' least nine plots.
        For i = 0 To 8
            CType(Scan.ScatterGraph1.Plots.Item(i), NationalInstruments.UI.Plot).LineWidth = LineWidth
        Next


        If CheckBoxMaxWin.Checked = True Then
            MaximizeWindowOnStartup = True
            RamanIni.WriteString("Settings", "MaximizeWindowOnStartUp", "True")
        Else
            MaximizeWindowOnStartup = False
            RamanIni.WriteString("Settings", "MaximizeWindowOnStartUp", "False")
        End If


        ' The path is written and MySpectraFolder and ReadDir are updated only when the folder
        ' text differs from the value loaded. If the path is unchanged, the list refresh is
        ' skipped.
        If OriginalFolder <> TextBoxMySpectraFolder.Text Then
            RamanIni.WriteString("Settings", "MySpectraFolderFTIR", TextBoxMySpectraFolder.Text)
            MySpectraFolder = TextBoxMySpectraFolder.Text
            ReadDir = TextBoxMySpectraFolder.Text
            RefreshMySpectraFolderList()
        End If

        'Save Image Folder

        RamanIni.WriteString("Settings", "ImageFolderFTIR", TextBoxImgFolder.Text)

        ' Runs on every save, whichever settings changed.
        ClearPeakFinds()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces any typed path with the current ReadDir. Saving then counts it as a change if
    ''' ReadDir differs from OriginalFolder.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        TextBoxMySpectraFolder.Text = ReadDir
    End Sub
End Class
