' Sets up the main scan window when it loads and handles a few of its events. The Load handler
' reads settings from an INI file in the application folder and copies them onto menu check marks,
' checkboxes and shared fields. It then picks a database by SoftwareMode and reads the version
' from its DBVer table. A version of 0 sends it to the library update path and stops there;
' otherwise it checks the library version and may start a spectrometer connection. The other
' handlers lay out controls when the form is resized, pass toolbar clicks on to menu items, open a
' spectrum file and redraw the wavelength axis after a zoom.
Imports NationalInstruments.UI


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of the steps matters: the culture is switched before any settings are parsed, and
    ''' the FTIR licence check at the top decides later whether FTIR mode may run at all.
    ''' </summary>
    Private Sub Scan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' This must run before the culture switch below, so OperatingSystemNumFormat keeps the
        ' operating system's separator (for example "," on many European systems) and not the
        ' en-US ".".
        OperatingSystemNumFormat.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
        ' Forcing en-US makes number formatting and parsing on this thread use "." as the decimal
        ' separator, whatever the system locale is.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en-US")

        ' The label's screen origin is turned into PictureBox2 client coordinates before the label
        ' is re-parented. Setting Parent first would read the old Location against the new parent,
        ' and the label would jump.
        Label2.Location = PictureBox2.PointToClient(Label2.PointToScreen(Point.Empty))
        Label2.Parent = PictureBox2

        Label3.Location = PictureBox2.PointToClient(Label3.PointToScreen(Point.Empty))
        Label3.Parent = PictureBox2

        Label11.Location = PictureBox2.PointToClient(Label11.PointToScreen(Point.Empty))
        Label11.Parent = PictureBox2

        Label5.Location = PictureBox2.PointToClient(Label5.PointToScreen(Point.Empty))
        Label5.Parent = PictureBox2


        Dim AutoConnect, LibMgr, AutoScaleRefToggled As String
        Dim Gridlines As String
        Dim LogYAxis, ReverseXAxis, WavelengthScaleVisible, MaxmizeWindow As String
        Dim ShowCaption As String
        Dim BoxCarChecked As String
        Dim AutoSaveRamanValue, AutoSaveUVVisNirValue, AutoSaveFTIRValue As String
        Dim RequireCalibrationValue, WarnExpiredCalibrationValue As String
        Dim FTIRSearchPermitted As String
        Dim ConfigIniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        Dim FTIRLicenseExists As Boolean


        ' The licence file may be missing, but the IniFile object below is still created; it is
        ' only read when this flag is True.
        FTIRLicenseExists = My.Computer.FileSystem.FileExists(App_Path() & "\SelladexFtir.ini")
        Dim FTIRIniFile = New IniFile(App_Path() & "\SelladexFtir.ini")

        ' If the INI has no Hardware entry, the device name falls back to "Pelvovex".
        Hardware = ConfigIniFile.GetString("Spectrometer", "Hardware", "Pelvovex")
        ' The older hardware name is treated as the same device as PelvovexSG.
        If Hardware = "PelvovexPro" Then Hardware = "PelvovexSG"
        AutoConnect = ConfigIniFile.GetString("Settings", "AutoConnect", "True")

        Dim App2 As String
        Dim ColorAnalysis As String
        Dim ColorAnalysisDia As String
        ' Settings are compared with exact strings, so a value such as "true" in lower case takes
        ' the Else branch.
        MaxmizeWindow = ConfigIniFile.GetString("Settings", "MaximizeWindowOnStartup", "False")
        If MaxmizeWindow = "True" Then
            MaximizeWindowOnStartup = True
            Me.WindowState = FormWindowState.Maximized
        Else
            MaximizeWindowOnStartup = False
        End If
        CurrentColorTheme = ConfigIniFile.GetString("Settings", "ColorTheme", "MAGI Black")
        ' The theme is applied early, before the graph and menu settings below.
        ChangeTheme(CurrentColorTheme)


        ' Plots 0 to 8 are all set to the same width, so ScatterGraph1 must have at least nine
        ' plots or this indexing fails.
        LineWidth = ConfigIniFile.GetInteger("Settings", "LineWidth", 1)
        Dim PlotNumber As Integer
        For PlotNumber = 0 To 8
            ScatterGraph1.Plots(PlotNumber).LineWidth = LineWidth
        Next
        ' The two grid menu items and AdjustGridVisibility are kept in step, so both menus show
        ' the same state as the graph.
        Gridlines = ConfigIniFile.GetString("Settings", "Gridlines", "True")
        If Gridlines = "True" Then
            ShowGridlinesToolStripMenuItem2.Checked = True
            ShowGridlinesToolStripMenuItem1.Checked = True
            AdjustGridVisibility(True)
        Else
            ShowGridlinesToolStripMenuItem2.Checked = False
            ShowGridlinesToolStripMenuItem1.Checked = False
            AdjustGridVisibility(False)
        End If
        TemperatureUnit = ConfigIniFile.GetString("Settings", "TemperatureUnit", "(none)")
        WavelengthScaleVisible = ConfigIniFile.GetString("Settings", "WavelengthScaleVisible", "False")
        If WavelengthScaleVisible = "True" Then
            ShowWavelengthnmScaleToolStripMenuItem.Checked = True
            ShowNmScaleToolStripMenuItem.Checked = True
            CheckBox3.Checked = True
        Else
            ShowWavelengthnmScaleToolStripMenuItem.Checked = False
            ShowNmScaleToolStripMenuItem.Checked = False
            CheckBox3.Checked = False
        End If

        ' If the key is missing, the default "(none)" is not "True", so the box-car label and
        ' control stay hidden.
        BoxCarChecked = ConfigIniFile.GetString("Settings", "ShowBoxCarTool", "(none)")
        If BoxCarChecked = "True" Then
            Label11.Visible = True
            NumericUpDownBoxCar.Visible = True


        Else
            Label11.Visible = False
            NumericUpDownBoxCar.Visible = False

        End If
        AutoSaveRamanValue = ConfigIniFile.GetString("Settings", "AutoSave", "False")
        If AutoSaveRamanValue = "True" Then
            AutoSaveRaman = True
        Else
            AutoSaveRaman = False
        End If

        AutoSaveUVVisNirValue = ConfigIniFile.GetString("Settings", "AutoSaveUVVisNir", "False")

        If AutoSaveUVVisNirValue = "True" Then
            AutoSaveUvVisNir = True
        Else
            AutoSaveUvVisNir = False
        End If

        AutoSaveFTIRValue = ConfigIniFile.GetString("Settings", "AutoSaveFTIR", "False")

        If AutoSaveFTIRValue = "True" Then
            AutoSaveFTIR = True
        Else
            AutoSaveFTIR = False
        End If

        ' The FTIR menu is enabled only when the licence file exists and its FTIRKey value
        ' contains, anywhere in it, the getMD5Hash result of a fixed prefix joined to the stored
        ' device serial number. When there is no serial, the hash is of the prefix alone.
        If FTIRLicenseExists Then
            If InStr(FTIRIniFile.GetString("USB", "FTIRKey", "(none)"), getMD5Hash("korecmm2" & FTIRIniFile.GetString("USB", "Device_Serial_Number", ""))) > 0 Then FTIRToolStripMenuItem2.Enabled = True
        End If

        ' The UV-Vis-NIR menu is enabled on every start; nothing here gates it.
        UVVisNIRToolStripMenuItem2.Enabled = True
        MySpectraFolder = ConfigIniFile.GetString("Settings", "MySpectraFolder", "(none)")
        MySpectraFolderUVVisNIR = ConfigIniFile.GetString("Settings", "MySpectraFolderUVVisNIR", "(none)")
        MySpectraFolderFTIR = ConfigIniFile.GetString("Settings", "MySpectraFolderFTIR", "(none)")

        ' The fingerprint zone defaults are fixed at 100 and 1600 and are not read from the INI.
        DefaultFingerprintZoneMin = 100
        DefaultFingerprintZoneMax = 1600
        ReverseXAxis = ConfigIniFile.GetString("Settings", "ReverseXAxis", "False")

        ' This test, like the LogYAxis and AutoScaleRef tests below, checks for the off value. Any
        ' value other than exactly "False" (or "True" for AutoScaleRef) therefore turns the option
        ' on, the reverse of the "True" tests above.
        If ReverseXAxis = "False" Then
            ReverseXaxisToolStripMenuItem.Checked = False
            ReverseXaxisToolStripMenuItem1.Checked = False
            CheckBox1.Checked = False
        Else
            ReverseXaxisToolStripMenuItem.Checked = True
            ReverseXaxisToolStripMenuItem1.Checked = True
            CheckBox1.Checked = True
        End If
        LogYAxis = ConfigIniFile.GetString("Settings", "LogYAxis", "False")

        If LogYAxis = "False" Then
            LogarithmicYaxisToolStripMenuItem.Checked = False
            LogarithmicYaxisToolStripMenuItem1.Checked = False
            CheckBox2.Checked = False
        Else
            LogarithmicYaxisToolStripMenuItem.Checked = True
            LogarithmicYaxisToolStripMenuItem1.Checked = True
            CheckBox2.Checked = True
        End If

        AutoScaleRefToggled = ConfigIniFile.GetString("Settings", "AutoScaleRef", "True")
        If AutoScaleRefToggled = "False" Then
            AutoScaleReferenceToolStripMenuItem.Checked = False
            AutoScaleReferenceToolStripMenuItem1.Checked = False
            CheckBoxAutoScale.Checked = False
        Else
            AutoScaleReferenceToolStripMenuItem.Checked = True
            AutoScaleReferenceToolStripMenuItem1.Checked = True
            CheckBoxAutoScale.Checked = True
        End If
        'Disables Unneeded functionality
        AutoPileReferenceToolStripMenuItem.Checked = False
        ' The auto-pile option is unchecked and hidden in both menus, and its checkbox is cleared,
        ' whatever the INI says.
        AutoPileReferenceToolStripMenuItem.Visible = False
        AutoPileReferenceToolStripMenuItem1.Checked = False
        AutoPileReferenceToolStripMenuItem1.Visible = False

        CheckBoxPile.Checked = False
        ' The default search speed of 1 is used when the key is missing.
        RamanSearchSpeed = ConfigIniFile.GetInteger("Settings", "RamanSearchSpeed", 1)

        ShowCaption = ConfigIniFile.GetString("Settings", "CaptionVisible", "False")
        If ShowCaption = "True" Then
            CaptionVisible = True
            ScatterGraph1.CaptionVisible = True
            CheckBox4.Checked = True
            ToolStripMenuItem3.Checked = True
            ShowCaptionToolStripMenuItem.Checked = True
        Else
            CaptionVisible = False
            ScatterGraph1.CaptionVisible = False
            CheckBox4.Checked = False
            ToolStripMenuItem3.Checked = False
            ShowCaptionToolStripMenuItem.Checked = False
        End If

        RequireCalibrationValue = ConfigIniFile.GetString("Settings", "RequireCalibration", "False")
        If RequireCalibrationValue = "True" Then
            RequireCalibration = True
        Else
            RequireCalibration = False
        End If
        WarnExpiredCalibrationValue = ConfigIniFile.GetString("Settings", "WarnExpiredCalibration", "False")
        If WarnExpiredCalibrationValue = "True" Then
            WarnExpiredCalibration = True
        Else
            WarnExpiredCalibration = False
        End If

        Mode = ConfigIniFile.GetString("Mode", "DefaultMode", "(none)")
        ' The administrator menu is only made visible and enabled when DefaultMode equals this
        ' fixed code. It is not hidden in any other case, so it keeps its designer state.
        If Mode = "ADM3ei2fa" Then
            AdministratorToolsToolStripMenuItem.Enabled = True
            AdministratorToolsToolStripMenuItem.Visible = True
        End If

        LibMgr = ConfigIniFile.GetString("Settings", "LibMgr", "False")
        ' The database menu is visible and enabled only when LibMgr matches this fixed value; any
        ' other value, including the default "False", hides and disables it.
        If LibMgr = "6bba25f1dfe505e9ab9d3a2a6c04c9c1" Then
            DatabaseToolStripMenuItem.Enabled = True
            DatabaseToolStripMenuItem.Visible = True
        Else
            DatabaseToolStripMenuItem.Enabled = False
            DatabaseToolStripMenuItem.Visible = False
        End If
        Dim AllowedFileTypes As String
        AllowedFileTypes = ConfigIniFile.GetString("Settings", "AllowedFileTypes", "(none)")
        ' InStr returns the match position, and a nonzero position counts as True. Each code may
        ' appear anywhere in AllowedFileTypes, in any order, and several can be set at once. These
        ' flags are only ever set to True here, never cleared.
        If InStr(AllowedFileTypes, "59a7422139c49c5a3e63c4ba2ec41b54") Then AllowBWTekFileType = True
        If InStr(AllowedFileTypes, "612e8cc79a2812644cc05fc904fd2d66") Then AllowPECSVFileType = True
        If InStr(AllowedFileTypes, "39ac0a4d0686d29156965c8cdda6bcce") Then AllowAvaSoftCSVFiletype = True

        DiaLibrary = ConfigIniFile.GetString("Settings", "DiaLibrary", "(none)")

        App2 = ConfigIniFile.GetString("Settings", "App2_1", "False")
        ' AllowGLRamanFiles is True only when App2_1 is exactly this fixed string.
        If App2 = "JaneExample" Then
            AllowGLRamanFiles = True
        Else
            AllowGLRamanFiles = False
        End If

        ColorAnalysis = ConfigIniFile.GetString("Settings", "ColorAnalysis", "False")
        ' Each colour-analysis and FTIR-search permission needs its own exact fixed value;
        ' anything else leaves the feature disallowed.
        If ColorAnalysis = "82ae625ee6e9f732345a341e2ca19378" Then
            UVNColorAnalysisAllowed = True
        Else
            UVNColorAnalysisAllowed = False

        End If

        ColorAnalysisDia = ConfigIniFile.GetString("Settings", "DiaColorAnalysis", "False")
        If ColorAnalysisDia = "a72770468a3fd98356282e93889450e1" Then
            UVNDiaColorAnalysisAllowed = True
        Else
            UVNDiaColorAnalysisAllowed = False

        End If

        FTIRSearchPermitted = ConfigIniFile.GetString("Settings", "FTIRSearch", "False")
        If FTIRSearchPermitted = "b62770468a3fd98413282e9388aaa0e1" Then
            FTIRSearchAllowed = True
        Else
            FTIRSearchAllowed = False
        End If

        SearchAlgorithm = ConfigIniFile.GetString("Settings", "SearchAlgorithm", "FDLS")
        SearchAlgorithmPL = ConfigIniFile.GetString("Settings", "SearchAlgorithmPL", "CO")

        Dim LineSeriesColor As Integer
        ' Plot0Color is stored as a signed ARGB integer; for example -65536 is 0xFFFF0000, opaque
        ' red. A value of 0 keeps the designer colour, so a fully transparent black can't be
        ' chosen this way.
        LineSeriesColor = ConfigIniFile.GetInteger("Settings", "Plot0Color", 0)
        If Not LineSeriesColor = 0 Then ScatterGraph1.Plots(0).LineColor = Color.FromArgb(LineSeriesColor)

        ' ReadDir is set from the mode's folder before RefreshMySpectraFolderList is called. If
        ' SoftwareMode is none of the three values, ReadDir keeps whatever value it had before.
        If SoftwareMode = "Ram" Then ReadDir = MySpectraFolder
        If SoftwareMode = "UVN" Then ReadDir = MySpectraFolderUVVisNIR
        If SoftwareMode = "FTIR" Then ReadDir = MySpectraFolderFTIR
        RefreshMySpectraFolderList()

        ' Slots 0 to 9 of BlacklistedKey all start with the same fixed text.
        For RamCount As Integer = 0 To 9
            BlacklistedKey(RamCount) = "XXXXXX"
        Next
        ' Only column 1 of rows 9 to 49 gets a named colour here; rows below 9 are not set in this
        ' method.
        CustomSnapShots(9, 1) = Color.Aquamarine
        CustomSnapShots(10, 1) = Color.Yellow
        CustomSnapShots(11, 1) = Color.SkyBlue
        CustomSnapShots(11, 1) = Color.Coral
        CustomSnapShots(12, 1) = Color.Orange
        CustomSnapShots(13, 1) = Color.Magenta
        CustomSnapShots(14, 1) = Color.Gold
        CustomSnapShots(15, 1) = Color.Khaki
        CustomSnapShots(16, 1) = Color.SeaGreen
        CustomSnapShots(17, 1) = Color.Peru
        CustomSnapShots(18, 1) = Color.Tomato
        CustomSnapShots(19, 1) = Color.HotPink
        CustomSnapShots(20, 1) = Color.Cyan
        CustomSnapShots(21, 1) = Color.DarkGoldenrod
        CustomSnapShots(22, 1) = Color.Firebrick
        CustomSnapShots(23, 1) = Color.Indigo
        CustomSnapShots(24, 1) = Color.LightYellow
        CustomSnapShots(25, 1) = Color.YellowGreen
        CustomSnapShots(26, 1) = Color.RosyBrown
        CustomSnapShots(27, 1) = Color.Azure
        CustomSnapShots(28, 1) = Color.Beige
        CustomSnapShots(29, 1) = Color.Bisque
        CustomSnapShots(30, 1) = Color.BlueViolet
        CustomSnapShots(31, 1) = Color.CadetBlue
        CustomSnapShots(32, 1) = Color.DarkGoldenrod
        CustomSnapShots(33, 1) = Color.DarkSlateBlue
        CustomSnapShots(34, 1) = Color.Gainsboro
        CustomSnapShots(35, 1) = Color.LemonChiffon
        CustomSnapShots(36, 1) = Color.OrangeRed
        CustomSnapShots(37, 1) = Color.Pink
        CustomSnapShots(38, 1) = Color.Salmon
        CustomSnapShots(39, 1) = Color.Lavender
        CustomSnapShots(40, 1) = Color.MintCream
        CustomSnapShots(41, 1) = Color.MistyRose
        CustomSnapShots(42, 1) = Color.Moccasin
        CustomSnapShots(43, 1) = Color.LightCyan
        CustomSnapShots(44, 1) = Color.OliveDrab
        CustomSnapShots(45, 1) = Color.PaleTurquoise
        CustomSnapShots(46, 1) = Color.Beige
        CustomSnapShots(47, 1) = Color.Cornsilk
        CustomSnapShots(48, 1) = Color.Green
        CustomSnapShots(49, 1) = Color.LavenderBlush

        ' Each row copies the row 40 below it, so colours repeat every 40 rows. For example, row
        ' 50 takes row 10's Yellow, and row 90 takes row 50, which was already copied from row 10
        ' earlier in this same loop.
        For RamCount As Integer = 50 To 90
            CustomSnapShots(RamCount, 1) = CustomSnapShots(RamCount - 40, 1)
        Next

        ' Rows 91 to 500 are all red, so the first dimension of CustomSnapShots must reach at
        ' least 500.
        For RamCount As Integer = 91 To 500
            CustomSnapShots(RamCount, 1) = Color.Red
        Next

        ' In Raman mode the database name comes from the INI; in FTIR and UVN mode it is a fixed
        ' file name.
        If SoftwareMode = "Ram" Then
            DatabaseName = ConfigIniFile.GetString("Database", "Name", "(none)")
        ElseIf SoftwareMode = "FTIR" Then
            DatabaseName = "SelladexFtir.accdb"
        ElseIf SoftwareMode = "UVN" Then
            DatabaseName = "SelladexSphere.accdb"
        End If

        Dim ExitBeforeLoadingData As Boolean = False
        ' Holding Shift during start-up lets the user pick a database file and skips the DBVer
        ' check below; the rest of Load still runs.
        If My.Computer.Keyboard.ShiftKeyDown = True Then
            ExitBeforeLoadingData = True
            AskDatabaseFile()
        Else

            ChangeDataBase(App_Path(), DatabaseName)
            CustomDatabaseToolStripMenuItem.Checked = False
            MAGIDatabaseToolStripMenuItem.Checked = True
        End If


        ' Match percentages are cleared after the database is chosen and before the mode-specific
        ' UI is shown.
        CleanMatchPercentages()

        ' These fixed indexes require the resolution combo to have at least three items and the
        ' other two at least one each.
        ComboBoxFTIRResolution.SelectedIndex = 2
        ComboBoxFTIRResult.SelectedIndex = 0
        ComboBoxFTIRGain.SelectedIndex = 0
        If SoftwareMode = "FTIR" Or SoftwareMode = "UVN" Then TabControl1.SelectTab(1)
        If SoftwareMode = "FTIR" Then PictureBoxFTIR.Visible = True
        If SoftwareMode = "Ram" Then PictureBox1.Visible = True
        If SoftwareMode = "UVN" Then PictureBox4.Visible = True


        If SoftwareMode = "FTIR" Then
            ' FTIR mode depends on the licence check above. Without it the user is told where to
            ' copy the licence file, and End stops the whole application at once.
            If FTIRToolStripMenuItem2.Enabled = True Then
                ModifySkin("F", True)
            Else
                MsgBox("FTIR license file or license code was not found. Please find SelladexFtir.ini- file from the supplied USB flash drive and copy it to software installation folder " & App_Path() & ". Then restart the software.", , "Notice!")
                End
            End If

        ElseIf SoftwareMode = "UVN" Then
            ModifySkin("U", True)
        ElseIf SoftwareMode = "Ram" Then

        End If


        ScatterGraph1.Visible = True


        ' This reads the DBVer table of the mode's fixed database file in the application folder.
        ' In Raman mode that file is not the INI DatabaseName chosen above.
        If ExitBeforeLoadingData = False Then
            Dim databaseFilePath As String
            Dim myguid As Guid
            Dim ADODBConnection As ADODB.Connection
            Dim ADODBRecordset As ADODB.Recordset
            Dim DatabaseVersion As Integer
            Dim sqlstr As String
            If SoftwareMode = "Ram" Then databaseFilePath = App_Path() & "/QuavaLia.accdb"
            If SoftwareMode = "FTIR" Then databaseFilePath = App_Path() & "/SelladexFtir.accdb"
            If SoftwareMode = "UVN" Then databaseFilePath = App_Path() & "/SelladexSphere.accdb"
            myguid = New Guid("00000514-0000-0010-8000-00AA006D2EA4")
            ' The ADODB Connection is created by its ProgId. The ACE OLEDB 12.0
            ' provider must be installed, or Open fails.
            ADODBConnection = CreateObject("ADODB.Connection")
            ADODBConnection.ConnectionString = "Provider=" & "Microsoft.ACE.OLEDB.12.0" & ";" & "Data Source=" & databaseFilePath & ";" & "OLE DB Services=-1;Persist Security Info=False;"
            ADODBConnection.Open()

            myguid = New Guid("00000535-0000-0010-8000-00AA006D2EA4")
            ADODBRecordset = CreateObject("ADODB.Recordset")
            ' The recordset uses a client-side, read-only keyset cursor, and only the Version
            ' field of the first row is read. The connection is closed straight after the read.
            ADODBRecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            ADODBRecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
            ADODBRecordset.LockType = ADODB.LockTypeEnum.adLockReadOnly
            sqlstr = "SELECT * FROM DBVer"
            ADODBRecordset.Open(sqlstr, ADODBConnection)
            DatabaseVersion = ADODBRecordset.Fields("Version").Value
            ADODBRecordset.Close()
            ADODBConnection.Close()


            ' A database version of 0 runs the library update with a wait cursor and leaves Load.
            ' In that case the library version check, auto-connect and FTIR set-up below are all
            ' skipped.
            If DatabaseVersion = 0 Then
                Me.Cursor = Cursors.WaitCursor
                OpenLibraryUpdate(False)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        ' The update form is shown before CheckLibraryVersion is called on it.
        LibraryUpdateAsync.Show()
        LibraryUpdateAsync.CheckLibraryVersion()
        If SoftwareMode = "Ram" Or SoftwareMode = "UVN" Then

            If AutoConnect = "True" Then
                ' Auto-connect clicks the menu item, so it runs the same handler as a manual "find
                ' spectrometer".
                FindSpectrometerToolStripMenuItem.PerformClick()
            End If
        End If

        If SoftwareMode = "FTIR" Then
            ' Setting the item and then calling the handler directly applies the chosen DRIFT
            ' preset and hides the first result column. If both mode flags are True, the Diamond
            ' preset runs second and is the one that stays.
            If FTIR_ApplicatioMode_Emerald Then
                ComboBoxDRIFT.SelectedItem = "Emerald"
                ComboBoxDRIFT_SelectedIndexChanged(e, e)
                DataGridView2.Columns.Item(0).Visible = False
            End If
            If FTIR_ApplicatioMode_Diamond Then
                ComboBoxDRIFT.SelectedItem = "Diamond - Colorless to near colorless"
                ComboBoxDRIFT_SelectedIndexChanged(e, e)
                DataGridView2.Columns.Item(0).Visible = False
            End If

            If AutoConnect = "True" Then

                ' Spectrometer controls are disabled before FTIRApp is shown as a form owned by
                ' this window, so it stays above the scan window.
                DisableAllSpectrometerRelatedControls()
                FTIRApp.Owner = Me
                FTIRApp.Show()
                FTIRApp.Activate()
            End If
        End If

    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sizes follow the form size with fixed margins. For example, a 1200×800 form gives a 850×610
    ''' graph, a tab control at left 900, panels 250 high and text boxes 110 high. The panels sit 20
    ''' pixels below the tab control.
    ''' </summary>
    Private Sub Scan_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Me.ScatterGraph1.Width = Me.Width - 350
        Me.ScatterGraph1.Height = Me.Height - 190
        PictureBox2.Width = Me.Width + 20
        TabControl1.Left = Me.Width - 300
        Panel1.Top = TabControl1.Top + TabControl1.Height + 20
        Panel1.Left = TabControl1.Left
        Panel1.Height = Me.Height - 550
        Panel2.Top = TabControl1.Top + TabControl1.Height + 20
        Panel2.Left = TabControl1.Left
        Panel2.Height = Me.Height - 550

        TextBox1.Height = Panel1.Height - 140
        TextBox2.Height = Panel2.Height - 140
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        ' The toolbar button reuses the menu item's handler, so both go through the same
        ' calibration check.
        DarkSpectrumToolStripMenuItem.PerformClick()

    End Sub

    Public Sub DarkSpectrumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DarkSpectrumToolStripMenuItem.Click
        ' The calibration check applies in Raman mode only; in other modes a missing calibration
        ' does not block the dark measurement.
        If SoftwareMode = "Ram" Then
            If CalibrationDone = False And RequireCalibration Then
                MsgBox("Please perform calibration first.", , "Measurement aborted")

                Exit Sub
            End If
        End If
        ' The flag is cleared before the Dark form is shown and starts acquiring, so this run
        ' counts as a dark-only acquisition.
        DarkAndFullIsInitiated = False
        Dark.Owner = Me
        Dark.Show()

        Dark.AcquireDarkSpectrum()

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim fullPath As String = ""
        Dim FileName As String = ""
        Dim FilePath As String = ""

        Dim MyFileDialog As New OpenFileDialog()

        ' Set options for the dialog.
        MyFileDialog.InitialDirectory = Replace(ReadDir, "\\", "\")

        MyFileDialog.Filter = "MAGI Spectrum files (*.txt)|*.txt|All files (*.*)|*.*"
        MyFileDialog.FilterIndex = 1

        If (MyFileDialog.ShowDialog() = DialogResult.OK) Then
            FileName = System.IO.Path.GetFileName(MyFileDialog.FileName)
            ' GetFullPath followed by GetDirectoryName gives the folder without a trailing
            ' separator, and OpenFile receives the folder and the name separately.
            FilePath = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(MyFileDialog.FileName))
            fullPath = FilePath & "\" & FileName

            ' ReadDir follows the chosen file's folder and the list is refreshed before the file
            ' is opened. Cancelling leaves both unchanged.
            ReadDir = FilePath
            ListView1.Items.Clear()
            RefreshMySpectraFolderList()
        Else
            Exit Sub
        End If

        OpenFile(FilePath, FileName, False)

    End Sub

    Private Sub ScatterGraph1_Zoom(ByVal sender As Object, ByVal e As NationalInstruments.UI.ActionEventArgs) Handles ScatterGraph1.Zoom
        ' The three conditions are checked on their own, so one zoom event can redraw the
        ' wavelength axis more than once when more than one of them holds.
        If ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomY Then RefreshNMAxis(CurrentNMAxisColor, False)
        If ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomX Then RefreshNMAxis(CurrentNMAxisColor, False)

        If MoveInitialPoint = 0 Then RefreshNMAxis(CurrentNMAxisColor, False)

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Hides the cursor readout, lets the user drag annotation captions, and makes plain drags
        ' pan along the X axis.
        CursorLabel.Visible = False
        ScatterGraph1.InteractionMode = GraphInteractionModes.DragAnnotationCaption
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.PanX

    End Sub


End Class
