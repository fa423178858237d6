Imports System
Imports System.Runtime.InteropServices.Marshal
Imports OmniDriver
Imports omnidriver.CNETWrapper
Imports System.Math
Imports System.Threading
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.Image
Imports Thorlabs.PM100D_32.Interop


Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connects the form to the spectrometer at the given driver index and configures it for use.
    ''' It first gates the connection on a serial blacklist, a marker file and a key stored in ini
    ''' files. It then sets Hardware, the window title and the skin from the serial prefix, loads
    ''' per-hardware settings, and pushes integration time, boxcar, dark correction and nonlinearity
    ''' correction to the driver. Finally it sets up the GPIO outputs, the graph axis and the
    ''' cooling. Several paths end early with Exit Sub and controls disabled: a failed key check
    ''' shows License, an unsupported model shows a notice, and a failed power test shows Power.
    ''' </summary>
    Public Sub InitializeSpectrometer(ByVal SelectedSpectrometerIndex As Int32)

        ' Dialogs left open from an earlier connect attempt are closed first; IsHandleCreated
        ' keeps Close from being called on a form that was never shown.
        If License.IsHandleCreated = True Then License.Close()
        If Power.IsHandleCreated = True Then Power.Close()
        If SelectSpectrometer.IsHandleCreated = True Then SelectSpectrometer.Close()

        ' Connecting is shown without blocking. Label2 is refreshed at once because the rest of
        ' this method runs on the UI thread and no painting happens until it returns.
        Connecting.Owner = Me
        Connecting.Show()
        Connecting.Label2.Refresh()


        Cursor = Cursors.WaitCursor


        ' spectrometerIndex is form-level state, and every wrapper call below uses it rather than
        ' the parameter.
        spectrometerIndex = SelectedSpectrometerIndex
        Dim SerialOFBlacklistedSpectrometer As String
        ' Despite the variable's name, this is simply the connected unit's serial. It feeds the
        ' blacklist test, the per-serial ini file name and the key hash.
        SerialOFBlacklistedSpectrometer = wrapper.getSerialNumber(spectrometerIndex)


        'Check if the spectrometer serial is blacklisted

        Dim blackList As Boolean = False

        ' Exactly ten entries, indices 0 to 9, are compared. The loop does not stop at a match, so
        ' blackList ends True if any entry equals the serial.
        For i = 0 To 9
            If BlacklistedKey(i) = SerialOFBlacklistedSpectrometer Then
                blackList = True
            End If
        Next




        ' The icon copy in the Tools folder acts as a persistent flag. A blacklisted serial
        ' creates it by copying the icon from the application folder, overwriting any copy already
        ' there, and any copy error is ignored.
        If blackList = True And FileIO.FileSystem.FileExists(App_Path() & "\Tools\GRIco.ico") = False Then
            Try
                File.Copy(App_Path() & "\GRIco.ico", App_Path() & "\Tools\GRIco.ico", True)
            Catch ex As Exception
            End Try
        End If


        ' A serial that is not blacklisted removes the flag file, so connecting a permitted unit
        ' clears a flag set earlier. Delete errors are ignored, and the flag then stays.
        If blackList = False And FileIO.FileSystem.FileExists(App_Path() & "\Tools\GRIco.ico") = True Then
            Try
                File.Delete(App_Path() & "\Tools\GRIco.ico")
            Catch ex As Exception
            End Try
        End If


        ' The whole normal connection path lies inside this test. When the flag file exists, only
        ' the Else at the end runs: controls are disabled and the expired-license message is
        ' shown.
        If FileIO.FileSystem.FileExists(App_Path() & "\Tools\GRIco.ico") = False Then


            ' The driver's model name later selects the usable pixel window and the GPIO bit
            ' layout. A model that matches none of the listed names aborts the connection.
            ConnectedSpectrometerModel = wrapper.getName(spectrometerIndex)


            Dim SpectrometerSpesificIniFile As New IniFile("")
            ' If a per-serial ini already exists in Tools, it is handed to
            ' UpdateSpectrometerSpesificIniFile before any setting is read from it.
            SpectrometerSpesificIniFileExists = FileIO.FileSystem.FileExists(App_Path() & "\Tools\" & SerialOFBlacklistedSpectrometer & ".ini")
            If SpectrometerSpesificIniFileExists = True Then UpdateSpectrometerSpesificIniFile(SerialOFBlacklistedSpectrometer)

            'Check license

            Dim IniFileLocation As New IniFile("")
            IniFileLocation.SetFileName(App_Path() & "\QuavaLia.ini")

            ' Without a per-serial ini, the main ini's Spectrometer/Key must contain the MD5 hash
            ' of the fixed prefix plus the serial; on a match, the per-serial ini is created.
            ' Otherwise the user is told where to copy the file, and End terminates the process at
            ' once without running Finally blocks or form closing events.
            If SpectrometerSpesificIniFileExists = False Then
                ' InStr returns a 1-based position or 0, and If treats any nonzero position as
                ' True. The hash may therefore sit anywhere inside a longer key string holding
                ' several keys.
                If InStr(IniFileLocation.GetString("Spectrometer", "Key", "(none)"), getMD5Hash("korecmm2" & SerialOFBlacklistedSpectrometer)) Then
                    CreateSpectrometerSpesificIniFile(SerialOFBlacklistedSpectrometer)
                Else

                    Dim SerialNumberDoesntExistInIniFileError As String
                    SerialNumberDoesntExistInIniFileError = "Some of the mandatory spectrometer related settings are still missing. Please locate the file " & SerialOFBlacklistedSpectrometer & ".ini" & " from the root of the supplied USB flash drive and copy it to " & App_Path() & "\Tools- folder. Then restart the software."
                    MsgBox(SerialNumberDoesntExistInIniFileError, MsgBoxStyle.Critical, "Oops")
                    End
                End If


            End If


            ' Existence is checked again because the create call above may have just written the
            ' file. If the file is still absent, every setting below falls back to the main ini.
            SpectrometerSpesificIniFileExists = FileIO.FileSystem.FileExists(App_Path() & "\Tools\" & SerialOFBlacklistedSpectrometer & ".ini")

            If SpectrometerSpesificIniFileExists = True Then
                SpectrometerSpesificIniFile.SetFileName(App_Path() & "\Tools\" & SerialOFBlacklistedSpectrometer & ".ini")
            Else
                SpectrometerSpesificIniFile.SetFileName(App_Path() & "\QuavaLia.ini")
            End If


            ' The key is accepted if it contains the same hash, or if Mode equals the fixed value
            ' in the test. Only then is ConnectedSpectrometer set; the prefix tests below read
            ' that field.
            HardwareKey = SpectrometerSpesificIniFile.GetString("Spectrometer", "Key", "(none)")
            If InStr(HardwareKey, getMD5Hash("korecmm2" & SerialOFBlacklistedSpectrometer)) > 0 Or Mode = "ADM3ei2fa" Then
                ConnectedSpectrometer = SerialOFBlacklistedSpectrometer
            Else


                ' On a failed key, controls are disabled and License opens without blocking. It is
                ' prefilled with the serial, the index as text and the stored key (empty default,
                ' unlike the "(none)" default above). The method then returns without configuring
                ' the device.
                Dim SelectedSpectrometerIndexBackup As Int32 = spectrometerIndex
                Dim Temp_HardwareKey As String = SpectrometerSpesificIniFile.GetString("Spectrometer", "Key", "")
                DisableAllSpectrometerRelatedControls()
                Cursor = Cursors.Default

                License.Owner = Me
                License.Show()
                License.Label1.Text = "A spectrometer with serial number " & SerialOFBlacklistedSpectrometer
                License.LabelSN.Text = SerialOFBlacklistedSpectrometer
                License.LabelIndex.Text = SelectedSpectrometerIndexBackup
                License.TextBox1.Text = Temp_HardwareKey
                Exit Sub

            End If


            ' Branches are tested in order, and the first matching prefix wins; serials matching
            ' none take the final Else. Example: serial MAGR1234 fails the MAGQ test, then QEP
            ' against "MAG", then matches MAGR and gets "PelvoVexSG". Strings.Left returns the
            ' whole string when it is shorter than the length, so short serials simply fail to
            ' match.
            If Strings.Left(ConnectedSpectrometer, 4) = "MAGQ" Then
                Hardware = "PelvoVexSG"
                Me.Text = "LUMA - Lumora Optics - QuavaLia-532SG™  - Raman & Photoluminescence spectrometer"
                Button2.Text = "Find Peaks"
                ModifySkin("R", True)

            ElseIf Strings.Left(ConnectedSpectrometer, 3) = "QEP" Then
                Hardware = "PelvoVexSG"
                Me.Text = "LUMA - Lumora Optics - QuavaLia-532SG™  - Raman & Photoluminescence spectrometer"
                Button2.Text = "Find Peaks"
                ModifySkin("R", True)

            ElseIf Strings.Left(ConnectedSpectrometer, 4) = "MAGR" Then
                Hardware = "PelvoVexSG"
                Me.Text = "LUMA - Lumora Optics - QuavaLia-532SG™  - Raman & Photoluminescence spectrometer"
                Button2.Text = "Find Peaks"
                ModifySkin("R", True)

            ElseIf Strings.Left(ConnectedSpectrometer, 4) = "MAGA" Then
                Hardware = "MAGI SelladexSphere"
                Me.Text = "LUMA - Lumora Optics - SelladexSphere™ - UV-Vis-NIR spectrometer"
                ModifySkin("U", True)

            ElseIf Strings.Left(ConnectedSpectrometer, 4) = "MAGU" Then
                Hardware = "MAGI SelladexSphere"
                Me.Text = "LUMA - Lumora Optics - UV-Vis-NIR spectrometer"
                ModifySkin("U", True)

            ElseIf Strings.Left(ConnectedSpectrometer, 4) = "MAGI" Then
                Hardware = "PelvoVex"
                Me.Text = "LUMA - Lumora Optics - QuavaLia-532™ - Raman & Photoluminescence spectrometer"
                ModifySkin("R", True)
            ElseIf Strings.Left(ConnectedSpectrometer, 8) = "HR4C1351" Then
                Hardware = "MAGI SelladexSphere"
                Me.Text = "LUMA - Lumora Optics - SelladexSphere™ - UV-Vis-NIR spectrometer"
                ModifySkin("U", True)
            ElseIf Strings.Left(ConnectedSpectrometer, 8) = "HR4C1332" Then
                Hardware = "MAGI SelladexSphere"
                Me.Text = "LUMA - Lumora Optics - SelladexSphere™ - UV-Vis-NIR spectrometer"
                ModifySkin("U", True)
            ElseIf Strings.Left(ConnectedSpectrometer, 11) = "USB2+F00812" Then
                Hardware = "MAGI SelladexSphere"
                Me.Text = "LUMA - Lumora Optics - SelladexSphere™ - UV-Vis-NIR spectrometer"
                ModifySkin("U", True)
            ElseIf Strings.Left(ConnectedSpectrometer, 7) = "HR2B216" Then
                Hardware = "MAGI SelladexSphere"
                Me.Text = "LUMA - Lumora Optics - SelladexSphere™ - UV-Vis-NIR spectrometer"
                ModifySkin("U", True)
            ElseIf Strings.Left(ConnectedSpectrometer, 6) = "S06779" Then
                Hardware = "MAGI SelladexSphere"
                Me.Text = "LUMA - Lumora Optics - SelladexSphere™ - UV-Vis-NIR spectrometer"
                ModifySkin("U", True)
            Else
                ' Any unmatched serial is treated as the plain Raman hardware, with "R" passed to
                ' ModifySkin like the other Raman branches.
                Hardware = "PelvoVex"
                Me.Text = "LUMA - Lumora Optics - QuavaLia-532™ - Raman & Photoluminescence spectrometer"
                ModifySkin("R", True)
            End If



            ' Only the two Raman hardware values are written to the main ini. On the UV-Vis-NIR
            ' path, whatever value was stored earlier stays in place.
            If Hardware = "PelvoVexSG" Or Hardware = "PelvoVex" Then
                Dim ini As New IniFile("") 'Write hardware name to QuavaLia.ini so the SG version can recognize the hardware!
                ini.SetFileName(App_Path() & "\QuavaLia.ini")
                If Hardware = "PelvoVexSG" Then
                    ini.WriteString("Spectrometer", "Hardware", "PelvoVexSG")
                End If
                If Hardware = "PelvoVex" Then
                    ini.WriteString("Spectrometer", "Hardware", "PelvoVex")
                End If

            End If

            'Point to database

            If CustomDatabaseWasSelectedDuringOpening = False Then
                ' Raman mode reads the database file name from the main ini, and the other two
                ' modes use fixed names. Any other SoftwareMode leaves DatabaseName unchanged.
                ' Holding Shift while connecting opens the file chooser instead of the default
                ' path, and CleanMatchPercentages runs after either choice.
                If SoftwareMode = "Ram" Then
                    DatabaseName = IniFileLocation.GetString("Database", "Name", "(none)")
                ElseIf SoftwareMode = "FTIR" Then
                    DatabaseName = "SelladexFtir.accdb"
                ElseIf SoftwareMode = "UVN" Then
                    DatabaseName = "SelladexSphere.accdb"
                End If

                If My.Computer.Keyboard.ShiftKeyDown = True Then
                    AskDatabaseFile()
                Else
                    ChangeDataBase(App_Path(), DatabaseName)
                End If
                CleanMatchPercentages()
            End If


            If Hardware = "PelvoVex" Or Hardware = "PelvoVexSG" Then
                ' Each GetInteger default applies only when the key is missing. For example, an
                ' ini without MinShift gives 245, and one without MaxShift gives 4500.
                DefaultFingerprintZoneMin = SpectrometerSpesificIniFile.GetInteger("Settings", "DefaultFingerprintZoneMin", 200)
                DefaultFingerprintZoneMax = SpectrometerSpesificIniFile.GetInteger("Settings", "DefaultFingerprintZoneMax", 1600)

                MaxShift = SpectrometerSpesificIniFile.GetInteger("Settings", "MaxShift", 4500)
                MinShift = SpectrometerSpesificIniFile.GetInteger("Settings", "MinShift", 245)

                PreScanMaxTimeRaman = SpectrometerSpesificIniFile.GetInteger("Settings", "PreScanMaxTimeRaman", 6000)
                PreScanMaxTimePL = SpectrometerSpesificIniFile.GetInteger("Settings", "PreScanMaxTimePL", 6000)
                PreScanMaxCountRaman = SpectrometerSpesificIniFile.GetInteger("Settings", "PreScanMaxCountRaman", 52000)
                PreScanMaxCountPL = SpectrometerSpesificIniFile.GetInteger("Settings", "PreScanMaxCountPL", 52000)
                PreScanTimeRaman = SpectrometerSpesificIniFile.GetInteger("Settings", "PreScanTimeRaman", 250)

                'Load BoxCar

                NumericUpDownBoxCar.Value = SpectrometerSpesificIniFile.GetInteger("Settings", "BoxCar", 0)

                'Load StartIntensityCorrectionAt

                Dim Temp_StartIntensityCorrectionAt As Object
                ' The value is read as a string and passed through an Object, so the conversion to
                ' the field's type happens at run time through VB late binding.
                Temp_StartIntensityCorrectionAt = SpectrometerSpesificIniFile.GetString("Settings", "StartIntensityCorrectionAt", "534")
                StartIntensityCorrectionAt = Temp_StartIntensityCorrectionAt

                'Load LaserCalibration 

                Dim Temp_LaserCalibration As Object
                Temp_LaserCalibration = SpectrometerSpesificIniFile.GetString("Settings", "LaserCalibration", "532")
                ' CDbl parses with the current culture's decimal separator. The result must lie
                ' within the control's Minimum and Maximum, because assigning a NumericUpDown
                ' Value outside that range raises ArgumentOutOfRangeException.
                NumericUpDown1.Value = CDbl(Temp_LaserCalibration)
                LaserWavelengthLocked = False

                'Load UseIntensityCalibration

                Dim Temp_UseIntensityCalibration As String
                ' Each flag in these blocks becomes True only when the stored text equals "True"
                ' under the project's VB string comparison, so values like "1" give False. This
                ' flag defaults to off, while the nonlinearity, post-scan search, saturated-pixel
                ' and smoothing flags default to on.
                Temp_UseIntensityCalibration = SpectrometerSpesificIniFile.GetString("Settings", "UseIntensityCalibration", "False")
                If Temp_UseIntensityCalibration = "True" Then
                    UseIntensityCalibration = True
                Else
                    UseIntensityCalibration = False
                End If

                'Load UseCCDNonlinearityCorrection

                Dim Temp_UseCCDNonlinearityCorrection As String
                Temp_UseCCDNonlinearityCorrection = SpectrometerSpesificIniFile.GetString("Settings", "UseCCDNonlinearityCorrection", "True")
                If Temp_UseCCDNonlinearityCorrection = "True" Then
                    UseCCDNonlinearityCorrection = True
                Else
                    UseCCDNonlinearityCorrection = False
                End If


                Dim RunSplineAfterNandI As String
                ' The key in the file is RunSplineAfterFull, whatever the local variable is
                ' called, and it alone sets SplineAfterFull.
                RunSplineAfterNandI = SpectrometerSpesificIniFile.GetString("Settings", "RunSplineAfterFull", "False")
                If RunSplineAfterNandI = "True" Then
                    SplineAfterFull = True
                Else
                    SplineAfterFull = False
                End If

                Dim Temp_RunSearchAfterRamanAutoScan As String
                Temp_RunSearchAfterRamanAutoScan = SpectrometerSpesificIniFile.GetString("Settings", "RunSearchAfterRamanAutoScan", "True")
                If Temp_RunSearchAfterRamanAutoScan = "True" Then
                    RunSearchAfterRamanAutoScan = True
                Else
                    RunSearchAfterRamanAutoScan = False
                End If

                Dim Temp_RunSearchAfterPLAutoScan As String
                Temp_RunSearchAfterPLAutoScan = SpectrometerSpesificIniFile.GetString("Settings", "RunSearchAfterPLAutoScan", "True")
                If Temp_RunSearchAfterPLAutoScan = "True" Then
                    RunSearchAfterPLAutoScan = True
                Else
                    RunSearchAfterPLAutoScan = False
                End If


                'Load DisplaySaturatedPixels 

                Dim Temp_DisplaySaturatedPixels As String
                Temp_DisplaySaturatedPixels = SpectrometerSpesificIniFile.GetString("Settings", "DisplaySaturatedPixels", "True")
                If Temp_DisplaySaturatedPixels = "True" Then
                    DisplaySaturatedPixels = True
                Else
                    DisplaySaturatedPixels = False
                End If

                'Load Savitzky-Golay

                Dim Temp_SavitzkyGolay As String
                Temp_SavitzkyGolay = SpectrometerSpesificIniFile.GetString("Settings", "SavitzkyGolay", "True")
                If Temp_SavitzkyGolay = "True" Then
                    UseSavitzkyGolay = True
                Else
                    UseSavitzkyGolay = False
                End If

                'Load SnrImprovement

                App1_1 = SpectrometerSpesificIniFile.GetInteger("Settings", "App1_1", 0)


                'Load Use Electric Dark correction

                Dim Temp_CorrectForElectricalDark As String
                ' Electrical dark correction is sent to the driver immediately as 1 or 0 and is
                ' not kept in a field. The UV-Vis-NIR block below does the same.
                Temp_CorrectForElectricalDark = SpectrometerSpesificIniFile.GetString("Settings", "ElectricDarkCorrection", "True")
                If Temp_CorrectForElectricalDark = "True" Then
                    wrapper.setCorrectForElectricalDark(spectrometerIndex, 1)
                Else
                    wrapper.setCorrectForElectricalDark(spectrometerIndex, 0)
                End If

            End If


            ' For UV-Vis-NIR hardware, the shift limits are set to plus and minus 1,000,000,000.
            ' The Raman prescan values and the intensity-correction start are set to zero.
            If Hardware = "MAGI SelladexSphere" Then
                MinShift = -1000000000
                MaxShift = 1000000000
                PreScanMaxTimeRaman = 0
                PreScanMaxTimePL = 0
                PreScanMaxCountRaman = 0
                PreScanMaxCountPL = 0
                PreScanTimeRaman = 0
                StartIntensityCorrectionAt = 0

                'Load Uvn scan region

                UVNMinWavelenght = SpectrometerSpesificIniFile.GetInteger("Settings", "MinWavelenght", 360)
                ' The key names keep the spelling Wavelenght, and ini files must use it too, or
                ' the 360 and 1000 defaults apply.
                UVNMaxWavelenght = SpectrometerSpesificIniFile.GetInteger("Settings", "MaxWavelenght", 1000)

                'Load BoxCar

                NumericUpDownBoxCar.Value = SpectrometerSpesificIniFile.GetInteger("Settings", "BoxCar", 0)

                ' Intensity calibration, the spline step and both post-scan searches are forced
                ' off on this hardware, whatever the ini says.
                UseIntensityCalibration = False

                'Load UseCCDNonlinearityCorrection

                Dim Temp_UseCCDNonlinearityCorrection As String
                Temp_UseCCDNonlinearityCorrection = SpectrometerSpesificIniFile.GetString("Settings", "UseCCDNonlinearityCorrection", "True")
                If Temp_UseCCDNonlinearityCorrection = "True" Then
                    UseCCDNonlinearityCorrection = True
                Else
                    UseCCDNonlinearityCorrection = False
                End If

                SplineAfterFull = False
                RunSearchAfterRamanAutoScan = False
                RunSearchAfterPLAutoScan = False

                'Load DisplaySaturatedPixels 

                Dim Temp_DisplaySaturatedPixels As String
                Temp_DisplaySaturatedPixels = SpectrometerSpesificIniFile.GetString("Settings", "DisplaySaturatedPixels", "True")
                If Temp_DisplaySaturatedPixels = "True" Then
                    DisplaySaturatedPixels = True
                Else
                    DisplaySaturatedPixels = False
                End If

                'Load Savitzky-Golay

                Dim Temp_SavitzkyGolay As String
                Temp_SavitzkyGolay = SpectrometerSpesificIniFile.GetString("Settings", "SavitzkyGolay", "True")
                If Temp_SavitzkyGolay = "True" Then
                    UseSavitzkyGolay = True
                Else
                    UseSavitzkyGolay = False
                End If

                'Load Normalization

                Dim Temp_Normalization As String
                Temp_Normalization = SpectrometerSpesificIniFile.GetString("Settings", "Normalization", "False")
                If Temp_Normalization = "True" Then
                    UVNWizNormalizeAfterAutoScan = True
                Else
                    UVNWizNormalizeAfterAutoScan = False
                End If


                'Load UVOption

                Dim Temp_UVOption As String
                Temp_UVOption = SpectrometerSpesificIniFile.GetString("Settings", "UVOption", "False")
                If Temp_UVOption = "True" Then
                    UVOption = True
                Else
                    UVOption = False

                End If


                ' UseUVOption is read only when UVOption is on and is otherwise forced False, so
                ' the "use" flag can never be on without the option.
                If UVOption = True Then
                    Dim Temp_UseUVOption As String
                    Temp_UseUVOption = SpectrometerSpesificIniFile.GetString("Settings", "UseUVOption", "False")
                    If Temp_UseUVOption = "True" Then
                        UseUVOption = True
                    Else
                        UseUVOption = False

                    End If
                Else
                    UseUVOption = False
                End If

                ' Stored integers are scaled, and the / operator yields a Double in VB, so nothing
                ' is truncated. StrayLightCorrection 25 gives 0.0025, and the UVCutout default of
                ' 21 gives 2.1.
                UVNStrayFactor = SpectrometerSpesificIniFile.GetInteger("Settings", "StrayLightCorrection", 0) / 10000

                UVVisNirPreScanTreshold = SpectrometerSpesificIniFile.GetInteger("Settings", "PreScanMaxTreshold", 200)

                UVVisNirLightSourceStabilizationTime = SpectrometerSpesificIniFile.GetInteger("Settings", "LightSourceStabilizationTime", 300)

                UVVisNirLongLightSourceStabilizationTime = SpectrometerSpesificIniFile.GetInteger("Settings", "LongLightSourceStabilizationTime", 30000)

                UVCutout = SpectrometerSpesificIniFile.GetInteger("AutoScan", "UVCutout", 21) / 10


                'Load Use Electric Dark correction

                Dim Temp_CorrectForElectricalDark As String
                Temp_CorrectForElectricalDark = SpectrometerSpesificIniFile.GetString("Settings", "ElectricDarkCorrection", "True")
                If Temp_CorrectForElectricalDark = "True" Then
                    wrapper.setCorrectForElectricalDark(spectrometerIndex, 1)
                Else
                    wrapper.setCorrectForElectricalDark(spectrometerIndex, 0)
                End If

            End If


            ' The driver reports the minimum integration time in microseconds; it is raised to at
            ' least 1000 so the control's minimum is at least 1 ms. Example: 3800 gives a minimum
            ' and value of 3.8. The ini IntegrationTime assigned below must not fall under that
            ' minimum.
            Dim TempMinIntTime As Double = wrapper.getMinimumIntegrationTime(spectrometerIndex)
            If TempMinIntTime < 1000 Then TempMinIntTime = 1000
            NumericUpDownIntTime.Minimum = TempMinIntTime / 1000
            NumericUpDownIntTime.Value = TempMinIntTime / 1000


            'Load Averages

            NumericUpDownAverages.Value = SpectrometerSpesificIniFile.GetInteger("Settings", "Averages", 30)

            'Load IntegrationTime

            NumericUpDownIntTime.Value = SpectrometerSpesificIniFile.GetInteger("Settings", "IntegrationTime", 10)

            ' The control value is sent back to the driver multiplied by 1000. The driver averages
            ' one scan per acquisition, since NumericUpDownAverages is not passed here.
            wrapper.setIntegrationTime(spectrometerIndex, NumericUpDownIntTime.Value * 1000)
            wrapper.setBoxcarWidth(spectrometerIndex, NumericUpDownBoxCar.Value)
            wrapper.setScansToAverage(spectrometerIndex, 1)


            ' PreScanPercentage 87 becomes 0.87. CalculateSaturationTreshold is called only after
            ' this factor and the nonlinearity setting have both been applied.
            LinearityCorrectedSaturationLevelSafetyFactor = SpectrometerSpesificIniFile.GetInteger("Settings", "PreScanPercentage", 87) / 100
            LightsourcePanel.Enabled = True


            If UseCCDNonlinearityCorrection = True Then
                wrapper.setCorrectForDetectorNonlinearity(spectrometerIndex, 1)
            Else
                wrapper.setCorrectForDetectorNonlinearity(spectrometerIndex, 0)
            End If

            CalculateSaturationTreshold()


            ' The board temperature is shown only when the driver supports it and the unit is "C"
            ' or "F". A detector reading further down overwrites this label when cooling is
            ' supported.
            If TemperatureUnit = "C" Then
                If wrapper.isFeatureSupportedBoardTemperature(spectrometerIndex) Then
                    Celsiuslabel.Text = "Spectrometer temp: " & FormatNumber(wrapper.getFeatureControllerBoardTemperature(spectrometerIndex).getBoardTemperatureCelsius, 1) & "°C"
                End If
            End If

            If TemperatureUnit = "F" Then
                If wrapper.isFeatureSupportedBoardTemperature(spectrometerIndex) Then
                    Celsiuslabel.Text = "Spectrometer temp: " & FormatNumber(CelsiusToFahrenheit(wrapper.getFeatureControllerBoardTemperature(spectrometerIndex).getBoardTemperatureCelsius), 1) & "°F"
                End If
            End If

            Dim GratingLimit As Integer = 450 'Cm-1

            ' The model name fixes the usable pixel window. Only two models read FirstPixel from
            ' the ini, and one of them takes its default from Hardware: 23 for "PelvoVex", 25
            ' otherwise. For an unsupported model, settings have already been sent to the driver
            ' when the method exits.
            If ConnectedSpectrometerModel = "USB2000+" Then
                If Hardware = "PelvoVex" Then
                    FirstPixelOfTheSpectrometer = SpectrometerSpesificIniFile.GetInteger("Spectrometer", "FirstPixel", 23)
                    LastPixelOfTheSpectrometer = 2047
                Else
                    FirstPixelOfTheSpectrometer = SpectrometerSpesificIniFile.GetInteger("Spectrometer", "FirstPixel", 25)
                    LastPixelOfTheSpectrometer = 2047

                End If
            ElseIf ConnectedSpectrometerModel = "QE-PRO" Then
                FirstPixelOfTheSpectrometer = SpectrometerSpesificIniFile.GetInteger("Spectrometer", "FirstPixel", 1)
                LastPixelOfTheSpectrometer = 1023
            ElseIf ConnectedSpectrometerModel = "QE65000" Then
                FirstPixelOfTheSpectrometer = 1
                LastPixelOfTheSpectrometer = 1023
            ElseIf ConnectedSpectrometerModel = "HR2000" Then
                FirstPixelOfTheSpectrometer = 26
                LastPixelOfTheSpectrometer = 2074
            ElseIf ConnectedSpectrometerModel = "HR2000+" Then
                FirstPixelOfTheSpectrometer = 20
                LastPixelOfTheSpectrometer = 2074
            ElseIf ConnectedSpectrometerModel = "HR4000" Then
                FirstPixelOfTheSpectrometer = 22
                LastPixelOfTheSpectrometer = 3669
            ElseIf ConnectedSpectrometerModel = "USB4000" Then
                FirstPixelOfTheSpectrometer = 22
                LastPixelOfTheSpectrometer = 3669
            ElseIf ConnectedSpectrometerModel = "USB2000" Then
                FirstPixelOfTheSpectrometer = 22
                LastPixelOfTheSpectrometer = 3669
            ElseIf ConnectedSpectrometerModel = "STS" Then
                FirstPixelOfTheSpectrometer = 1
                LastPixelOfTheSpectrometer = 1023
            Else
                ToolStripStatusLabelSpectrometer.Text = "Spectrometer: No connection."
                DisableAllSpectrometerRelatedControls()
                Cursor = Cursors.Default
                MsgBox("This Ocean Optics spectrometer model (" & ConnectedSpectrometerModel & ") is not supported by this software.", MsgBoxStyle.Information, "Notice")
                Exit Sub

            End If

            ' This value is read again further down, and that second read decides whether the
            ' power test runs.
            Dim SupportsPowerTest As String
            SupportsPowerTest = SpectrometerSpesificIniFile.GetString("Spectrometer", "SupportsPowerTest", "False")

            ' GPIO is set up only in Raman or UVN mode and only when the driver reports GPIO
            ' support. Each pin used gets mux bit 0, output direction and value 0. The two QE
            ' models use bit 9 where other models use bit 1; bit 3 drives the shutter in every
            ' case.
            If SoftwareMode = "Ram" Or SoftwareMode = "UVN" Then
                'LED check
                If wrapper.isFeatureSupportedGPIO(spectrometerIndex) <> 0 Then

                'LED init
                Dim fGPIO As NETGPIO
                fGPIO = wrapper.getFeatureControllerGPIO(spectrometerIndex)

                If ConnectedSpectrometerModel = "QE65000" Then
                    fGPIO.setMuxBit(9, 0)
                    fGPIO.setDirectionBit(9, True)
                    fGPIO.setValueBit(9, 0)


                ElseIf ConnectedSpectrometerModel = "QE-PRO" Then
                    fGPIO.setMuxBit(9, 0)
                    fGPIO.setDirectionBit(9, True)
                    fGPIO.setValueBit(9, 0)
                Else

                    fGPIO.setMuxBit(1, 0)
                    fGPIO.setDirectionBit(1, True)
                    fGPIO.setValueBit(1, 0)

                End If

                fGPIO.setMuxBit(3, 0)
                fGPIO.setDirectionBit(3, True)
                fGPIO.setValueBit(3, 0) 'Close shutter

                If SoftwareMode = "UVN" And UVOption = True Then
                    fGPIO.setMuxBit(4, 0)
                    fGPIO.setDirectionBit(4, True)
                    fGPIO.setValueBit(4, 0) 'Turn off the UV source
                End If
                End If
            End If

            ' SpectrometerScale holds one wavelength per pixel. The axis minimum comes from
            ' FirstPixelOfTheSpectrometer, but the maximum comes from the array's last element,
            ' not LastPixelOfTheSpectrometer.
            SpectrometerScale = wrapper.getWavelengths(spectrometerIndex)

            Dim ScaleMinValue, ScaleMaxValue As Double

            ScaleMinValue = SpectrometerScale(FirstPixelOfTheSpectrometer)
            ScaleMaxValue = SpectrometerScale(UBound(SpectrometerScale))


            If Hardware = "PelvoVex" Or Hardware = "PelvoVexSG" Then
                ' For Raman hardware, each end of the wavelength range goes through GetRamanScale
                ' together with the laser wavelength from NumericUpDown1. UV-Vis-NIR hardware uses
                ' the wavelengths directly.
                ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(GetRamanScale(ScaleMinValue, NumericUpDown1.Value), GetRamanScale(NumericUpDown1.Value, ScaleMaxValue))
            End If

            If Hardware = "MAGI SelladexSphere" Then
                ScatterGraph1.XAxes(0).Range = New NationalInstruments.UI.Range(ScaleMinValue, ScaleMaxValue)

            End If

            ScatterGraph1.Refresh()


            ' UBound gives the highest index, one less than the element count. For example, 2048
            ' wavelengths give 2047.
            SpectrometerPixelCount = UBound(SpectrometerScale)

            ToolStripStatusLabelSpectrometer.Text = "Spectrometer: Connected"


            EnableAllSpectrometerRelatedControls()
            Led1.Value = True
            ' The default 5 is converted to the string "5", giving a single hot pixel. Entries are
            ' stored in order from index 0, so HotPixels must be sized for every comma-separated
            ' value in the ini.
            Dim tempstring As String = SpectrometerSpesificIniFile.GetString("Settings", "HotPixels", 5)
            Dim tempArray As String() = tempstring.Split(New Char() {","c})
            Dim t As Int32 = 0
            For Each s As String In tempArray
                HotPixels(t) = s
                t += 1
            Next

            SupportsPowerTest = SpectrometerSpesificIniFile.GetString("Spectrometer", "SupportsPowerTest", "False")

            ' When TestPower returns 0, controls stay disabled and Power is shown with the index.
            ' The method then exits before the shutter cycle, the cooling setup and the
            ' calibration file read.
            If SupportsPowerTest = "True" Then
                If TestPower() = 0 Then
                    Dim SelectedSpectrometerIndexBackup As Int32
                    SelectedSpectrometerIndexBackup = spectrometerIndex
                    DisableAllSpectrometerRelatedControls()
                    Cursor = Cursors.Default
                    Power.Show()
                    Power.LabelIndex.Text = SelectedSpectrometerIndexBackup
                    Exit Sub
                End If
            End If


            ' From here on, the same IniFile object points at the main ini. The wavelength-scale
            ' checkbox and the calibration reminder tip are therefore read from it, not from the
            ' per-serial file.
            SpectrometerSpesificIniFile.SetFileName(App_Path() & "\QuavaLia.ini")
            Dim WavelengthScaleVisible As String
            WavelengthScaleVisible = SpectrometerSpesificIniFile.GetString("Settings", "WavelengthScaleVisible", "False")
            If WavelengthScaleVisible = "True" Then
                CheckBox3.Checked = True
            Else
                CheckBox3.Checked = False
            End If


            ' The outputs are cycled once: UV source (UVN with option only) and shutter open, a
            ' 500 ms hold on SG hardware only, then both close. The 12 V output is switched off as
            ' well.
            If SoftwareMode = "UVN" And UVOption = True Then
                ModuleGPIO.OpenUV(210)
            End If
            ModuleGPIO.OpenShutter(ShutterOpenDelay)

            If Hardware = "PelvoVexSG" Then System.Threading.Thread.Sleep(500)

            If SoftwareMode = "UVN" And UVOption = True Then
                ModuleGPIO.CloseUV()
            End If
            ModuleGPIO.CloseShutter()
            ModuleGPIO.Close12VOut()


            ' Cooling support is compared with 1 here, while the GPIO check above accepts any
            ' nonzero value. When supported, the detector temperature replaces the board
            ' temperature in the label.
            If wrapper.isFeatureSupportedThermoElectric(spectrometerIndex) = 1 Then
                ThermoelectricCoolingToolStripMenuItem.Enabled = True
                Dim CurrentTemperature As Double = wrapper.getFeatureControllerThermoElectric(spectrometerIndex).getDetectorTemperatureCelsius()


                If TemperatureUnit = "C" Then
                    Celsiuslabel.Text = "Detector temp: " & FormatNumber(CurrentTemperature, 1) & "°C"
                End If
                If TemperatureUnit = "F" Then
                    Celsiuslabel.Text = "Detector temp: " & FormatNumber(CelsiusToFahrenheit(wrapper.getFeatureControllerThermoElectric(spectrometerIndex).getDetectorTemperatureCelsius), 1) & "°F"
                End If


                ' FormatNumber returns a string, and VB converts it to compare with -0.1. A
                ' reading above 45 or one that rounds to -0.1 shows a dash instead of a value.
                If CurrentTemperature > 45 Or FormatNumber(CurrentTemperature, 1) = -0.1 Then
                    Celsiuslabel.Text = "Detector temp: -"
                End If


                ' Cooler and fan are switched on and the detector set point is fixed at -20 °C on
                ' every connection, regardless of any ini setting.
                wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setTECEnable(True)
                wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setFanEnable(True)
                wrapper.getFeatureControllerThermoElectric(spectrometerIndex).setDetectorSetPointCelsius(-20)
            Else
                ThermoelectricCoolingToolStripMenuItem.Enabled = False
            End If

            ' The IntensityCalibrationExists check below runs only in Raman mode, after this read.
            If SoftwareMode = "Ram" Then ReadIntensityCalibrationFile()


            ' Connecting is reused to show the success text in green. The UI thread is then
            ' blocked for 700 ms so the text stays visible before the dialog closes.
            Connecting.Owner = Me
            Connecting.Show()
            Connecting.Label2.Text = "          Spectrometer connected"
            Connecting.Label2.ForeColor = System.Drawing.Color.ForestGreen
            Connecting.Label2.Refresh()
            Connecting.Refresh()
            System.Threading.Thread.Sleep(700)
            Connecting.Close()
            Cursor = Cursors.Default

            If SoftwareMode = "Ram" Then
                If IntensityCalibrationExists = False Then
                    Cursor = Cursors.Default
                    MsgBox("Spectrometer is connected but intensity calibration file was not found. All spectra are recorded without spectral intensity correction.", MsgBoxStyle.OkOnly, "Notice!")
                End If
            End If

            If SoftwareMode = "Ram" Then
                Dim ShowCalibReminder As String
                ShowCalibReminder = SpectrometerSpesificIniFile.GetString("Tips", "ShowTipCalibReminder", "True")
                If ShowCalibReminder = "True" Then

                    ' The reminder is modal, so Activate runs only after the user has closed it.
                    CalibrationReminder.Owner = Me
                    CalibrationReminder.ShowDialog()
                    CalibrationReminder.Activate()

                End If
            End If

        Else
            ' This is reached only when the flag file exists. Nothing is configured and the
            ' spectrometer controls are left disabled.
            Cursor = Cursors.Default
            DisableAllSpectrometerRelatedControls()
            MsgBox("The license of this product has been expired. Please contact manufacturer for renewing your license.", MsgBoxStyle.Critical, "Expired license")
        End If 'Grico
    End Sub

End Class
