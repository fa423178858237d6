' Switches the main form between its three instrument modes: Raman ("R"), UV-Vis-NIR ("U") and
' FTIR ("F"). The skin code is first mapped to SoftwareMode, which picks the spectra folder and
' window icon. A fixed run of Select Case blocks on SkinMode then shows, hides, relabels and moves
' menu items, toolbar buttons, panels, labels and graph axes. The library tabs are rebuilt next:
' each branch sets filters and sorts on the list binding sources and refills the table adapters.
' The U and F branches also load a drop-down of database groups from the Access file at
' Databaselocation. Settings come from the application ini and, for FTIR defaults, from a second
' ini that is used only when present. ReferenceListsLocked and the wait cursor bracket the whole
' rebuild, and the method ends by clearing plotted spectra and temporary state.
Imports System
Imports System.Math
Imports NationalInstruments
Imports System.IO
Imports System.IO.IsolatedStorage
Imports Microsoft.VisualBasic
Imports System.Drawing.Bitmap
Imports System.Drawing
Imports Thorlabs.PM100D_32.Interop.PM100D
Imports NETOmniDriverNet
Imports NETOmniDriverNet.USB4000
Imports System.Text.RegularExpressions

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

   'UPDATES SOFTWARE SKIN
   Public Sub ModifySkin(ByVal SkinMode As String, Optional ByVal OpenFTIRConnection As Boolean = True)

        ' The Settings section of this ini is read five times below: light-source panel,
        ' wavelength scale, electrical dark correction, X-axis direction and visible-spectrum
        ' divisions. Every read supplies a default, and every test compares against the exact text
        ' "True" or "False", so a missing key falls back to the default given at that read.
        Dim MyIni As New IniFile(App_Path() & "\QuavaLia.ini")
        ' The wait cursor and the lock on the next line are undone at the end of the method. The
        ' two database Catch blocks also reset both before rethrowing, so a failed library query
        ' does not leave the form locked.
        Cursor = Cursors.WaitCursor
        ' Stays True while the tab pages, binding-source filters and table adapters are torn down
        ' and refilled below. It is set back to False only after ClearTmp, or in a database Catch
        ' block.
        ReferenceListsLocked = True


        ' SelladexFTIRini is pointed at the FTIR ini only when that file exists, and every read from
        ' it below is guarded by FTIRAvailable.
        Dim FTIRAvailable As Boolean = False
        Dim SelladexFTIRini As New IniFile("")
        If My.Computer.FileSystem.FileExists(App_Path() & "\SelladexFtir.ini") Then
            FTIRAvailable = True
            SelladexFTIRini.SetFileName(App_Path() & "\SelladexFtir.ini")
        End If

        'JUST SWITCHED
        Select Case SkinMode
            ' Only these three codes change SoftwareMode. Any other SkinMode keeps the previous
            ' mode and matches none of the later Select Case blocks. In that case only the shared
            ' steps run: the icon and folder for the old mode, the fingerprint reset, the folder
            ' refresh, the unconditional tab removal and the final clearing.
            Case "R" 'Raman Mode
                SoftwareMode = "Ram"
            Case "U" 'UVVisNIR Mode
                SoftwareMode = "UVN"
            Case "F" 'FTIR Mode
                SoftwareMode = "FTIR"
        End Select

        ' These three If blocks test SoftwareMode, not SkinMode. Each sets ReadDir to that mode's
        ' spectra folder and loads that mode's icon file from the application folder as the window
        ' icon.
        If SoftwareMode = "Ram" Then
            ReadDir = MySpectraFolder
            Dim XIco As New Icon(App_Path() & "\GRIco.ico")
            Me.Icon = XIco
            Me.Refresh()
        End If

        If SoftwareMode = "UVN" Then
            ReadDir = MySpectraFolderUVVisNIR
            Dim XIco As New Icon(App_Path() & "\GSIco.ico")
            Me.Icon = XIco
            Me.Refresh()
        End If

        If SoftwareMode = "FTIR" Then
            ReadDir = MySpectraFolderFTIR
            Dim XIco As New Icon(App_Path() & "\GFIco.ico")
            Me.Icon = XIco
            Me.Refresh()
        End If

        ' Both fingerprint-zone bounds return to 0 on every switch, so a trim range from one mode
        ' is not carried into the next.
        TrimmingToolFingerprintZoneMax = 0
        TrimmingToolFingerprintZoneMin = 0

        ' Runs after ReadDir has been pointed at the new mode's folder above.
        RefreshMySpectraFolderList()

        'SHOW OR HIDE MENU OPTIONS FOR FILE
        Select Case SkinMode

            Case "R"
                'FILE
                OpenToolStripMenuItem.Visible = True
                ' In the File menu only Export differs between modes: it is shown for R and hidden
                ' for U and F.
                SaveSpectrumToolStripMenuItem.Visible = True
                ExportToolStripMenuItem.Visible = True
                ExitToolStripMenuItem.Visible = True

            Case "U"
                'FILE
                OpenToolStripMenuItem.Visible = True
                SaveSpectrumToolStripMenuItem.Visible = True
                ExportToolStripMenuItem.Visible = False
                ExitToolStripMenuItem.Visible = True

            Case "F"
                'FILE
                OpenToolStripMenuItem.Visible = True
                SaveSpectrumToolStripMenuItem.Visible = True
                ExportToolStripMenuItem.Visible = False
                ExitToolStripMenuItem.Visible = True

        End Select

        'SHOW OR HIDE MENU OPTIONS FOR EDIT
        Select Case SkinMode

            Case "R"
                'EDIT
                OpenToolStripMenuItem.Visible = True
                ' The Edit items come out the same in all three modes: all four are visible.
                ClearToolStripMenuItem.Visible = True
                CopyToolStripMenuItem.Visible = True
                CopyGraphImageToClipboardToolStripMenuItem.Visible = True

            Case "U"
                'EDIT
                OpenToolStripMenuItem.Visible = True
                ClearToolStripMenuItem.Visible = True
                CopyToolStripMenuItem.Visible = True
                CopyGraphImageToClipboardToolStripMenuItem.Visible = True

            Case "F"
                'EDIT
                OpenToolStripMenuItem.Visible = True
                ClearToolStripMenuItem.Visible = True
                CopyToolStripMenuItem.Visible = True
                CopyGraphImageToClipboardToolStripMenuItem.Visible = True

        End Select

        'SHOW OR HIDE MENU OPTIONS FOR SPECTROMETER
        Select Case SkinMode

            Case "R"
                'SPECTROMETER
                SpectrometerToolStripMenuItem.Visible = True
                ' FTIR mode swaps the find item for the FTIR connect item, while R and U show find
                ' and hide FTIR connect. The parent Spectrometer menu and the close item are
                ' visible in every mode.
                ConnectFTIRspectrometerToolStripMenuItem.Visible = False
                FindSpectrometerToolStripMenuItem.Visible = True
                CloseSpectrometerConnectionToolStripMenuItem.Visible = True

            Case "U"
                'SPECTROMETER
                SpectrometerToolStripMenuItem.Visible = True
                ConnectFTIRspectrometerToolStripMenuItem.Visible = False
                FindSpectrometerToolStripMenuItem.Visible = True
                CloseSpectrometerConnectionToolStripMenuItem.Visible = True

            Case "F"
                'SPECTROMETER
                SpectrometerToolStripMenuItem.Visible = True
                ConnectFTIRspectrometerToolStripMenuItem.Visible = True
                FindSpectrometerToolStripMenuItem.Visible = False
                CloseSpectrometerConnectionToolStripMenuItem.Visible = True

        End Select

        'SHOW OR HIDE MENU OPTIONS FOR ACQUIRE
        Select Case SkinMode

            Case "R"
                'ACQUIRE
                AcquireToolStripMenuItem.Visible = True
                ' R shows its own auto-scan and pre-scan items. U shows the UV-Vis-NIR versions
                ' plus scan source and scan sample. F hides every acquisition item except the FTIR
                ' background and sample items. PreScanToolStripMenuItem is hidden in all three
                ' modes.
                ToolStripSeparator9.Visible = True
                ToolStripSeparator10.Visible = True
                CalibrationToolStripMenuItem.Visible = True
                AutoScanToolStripMenuItem.Visible = True
                AutoScanUVVisNirToolStripMenuItem.Visible = False
                PreScanToolStripMenuItem1.Visible = True
                PreScanuvvisnirToolStripMenuItem.Visible = False
                DarkSpectrumToolStripMenuItem.Visible = True
                PreScanToolStripMenuItem.Visible = False
                FullScanToolStripMenuItem.Visible = True
                DarkFullToolStripMenuItem.Visible = True
                ScanSourceToolStripMenuItem.Visible = False
                ScanSampleToolStripMenuItem.Visible = False
                FTIRScanBackgroundToolStripMenuItem.Visible = False
                FTIRScanSampleToolStripMenuItem.Visible = False
                SpecialToolsToolStripMenuItem.Visible = True
                PhotoBleachingToolStripMenuItem.Visible = True
                ' One menu item serves two purposes: it reads "Photo-Bleaching" in R and
                ' "Continuous Scanning" in U, and F hides it.
                PhotoBleachingToolStripMenuItem.Text = "Photo-Bleaching"
                ColorlessDiamondScreeningToolStripMenuItem.Visible = True
                ' Only R shows the type II screening item; U shows colorless screening without it,
                ' and F hides both.
                DiaGuardTypeIIDiamondScreeningToolStripMenuItem.Visible = True

            Case "U"
                'ACQUIRE
                AcquireToolStripMenuItem.Visible = True
                ToolStripSeparator9.Visible = False
                ToolStripSeparator10.Visible = False
                CalibrationToolStripMenuItem.Visible = False
                AutoScanToolStripMenuItem.Visible = False
                AutoScanUVVisNirToolStripMenuItem.Visible = True
                PreScanToolStripMenuItem1.Visible = False
                PreScanuvvisnirToolStripMenuItem.Visible = True
                DarkSpectrumToolStripMenuItem.Visible = True
                PreScanToolStripMenuItem.Visible = False
                FullScanToolStripMenuItem.Visible = True
                DarkFullToolStripMenuItem.Visible = True
                ScanSourceToolStripMenuItem.Visible = True
                ScanSampleToolStripMenuItem.Visible = True
                FTIRScanBackgroundToolStripMenuItem.Visible = False
                FTIRScanSampleToolStripMenuItem.Visible = False
                SpecialToolsToolStripMenuItem.Visible = True
                PhotoBleachingToolStripMenuItem.Visible = True
                PhotoBleachingToolStripMenuItem.Text = "Continuous Scanning"
                ColorlessDiamondScreeningToolStripMenuItem.Visible = True
                DiaGuardTypeIIDiamondScreeningToolStripMenuItem.Visible = False

            Case "F"
                'ACQUIRE
                AcquireToolStripMenuItem.Visible = True

                ToolStripSeparator9.Visible = False
                ToolStripSeparator10.Visible = False
                CalibrationToolStripMenuItem.Visible = False
                AutoScanToolStripMenuItem.Visible = False
                AutoScanUVVisNirToolStripMenuItem.Visible = False
                PreScanToolStripMenuItem1.Visible = False
                PreScanuvvisnirToolStripMenuItem.Visible = False
                DarkSpectrumToolStripMenuItem.Visible = False
                PreScanToolStripMenuItem.Visible = False
                FullScanToolStripMenuItem.Visible = False
                DarkFullToolStripMenuItem.Visible = False
                ScanSourceToolStripMenuItem.Visible = False
                ScanSampleToolStripMenuItem.Visible = False
                ' Only the F branch shows these two items; R and U hide them.
                FTIRScanBackgroundToolStripMenuItem.Visible = True
                FTIRScanSampleToolStripMenuItem.Visible = True
                ' F hides the whole Special Tools submenu together with its three children.
                SpecialToolsToolStripMenuItem.Visible = False
                PhotoBleachingToolStripMenuItem.Visible = False
                ColorlessDiamondScreeningToolStripMenuItem.Visible = False
                DiaGuardTypeIIDiamondScreeningToolStripMenuItem.Visible = False


        End Select

        'SHOW OR HIDE MENU OPTIONS FOR TOOLS
        Select Case SkinMode

            Case "R"
                'TOOLS
                ToolsToolStripMenuItem.Visible = True
                TrimToolStripMenuItem1.Visible = True
                TrimFingerprintZoneToolStripMenuItem1.Visible = True
                TrimCustomRangeToolStripMenuItem.Visible = True
                TrimLeftOfCursorToolStripMenuItem.Visible = True
                TrimRightOfCursorToolStripMenuItem.Visible = True
                RemoveBackgroundToolStripMenuItem.Visible = True
                FTIRNormalizeToolStripMenuItem.Visible = False
                SearchAgainstFingerprintLibraryToolStripMenuItem.Visible = True
                SearchAgainstBroadScanLibraryToolStripMenuItem.Visible = True
                ' The broad-scan search item is visible in R and U, each with its own caption. In
                ' F its visibility follows FTIRSearchAllowed, and when it is hidden its caption
                ' stays as the previous mode left it.
                SearchAgainstBroadScanLibraryToolStripMenuItem.Text = "Search Against the PL Library (Experimental)"
                PostProcessingToolStripMenuItem.Visible = True
                SavitzkyGolayFilterToolStripMenuItem.Visible = True
                SplineSmoothingToolStripMenuItem.Visible = True
                PoissonNoiseFilterToolStripMenuItem.Visible = False
                KubelkaMunkTransformationToolStripMenuItem.Visible = False
                ' LUC and the special-application item appear only in R. Poisson noise,
                ' Kubelka-Munk and arithmetic items are hidden in all three modes.
                LUCToolStripMenuItem.Visible = True
                SpecialAppToolStripMenuItem.Visible = True
                ArithmeticCalculationsToolStripMenuItem.Visible = False
                FindPeaksToolStripMenuItem.Visible = True
                CalculatePeakLocationsInNanometersToolStripMenuItem.Visible = True
                ModifyXAxisToolStripMenuItem1.Visible = True
                NoiseToolStripMenuItem.Visible = True
                Calculate1stDiffToolStripMenuItem.Visible = True
                Calculate2ndDiffToolStripMenuItem.Visible = True
                Show4thDerivativeToolStripMenuItem.Visible = True
                ' R and F hide both color items outright. U decides them from the two allow flags
                ' further down.
                ColorAnalysisToolStripMenuItem1.Visible = False
                DiamondColorGradingToolStripMenuItem2.Visible = False

            Case "U"
                'TOOLS
                ToolsToolStripMenuItem.Visible = True
                TrimToolStripMenuItem1.Visible = True
                ' The fingerprint-zone trim and background removal items appear only in R. FTIR
                ' normalize appears only in F.
                TrimFingerprintZoneToolStripMenuItem1.Visible = False
                TrimCustomRangeToolStripMenuItem.Visible = True
                TrimLeftOfCursorToolStripMenuItem.Visible = True
                TrimRightOfCursorToolStripMenuItem.Visible = True
                RemoveBackgroundToolStripMenuItem.Visible = False
                FTIRNormalizeToolStripMenuItem.Visible = False
                SearchAgainstFingerprintLibraryToolStripMenuItem.Visible = False
                SearchAgainstBroadScanLibraryToolStripMenuItem.Visible = True
                SearchAgainstBroadScanLibraryToolStripMenuItem.Text = "Search Against the Library (Experimental)"
                PostProcessingToolStripMenuItem.Visible = True
                SavitzkyGolayFilterToolStripMenuItem.Visible = True
                SplineSmoothingToolStripMenuItem.Visible = False
                PoissonNoiseFilterToolStripMenuItem.Visible = False
                KubelkaMunkTransformationToolStripMenuItem.Visible = False
                LUCToolStripMenuItem.Visible = False
                SpecialAppToolStripMenuItem.Visible = False
                ArithmeticCalculationsToolStripMenuItem.Visible = False
                FindPeaksToolStripMenuItem.Visible = False
                CalculatePeakLocationsInNanometersToolStripMenuItem.Visible = True 'As of v3.1.8.4, we need this one!
                ModifyXAxisToolStripMenuItem1.Visible = False
                NoiseToolStripMenuItem.Visible = True
                Calculate1stDiffToolStripMenuItem.Visible = True
                Calculate2ndDiffToolStripMenuItem.Visible = True
                Show4thDerivativeToolStripMenuItem.Visible = True

                'Ver. 2.8.8.6: Added feature to hide color analysis in UVN if required
                If UVNColorAnalysisAllowed = True Then
                    ColorAnalysisToolStripMenuItem1.Visible = True
                Else
                    ColorAnalysisToolStripMenuItem1.Visible = False
                End If

                If UVNDiaColorAnalysisAllowed = True Then
                    DiamondColorGradingToolStripMenuItem2.Visible = True
                Else
                    DiamondColorGradingToolStripMenuItem2.Visible = False
                End If

            Case "F"
                'TOOLS
                ToolsToolStripMenuItem.Visible = True
                TrimToolStripMenuItem1.Visible = True
                TrimFingerprintZoneToolStripMenuItem1.Visible = False
                TrimCustomRangeToolStripMenuItem.Visible = True
                TrimLeftOfCursorToolStripMenuItem.Visible = True
                TrimRightOfCursorToolStripMenuItem.Visible = True
                RemoveBackgroundToolStripMenuItem.Visible = False
                FTIRNormalizeToolStripMenuItem.Visible = True
                SearchAgainstFingerprintLibraryToolStripMenuItem.Visible = False
                ' The DRIFT caption is written only when the item is shown.
                If FTIRSearchAllowed = True Then
                    SearchAgainstBroadScanLibraryToolStripMenuItem.Visible = True
                    SearchAgainstBroadScanLibraryToolStripMenuItem.Text = "Search Against the DRIFT Library"
                Else
                    SearchAgainstBroadScanLibraryToolStripMenuItem.Visible = False
                End If
                PostProcessingToolStripMenuItem.Visible = True
                SavitzkyGolayFilterToolStripMenuItem.Visible = True
                SplineSmoothingToolStripMenuItem.Visible = True
                PoissonNoiseFilterToolStripMenuItem.Visible = False
                KubelkaMunkTransformationToolStripMenuItem.Visible = False
                LUCToolStripMenuItem.Visible = False
                SpecialAppToolStripMenuItem.Visible = False
                ArithmeticCalculationsToolStripMenuItem.Visible = False
                FindPeaksToolStripMenuItem.Visible = True
                ' Peak locations in nanometres are offered in R and U but not in F. Find Peaks is
                ' shown in R and F and hidden in U.
                CalculatePeakLocationsInNanometersToolStripMenuItem.Visible = False 'As of v3.1.8.4, we don't use this one.
                ModifyXAxisToolStripMenuItem1.Visible = False
                NoiseToolStripMenuItem.Visible = True
                Calculate1stDiffToolStripMenuItem.Visible = True
                Calculate2ndDiffToolStripMenuItem.Visible = True
                Show4thDerivativeToolStripMenuItem.Visible = True
                ColorAnalysisToolStripMenuItem1.Visible = False
                DiamondColorGradingToolStripMenuItem2.Visible = False

        End Select

        'SHOW OR HIDE MENU OPTIONS FOR VIEW
        Select Case SkinMode

            Case "R"
                'VIEW
                ViewToolStripMenuItem.Visible = True
                ZoomToolStripMenuItem.Visible = True
                ShowCaptionToolStripMenuItem.Visible = True
                ShowAnnotationsToolStripMenuItem1.Visible = True
                ShowGridlinesToolStripMenuItem2.Visible = True
                ' The wavelength-scale and auto-pile items are offered only in R. The same split
                ' is repeated in the right-click menu below.
                ShowWavelengthnmScaleToolStripMenuItem.Visible = True
                ReverseXaxisToolStripMenuItem1.Visible = True
                LogarithmicYaxisToolStripMenuItem1.Visible = True
                AutoScaleReferenceToolStripMenuItem1.Visible = True
                AutoPileReferenceToolStripMenuItem1.Visible = True

            Case "U"
                'VIEW
                ViewToolStripMenuItem.Visible = True
                ZoomToolStripMenuItem.Visible = True
                ShowCaptionToolStripMenuItem.Visible = True
                ShowAnnotationsToolStripMenuItem1.Visible = True
                ShowGridlinesToolStripMenuItem2.Visible = True
                ShowWavelengthnmScaleToolStripMenuItem.Visible = False
                ReverseXaxisToolStripMenuItem1.Visible = True
                LogarithmicYaxisToolStripMenuItem1.Visible = True
                AutoScaleReferenceToolStripMenuItem1.Visible = True
                AutoPileReferenceToolStripMenuItem1.Visible = False

            Case "F"
                'VIEW
                ViewToolStripMenuItem.Visible = True
                ZoomToolStripMenuItem.Visible = True
                ShowCaptionToolStripMenuItem.Visible = True
                ShowAnnotationsToolStripMenuItem1.Visible = True
                ShowGridlinesToolStripMenuItem2.Visible = True
                ShowWavelengthnmScaleToolStripMenuItem.Visible = False
                ReverseXaxisToolStripMenuItem1.Visible = True
                LogarithmicYaxisToolStripMenuItem1.Visible = True
                AutoScaleReferenceToolStripMenuItem1.Visible = True
                AutoPileReferenceToolStripMenuItem1.Visible = False

        End Select

        'SHOW OR HIDE MENU OPTIONS FOR OPTIONS
        Select Case SkinMode

            Case "R"
                'OPTIONS
                OptionsToolStripMenuItem1.Visible = True
                ' Thermoelectric cooling is hidden only in F. Unit response calibration is shown
                ' only in R. All other Options items are visible in every mode.
                OptionsToolStripMenuItem.Visible = True
                ThermoelectricCoolingToolStripMenuItem.Visible = True
                AdvancedSettingsToolStripMenuItem.Visible = True
                UnitResponseCalibrationModeToolStripMenuItem.Visible = True
                SystemEngineerMaintenanceModeToolStripMenuItem.Visible = True
                CheckForLibraryUpdatesToolStripMenuItem.Visible = True
                VisitWebsiteToolStripMenuItem.Visible = True
                AboutPelvoVexToolStripMenuItem.Visible = True

            Case "U"
                'OPTIONS
                OptionsToolStripMenuItem1.Visible = True
                OptionsToolStripMenuItem.Visible = True
                ThermoelectricCoolingToolStripMenuItem.Visible = True
                AdvancedSettingsToolStripMenuItem.Visible = True
                UnitResponseCalibrationModeToolStripMenuItem.Visible = False
                SystemEngineerMaintenanceModeToolStripMenuItem.Visible = True
                CheckForLibraryUpdatesToolStripMenuItem.Visible = True
                VisitWebsiteToolStripMenuItem.Visible = True
                AboutPelvoVexToolStripMenuItem.Visible = True

            Case "F"
                'OPTIONS
                OptionsToolStripMenuItem1.Visible = True
                OptionsToolStripMenuItem.Visible = True
                ThermoelectricCoolingToolStripMenuItem.Visible = False
                AdvancedSettingsToolStripMenuItem.Visible = True
                UnitResponseCalibrationModeToolStripMenuItem.Visible = False
                SystemEngineerMaintenanceModeToolStripMenuItem.Visible = True
                CheckForLibraryUpdatesToolStripMenuItem.Visible = True
                VisitWebsiteToolStripMenuItem.Visible = True
                AboutPelvoVexToolStripMenuItem.Visible = True

        End Select

        'SHOW OR HIDE GRAPH RIGHT-CLICK CONTEXT MENU OPTIONS
        Select Case SkinMode

            Case "R"
                ' The graph's context menu mirrors the View menu per mode: nm scale and auto-pile
                ' are R only, and every other item is visible in all three modes.
                ToolStripMenuItem3.Visible = True 'View
                ShowAnnotationsToolStripMenuItem.Visible = True
                ShowGridlinesToolStripMenuItem1.Visible = True
                ShowNmScaleToolStripMenuItem.Visible = True
                ReverseXaxisToolStripMenuItem.Visible = True
                LogarithmicYaxisToolStripMenuItem.Visible = True
                AutoScaleReferenceToolStripMenuItem.Visible = True
                AutoPileReferenceToolStripMenuItem.Visible = True

            Case "U"
                ToolStripMenuItem3.Visible = True 'View
                ShowAnnotationsToolStripMenuItem.Visible = True
                ShowGridlinesToolStripMenuItem1.Visible = True
                ShowNmScaleToolStripMenuItem.Visible = False
                ReverseXaxisToolStripMenuItem.Visible = True
                LogarithmicYaxisToolStripMenuItem.Visible = True
                AutoScaleReferenceToolStripMenuItem.Visible = True
                AutoPileReferenceToolStripMenuItem.Visible = False

            Case "F"
                ToolStripMenuItem3.Visible = True 'View
                ShowAnnotationsToolStripMenuItem.Visible = True
                ShowGridlinesToolStripMenuItem1.Visible = True
                ShowNmScaleToolStripMenuItem.Visible = False
                ReverseXaxisToolStripMenuItem.Visible = True
                LogarithmicYaxisToolStripMenuItem.Visible = True
                AutoScaleReferenceToolStripMenuItem.Visible = True
                AutoPileReferenceToolStripMenuItem.Visible = False

        End Select

        'SHOW OR HIDE TOOLBAR BUTTONS
        Select Case SkinMode

            Case "R"
                'TOOLBAR
                ToolStripButton16.Visible = True 'Open
                ToolStripButton17.Visible = True 'Save
                ToolStripButton12.Visible = True 'FTIR Connect
                ToolStripButton7.Visible = True 'Find
                ToolStripButton1.Visible = False 'Close
                ToolStripButton4.Visible = True 'Auto
                ToolStripButton19.Visible = False 'PreScan
                ToolStripButton2.Visible = True 'Dark
                ToolStripButtonFTIRBackground.Visible = False 'FTIR Background
                ToolStripButtonFTIRAdjust.Visible = False 'FTIR Adjust
                ToolStripButton20.Visible = False 'Scan Source
                ToolStripbuttonScanSample.Visible = False
                ToolStripButton3.Visible = True 'Full
                ToolStripButton21.Visible = True 'Dark Full
                ToolStripButton10.Visible = False 'Normal Pause
                ToolStripButton18.Visible = False 'Continuous Pause
                ToolStripSeparator4.Visible = True
                ToolStripSeparator6.Visible = True

            Case "U"
                'TOOLBAR
                ToolStripButton16.Visible = True 'Open
                ToolStripButton17.Visible = True 'Save
                ToolStripButton12.Visible = False 'FTIR Connect
                ToolStripButton7.Visible = False 'Find
                ToolStripButton1.Visible = True 'Close
                ToolStripButton4.Visible = False 'Auto
                ToolStripButton19.Visible = True 'PreScan
                ToolStripButton2.Visible = True 'Dark
                ToolStripButtonFTIRBackground.Visible = False 'FTIR Background
                ToolStripButtonFTIRAdjust.Visible = False 'FTIR Adjust
                ToolStripButton20.Visible = True 'Scan Source
                ToolStripbuttonScanSample.Visible = True
                ToolStripButton3.Visible = False 'Full
                ToolStripButton21.Visible = False 'Dark Full
                ToolStripButton10.Visible = True 'Normal Pause
                ToolStripButton18.Visible = True 'Continuous Pause
                ToolStripSeparator4.Visible = False
                ToolStripSeparator6.Visible = False

            Case "F"
                'TOOLBAR
                ToolStripButton16.Visible = True 'Open
                ToolStripButton17.Visible = True 'Save
                ToolStripButton12.Visible = False 'FTIR Connect
                ToolStripButton7.Visible = False 'Find
                ToolStripButton1.Visible = True 'Close
                ToolStripButton4.Visible = False 'Auto
                ToolStripButton19.Visible = False 'PreScan
                ToolStripButton2.Visible = False 'Dark
                ToolStripButtonFTIRBackground.Visible = True 'FTIR Background
                ToolStripButtonFTIRAdjust.Visible = True 'FTIR Adjust
                ToolStripButton20.Visible = False 'Scan Source
                ToolStripbuttonScanSample.Visible = True
                ToolStripButton3.Visible = False 'Full
                ToolStripButton21.Visible = False 'Dark Full
                ToolStripButton10.Visible = True 'Normal Pause
                ToolStripButton18.Visible = True 'Continuous Pause
                ToolStripSeparator4.Visible = True
                ToolStripSeparator6.Visible = False

        End Select

        'MODIFY THE MAGI DATABASE MENU ITEM TITLE (Use for register file)
        Select Case SkinMode
            ' The database menu item's caption is rewritten to name the database that belongs to
            ' the active mode.
            Case "R"
                MAGIDatabaseToolStripMenuItem.Text = "MAGI QuavaLia Database"
            Case "F"
                MAGIDatabaseToolStripMenuItem.Text = "MAGI SelladexFtir Database"
            Case "U"
                MAGIDatabaseToolStripMenuItem.Text = "MAGI SelladexSphere Database"
        End Select

        'UPDATE SPECTROMETER REFERENCES
        Select Case SkinMode

            Case "R"
                ' Exactly one of the three instrument pictures is visible per mode: PictureBox1
                ' for R, PictureBox4 for U, PictureBoxFTIR for F. Label2 is reused as the timing
                ' caption for R and U and hidden for F.
                PictureBox4.Visible = False
                PictureBox1.Visible = True
                PictureBoxFTIR.Visible = False
                Label2.Text = "Exposure time (ms):"
                Label2.Visible = True
                Label9.Visible = False
                NumericUpDownIntTime.Visible = True
                NumericUpDownFTIRAverages.Visible = False
                Label3.Visible = True
                NumericUpDownAverages.Visible = True
                Label12.Visible = False
                ComboBoxFTIRResolution.Visible = False
                Label10.Visible = False
                ComboBoxFTIRGain.Visible = False
                Label5.Visible = False
                NumericUpDownStrobe.Visible = False
                Label11.Visible = False
                NumericUpDownBoxCar.Visible = False
                LightsourcePanel.Visible = False
                LightsourcePanel.Enabled = False
                LabelFTIRResult.Visible = False
                ComboBoxFTIRResult.Visible = False

            ' U is the only mode showing the box-car control. The light-source panel follows the
            ' ini instead of a fixed value.
            Case "U"

                PictureBox4.Visible = True
                PictureBox1.Visible = False
                PictureBoxFTIR.Visible = False
                Label2.Text = "Integration time (ms):"
                Label2.Visible = True
                Label9.Visible = False
                NumericUpDownIntTime.Visible = True
                NumericUpDownFTIRAverages.Visible = False
                Label3.Visible = True
                NumericUpDownAverages.Visible = True
                Label12.Visible = False
                ComboBoxFTIRResolution.Visible = False
                Label10.Visible = False
                ComboBoxFTIRGain.Visible = False
                Label5.Visible = False
                NumericUpDownStrobe.Visible = False
                Label11.Visible = True
                NumericUpDownBoxCar.Visible = True
                LabelFTIRResult.Visible = False
                ComboBoxFTIRResult.Visible = False
                ' Only the exact stored text "True" shows and enables the panel. A missing key
                ' gives "False", and any other text hides and disables it.
                Dim LightSourcePanelSetting As String = MyIni.GetString("Settings", "LightSourcePanel", "False")
                If LightSourcePanelSetting = "True" Then LightsourcePanel.Visible = True Else LightsourcePanel.Visible = False
                If LightSourcePanelSetting = "True" Then LightsourcePanel.Enabled = True Else LightsourcePanel.Enabled = False

            Case "F"

                PictureBox4.Visible = False
                PictureBox1.Visible = False
                PictureBoxFTIR.Visible = True
                Label2.Visible = False
                Label9.Visible = True
                NumericUpDownIntTime.Visible = False
                ' Missing keys fall back to 8 averages and resolution 4. When the FTIR ini is
                ' absent, both controls keep whatever values they already held.
                If FTIRAvailable = True Then NumericUpDownFTIRAverages.Value = SelladexFTIRini.GetInteger("FTIR", "DefaultAverages", 8)
                ' The averages, resolution and result controls are placed at fixed coordinates
                ' sharing top 88, at lefts 228, 355 and 480. This lines them up in one row in the
                ' space the R/U timing controls use.
                NumericUpDownFTIRAverages.Top = 88
                NumericUpDownFTIRAverages.Left = 228
                NumericUpDownFTIRAverages.Visible = True
                Label3.Visible = False
                NumericUpDownAverages.Visible = False
                Label12.Visible = True
                If FTIRAvailable = True Then ComboBoxFTIRResolution.Text = CStr(SelladexFTIRini.GetInteger("FTIR", "DefaultResolution", 4))
                ComboBoxFTIRResolution.Top = 88
                ComboBoxFTIRResolution.Left = 355
                ComboBoxFTIRResolution.Visible = True
                Label5.Visible = False
                NumericUpDownStrobe.Visible = False
                Label11.Visible = False
                NumericUpDownBoxCar.Visible = False
                LightsourcePanel.Visible = False
                LightsourcePanel.Enabled = False
                LabelFTIRResult.Visible = True
                ComboBoxFTIRResult.Visible = True
                ComboBoxFTIRResult.Left = 480
                ComboBoxFTIRResult.Top = 88

                ' Each label is moved onto PictureBox2 without shifting on screen. Its screen
                ' origin is converted to PictureBox2 client coordinates while it still has its old
                ' parent, and only then is Parent changed, which keeps that Location. Example: a
                ' label at screen (500, 300), with PictureBox2's client origin at screen (400,
                ' 250), gets Location (100, 50) and stays put. On a later F switch the label is
                ' already inside PictureBox2, so the same calculation returns its current
                ' Location.
                Label9.Location = PictureBox2.PointToClient(Label9.PointToScreen(Point.Empty))
                Label9.Parent = PictureBox2
                Label12.Location = PictureBox2.PointToClient(Label12.PointToScreen(Point.Empty))
                Label12.Parent = PictureBox2
                Label10.Location = PictureBox2.PointToClient(Label10.PointToScreen(Point.Empty))
                Label10.Parent = PictureBox2
                LabelFTIRResult.Location = PictureBox2.PointToClient(LabelFTIRResult.PointToScreen(Point.Empty))
                LabelFTIRResult.Parent = PictureBox2

        End Select

        'UPDATE SPECTRAL REFERENCES (nm scale or not)
        Dim WavelengthnmScale As String = MyIni.GetString("Settings", "WavelengthScaleVisible", "False")
        Select Case SkinMode

            Case "R"
                ScatterGraph1.XAxes(0).Caption = "Raman shift (cmˉ¹)"
                ' The two menu checks and the settings-box checkbox are set together so all three
                ' views of the nm-scale option agree before RefreshNMAxis redraws the axis.
                If WavelengthnmScale = "True" Then
                    ShowWavelengthnmScaleToolStripMenuItem.Checked = True
                    ShowNmScaleToolStripMenuItem.Checked = True
                    CheckBox3.Checked = True 'MENU SETTINGS BOX
                Else
                    ShowWavelengthnmScaleToolStripMenuItem.Checked = False
                    ShowNmScaleToolStripMenuItem.Checked = False
                    CheckBox3.Checked = False 'MENU SETTINGS BOX
                End If
                RefreshNMAxis(CurrentNMAxisColor, False)
                ScatterGraph1.YAxes(0).Caption = "Raman intensity (counts)"

                ' Each mode passes its own graph-type code: "RAM" for R, "RAW" for U, "FTA" for F.
                ' The call comes after the axis captions are set.
                Call ModifyGraphType("RAM")

            Case "U"
                ScatterGraph1.XAxes(0).Caption = "Wavelength (nm)"
                ScatterGraph1.XAxes(1).Visible = False
                ScatterGraph1.YAxes(0).Caption = ""

                Call ModifyGraphType("RAW")

            Case "F"
                ScatterGraph1.XAxes(0).Caption = "Wavenumber (cm-1)"
                ScatterGraph1.XAxes(1).Visible = False
                ScatterGraph1.YAxes(0).Caption = ""

                Call ModifyGraphType("FTA")

        End Select

        'UPDATE SPECTROMETER LABELS
        Select Case SkinMode
            Case "R"
                ToolStripStatusLabelSpectrometer.Visible = True
                StatusDark.Text = "Dark spectrum: -"
                Me.StatusDark.Visible = True
                Me.Celsiuslabel.Visible = True
                Me.LabelCalibration.Visible = True
                Me.ToolStripStatusIntensityCalibrationFileLoaded.Visible = True
                Me.CursorLabel.Visible = True

            Case "U"
                ToolStripStatusLabelSpectrometer.Visible = True
                StatusDark.Text = "Dark spectrum: -"
                Me.StatusDark.Visible = True
                Me.Celsiuslabel.Visible = True
                Me.LabelCalibration.Visible = False
                Me.ToolStripStatusIntensityCalibrationFileLoaded.Visible = False
                Me.CursorLabel.Visible = True

            Case "F"
                ToolStripStatusLabelSpectrometer.Visible = True
                ' In F the dark-spectrum status slot is reused to show the current background. The
                ' temperature and calibration labels are hidden, and CursorLabel is left as the
                ' previous mode set it.
                StatusDark.Text = "Current Background: -"
                Me.StatusDark.Visible = True
                Me.Celsiuslabel.Visible = False
                Me.LabelCalibration.Visible = False
                Me.ToolStripStatusIntensityCalibrationFileLoaded.Visible = False
        End Select

        'REMOVE LIBRARY TABS
        TabControl1.TabPages.Remove(TabPage2) 'MySpectra
        TabControl1.TabPages.Remove(TabPage3) 'Lib2
        TabControl1.TabPages.Remove(TabPage4) 'Lib3 'MySpectra

        'UPDATE TAB NAMES AND TEXT BOXES
        Select Case SkinMode
            Case "R"
                ' Electrical dark correction is turned off for R and chosen by the ini for U. F
                ' makes no call, so the spectrometer keeps whatever the previous mode set.
                wrapper.setCorrectForElectricalDark(spectrometerIndex, 0)
                ' All three modes set the same shift limits of minus and plus 1,000,000.
                MinShift = -1000000
                MaxShift = 1000000
                TabControl1.TabPages.Insert(1, TabPage2) 'MySpectra
                TabControl1.TabPages.Insert(2, TabPage3)
                TabControl1.TabPages.Insert(3, TabPage4)

                ' After the inserts, TabPages(1) is TabPage2 in R. In U and F the same index is
                ' TabPage3, which is why the tab captions differ per mode.
                TabControl1.TabPages(1).Text = "Raman Library"
                TextBox4.Text = ""
                ' The base filter is kept in a field as well as applied, and it is set before Fill
                ' so the refilled List1 is shown already filtered.
                BaseRamanListFilter = "DBID=0"
                List1BindingSource.Filter = BaseRamanListFilter
                DataGridView2.Columns(3).Visible = True
                DataGridView2.Columns(4).Visible = False
                Me.List1TableAdapter.Fill(Me.QuavaLiaDataSet.List1)
                ' Hiding column 0 plus column 4 assumes the MySpectra grid has at least five
                ' columns.
                DataGridView1.Columns(0).Visible = False 'Hides the DELETE column from the MySpectra DataGridView which is attached to a seperate database.
                DataGridView1.Columns(4).Visible = False 'Hides the Active column from the MySpectra DataGridView which is attached to a separate database.
                DataGridView1.Visible = True

                TabControl1.TabPages(2).Text = "PL Library"
                TextBox5.Text = ""
                BaseBroadFilter = "DBID=0"
                List2BindingSource.Filter = BaseBroadFilter
                ' R sorts the second list on M%BS descending, then Expr1. U and F sort on M%BS
                ' descending, then Expr2.
                List2BindingSource.Sort = "M%BS DESC, Expr1 ASC"
                ComboBoxPLDB.Enabled = True
                ComboBoxPLDB.Visible = True
                ' R uses the PL database drop-down and hides the DRIFT drop-down and the
                ' application selector. U and F do the opposite with the two drop-downs.
                ComboBoxDRIFT.Enabled = False
                ComboBoxDRIFT.Visible = False
                ComboBoxFTIRApplication.Visible = False
                ComboBoxFTIRApplication.Enabled = False
                ButtonFTIRApplication.Visible = False
                ButtonFTIRApplication.Enabled = False

                ' The second grid's height is set per mode: 225 for R, and 195 or 254 for U and F
                ' depending on whether the application selector is shown.
                DataGridView2.Height = 225

            Case "U"
                'ELECTRIC FIELD CORRECTION FOR UVVisNIR
                Dim ArbitraryIntensityCalibrationModeIsAllowed As String = MyIni.GetString("Settings", "ElectricDarkCorrection", "True")
                If ArbitraryIntensityCalibrationModeIsAllowed = "True" Then
                    wrapper.setCorrectForElectricalDark(spectrometerIndex, 1)
                Else
                    wrapper.setCorrectForElectricalDark(spectrometerIndex, 0)
                End If
                MinShift = -1000000
                MaxShift = 1000000

                ComboBoxFTIRApplication.Visible = False
                ComboBoxFTIRApplication.Enabled = False
                ButtonFTIRApplication.Visible = False
                ButtonFTIRApplication.Enabled = False

                DataGridView2.Height = 195

                TabControl1.TabPages.Insert(1, TabPage3) 'MySpectra'
                TabControl1.TabPages.Insert(2, TabPage4) 'MySpectra'

                TabControl1.TabPages(1).Text = "Library"
                TabControl1.TabPages(2).Text = "MySpectra"

                ' Clearing first keeps repeated switches from stacking duplicate entries in the
                ' drop-down.
                ComboBoxDRIFT.Items.Clear()
                'UVN mode, populate DBID drop-down menu based on 'DBID' that use 'GroupingID'=1000 from Microsoft Access.
                Dim DRIFTdbSavedList As New ADODB.Connection
                ' The group list is read through ADODB from the Access file at Databaselocation,
                ' the same path tested for the application selector below.
                DRIFTdbSavedList.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
                ' Any failure from Open to Close of the recordset lands in Catch, which releases
                ' the lock and cursor and rethrows the original exception. Finally then closes the
                ' connection only when it is not already closed, so a failed Open does not trigger
                ' a second error.
                Try
                DRIFTdbSavedList.Open()

                Dim DRIFTdbRcordSet As New ADODB.Recordset
                ' The recordset uses a client-side, forward-only, read-only cursor. Passing the
                ' Unspecified values to Open keeps these property settings.
                DRIFTdbRcordSet.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                DRIFTdbRcordSet.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
                DRIFTdbRcordSet.LockType = ADODB.LockTypeEnum.adLockReadOnly

                ' Selects published DBID rows of group 1000, ordered by name. Because "Show All"
                ' is added first, entry i (i at least 1) is the i-th name in that order. Entry 0
                ' stands for no group restriction.
                Dim strDRIFT As String = "SELECT * FROM DBID WHERE [Group]=1000 AND Published=True ORDER BY DBIDName"
                DRIFTdbRcordSet.Open(strDRIFT, DRIFTdbSavedList, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                ComboBoxDRIFT.Items.Add("Show All")
                Do Until DRIFTdbRcordSet.EOF
                    ComboBoxDRIFT.Items.Add(DRIFTdbRcordSet.Fields("DBIDName").Value)
                    DRIFTdbRcordSet.MoveNext()
                Loop
                DRIFTdbRcordSet.Close()
                Catch
                    ReferenceListsLocked = False
                    Cursor = Cursors.Default
                    Throw
                Finally
                    If DRIFTdbSavedList.State <> ADODB.ObjectStateEnum.adStateClosed Then DRIFTdbSavedList.Close()
                End Try

                ComboBoxPLDB.Enabled = False
                ComboBoxPLDB.Visible = False
                ComboBoxDRIFT.Enabled = True
                ComboBoxDRIFT.Visible = True

                ' The drop-down is cleared to no selection here and set to index 0 ("Show All")
                ' only after the filter, sort and Fill below. The change to "Show All" therefore
                ' happens with List2 already filled.
                ComboBoxDRIFT.SelectedIndex = -1

                DataGridView2.Columns(3).Visible = False 'Hides the Num Count column for broad scan library
                DataGridView2.Columns(4).Visible = True 'Shows the overshadow column for broad scan library

                TextBox5.Text = ""
                ' U keeps only DBIDs 1000 to 1999, and F keeps 100 to 999. A row with DBID 1500
                ' appears only in U, DBID 500 only in F, and DBID 50 in neither.
                BaseDRIFTFilter = "DBID >= 1000 AND DBID <= 1999"
                List2BindingSource.Filter = BaseDRIFTFilter
                List2BindingSource.Sort = "M%BS DESC, Expr2 ASC"
                ' Fill runs after the filter and sort are set, so the refilled List2 is shown in
                ' the new mode's order and range.
                Me.List2TableAdapter.Fill(Me.QuavaLiaDataSet2.List2)
                ' Removes any default row selection left after the refill.
                DataGridView2.ClearSelection()

                'Ver 2.7.2.7: We want to default to Show 'All' rather than Nothing:
                ComboBoxDRIFT.SelectedIndex = 0

                'Show the Application Selector box for SelladexSphere mode
                If InStr(Databaselocation, "SelladexSphere.accdb") Then
                    ' InStr returns the 1-based position of the file name in the path, which
                    ' counts as True when nonzero, or 0 when it is absent. The selector and its
                    ' button are shown but disabled only when the mode's own database file is
                    ' loaded, and the grid is shortened to 195 to make room; otherwise the grid
                    ' gets 254.
                    ComboBoxFTIRApplication.Visible = True
                    ComboBoxFTIRApplication.Enabled = False
                    ButtonFTIRApplication.Visible = True
                    ButtonFTIRApplication.Enabled = False
                    DataGridView2.Height = 195
                Else
                    ComboBoxFTIRApplication.Visible = False
                    ComboBoxFTIRApplication.Enabled = False
                    ButtonFTIRApplication.Visible = False
                    ButtonFTIRApplication.Enabled = False
                    DataGridView2.Height = 254
                End If

            ' The F branch follows the same sequence as U but uses group 100 and the DBID range
            ' 100 to 999. It makes no electrical dark call and hides the MySpectra grid.
            Case "F"
                MinShift = -1000000
                MaxShift = 1000000

                TabControl1.TabPages.Insert(1, TabPage3) 'MySpectra'
                TabControl1.TabPages.Insert(2, TabPage4) 'MySpectra'

                TabControl1.TabPages(1).Text = "DRIFT Library"
                TabControl1.TabPages(2).Text = "MySpectra"
                DataGridView1.Visible = False 'Hides the MySpectra DataGridView because no login credentials are required to save spectra in the local MySpectra folder.

                ComboBoxDRIFT.Items.Clear()
                'FTIR mode, populate DBID drop-down menu based on 'DBID' that use 'GroupingID'=100 from Microsoft Access.
                Dim DRIFTdbSavedList As New ADODB.Connection
                DRIFTdbSavedList.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
                Try
                DRIFTdbSavedList.Open()

                Dim DRIFTdbRcordSet As New ADODB.Recordset
                DRIFTdbRcordSet.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                DRIFTdbRcordSet.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
                DRIFTdbRcordSet.LockType = ADODB.LockTypeEnum.adLockReadOnly

                ' Same query shape as U, with group 100 in place of 1000.
                Dim strDRIFT As String = "SELECT * FROM DBID WHERE [Group]=100 AND Published=True ORDER BY DBIDName"
                DRIFTdbRcordSet.Open(strDRIFT, DRIFTdbSavedList, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                ComboBoxDRIFT.Items.Add("Show All")
                Do Until DRIFTdbRcordSet.EOF
                    ComboBoxDRIFT.Items.Add(DRIFTdbRcordSet.Fields("DBIDName").Value)
                    DRIFTdbRcordSet.MoveNext()
                Loop
                DRIFTdbRcordSet.Close()
                Catch
                    ReferenceListsLocked = False
                    Cursor = Cursors.Default
                    Throw
                Finally
                    If DRIFTdbSavedList.State <> ADODB.ObjectStateEnum.adStateClosed Then DRIFTdbSavedList.Close()
                End Try
                ComboBoxPLDB.Enabled = False
                ComboBoxPLDB.Visible = False
                ComboBoxDRIFT.Enabled = True
                ComboBoxDRIFT.Visible = True
                ComboBoxDRIFT.SelectedIndex = -1

                DataGridView2.Columns(3).Visible = False 'Hides the Num Count column for broad scan library
                DataGridView2.Columns(4).Visible = True 'Shows the overshadow column for broad scan library

                TextBox5.Text = ""
                ' The range stops at 999, so a DBID of 1000 belongs to the U range and is excluded
                ' here.
                BaseDRIFTFilter = "DBID >= 100 AND DBID <= 999"
                List2BindingSource.Filter = BaseDRIFTFilter
                List2BindingSource.Sort = "M%BS DESC, Expr2 ASC"
                Me.List2TableAdapter.Fill(Me.QuavaLiaDataSet2.List2)
                DataGridView2.ClearSelection()

                'Ver 2.7.2.7: We want to default to Show 'All' rather than Nothing:
                ComboBoxDRIFT.SelectedIndex = 0

                'Show the Application Selector box for SelladexFtir mode
                If InStr(Databaselocation, "SelladexFtir.accdb") Then
                    ' Same selector rule as U, tested against the FTIR database file name.
                    ComboBoxFTIRApplication.Visible = True
                    ComboBoxFTIRApplication.Enabled = False
                    ButtonFTIRApplication.Visible = True
                    ButtonFTIRApplication.Enabled = False
                    DataGridView2.Height = 195
                Else
                    ComboBoxFTIRApplication.Visible = False
                    ComboBoxFTIRApplication.Enabled = False
                    ButtonFTIRApplication.Visible = False
                    ButtonFTIRApplication.Enabled = False
                    DataGridView2.Height = 254
                End If

        End Select

        'UPDATE GRAPH DIRECTION
        Dim GraphDirection As String = MyIni.GetString("Settings", "ReverseXAxis", "False")
        Select Case SkinMode
            Case "R"
                ' R and U handle the direction identically: only the exact stored text "False"
                ' leaves the axis unreversed. A missing key defaults to "False", and any other
                ' text checks all three controls.
                If GraphDirection = "False" Then
                    ReverseXaxisToolStripMenuItem.Checked = False
                    ReverseXaxisToolStripMenuItem1.Checked = False
                    CheckBox1.Checked = False 'Main menu
                Else
                    ReverseXaxisToolStripMenuItem.Checked = True
                    ReverseXaxisToolStripMenuItem1.Checked = True
                    CheckBox1.Checked = True 'Main menu
                End If

            Case "U"
                If GraphDirection = "False" Then
                    ReverseXaxisToolStripMenuItem.Checked = False
                    ReverseXaxisToolStripMenuItem1.Checked = False
                    CheckBox1.Checked = False 'Main menu
                Else
                    ReverseXaxisToolStripMenuItem.Checked = True
                    ReverseXaxisToolStripMenuItem1.Checked = True
                    CheckBox1.Checked = True 'Main menu
                End If

            Case "F"
                ' The ReverseXAxis value read above plays no part in F, which checks all three
                ' controls regardless.
                CheckBox1.Checked = True 'Main menu FTIR Mode always shows flipped graph
                ReverseXaxisToolStripMenuItem.Checked = True
                ReverseXaxisToolStripMenuItem1.Checked = True

        End Select

        'UPDATE TOOLS PANEL
        Select Case SkinMode

            Case "R"
                ' The same panel buttons carry different captions in each mode, so one button can
                ' stand for a different tool depending on the active skin.
                Button7.Visible = True
                Button7.Text = "Trim Fingerprint Zone"
                Button2.Visible = True
                ' In R the caption of Button2 depends on the Hardware value: one specific value
                ' gets "Find Peaks", and every other value gets "Smooth".
                If Hardware = "PelvoVexSG" Then
                    Button2.Text = "Find Peaks"
                Else
                    Button2.Text = "Smooth"
                End If
                Button6.Visible = True
                Button6.Text = "Background Correction"

                Button3.Visible = True
                Button3.Text = "Export to CrystalSleuth"

                ' btnFindPeaks and Button1 are hidden in R but shown in both U and F, with
                ' different captions per mode.
                btnFindPeaks.Visible = False 'FTIR only
                btnFindPeaks.Text = ""
                Button1.Visible = False 'FTIR Only
                Button1.Text = ""
                Button14.Visible = True 'Magnet Button
                ' Button14 is shown only in R. U and F hide it and clear its caption.
                Button14.Text = "Search Against the Raman Library"
                Button5.Visible = True
                Button5.Text = "Search Against the PL Library (Experimental)"

            Case "U"
                Button7.Visible = True
                Button7.Text = "Trim Custom Range"
                Button2.Visible = True
                Button2.Text = "Smooth"
                Button6.Visible = True
                Button6.Text = "Normalize"
                Button3.Visible = True
                Button3.Text = "Strong Smooth"
                btnFindPeaks.Visible = True 'FTIR only
                btnFindPeaks.Text = "Find Peaks"
                Button1.Visible = True 'FTIR Only
                Button1.Text = "Clear Peaks"
                Button14.Visible = False 'Magnet Button
                Button14.Text = ""
                Button5.Visible = True
                Button5.Text = "Search Against the Library (Experimental)"

            Case "F"
                Button7.Visible = True
                Button7.Text = "Trim Custom Range"
                Button2.Visible = True
                Button2.Text = "Smooth"
                Button6.Visible = True
                Button6.Text = "Diamond Type Analysis"
                Button3.Visible = True
                Button3.Text = "Strong Smooth"
                btnFindPeaks.Visible = True 'FTIR only
                btnFindPeaks.Text = "Find Peaks"
                Button1.Visible = True 'FTIR Only
                Button1.Text = "Normalize"
                Button14.Visible = False 'Magnet Button
                Button14.Text = ""
                ' In F the search button follows FTIRSearchAllowed, the same flag that governs the
                ' broad-scan search menu item. When it is hidden its caption is cleared.
                If FTIRSearchAllowed = True Then
                    Button5.Visible = True
                    Button5.Text = "Search Against the DRIFT Library"
                Else
                    Button5.Visible = False
                    Button5.Text = ""
                End If

        End Select

        'SET UP SEARCH PANEL
        Select Case SkinMode

            ' R and U both show Label16/Label17 and Label8/Label46 but at different coordinates:
            ' lefts 156/217 with tops 69 and 83 in R, and lefts 12/96 with tops 69 and 113 in U. F
            ' hides all four. The three RRUFF labels and Label24 appear only in R.
            Case "R"
                Label14.Visible = True
                Label22.Visible = True
                LinkLabel1.Visible = True
                Label15.Visible = True
                Label27.Visible = True
                Label16.Visible = True
                Label16.Left = 156
                Label16.Top = 69
                Label17.Visible = True
                Label17.Left = 217
                Label17.Top = 69
                Label8.Visible = True
                Label8.Left = 156
                Label8.Top = 83
                Label46.Visible = True
                Label46.Left = 217
                Label46.Top = 83
                Label20.Visible = True
                Label21.Visible = True
                Label18.Visible = True
                Label19.Visible = True
                Label72.Visible = True
                Label73.Visible = True
                Label74.Visible = True
                Label75.Visible = True
                Label24.Visible = True
                RRUFF1.Visible = True
                RRUFF2.Visible = True
                RRUFF3.Visible = True
                Label21.Visible = True
                LabelN.Visible = True

            Case "F"
                Label14.Visible = True
                Label22.Visible = True
                LinkLabel1.Visible = True
                Label15.Visible = True
                Label27.Visible = True
                Label16.Visible = False
                Label17.Visible = False
                Label20.Visible = True
                Label21.Visible = True
                Label18.Visible = True
                Label19.Visible = True
                Label8.Visible = False
                Label46.Visible = False
                Label72.Visible = False
                Label73.Visible = False
                Label74.Visible = True
                Label75.Visible = True
                Label24.Visible = False
                RRUFF1.Visible = False
                RRUFF2.Visible = False
                RRUFF3.Visible = False
                Label21.Visible = True
                LabelN.Visible = True

            Case "U"
                Label14.Visible = True
                Label22.Visible = True
                LinkLabel1.Visible = True
                Label15.Visible = True
                Label27.Visible = True
                Label16.Visible = True
                Label16.Left = 12
                Label16.Top = 69
                Label17.Visible = True
                Label17.Left = 96
                Label17.Top = 69
                Label20.Visible = True
                Label21.Visible = True
                Label18.Visible = True
                Label19.Visible = True
                Label8.Visible = True
                Label46.Visible = True
                Label8.Visible = True
                Label8.Left = 12
                Label8.Top = 113
                Label46.Visible = True
                Label46.Left = 96
                Label46.Top = 113
                Label72.Visible = False
                Label73.Visible = False
                Label74.Visible = True
                Label75.Visible = True
                Label24.Visible = False
                RRUFF1.Visible = False
                RRUFF2.Visible = False
                RRUFF3.Visible = False
                Label21.Visible = True
                LabelN.Visible = True

        End Select

        'SET UP SPECTRA GROUPBOX
        Select Case SkinMode

            ' R and U put Label33/Label32 at (144, 79)/(223, 79). Label71/LabelSavGol sit at top
            ' 105 in R and move to (9, 92)/(93, 92) in U. F hides Label71/LabelSavGol and places
            ' Label33/Label32 in that (9, 92)/(93, 92) slot instead.
            Case "R"
                Label37.Text = "Exposure time:"
                Label36.Visible = True
                LabelFTRes.Visible = False
                Label31.Visible = True
                Label42.Visible = True
                Label35.Visible = True
                Label34.Visible = True
                Label65.Visible = True
                LabelIntensityCorrected.Visible = True
                Label71.Visible = True
                LabelSavGol.Visible = True
                Label71.Left = 144
                Label71.Top = 105
                LabelSavGol.Left = 223
                LabelSavGol.Top = 105
                Label33.Visible = True
                Label33.Left = 144
                Label33.Top = 79
                Label32.Visible = True
                Label32.Left = 223
                Label32.Top = 79

            Case "F"
                ' F relabels the timing caption for resolution and shows LabelFTRes in place of
                ' Label36.
                Label37.Text = "Resolution:"
                Label36.Visible = False
                LabelFTRes.Visible = True
                Label31.Visible = False
                Label42.Visible = False
                Label35.Visible = False
                Label34.Visible = False
                Label65.Visible = False
                LabelIntensityCorrected.Visible = False
                Label71.Visible = False
                LabelSavGol.Visible = False
                Label33.Visible = True
                Label33.Left = 9
                Label33.Top = 92
                Label32.Visible = True
                Label32.Left = 93
                Label32.Top = 92

            Case "U"
                Label37.Text = "Integration time:"
                Label36.Visible = True
                LabelFTRes.Visible = False
                Label31.Visible = False
                Label42.Visible = False
                Label35.Visible = True
                Label34.Visible = True
                Label65.Visible = False
                LabelIntensityCorrected.Visible = False
                Label71.Visible = True
                LabelSavGol.Visible = True
                Label71.Left = 9
                Label71.Top = 92
                LabelSavGol.Left = 93
                LabelSavGol.Top = 92
                Label33.Visible = True
                Label33.Left = 144
                Label33.Top = 79
                Label32.Visible = True
                Label32.Left = 223
                Label32.Top = 79

        End Select

        'UPDATE CUSTOM DIVISIONS IN FTIR MODE AND IN UVN MODE
        Select Case SkinMode

            Case "R"
                ' R and F clear any custom X-axis divisions, so divisions drawn in U do not carry
                ' over.
                ScatterGraph1.XAxes(0).CustomDivisions.Clear()

            Case "F"
                ScatterGraph1.XAxes(0).CustomDivisions.Clear()

            Case "U"
                'CREATE UVVISNIR DIVISIONS
                Dim VisibleSpectrumBoundaries As String = MyIni.GetString("Settings", "VisibleSpectrumUVVisNIR", "(none)")
                ' The default "(none)" and any text other than the exact "True" clear the
                ' divisions. Only "True" calls RGB2.
                If VisibleSpectrumBoundaries = "True" Then
                    RGB2()
                Else
                    ScatterGraph1.XAxes(0).CustomDivisions.Clear()
                End If

        End Select

        ' The repaint comes before the clearing steps, so the rebuilt menus and panels are drawn
        ' before the plotted spectra are removed.
        Me.Refresh()

        ' Resets the last import type to 0 for the new mode.
        LatestImportFiletype = 0
        ' Raises the clear-all menu item's Click, reusing its handler to remove every plotted
        ' spectrum. This happens after the graph type and axes are set for the new mode.
        ClearAllSpectraToolStripMenuItem1.PerformClick() 'Clears all spectra from the screen

        ' Temporary state is cleared and the last image path reset before the lists are unlocked.
        Call ClearTmp()
        LatestUsedImagePath = ""

        ' Released only after every list has been refilled and the screen cleared.
        ReferenceListsLocked = False

        Cursor = Cursors.Default

    End Sub

End Class
