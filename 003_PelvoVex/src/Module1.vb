' Holds shared program state as public module fields: database location, acquisition settings,
' spectrum buffers, FTIR scan bookkeeping and UI flags. It also declares native entry points in
' user32, IspInpDl.dll and IspMath.dll. AskDatabaseFile lets the user pick an Access file, or
' falls back to DatabaseName under App_Path when the dialog is cancelled. It passes that choice to
' ChangeDataBase, then syncs the Scan form's two database menu items and reapplies the skin for
' SoftwareMode. ChangeDataBase repoints both table adapters, refills the grids, repopulates
' ComboBoxPLDB from the DBID table and sets up the FTIR application controls. IsRowHeader is a
' standalone prefix test on text rows.
Imports System.IO
Imports System.Math
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports Microsoft.SqlServer
Imports System.Runtime.InteropServices
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Security.Permissions
Imports System.Globalization

Partial Module Module1
    ''' <summary>
    ''' File name used by AskDatabaseFile when the dialog is cancelled; it is joined to App_Path
    ''' there.
    ''' </summary>
    Public DatabaseName As String
    ''' <summary>
    ''' Full path of the open database, written by ChangeDataBase as folder, backslash and file
    ''' name.
    ''' </summary>
    Public Databaselocation As String
    Public DiaColorDatabase As String
    ''' <summary>
    ''' AskDatabaseFile reapplies a skin only for "Ram", "FTIR" or "UVN". The empty default matches
    ''' none of them, so no skin call is made.
    ''' </summary>
    Public SoftwareMode As String = ""
    Public Hardware As String = "Pelvovex"


    Public HardwareKey As String
    Public DefaultFingerprintZoneMin As Integer
    Public DefaultFingerprintZoneMax As Integer
    Public TrimmingToolFingerprintZoneMin As Integer
    Public TrimmingToolFingerprintZoneMax As Integer
    Public MinShiftTemp As Integer
    Public MaxShiftTemp As Integer
    ''' <summary>
    ''' Default shift window bounds (245 to 4500). The Temp pair above holds separately assigned
    ''' bounds.
    ''' </summary>
    Public MinShift As Integer = 245
    Public MaxShift As Integer = 4500
    Public UseIntensityCalibration As Boolean = False
    Public UseCCDNonlinearityCorrection As Boolean = True
    Public UseSavitzkyGolay As Boolean = True
    Public FileDialogReadDir As String = ""
    Public MySpectraFolder As String
    Public MySpectraFolderUVVisNIR As String
    Public MySpectraFolderFTIR As String
    Public ReadDir As String
    Public RunSearchAfterRamanAutoScan As Boolean = True
    Public RunSearchAfterPLAutoScan As Boolean = True
    Public DisplaySaturatedPixels As Boolean = True
    Public SplineAfterFull As Boolean = False
    Public SearchAlgorithm As String
    Public SearchAlgorithmPL As String
    Public RamanSearchSpeed As Integer = 1
    Public DBIDNumber As Integer
    Public LatestRamanSearchTime As TimeSpan
    Public LatestPLSearchTime As TimeSpan
    Public DiaLibrary As String
    Public MaximizeWindowOnStartup As Boolean = False
    Public ConnectedSpectrometer As String
    Public FirstPixelOfTheSpectrometer As Integer
    Public LastPixelOfTheSpectrometer As Integer
    Public SpectrometerPixelCount As Integer
    Public UseTEC As Boolean = True
    ''' <summary>
    ''' Setpoint in degrees Celsius used together with the UseTEC flag.
    ''' </summary>
    Public TECSetpointCelsius As Double = -20
    Public ControllerMaxOutputVoltage As Double
    Public LinearityCorrectedSaturationLevel As Double
    Public LinearityCorrectedSaturationLevelSafetyFactor As Double
    Public LaserCalibrationStandardExposureTime As Integer
    ''' <summary>
    ''' Declared with no type, so under Option Strict Off it is an Object and can hold any value.
    ''' </summary>
    Public SpectrometerScale
    Public LatestLibraryManagementImportPath As String
    Public PreScanMaxTimeRaman As Integer
    Public PreScanMaxTimePL As Integer
    Public PreScanMaxCountRaman As Integer
    Public PreScanMaxCountPL As Integer
    Public PreScanTimeRaman As Integer
    Public CurrentColorTheme As String
    Public TemperatureUnit As String
    Public CaptionVisible As Boolean
    Public RequireCalibration As Boolean
    Public WarnExpiredCalibration As Boolean
    Public Bounds As RectangleF
    Public Mode As String
    Public ShutterCycleTestCounter As Integer = 0
    Public ShutterCycleTestPassed As Integer = 0
    Public ShutterCycleTestFailed As Integer = 0
    Public ShutterCycleTestGPIODenied As Integer = 0
    ''' <summary>
    ''' VB array bounds are inclusive, so (10) gives 11 slots, indexed 0 to 10.
    ''' </summary>
    Public BlacklistedKey(10) As String
    Public SpectrometerSpesificIniFileExists As Boolean = False
    Public ConnectedSpectrometerModel As String = "USB2000+"
    Public CalibrationDone As Boolean = False
    Public LatestCalibration As Integer = 0
    Public ControllerInputVoltage As Double = 5
    Public ShutterOpenDelay As Integer = 350
    Public ShutterClosingDelay As Integer = 250
    Public BackgroundCorrectionDelay As Integer = 800
    Public CopiedFileName As String = ""
    Public AutoSaveRaman As Boolean = False
    Public AutoSaveUvVisNir As Boolean = False
    Public AutoSaveFTIR As Boolean = False
    Public AllowBWTekFileType As Boolean = False
    Public AllowPECSVFileType As Boolean = False
    Public AllowAvaSoftCSVFiletype As Boolean = False
    Public AllowGLRamanFiles As Boolean = False
    Public FastMode As Boolean = False
    Public StartedWithArgument As String = ""
    Public CurrentNMAxisColor As Color = Color.White
    Public LaserWavelengthLocked As Boolean = True
    Public ReferenceListsLocked As Boolean = True
    Public RefreshNMAxisLocked As Boolean = False
    Public RefreshNMAxisLatestWavelenghtWindow As String = ""
    Public TimerLocked As Boolean = False
    Public AutoScanIsInitiated As Boolean = False
    Public DarkAndFullIsInitiated As Boolean = False
    Public AutoScanType As Integer = 0
    Public WarningGiven As Boolean = False
    Public NumericUpDownExpLocked As Boolean = True
    Public LineWidth As Integer = 1
    Public LineWidthOfClipboardImage As Integer = 1
    Public ColorThemeOfClipboardImage As Integer = 0
    Public SizeOfOfClipboardImage As String = "Current"
    Public CustomSizeOfClipboardImage1 As Integer = 1024
    Public CustomSizeOfClipboardImage2 As Integer = 768
    Public DefaultExtensionofImage As String = "png"
    Public ShowXAxisAsPixels As Boolean = False
    Public ComboBoxPLDBLocked As Boolean = False
    Public CustomDatabaseWasSelectedDuringOpening As Boolean = False
    ''' <summary>
    ''' A NumberFormatInfo built with New carries culture-independent defaults until another
    ''' instance is assigned here.
    ''' </summary>
    Public OperatingSystemNumFormat As New NumberFormatInfo
    Public LatestRamanListFilter As String = ""
    ''' <summary>
    ''' The Base filters are the starting BindingSource filters. ChangeDataBase applies
    ''' BaseRamanListFilter to List1 and rewrites BaseBroadFilter to "DBID=0".
    ''' </summary>
    Public BaseRamanListFilter As String = "DBID=0"
    Public LatestBroadFilter As String = ""
    Public BaseBroadFilter As String = "DBID=0"
    Public LatestDRIFTFilter As String = ""
    Public BaseDRIFTFilter As String = ""
    Public FiltersKeyIsDown As Boolean = False
    Public LatestUsedImagePath As String = ""
    Public BackgroundImg As String = "Bkg1.jpg"
    ''' <summary>
    ''' Untyped, so this is a 501 by 6 array of Object elements, each Nothing until it is set.
    ''' </summary>
    Public CustomSnapShots(500, 5)
    Public AnnotationsVisible As Boolean = True
    Public AnnotationsLocation As String = "TopLeft"
    Public MoveInitialPoint As Double = 0
    Public SnapshotWasJustTaken As Boolean = False
    Public SelectedPlot As Integer = 0
    Public SelectedPlotText As String = ""
    Public AnnotationTextSample As String = ""
    Public AnnotationTextReference As String = ""
    Public LatestCursorPosX As Double = 0
    Public LatestCursorPosY As Double = 0
    Public LatestCursorPlotNumber As Integer = 0
    Public ScatterGraphAltMode As Boolean = False
    Public ScatterGrahp1InteractionModeBeforeMouseHover As NationalInstruments.UI.GraphInteractionModes
    Public ScatterGrahp1InteractionModeDefaultBeforeMouseHover As NationalInstruments.UI.GraphDefaultInteractionMode
    Public NewLibraryVersionAvailableFlag As Boolean = False
    Public CurrentSpectrumExists As Boolean = False
    Public CurrentSpectrumLaserWavelength As Double = 0
    Public CurrentSpectrumType As Integer = 1
    Public IntensityCalibrationExists As Boolean = False
    Public IntensityCalibrationFile As String
    Public PrimarySpectrum As Integer = 1
    Public CurrentSpectrumMax As Double = 0
    Public CurrentSpectrumMin As Double = 100000000000000
    ''' <summary>
    ''' Inclusive bounds give 10001 rows by 11 columns of Double, all zero at start.
    ''' </summary>
    Public CurrentSpectrum(10000, 10) As Double
    Public AveragedCalibrationDark(10000) As Double
    ''' <summary>
    ''' Holds 16 Integer entries, indices 0 to 15.
    ''' </summary>
    Public HotPixels(15) As Integer
    Public LatestImportFiletype As Integer = 0
    Public IntensityCalibrationMode As Boolean = False
    Public StartIntensityCorrectionAt As Double
    Public AverageRange As Integer
    Public PostProcessingLog As String
    Public App1_1 As Double
    Public ActiveSpectrumSource As Integer
    Public SourceFlashCount As Integer
    Public SampleFlashCount As Integer
    Public SourceIntegrationTime As Integer
    Public SampleIntegrationTime As Integer
    Public PhotoBleachingMode As Boolean = False
    Public UVNMinWavelenght As Integer = 360
    Public UVNMaxWavelenght As Integer = 1000
    Public UVNWizStage As Integer = 0
    Public UVNWizLatestDisplayResultsMode As Integer = 0
    Public UVNWizLatestTrimMin As Double = 0
    Public UVNWizLatestTrimMax As Double = 0
    Public UVNWizLatestPreAveraging As Integer = 0
    Public UVNWizPreviousSourceSpectrumExists As Boolean = False
    Public UVNWizPreviousSourceChecked As Boolean = False
    Public UVNWizNormalizeAfterAutoScan As Boolean = False
    Public LatestDarkSpectrumIntegrationtime As Integer = 0
    Public LatestDarkSpectrumBoxCar As Integer = 0
    Public LatestDarkSpectrumAverage As Double = 0
    Public UVVisNirLightSourceStabilizationTime As Integer = 300
    Public UVVisNirLongLightSourceStabilizationTime As Integer = 2500
    Public UseLongLightSourceStabilizationTime As Boolean = False
    ''' <summary>
    ''' 10001 rows by 6 columns of Double, zero at start.
    ''' </summary>
    Public UvVisNirSpectrum(10000, 5) As Double
    Public UVNWizLatestLightSourceDarkSpectrumIntegrationTime As Double = 0
    Public UVVisNirPreScanTreshold As Integer = 0
    Public UVNWizShowSampleType As Integer = 2
    Public UVCutout As Double = 2.1
    Public UVCutoutWavelenght As Integer = 1200
    Public HyperScanMode As Boolean = False
    Public HyperScanIntegrationTimeChannel1 As Integer = 0
    Public HyperScanIntegrationTimeChannel2 As Integer = 0
    Public HyperScanIntegrationTimeChannel3 As Integer = 0
    Public UVOption As Boolean = False
    Public UseUVOption As Boolean = False
    Public UVNStrayFactor As Double = 0
    Public N3Det As Boolean = False
    ''' <summary>
    ''' No As clause, so both flags are Object variables holding the Boolean False.
    ''' </summary>
    Public UVNColorAnalysisAllowed = False
    Public UVNDiaColorAnalysisAllowed = False
    Public AveragesBeforeOpeningUVNDiamond3Wiz As Integer = 50
    Public UseUVBeforeOpeningUVNDiamond3Wiz As Boolean
    Public SpotterIndicator As String
    Public SpotterRamanExposureTime As Integer
    Public SpotterUVExposuretime As Integer
    ''' <summary>
    ''' Three coefficient series named by suffix: A runs 0 to 5, B runs 3 down to 0, and C runs 5
    ''' down to 0.
    ''' </summary>
    Public N2242_A0 As Double = 0.037014
    Public N2242_A1 As Double = 0.000122531
    Public N2242_A2 As Double = -0.0000000421311
    Public N2242_A3 As Double = 0.000000000219705
    Public N2242_A4 As Double = -0.0000000000000904836
    Public N2242_A5 As Double = 0.00000000000000000976795
    Public N2242_B3 As Double = 0.000000000152601659166621
    Public N2242_B2 As Double = 0.00000177996817749942
    Public N2242_B1 As Double = 0.00656432966025088
    Public N2242_B0 As Double = 6.79218538899652
    Public N2242_C5 As Double = -0.0000000000000000158333748
    Public N2242_C4 As Double = 0.0000000000003430608183422
    Public N2242_C3 As Double = -0.00000000284968993497989
    Public N2242_C2 As Double = 0.0000112617056284847
    Public N2242_C1 As Double = -0.0213295999565162
    Public N2242_C0 As Double = 16.6381527073681
    Public Open12VOutWithShutter As Boolean = False
    Public FTIR_ApplicatioMode_Emerald As Boolean = False
    Public FTIR_ApplicatioMode_Diamond As Boolean = False
    ''' <summary>
    ''' 401 Double entries, indices 0 to 400.
    ''' </summary>
    Public refIIa(400) As Double
    Public gMaxSignal As Integer = 0
    Public gMinSignal As Integer = 0
    Public gDirection As Integer = 0
    Public gSpCount As Integer
    Public gAccumCount As Integer
    Public gRefCount As Integer
    Public FTIRLatestBackgroundMaxSignal As Double = 0
    Public FTIRLatestBackgroundAverages As Integer = 0
    Public FTIRLatestBackgroundResolution As Integer = 0
    Public FTIRLatestBackgroundGain As Integer = 0
    ''' <summary>
    ''' 20001 Doubles, indices 0 to 20000.
    ''' </summary>
    Public FTIRLatestBkgSpectrum(20000) As Double
    Public FTIRLatestMeasurementType As Integer
    ''' <summary>
    ''' Starts True, so the first check after startup treats the acquisition parameters as changed.
    ''' </summary>
    Public FTIRAnyOfTheAcquisitionParametersHasChanged As Boolean = True
    Public FTIRAutoScanMode As String = "none"
    Public FTIRScanTime1 As Double = 0
    Public FTIRScanTime2 As Double = 0
    Public FTIRScanTime4 As Double = 0
    Public FTIRScanTime8 As Double = 0
    Public FTIRScanTime16 As Double = 0
    Public FTIRScanTime32 As Double = 0
    Public FTIRScanStartTime As Date
    Public FTIRScanStopTime As Date
    Public FTIRScanElapsedTime As TimeSpan
    Public FTIRCurrentResolution As Integer = 0
    Public FTIRAdjustmentMax As Double = 0
    Public FTIRWizardLatestUseRecordedBackground As Boolean = False
    Public FTIRSearchAllowed As Boolean = False
    Public FTIRFingerprintColor As System.Drawing.Color = System.Drawing.Color.Orange
    Public FTIRAnnotationColor As System.Drawing.Color = System.Drawing.Color.Gray
    Public FTIRClarityEnhancementAnalysisDisclaimerVisible As Boolean = True
    Public FTIRDiamondAnalysisDisclaimerVisible As Boolean = True
    Public C_Abs As Double = 0

    ''' <summary>
    ''' Ansi PostMessage: it queues the message for the target window and returns at once, nonzero
    ''' on success. The handle and both parameters are 32-bit Integers here.
    ''' </summary>
    Public Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Declare Function dl_UsbShw Lib "IspInpDl.dll" () As Integer

    Public Declare Function dl_GetDataProgress Lib "IspInpDl.dll" () As Integer

    ''' <summary>
    ''' Every argument is passed by value; aGain is a single Byte and aSampFreq a Double.
    ''' </summary>
    Public Declare Function dl_SendParams Lib "IspInpDl.dll" (ByVal aResolutionIdx As Integer, ByVal aDirectionIdx As Integer, ByVal aSampFreq As Double, ByVal aGain As Byte, _
                                  ByVal aCutPoints As Integer, ByVal aCentershift As Integer, ByVal aLaseFill As Integer, ByVal aLaserWL As Integer) _
                                  As Integer

    ''' <summary>
    ''' ByRef lets the native call write aDirection back into the caller's Byte variable.
    ''' </summary>
    Public Declare Function dl_ScanOne Lib "IspInpDl.dll" (ByRef aDirection As Byte) As Integer

    Public Declare Function dl_getScanOne Lib "IspInpDl.dll" (ByVal aBuf() As Integer) As Integer

    Public Declare Function dl_SetSimulMode Lib "IspInpDl.dll" (ByVal aSimulMode As Integer, ByVal aparam1 As Integer) As Integer

    '********** IspMath functions

    Public Declare Function dl_SetAccumulator Lib "IspMath.dll" (ByVal aLaser_Wavelength As Double, ByVal aMin_Wavenumber As Double, ByVal aMax_Wavenumber As Double, ByVal aResolution As Byte, _
                                      ByVal aLaser_Fill As Integer, ByVal aZero_Filling_Factor As Integer, ByVal aApodNr As Integer) As Byte

    ''' <summary>
    ''' A Boolean return in a Declare is marshalled as a 4-byte Win32 BOOL, where any nonzero value
    ''' reads as True.
    ''' </summary>
    Public Declare Function dl_ResetAccumulator Lib "IspMath.dll" () As Boolean

    Public Declare Function dl_SetReference Lib "IspMath.dll" (ByVal aCount As Integer, ByVal aXmin As Double, ByVal aXMax As Double, ByVal aBuf() As Single) As Integer

    Public Declare Function dl_AccumulateSpectra Lib "IspMath.dll" (ByVal aDir As Byte, ByVal aCount As Integer, ByVal aBuf() As Integer) As Integer

    ''' <summary>
    ''' All five Doubles are ByRef and are written by the native call. Passing an expression instead
    ''' of a variable makes VB hand over a temporary, and the written value is lost.
    ''' </summary>
    Public Declare Function dl_GetAccumulatedSpectra Lib "IspMath.dll" (ByRef pxMin As Double, ByRef pxMax As Double, ByRef pyMin As Double, ByRef pyMax As Double, _
                                             ByRef pxStep As Double, ByVal aBuf() As Single) As Integer

    ''' <summary>
    ''' Same out-parameters as dl_GetAccumulatedSpectra, plus a leading aMode Byte passed by value.
    ''' </summary>
    Public Declare Function dl_GetAccumulatedSPTransform Lib "IspMath.dll" (ByVal aMode As Byte, ByRef pxMin As Double, ByRef pxMax As Double, ByRef pyMin As Double, ByRef pyMax As Double, _
                                                 ByRef pxStep As Double, ByVal aBuf() As Single) As Integer

    ''' <summary>
    ''' Compares the first Len(Header) characters of Row with Header. Example: Row
    ''' "Wavelength;Counts" and Header "Wavelength" cut Row to 10 characters, which match, so the
    ''' result is True. A Row shorter than Header comes back whole from Left, so it cannot match.
    ''' </summary>
    Public Function IsRowHeader(ByVal Row As String, ByVal Header As String) As Boolean
        Dim val As Integer
        val = Len(Header)
        If (Left(Row, val) = Header) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' The dialog result decides between the picked file and the built-in DatabaseName. Either way
    ''' ChangeDataBase runs first, and the menu checks and skin follow it.
    ''' </summary>
    Public Sub AskDatabaseFile()
        Dim databaseOpened As Boolean = False
        Dim NewDatabaseFile As String = ""
        Dim NewDatabasePath As String = ""
        Dim filedialogOpenDatabase1 As New OpenFileDialog()
        ' Starts in the application folder. RestoreDirectory puts the process working directory
        ' back after the dialog closes.
        filedialogOpenDatabase1.InitialDirectory = App_Path()
        filedialogOpenDatabase1.Filter = "MAGI Database files (*.accdb)|*.accdb|All files (*.*)|*.*"
        filedialogOpenDatabase1.FilterIndex = 1
        filedialogOpenDatabase1.RestoreDirectory = True
        If filedialogOpenDatabase1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            databaseOpened = True
            ' Set only on OK. A cancel leaves whatever value the flag already had.
            CustomDatabaseWasSelectedDuringOpening = True
            NewDatabaseFile = Path.GetFileName(filedialogOpenDatabase1.FileName)
            ' GetFullPath normalizes the chosen path before the folder is split off, so
            ' ChangeDataBase gets a plain folder and a bare file name.
            NewDatabasePath = Path.GetDirectoryName(Path.GetFullPath(filedialogOpenDatabase1.FileName))
        End If
        If databaseOpened = True Then
            ChangeDataBase(NewDatabasePath, NewDatabaseFile)
            Scan.CustomDatabaseToolStripMenuItem.Checked = True
            Scan.MAGIDatabaseToolStripMenuItem.Checked = False
            ' Exact, case-sensitive match on the whole file name. Or evaluates all three
            ' comparisons; any match flips the menu back to the built-in database item even though
            ' the file came from the dialog.
            If NewDatabaseFile = "QuavaLia.accdb" Or NewDatabaseFile = "SelladexFtir.accdb" Or NewDatabaseFile = "SelladexSphere.accdb" Then
                Scan.CustomDatabaseToolStripMenuItem.Checked = False
                Scan.MAGIDatabaseToolStripMenuItem.Checked = True
            End If
        Else
            ' Cancel reloads the built-in database from the application folder, so the reference
            ' lists are always rebuilt after this call.
            ChangeDataBase(App_Path, DatabaseName)
            Scan.CustomDatabaseToolStripMenuItem.Checked = False
            Scan.MAGIDatabaseToolStripMenuItem.Checked = True
        End If
        ' The single-letter codes and Boolean passed to ModifySkin are chosen per mode. Any other
        ' SoftwareMode value leaves the skin unchanged.
        If SoftwareMode = "Ram" Then
            Scan.ModifySkin("R", True)
        ElseIf SoftwareMode = "FTIR" Then
            Scan.ModifySkin("F", False)
        ElseIf SoftwareMode = "UVN" Then
            Scan.ModifySkin("U", True)
        End If
    End Sub
    ''' <summary>
    ''' Reconnects both reference lists to another Access file and rebuilds the grids and the DBID
    ''' combo box. ReferenceListsLocked is True for the whole run and is cleared only on the last
    ''' line. Any throw on the way leaves it True.
    ''' </summary>
    Public Sub ChangeDataBase(ByVal DatabasePath As String, ByVal DataBaseFile As String)
        ReferenceListsLocked = True
        ' Example: DatabasePath "D:\Lib" and DataBaseFile "Ref.accdb" give "D:\Lib\Ref.accdb". The
        ' separator is always added, whatever DatabasePath ends with.
        Databaselocation = (DatabasePath & ("\" & DataBaseFile))
        ' The setting is written first and then copied to both table adapters, so List1 and List2
        ' read from the same file.
        My.Settings.Item("QuavaLiaDB1") = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Databaselocation + ";OLE DB Services=-1;Persist Security Info=False;"
        Scan.List1TableAdapter.Connection.ConnectionString = My.Settings.Item("QuavaLiaDB1")
        Scan.List2TableAdapter.Connection.ConnectionString = My.Settings.Item("QuavaLiaDB1")
        CleanMatchPercentages()
        ' The filter is set before Fill so the grid shows only the base rows as soon as data
        ' arrives.
        Scan.List1BindingSource.Filter = BaseRamanListFilter
        Scan.TextBox4.Text = ""
        Scan.ButtonFilterRaman.Enabled = False
        Scan.List1TableAdapter.Fill(Scan.QuavaLiaDataSet.List1)
        ' Columns are hidden after Fill, when the grid's columns exist. Indices 0 and 4 assume the
        ' current column order.
        Scan.DataGridView1.Columns(0).Visible = False
        Scan.DataGridView1.Columns(4).Visible = False
        ' Cleared before the DBID query, so names from the previous database do not remain in the
        ' list.
        Scan.ComboBoxPLDB.Items.Clear()

        ' A separate ADODB connection with the same connection string reads the DBID table. It is
        ' opened outside Try, so a failed Open skips the Finally and throws straight out, leaving
        ' ReferenceListsLocked True.
        Dim MyConnection As ADODB.Connection
        Dim MyRecordset As ADODB.Recordset
        Dim SQLstring As String
        MyConnection = New ADODB.Connection
        MyConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Databaselocation + ";OLE DB Services=-1;Persist Security Info=False;"
        MyConnection.Open()
        Try
        MyRecordset = New ADODB.Recordset
        ' Client-side, keyset, read-only cursor: the recordset is only walked forward to copy
        ' names.
        MyRecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        MyRecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        MyRecordset.LockType = ADODB.LockTypeEnum.adLockReadOnly
        ' Only published rows of group 0 are read, and ORDER BY id sets the order of the combo box
        ' items.
        SQLstring = "SELECT * FROM DBID WHERE [Group]=0 AND Published=True ORDER BY id"
        MyRecordset.Open(SQLstring, MyConnection)
        Do While Not MyRecordset.EOF
            Scan.ComboBoxPLDB.Items.Add(MyRecordset.Fields("DBIDName").Value)
            MyRecordset.MoveNext()
        Loop
        MyRecordset.Close()

        ' SelectedIndex is set only when the query returned rows, so an empty result leaves no
        ' selection.
        If Scan.ComboBoxPLDB.Items.Count > 0 Then Scan.ComboBoxPLDB.SelectedIndex = 0
        ' Any one of the three conditions is enough to let the user change the DBID list;
        ' otherwise the box is disabled.
        If Mode = "ADM3ei2fa" Or Hardware = "PelvoVexSG" Or DiaLibrary = "85ae6252c6e9f702346c341e5ca07328" Then
            Scan.ComboBoxPLDB.Enabled = True
            Scan.ComboBoxPLDB.BackColor = Color.LightGreen
        Else
            Scan.ComboBoxPLDB.Enabled = False
        End If
        ' The broad list is reset to DBID 0. LatestBroadFilter receives the Integer converted to
        ' the text "0", while the Base filter and List2's filter get "DBID=0".
        DBIDNumber = 0
        LatestBroadFilter = DBIDNumber
        BaseBroadFilter = "DBID=" & DBIDNumber
        Scan.List2BindingSource.Filter = "DBID=" & DBIDNumber
        ' List2 is filled after its filter is set, so only DBID 0 rows show at first.
        Scan.List2TableAdapter.Fill(Scan.QuavaLiaDataSet2.List2)
        Scan.DataGridView2.Columns(0).Visible = False
        ' Panel2 is moved onto Panel1's position and Panel1 is hidden, so Panel2 takes its place
        ' on the form.
        Scan.Panel2.Left = Scan.Panel1.Left
        Scan.Panel2.Top = Scan.Panel1.Top
        Scan.Panel1.Visible = False
        ' Selections are cleared so that no row from the previous database stays selected after
        ' the refill.
        Scan.ListView1.SelectedItems.Clear()
        Scan.DataGridView1.ClearSelection()
        Scan.DataGridView2.ClearSelection()
        Scan.DataGridView1.Refresh()
        Scan.DataGridView2.Refresh()
        MDIParent1.ToolStripStatusLabel.Text = ""
        ' Closed after the UI refresh, or on any throw after opening. The recordset was closed earlier.
        Finally
            MyConnection.Close()
        End Try

        ' InStr gives a position, or 0 when the text is absent. Or on the two Integers is nonzero
        ' when either name occurs, and that counts as True. The match is on a substring, so a file
        ' such as "MySelladexFtir.accdb" also counts. The compare is case-sensitive under the default
        ' Option Compare Binary.
        If InStr(DataBaseFile, "SelladexSphere.accdb") Or InStr(DataBaseFile, "SelladexFtir.accdb") Then
            Scan.ComboBoxFTIRApplication.Visible = True
            Scan.ComboBoxFTIRApplication.Enabled = False
            Scan.ButtonFTIRApplication.Visible = True
            Scan.ButtonFTIRApplication.Enabled = False
            ' With the FTIR application combo box and button shown, the grid is 30 pixels shorter
            ' (195 against 225). Both controls start disabled in either branch.
            Scan.DataGridView2.Height = 195
        Else
            Scan.ComboBoxFTIRApplication.Visible = False
            Scan.ComboBoxFTIRApplication.Enabled = False
            Scan.ButtonFTIRApplication.Visible = False
            Scan.ButtonFTIRApplication.Enabled = False
            Scan.DataGridView2.Height = 225
        End If

        ReferenceListsLocked = False
    End Sub
End Module
