Imports System.IO
Imports System.Net
Imports PelvoVex

''' <summary>
''' Service, settings and web jobs: preferences, the laser power meter, the hardware service tools,
''' the licence form, library and software updates against a local updates server, About and Exit.
''' </summary>
Public Class ServiceTests
    Implements IClassFixture(Of ServiceTests.UpdatesServer)

    ''' <summary>
    ''' The class fixture that xunit builds once for the whole class and hands to every test's
    ''' constructor; the library download test reads its Folder to compare the downloaded file with
    ''' the one served.
    ''' </summary>
    Private ReadOnly Server As UpdatesServer

    ''' <summary>
    ''' xunit passes the shared UpdatesServer here, so every test in the class runs after the server
    ''' is listening and the ini and proxy point at it.
    ''' </summary>
    Public Sub New(server As UpdatesServer)
        Me.Server = server
    End Sub

    ''' <summary>
    ''' Joins a name to the program folder; used for the main ini, the library database, the exe
    ''' and, with a "Tools/" prefix, a device ini.
    ''' </summary>
    Private Shared Function Ini(Name As String) As String
        Return Path.Combine(App_Path(), Name)
    End Function

    ''' <summary>The program's spectrometer driver object (late bound: the tests do not reference the driver).</summary>
    Private Shared Function Device(main As Scan) As Object
        ' Reads the public static field "wrapper" of Scan by reflection, so the driver object
        ' comes from the class and not from the main argument; every call on the returned Object
        ' is late bound.
        Return GetType(Scan).GetField("wrapper", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static).GetValue(Nothing)
    End Function

    ''' <summary>
    ''' Runs body with the simulated spectrometer in the state a good key leaves (Scan.6.vb), and puts the
    ''' unconnected state back afterwards.
    ''' </summary>
    Private Shared Sub Connected(main As Scan, body As Action)
        ' The mode is saved so the Finally can put it back; Ram mode is set for the body.
        Dim OldMode = SoftwareMode
        SoftwareMode = "Ram"
        ' Index 0 and the driver's serial and name for device 0 are copied into the program's
        ' globals, the same values the program keeps after it accepts a key.
        spectrometerIndex = 0
        ConnectedSpectrometer = Device(main).getSerialNumber(0)
        ConnectedSpectrometerModel = Device(main).getName(0)
        Try
            ' The non-empty check sits inside the Try, so a missing serial still runs the Finally.
            Assert.NotEqual("", ConnectedSpectrometer)
            body()
        Finally
            ' Afterwards the connection is cleared to the empty serial, not to whatever it was
            ' before, and only the mode is restored to its earlier value.
            ConnectedSpectrometer = ""
            SoftwareMode = OldMode
        End Try
    End Sub

    ''' <summary>
    ''' The updates server stand-in's files served by python3's http.server on a free port of 127.0.0.1,
    ''' with QuavaLia.ini UpdatesLocation and the web proxy (for the connection probe) pointing at it. One
    ''' server for the class (an xunit class fixture), started before the program's start, so the start's
    ''' checks and the jobs after it use the same server and address.
    ''' </summary>
    Public Class UpdatesServer
        Implements IDisposable

        ''' <summary>
        ''' One folder per fixture, made unique by a GUID in "N" form (32 hex digits, no hyphens);
        ''' Dispose deletes it with everything in it.
        ''' </summary>
        Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "pvx-updates-" & Guid.NewGuid().ToString("N"))
        Public ReadOnly Port As Integer
        Private ReadOnly Server As Process
        Private ReadOnly OldLocation As String
        ''' <summary>
        ''' The default proxy is captured when the field is initialised, which runs before the
        ''' constructor body replaces it, so Dispose can restore the original.
        ''' </summary>
        Private ReadOnly OldProxy As IWebProxy = WebRequest.DefaultWebProxy

        Public Sub New()
            ' The folder path mirrors a full URL: through the proxy the request line carries the
            ' absolute URL, and http.server turns that path into "http:/<host>/", which resolves
            ' to this folder's index.html.
            Directory.CreateDirectory(Path.Combine(Folder, "http:", "www.google.com"))
            File.WriteAllText(Path.Combine(Folder, "http:", "www.google.com", "index.html"), "ok" & vbLf)
            ' The licence lookup test expects every search against this server to end in "No
            ' license key found.".
            File.WriteAllText(Path.Combine(Folder, "LisQuery1.asp"), "0" & vbLf)
            ' Two keys, one per line; the background check test expects the first to come back as
            ' BlacklistedKey(0).
            File.WriteAllText(Path.Combine(Folder, "Blacklist.txt"), "QEX99999" & vbLf & "QEX99998" & vbLf)
            ' The background check test expects the version in this file to raise
            ' NewLibraryVersionAvailableFlag and show the library update item.
            File.WriteAllText(Path.Combine(Folder, "DBVer_2.txt"), "51" & vbLf)
            ' Six lines in two groups of three, each with the version 99.0.0 and a download
            ' address on 127.0.0.1.
            File.WriteAllText(Path.Combine(Folder, "SWVer.txt"), "0" & vbLf & "99.0.0" & vbLf & "http://127.0.0.1/v32" & vbLf & "0" & vbLf & "99.0.0" & vbLf & "http://127.0.0.1/v64" & vbLf)
            ' The program's own library database is served as TempQuavaLia.accdb; the download
            ' test compares its downloaded bytes with this copy.
            File.Copy(Ini("QuavaLia.accdb"), Path.Combine(Folder, "TempQuavaLia.accdb"))
            ' Listening on port 0 makes the OS pick a free port; the listener is stopped at once
            ' so python can bind the same number.
            Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
            l.Start()
            Port = CType(l.LocalEndpoint, IPEndPoint).Port
            l.Stop()
            ' Requires python3 on the PATH; --bind keeps the server on the loopback address and
            ' --directory serves the fixture folder.
            Dim info As New ProcessStartInfo("python3", "-m http.server " & Port & " --bind 127.0.0.1 --directory """ & Folder & """") With {
                .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True}
            Server = Process.Start(info)
            ' Both output pipes are redirected, so both are read asynchronously to keep the
            ' server's request logging from filling a pipe and stalling it.
            Server.BeginErrorReadLine()
            Server.BeginOutputReadLine()
            ' Polls for up to 10 seconds, every 100 ms, until a TCP connect succeeds; after the
            ' deadline the SocketException is rethrown and the fixture, and with it every test in
            ' the class, fails.
            Dim until = Now.AddSeconds(10)
            Do
                Try
                    Using c As New Sockets.TcpClient("127.0.0.1", Port)
                    End Using
                    Exit Do
                Catch ex As Sockets.SocketException
                    If Now > until Then Throw
                    Threading.Thread.Sleep(100)
                End Try
            Loop
            Dim settings As New IniFile(Ini("QuavaLia.ini"))
            ' If the ini has no UpdatesLocation the default "(none)" is kept, and Dispose writes
            ' that text back.
            OldLocation = settings.GetString("URL", "UpdatesLocation", "(none)")
            settings.WriteString("URL", "UpdatesLocation", "http://127.0.0.1:" & Port)
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & Port, True)
        End Sub

        ''' <summary>
        ''' Undoes the constructor in reverse: ini entry and proxy first, then the server is killed
        ''' and waited for up to five seconds before its folder is deleted.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Call New IniFile(Ini("QuavaLia.ini")).WriteString("URL", "UpdatesLocation", OldLocation)
            WebRequest.DefaultWebProxy = OldProxy
            Server.Kill()
            Server.WaitForExit(5000)
            Directory.Delete(Folder, True)
        End Sub
    End Class

    ' J8 -------------------------------------------------------------------------------------------

    <Fact>
    Public Sub PreferencesSaveWritesTheSettings()
        ' The ini is kept as raw bytes and written back unchanged in the Finally, together with
        ' the globals the save can change.
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim kept = File.ReadAllBytes(Ini("QuavaLia.ini"))
                   Dim OldMode = SoftwareMode, OldWidth = LineWidth, OldSpeed = RamanSearchSpeed
                   Try
                       SoftwareMode = "Ram"
                       main.OptionsToolStripMenuItem.PerformClick()
                       ' Ui.OpenForm returns the open form of the type, or Nothing when none is
                       ' open; the null check after Save shows that Save closed the dialog.
                       Dim f = Ui.OpenForm(Of Options)()
                       Assert.NotNull(f)
                       f.NumericUpDownLineWidth.Value = 3
                       f.NumericUpDownRSS.Value = 7
                       f.CheckBoxAutoConn.Checked = False
                       f.Button1.PerformClick()
                       Assert.Null(Ui.OpenForm(Of Options)())
                       Dim settings As New IniFile(Ini("QuavaLia.ini"))
                       ' The line width is read back as an integer, the search speed as its text
                       ' "7", and AutoConnect as the text "False".
                       Assert.Equal(3, settings.GetInteger("Settings", "LineWidth", 0))
                       Assert.Equal("7", settings.GetString("Settings", "RamanSearchSpeed", ""))
                       Assert.Equal("False", settings.GetString("Settings", "AutoConnect", ""))
                       ' The saved width must also reach the spectrum plot at once, not just the
                       ' ini.
                       Assert.Equal(3, main.ScatterGraph1.Plots(0).LineWidth)
                   Finally
                       File.WriteAllBytes(Ini("QuavaLia.ini"), kept)
                       SoftwareMode = OldMode
                       LineWidth = OldWidth
                       RamanSearchSpeed = OldSpeed
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub UvVisNirPreferencesSaveWritesTheSettings()
        ' In UVN mode with no spectrometer connected, Options opens the UV-Vis-NIR form; the test
        ' reads back the section key "Linewidth" and the AutoSaveUVVisNir value.
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim kept = File.ReadAllBytes(Ini("QuavaLia.ini"))
                   Dim OldMode = SoftwareMode, OldWidth = LineWidth, OldAuto = AutoSaveUvVisNir, OldTheme = CurrentColorTheme
                   Try
                       SoftwareMode = "UVN"
                       ConnectedSpectrometer = ""
                       main.OptionsToolStripMenuItem.PerformClick()
                       Dim f = Ui.OpenForm(Of OptionsUVVisNIR)()
                       Assert.NotNull(f)
                       f.NumericUpDownLineWidth.Value = 2
                       f.CheckBoxAutoSave.Checked = True
                       f.Button1.PerformClick()
                       Dim settings As New IniFile(Ini("QuavaLia.ini"))
                       Assert.Equal(2, settings.GetInteger("Settings", "Linewidth", 0))
                       Assert.Equal("True", settings.GetString("Settings", "AutoSaveUVVisNir", ""))
                   Finally
                       ' The null-conditional Close leaves the test runnable whether or not Save
                       ' closed the dialog.
                       Ui.OpenForm(Of OptionsUVVisNIR)()?.Close()
                       File.WriteAllBytes(Ini("QuavaLia.ini"), kept)
                       SoftwareMode = OldMode
                       LineWidth = OldWidth
                       AutoSaveUvVisNir = OldAuto
                       CurrentColorTheme = OldTheme
                   End Try
               End Sub)
    End Sub

    ''' <summary>J8: an empty fingerprint zone box is refused with a message, the zone kept and the dialog left open.</summary>
    <Fact>
    Public Sub PreferencesRefuseAnEmptyFingerprintZone()
        ' Runs connected because the spectrometer's own ini in Tools is named after
        ' ConnectedSpectrometer; that file may not exist yet, so Nothing marks it for deletion
        ' afterwards.
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Connected(main, Sub()
                                       Dim spectrometerIni = Path.Combine(App_Path(), "Tools", ConnectedSpectrometer & ".ini")
                                       Dim kept As Byte() = If(File.Exists(spectrometerIni), File.ReadAllBytes(spectrometerIni), Nothing)
                                       Dim keptMain = File.ReadAllBytes(Ini("QuavaLia.ini"))
                                       Dim OldMin = DefaultFingerprintZoneMin
                                       Try
                                           main.OptionsToolStripMenuItem.PerformClick()
                                           Dim f = Ui.OpenForm(Of Options)()
                                           Assert.NotNull(f)
                                           ' An empty box must be refused with this exact message,
                                           ' with DefaultFingerprintZoneMin left as it was and the
                                           ' dialog still open.
                                           f.TextBox2.Text = ""
                                           Ui.Messages.Clear()
                                           f.Button1.PerformClick()
                                           Assert.Contains("Please enter whole numbers for the fingerprint zone.", Ui.Messages)
                                           Assert.Equal(OldMin, DefaultFingerprintZoneMin)
                                           Assert.NotNull(Ui.OpenForm(Of Options)())
                                       Finally
                                           Ui.OpenForm(Of Options)()?.Close()
                                           ' Restores the spectrometer ini to its earlier bytes,
                                           ' or deletes it if the test's run created it.
                                           If kept Is Nothing Then File.Delete(spectrometerIni) Else File.WriteAllBytes(spectrometerIni, kept)
                                           File.WriteAllBytes(Ini("QuavaLia.ini"), keptMain)
                                           DefaultFingerprintZoneMin = OldMin
                                       End Try
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub FtirPreferencesSaveWritesTheFtirSettings()
        ' FTIR mode opens the FTIR options form; a minimal ini with a [USB] serial number is
        ' written only if none exists, and the Finally deletes it again in that case.
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim ftirIni = Ini("SelladexFtir.ini")
                   Dim kept As Byte() = If(File.Exists(ftirIni), File.ReadAllBytes(ftirIni), Nothing)
                   Dim keptMain = File.ReadAllBytes(Ini("QuavaLia.ini"))
                   Dim OldMode = SoftwareMode, OldWidth = LineWidth, OldTheme = CurrentColorTheme
                   Try
                       If kept Is Nothing Then File.WriteAllText(ftirIni, "[USB]" & vbCrLf & "Device_Serial_Number=FT00001" & vbCrLf)
                       SoftwareMode = "FTIR"
                       main.OptionsToolStripMenuItem.PerformClick()
                       Dim f = Ui.OpenForm(Of OptionsFTIR)()
                       Assert.NotNull(f)
                       f.NumericUpDownAverages.Value = 16
                       f.Button1.PerformClick()
                       ' The averages count is written to the FTIR section of the FTIR ini, not to
                       ' the main ini.
                       Assert.Equal(16, New IniFile(ftirIni).GetInteger("FTIR", "DefaultAverages", 0))
                   Finally
                       Ui.OpenForm(Of OptionsFTIR)()?.Close()
                       If kept Is Nothing Then File.Delete(ftirIni) Else File.WriteAllBytes(ftirIni, kept)
                       File.WriteAllBytes(Ini("QuavaLia.ini"), keptMain)
                       SoftwareMode = OldMode
                       LineWidth = OldWidth
                       CurrentColorTheme = OldTheme
                   End Try
               End Sub)
    End Sub

    ' J9 -------------------------------------------------------------------------------------------

    <Fact>
    Public Sub LaserPowerMeterShowsTheMeasuredPower()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   ' The test expects the meter to show the value set in this variable; the
                   ' variable is cleared in the Finally.
                   Environment.SetEnvironmentVariable("PELVOVEX_LASER_POWER", "123.4")
                   Try
                       main.TempTool1ToolStripMenuItem.PerformClick()
                       Dim f = Ui.OpenForm(Of LaserPowerMeter)()
                       Assert.NotNull(f)
                       ' Ui.WaitFor polls until the label shows the value; the gauge must then
                       ' read 123.4 to three decimals.
                       Assert.True(Ui.WaitFor(Function() f.Label1.Text = "123.4"))
                       Assert.Equal(123.4, f.Gauge1.Value, 3)
                       ' The status strip item normally used for library updates carries the
                       ' reading as whole milliwatts, so 123.4 shows as 123; the Finally hides the
                       ' item again.
                       Assert.Equal(" Laser power mW:123", main.LibraryUpdateAvailableToolStripMenuItem.Text)
                       f.Close()
                   Finally
                       Environment.SetEnvironmentVariable("PELVOVEX_LASER_POWER", Nothing)
                       main.LibraryUpdateAvailableToolStripMenuItem.Visible = False
                   End Try
               End Sub)
    End Sub

    ' J10 ------------------------------------------------------------------------------------------

    <Fact>
    Public Sub ShutterAnd12VMenuItemsDriveTheGpioLines()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Connected(main, Sub()
                                       ' GPIO bit 9 follows the first Open item and bit 3 the
                                       ' second; both Close items must clear them again.
                                       Dim gpio = Device(main).getFeatureControllerGPIO(0)
                                       main.OpenToolStripMenuItem2.PerformClick()
                                       Assert.True(gpio.getValueBits().get(9))
                                       main.OpenToolStripMenuItem3.PerformClick()
                                       Assert.True(gpio.getValueBits().get(3))
                                       main.CloseToolStripMenuItem1.PerformClick()
                                       main.CloseToolStripMenuItem2.PerformClick()
                                       Assert.False(gpio.getValueBits().get(9))
                                       Assert.False(gpio.getValueBits().get(3))
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub EEPromWriteStoresTheSlot()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Connected(main, Sub()
                                       ' EEPROM slot 15 of device 0 is read first, so the form can
                                       ' be checked to show it and the old text written back after
                                       ' the test.
                                       Dim old = Device(main).getEEPromInfo(0, 15)
                                       main.Usb2k19ToolStripMenuItem.PerformClick()
                                       Dim f = Ui.OpenForm(Of EEProm)()
                                       Assert.Equal(old, f.TextBox2.Text)
                                       f.TextBox2.Text = "service 17"
                                       f.Button1.PerformClick()
                                       Assert.Equal("service 17", Device(main).getEEPromInfo(0, 15))
                                       Device(main).setEEPromInfo(0, 15, old)
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub UsbProgrammerReadsSerialAndCoefficients()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Connected(main, Sub()
                                       main.USBProgrammerToolStripMenuItem.PerformClick()
                                       Dim f = Ui.OpenForm(Of USBProgrammer)()
                                       ' Button1 reads the device; the serial must match the
                                       ' connected one and the intercept must match the driver's
                                       ' to six decimals.
                                       f.Button1.PerformClick()
                                       Assert.Equal(ConnectedSpectrometer, f.txtSerialNumber.Text)
                                       Assert.Equal(Device(main).getWavelengthIntercept(0), CDbl(f.txtIntercept.Text), 6)
                                       f.Close()
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShutterCycleTestRunsTheCycles()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Connected(main, Sub()
                                       main.ShutterCycleTestToolStripMenuItem.PerformClick()
                                       Dim f = Ui.OpenForm(Of ShutterTest)()
                                       ' Two cycles with the smallest delay the form allows;
                                       ' Button1 is disabled while the cycles run, so its
                                       ' re-enabling is taken as the end.
                                       f.NumericUpDown1.Value = 2
                                       f.NumericUpDown2.Value = f.NumericUpDown2.Minimum
                                       f.Button1.PerformClick()
                                       Assert.True(Ui.WaitFor(Function() f.Button1.Enabled))
                                       Assert.Equal("Cycles done: 2", f.Label3.Text)
                                       ' After the cycles the shutter line, bit 9, must be left
                                       ' low.
                                       Assert.False(Device(main).getFeatureControllerGPIO(0).getValueBits().get(9))
                                       f.Close()
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub PixelSpectrumPlotsCountsAgainstPixels()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Connected(main, Sub()
                                       main.PixelSpectrumToolStripMenuItem.PerformClick()
                                       Dim f = Ui.OpenForm(Of PixelSpectrum)()
                                       f.Button1.PerformClick()
                                       Dim x = main.ScatterGraph1.Plots(0).GetXData()
                                       Assert.True(x.Length > 100)
                                       ' In a pixel spectrum each x is the pixel index, so the
                                       ' last x equals the point count minus one.
                                       Assert.Equal(CDbl(x.Length - 1), x(x.Length - 1))
                                       Assert.Equal("Pixel", main.ScatterGraph1.XAxes(0).Caption)
                                       f.Close()
                                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub Md5CalculatorHashesTheFile()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim input = Path.GetTempFileName()
                   Try
                       ' The three-byte file is hashed by the form and the hex digest compared
                       ' with the fixed value.
                       File.WriteAllText(input, "abc")
                       main.MD5CalculatorToolStripMenuItem.PerformClick()
                       Dim f = Ui.OpenForm(Of MD5Calculator)()
                       f.TextBox1.Text = input
                       f.Button2.PerformClick()
                       Assert.Equal("900150983cd24fb0d6963f7d28e17f72", f.TextBox2.Text)
                       f.Close()
                   Finally
                       File.Delete(input)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub MaintenanceModeShowsTheState()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   main.SystemEngineerMaintenanceModeToolStripMenuItem.PerformClick()
                   Dim f = Ui.OpenForm(Of Admin)()
                   ' The maintenance form's label reports the current software mode; Button1
                   ' closes the form.
                   Assert.Contains("Software mode: " & SoftwareMode, f.Label2.Text)
                   f.Button1.PerformClick()
                   Assert.Null(Ui.OpenForm(Of Admin)())
               End Sub)
    End Sub

    <Fact>
    Public Sub FtirShortcutIsWrittenToTheDesktop()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   ' XDG_DESKTOP_DIR is pointed at a fresh temporary folder so the shortcut lands
                   ' there; the old value and the folder are restored and removed in the Finally.
                   Dim desktop = Path.Combine(Path.GetTempPath(), "pvx-desktop-" & Guid.NewGuid().ToString("N"))
                   Dim old = Environment.GetEnvironmentVariable("XDG_DESKTOP_DIR")
                   Directory.CreateDirectory(desktop)
                   Try
                       Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desktop)
                       main.CreateShortcutToolStripMenuItem.PerformClick()
                       Dim text = File.ReadAllText(Path.Combine(desktop, "SelladexFtir.lnk"))
                       ' The shortcut file is read as text and must hold an Exec= line with the
                       ' program path, a forward slash, the -FTIR switch and a line feed.
                       Assert.Contains("Exec=" & App_Path() & "/PelvoVex.exe -FTIR" & vbLf, text)
                       Assert.True(File.Exists(Path.Combine(App_Path(), "PelvoVex.exe")))
                   Finally
                       Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", old)
                       Directory.Delete(desktop, True)
                   End Try
               End Sub)
    End Sub

    ' J4 -------------------------------------------------------------------------------------------

    <Fact>
    Public Sub WrongLicenceKeyIsRefused()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim serial = Device(main).getSerialNumber(0)
                   ' The device ini must already exist, since its bytes are read before the test
                   ' and written back afterwards.
                   Dim deviceIni = Ini("Tools/" & serial & ".ini")
                   Dim kept = File.ReadAllBytes(deviceIni)
                   Try
                       ' With the connection cleared, InitializeSpectrometer treats the device as
                       ' unconnected and opens the licence form for its serial.
                       ConnectedSpectrometer = ""
                       main.InitializeSpectrometer(0)
                       Dim f = Ui.OpenForm(Of License)()
                       Assert.Equal(serial, f.LabelSN.Text)
                       f.TextBox1.Text = "not-a-key"
                       f.Button1.PerformClick()
                       Ui.Wait(300)
                       ' A refused key is still stored in the device ini, but the connection stays
                       ' empty and the licence form stays open.
                       Assert.Equal("not-a-key", New IniFile(deviceIni).GetString("Spectrometer", "Key", ""))
                       Assert.Equal("", ConnectedSpectrometer)
                       Assert.NotNull(Ui.OpenForm(Of License)())
                   Finally
                       File.WriteAllBytes(deviceIni, kept)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub LicenceLookupIsRefusedByTheServer()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   ' The licence form is opened only if an earlier step has not left it open.
                   If Ui.OpenForm(Of License)() Is Nothing Then main.InitializeSpectrometer(0)
                   Dim f = Ui.OpenForm(Of License)()
                   ' Two searches in a row: each must be refused by the server and leave the
                   ' success panel hidden.
                   For search = 1 To 2
                       Ui.Messages.Clear()
                       f.Button2.PerformClick()
                       Ui.Wait(300)
                       Assert.Contains("No license key found.", Ui.Messages)
                       Assert.False(f.PanelSuccess.Visible)
                   Next
                   ' A response left open keeps one of the two connections to the server; the update check
                   ' then waits out its timeout and ends in a WebException. (Under the test runner the check
                   ' goes on to its CInt of Application.ProductVersion, the runner's "2.9.3+...", which fails.)
                   Dim thrown As Exception = Nothing
                   ' Only exceptions raised on the UI thread while the update check runs are
                   ' caught; any exception, or none, passes except a WebException.
                   Dim handler As Threading.ThreadExceptionEventHandler = Sub(s, e) thrown = e.Exception
                   AddHandler Application.ThreadException, handler
                   Try
                       main.CheckForSoftwareUpdatesToolStripMenuItem.PerformClick()
                   Finally
                       RemoveHandler Application.ThreadException, handler
                   End Try
                   Assert.IsNotType(Of WebException)(thrown)
                   Ui.OpenForm(Of UpgradeSoftware)()?.Close()
               End Sub)
    End Sub

    ' J34, J35, J36 --------------------------------------------------------------------------------

    <Fact>
    Public Sub LibraryDownloadFetchesTheLibrary()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim OldMode = SoftwareMode
                   ' The download lands in the program folder under the served file's name; the
                   ' Finally deletes it.
                   Dim target = Ini("TempQuavaLia.accdb")
                   Try
                       SoftwareMode = "Ram"
                       ' OpenLibraryUpdate compares the published minimum software version with
                       ' Application.ProductVersion, which here is the test runner's; the window it opens is opened here.
                       Dim f = Global.PelvoVex.My.MyProject.Forms.LibraryDownload
                       f.Show()
                       ' The download's end restarts the program; the test takes the file before that.
                       Dim done As Boolean
                       ' The form's private WebClient field is read by reflection so its
                       ' completion event can be rewired.
                       Dim client = CType(GetType(LibraryDownload).GetField("fileReader", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), WebClient)
                       f.Button1.PerformClick()
                       ' The form's completion handler is found by name through CreateDelegate and
                       ' detached, and the test's own handler records whether the download ended
                       ' without error.
                       RemoveHandler client.DownloadFileCompleted, CType([Delegate].CreateDelegate(GetType(ComponentModel.AsyncCompletedEventHandler), f, "filereader_DownloadCompleted"), ComponentModel.AsyncCompletedEventHandler)
                       AddHandler client.DownloadFileCompleted, Sub(s, e) done = (e.Error Is Nothing)
                       Assert.True(Ui.WaitFor(Function() done))
                       Assert.Equal(File.ReadAllBytes(Path.Combine(Server.Folder, "TempQuavaLia.accdb")), File.ReadAllBytes(target))
                       f.Close()
                   Finally
                       SoftwareMode = OldMode
                       File.Delete(target)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub BackgroundCheckFindsNewLibraryAndBlacklist()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim OldMode = SoftwareMode
                   Try
                       SoftwareMode = "Ram"
                       ' The flag and the status item are reset first, so only this check can set
                       ' them.
                       NewLibraryVersionAvailableFlag = False
                       main.LibraryUpdateAvailableToolStripMenuItem.Visible = False
                       main.AsyncUpdateCheckToolStripMenuItem.PerformClick()
                       ' The background check runs in a LibraryUpdateAsync form; the test waits
                       ' until that form is gone and then reads what it left behind.
                       Assert.True(Ui.WaitFor(Function() Ui.OpenForm(Of LibraryUpdateAsync)() Is Nothing))
                       Assert.Equal("QEX99999", BlacklistedKey(0))
                       ' The served list has two keys, and the test expects the third slot to hold
                       ' "XXXXXX".
                       Assert.Equal("XXXXXX", BlacklistedKey(2))
                       Assert.True(NewLibraryVersionAvailableFlag)
                       Assert.True(main.LibraryUpdateAvailableToolStripMenuItem.Visible)
                   Finally
                       SoftwareMode = OldMode
                       main.LibraryUpdateAvailableToolStripMenuItem.Visible = False
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SoftwareUpdateCheckWithoutConnectionSaysSo()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Dim OldProxy = WebRequest.DefaultWebProxy
                   ' A port is taken while free and its listener stopped, so nothing listens there
                   ' when the proxy is pointed at it.
                   Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
                   l.Start()
                   Dim closed = CType(l.LocalEndpoint, IPEndPoint).Port
                   l.Stop()
                   Try
                       ' Local requests still bypass this proxy, but the connection probe is sent
                       ' to the closed port and fails, which must produce the Internet message.
                       WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & closed, True)
                       Ui.Messages.Clear()
                       main.CheckForSoftwareUpdatesToolStripMenuItem.PerformClick()
                       Ui.Wait(300)
                       Assert.Contains("Please verify your computer is connected to the Internet.", Ui.Messages)
                       Ui.OpenForm(Of UpgradeSoftware)()?.Close()
                   Finally
                       WebRequest.DefaultWebProxy = OldProxy
                   End Try
               End Sub)
    End Sub

    ' J64, J66 -------------------------------------------------------------------------------------

    <Fact>
    Public Sub AboutShowsVersionAndFolders()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   main.AboutPelvoVexToolStripMenuItem.PerformClick()
                   Dim f = Ui.OpenForm(Of About)()
                   ' The About form shows the program folder, and its version text starts with
                   ' Application.ProductVersion, which under the test runner is the runner's
                   ' version.
                   Assert.Equal(App_Path(), f.ipath.Text)
                   Assert.StartsWith(Application.ProductVersion, f.ver.Text)
                   f.Button1.PerformClick()
                   Assert.Null(Ui.OpenForm(Of About)())
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesShutterAnd12VBeforeClosing()
        Ui.Run(Sub()
                   Dim main = Ui.StartProgram()
                   Connected(main, Sub()
                                       Dim gpio = Device(main).getFeatureControllerGPIO(0)
                                       ' Both lines are opened directly through the program's own
                                       ' routines, so Exit has something to close.
                                       OpenShutter(0)
                                       Open12VOut(0)
                                       ' The close itself would end the test run; it is asked for and refused here.
                                       Dim asked As Boolean
                                       ' Records that Exit asked the form to close and cancels the
                                       ' close; the handler is removed in the Finally so the form
                                       ' can close normally later.
                                       Dim refuse As FormClosingEventHandler = Sub(s, e)
                                                                                   asked = True
                                                                                   e.Cancel = True
                                                                               End Sub
                                       AddHandler main.FormClosing, refuse
                                       Try
                                           main.ExitToolStripMenuItem.PerformClick()
                                       Finally
                                           RemoveHandler main.FormClosing, refuse
                                       End Try
                                       Assert.True(asked)
                                       ' Exit must have cleared the shutter line and the 12 V line
                                       ' before the close was asked for.
                                       Assert.False(gpio.getValueBits().get(9))
                                       Assert.False(gpio.getValueBits().get(3))
                                   End Sub)
               End Sub)
    End Sub

End Class
