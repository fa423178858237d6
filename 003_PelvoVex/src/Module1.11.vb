Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO
Imports NationalInstruments.VisaNS
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports vb = Microsoft.VisualBasic
Imports System.Threading
Imports System.Math
Imports System.Drawing
Imports System.Security.Cryptography
Imports System.Security
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Module Module1

    ''' <summary>
    ''' Collects helpers used by the Scan form and the settings code. It copies a fixed list of
    ''' spectrometer, acquisition and laser settings from the main QuavaLia.ini into a
    ''' per-spectrometer INI under Tools. It labels a chosen point of a ScatterGraph1 plot with a
    ''' cloned annotation, and it hashes a password as Base64 text of a SHA-1 digest, with
    ''' HashPassword calling the private ComputeHashValue. It reopens UVNWiz owned by Scan and fills
    ''' the module array refIIa with 400 constants. It derives a colour for each visible wavelength
    ''' but applies only one of them, as the graph background. The routines share the Scan form,
    ''' CurrentColorTheme and refIIa, and refIIa must already hold at least 400 elements before
    ''' FillRefIIa runs.
    ''' </summary>
    Sub CreateSpectrometerSpesificIniFile(ByVal NewFile As String)
        ' Opening with append set to True creates an empty file when none exists and leaves an
        ' existing file's content in place; closing at once releases the handle before the IniFile
        ' wrapper writes. The Tools folder must already exist, since StreamWriter throws
        ' DirectoryNotFoundException rather than creating it.
        Dim writer As New System.IO.StreamWriter(App_Path() + "\Tools\" + NewFile + ".ini", True)
        writer.Close()
        ' Blocks the calling thread for 500 ms between creating the file and opening either INI,
        ' so a caller on the UI thread freezes for that half second.
        System.Threading.Thread.Sleep(500)
        ' The source is the main INI in the application folder and the target is the new file.
        ' Each following line reads one key and writes it under the same section and key in the
        ' target. The target therefore ends up holding every listed key even when the source lacks
        ' it: the default passed to GetString or GetInteger is written instead.
        Dim IniFile1 As New IniFile(App_Path() & "\QuavaLia.ini")
        Dim IniFile2 As New IniFile(App_Path() & "\Tools\" + NewFile + ".ini")

        ' Spectrometer identity values are copied as text, and FirstPixel as an integer; a missing
        ' FirstPixel is written as 0.
        IniFile2.WriteString("Spectrometer", "Key", IniFile1.GetString("Spectrometer", "Key", ""))
        IniFile2.WriteString("Spectrometer", "Hardware", IniFile1.GetString("Spectrometer", "Hardware", ""))
        IniFile2.WriteInteger("Spectrometer", "FirstPixel", IniFile1.GetInteger("Spectrometer", "FirstPixel", 0))

        ' Zone and shift bounds fall back to 0. A source with neither zone key gives the target a
        ' minimum and maximum that are both 0.
        IniFile2.WriteInteger("Settings", "DefaultFingerprintZoneMin", IniFile1.GetInteger("Settings", "DefaultFingerprintZoneMin", 0))
        IniFile2.WriteInteger("Settings", "DefaultFingerprintZoneMax", IniFile1.GetInteger("Settings", "DefaultFingerprintZoneMax", 0))
        IniFile2.WriteInteger("Settings", "MinShift", IniFile1.GetInteger("Settings", "MinShift", 0))
        IniFile2.WriteInteger("Settings", "MaxShift", IniFile1.GetInteger("Settings", "MaxShift", 0))

        ' Pre-scan limits have non-zero fallbacks, unlike the keys above. For example, a source
        ' without PreScanMaxCountPL gives the target 1000, and one without PreScanTimeRaman gives
        ' 10.
        IniFile2.WriteInteger("Settings", "PreScanMaxTimeRaman", IniFile1.GetInteger("Settings", "PreScanMaxTimeRaman", 100))
        IniFile2.WriteInteger("Settings", "PreScanMaxTimePL", IniFile1.GetInteger("Settings", "PreScanMaxTimePL", 100))
        IniFile2.WriteInteger("Settings", "PreScanMaxCountRaman", IniFile1.GetInteger("Settings", "PreScanMaxCountRaman", 1000))
        IniFile2.WriteInteger("Settings", "PreScanMaxCountPL", IniFile1.GetInteger("Settings", "PreScanMaxCountPL", 1000))
        IniFile2.WriteInteger("Settings", "PreScanTimeRaman", IniFile1.GetInteger("Settings", "PreScanTimeRaman", 10))
        IniFile2.WriteInteger("Settings", "BoxCar", IniFile1.GetInteger("Settings", "BoxCar", 0))
        ' These switch-like settings are copied as raw strings with no parsing, so whatever text
        ' the source holds is passed on unchanged. A missing key becomes an empty string.
        IniFile2.WriteString("Settings", "ShowBoxCarTool", IniFile1.GetString("Settings", "ShowBoxCarTool", ""))
        IniFile2.WriteString("Settings", "UseIntensityCalibration", IniFile1.GetString("Settings", "UseIntensityCalibration", ""))
        IniFile2.WriteString("Settings", "UseCCDNonlinearityCorrection", IniFile1.GetString("Settings", "UseCCDNonlinearityCorrection", ""))
        IniFile2.WriteString("Settings", "SavitzkyGolay", IniFile1.GetString("Settings", "SavitzkyGolay", ""))
        IniFile2.WriteString("Settings", "DisplaySaturatedPixels", IniFile1.GetString("Settings", "DisplaySaturatedPixels", ""))
        IniFile2.WriteString("Settings", "LaserCalibration", IniFile1.GetString("Settings", "LaserCalibration", ""))
        IniFile2.WriteString("Settings", "LaserCalibrationStandard", IniFile1.GetString("Settings", "LaserCalibrationStandard", ""))
        IniFile2.WriteInteger("Settings", "LaserCalibrationStandardExposureTime", IniFile1.GetInteger("Settings", "LaserCalibrationStandardExposureTime", 0))
        IniFile2.WriteInteger("Settings", "StartIntensityCorrectionAt", IniFile1.GetInteger("Settings", "StartIntensityCorrectionAt", 0))
        IniFile2.WriteString("Settings", "HotPixels", IniFile1.GetString("Settings", "HotPixels", ""))
        IniFile2.WriteString("Settings", "ElectricDarkCorrection", IniFile1.GetString("Settings", "ElectricDarkCorrection", ""))
        IniFile2.WriteString("Settings", "App1_1", IniFile1.GetString("Settings", "App1_1", ""))

        ' Laser voltages are copied as strings rather than numbers, so their exact text, including
        ' its decimal separator, reaches the target as written.
        IniFile2.WriteString("Laser", "ControllerInputVoltage", IniFile1.GetString("Laser", "ControllerInputVoltage", ""))
        IniFile2.WriteString("Laser", "ControllerMaxOutputVoltage", IniFile1.GetString("Laser", "ControllerMaxOutputVoltage", ""))

    End Sub

    Sub CreatePlotLabel(ByVal PlotNumber As Integer, ByVal XPosition As Integer)

        ' X and Y come from the same plot and are indexed together below, so the loop relies on
        ' them having matching lengths; the X array's upper bound drives it.
        Dim YData As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        Dim XData As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetXData()
        Dim NewXYAnnotation1
        ' Being Integer, the Y value assigned below is rounded, so 5400.7 becomes 5401. It stays 0
        ' when no X value matches.
        Dim YMaxValue As Integer = 0
        Dim ii As Integer

        ' Linear search for exact equality that does not stop at the first hit, so with repeated X
        ' values the last match supplies Y. Example: X {1330, 1331, 1332}, XPosition 1332, Y(2) =
        ' 5400.7, result 5401. A fractional X such as 1331.5 never equals the Integer position and
        ' is never matched.
        For ii = 0 To UBound(XData)
            If XData(ii) = XPosition Then
                YMaxValue = YData(ii)
            End If
        Next ii

        ' Cloning the template annotation on Scan lets the new label inherit its styling. The
        ' variable is declared without a type, so every member used below is bound at run time,
        ' and a misspelt member fails only when the line runs.
        NewXYAnnotation1 = Scan.XyPointAnnotation1.clone
        NewXYAnnotation1.Visible = True
        ' The tag is "PeakFind" followed by the plot number, e.g. "PeakFind2" for plot 2, so all
        ' labels of one plot carry the same tag.
        NewXYAnnotation1.Tag = "PeakFind" & PlotNumber
        ' The tooltip shows both coordinates, e.g. "1332,5401", while the caption set further down
        ' shows only the X position.
        NewXYAnnotation1.ToolTip = CStr(XPosition) & "," & CStr(YMaxValue)
        NewXYAnnotation1.SetPosition(XPosition, YMaxValue)
        NewXYAnnotation1.ArrowVisible = True
        ' Only the single dark theme name compared here gives dark-grey caption text; every other
        ' theme, including an empty name, gets black.
        If CurrentColorTheme = "MAGI Black" Then
            NewXYAnnotation1.CaptionForeColor = Color.DarkGray
        Else
            NewXYAnnotation1.CaptionForeColor = Color.Black
        End If
        ' The Integer position is assigned to the caption through late binding, which turns it
        ' into its text form.
        NewXYAnnotation1.caption = XPosition

        ' The cast to XYGraph gives access to the Annotations collection. Each call adds a new
        ' annotation, so calling twice for the same plot and position adds two labels.
        CType(Scan.ScatterGraph1, XYGraph).Annotations.Add(NewXYAnnotation1)
        ' The caption is placed with no bounds alignment, offset by -18 horizontally and -34
        ' vertically from the annotated point, after the annotation has joined the graph.
        NewXYAnnotation1.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -18, -34)

    End Sub


    ''' <summary>
    ''' SHA1 always yields a 20-byte digest whatever the input length, so the caller gets a
    ''' fixed-size array back.
    ''' </summary>
    Private Function ComputeHashValue( _
    ByVal data As Byte()) As Byte()

        Dim cryptographicHash As SHA1 = SHA1.Create()
        Dim hashValue As Byte() = _
            cryptographicHash.ComputeHash( _
            data)
        Return hashValue
    End Function

    ''' <summary>
    ''' Turns the text into UTF-8 bytes, hashes them with SHA-1 and returns the digest as Base64.
    ''' Twenty digest bytes always encode to 28 characters ending in a single "=". The same password
    ''' always yields the same string, so two results can be compared with plain string equality.
    ''' Passing Nothing makes GetBytes throw ArgumentNullException.
    ''' </summary>
    Public Function HashPassword( _
    ByVal password As String) As String

        ' Using UTF-8 means non-ASCII characters are hashed as their multibyte sequences;
        ' switching the encoding would change the result for the same password.
        Dim encoder As New System.Text.UTF8Encoding
        Dim data As Byte() = encoder.GetBytes(password)

        data = ComputeHashValue( _
        data)

        ' Base64 turns the binary digest into printable text that can be stored or compared as an
        ' ordinary string.
        Return Convert.ToBase64String(data)
    End Function



    ''' <summary>
    ''' Closes the wizard first, then sets Owner before Show, so it opens above Scan and is
    ''' minimized and closed together with it.
    ''' </summary>
    Sub ReloadUVNWiz()
        UVNWiz.Close()
        UVNWiz.Owner = Scan
        UVNWiz.Show()

    End Sub

    ''' <summary>
    ''' Writes indices 0 through 399 and nothing else. refIIa must be allocated with at least 400
    ''' elements beforehand, or the first index past its upper bound throws
    ''' IndexOutOfRangeException. Each entry is only overwritten, so repeated calls leave identical
    ''' contents.
    ''' </summary>
    Sub FillRefIIa()

        refIIa(0) = 0.088716708
        refIIa(1) = 0.088705607
        refIIa(2) = 0.088695106
        refIIa(3) = 0.088685205
        refIIa(4) = 0.088675905
        refIIa(5) = 0.088667207
        refIIa(6) = 0.088659113
        refIIa(7) = 0.088651622
        refIIa(8) = 0.088644736
        refIIa(9) = 0.088638456
        refIIa(10) = 0.088632781
        refIIa(11) = 0.088627714
        refIIa(12) = 0.088623254
        refIIa(13) = 0.088619402
        refIIa(14) = 0.08861616
        refIIa(15) = 0.088613527
        refIIa(16) = 0.088611504
        refIIa(17) = 0.088610093
        refIIa(18) = 0.088609293
        refIIa(19) = 0.088609106
        refIIa(20) = 0.088609531
        refIIa(21) = 0.08861057
        refIIa(22) = 0.088612223
        refIIa(23) = 0.088614491
        refIIa(24) = 0.088617374
        refIIa(25) = 0.088620872
        refIIa(26) = 0.088624987
        refIIa(27) = 0.088629719
        refIIa(28) = 0.088635069
        refIIa(29) = 0.088641036
        refIIa(30) = 0.088647622
        refIIa(31) = 0.088654828
        refIIa(32) = 0.088662653
        refIIa(33) = 0.088671098
        refIIa(34) = 0.088680164
        refIIa(35) = 0.088689852
        refIIa(36) = 0.088700161
        refIIa(37) = 0.088711093
        refIIa(38) = 0.088722648
        refIIa(39) = 0.088734826
        refIIa(40) = 0.088747629
        refIIa(41) = 0.088761056
        refIIa(42) = 0.088775109
        refIIa(43) = 0.088789788
        refIIa(44) = 0.088805094
        refIIa(45) = 0.088821026
        refIIa(46) = 0.088837587
        refIIa(47) = 0.088854776
        refIIa(48) = 0.088872595
        refIIa(49) = 0.088891043
        refIIa(50) = 0.088910122
        refIIa(51) = 0.088929833
        refIIa(52) = 0.088950175
        refIIa(53) = 0.08897115
        refIIa(54) = 0.088992759
        refIIa(55) = 0.089015002
        refIIa(56) = 0.089037881
        refIIa(57) = 0.089061396
        refIIa(58) = 0.089085548
        refIIa(59) = 0.089110337
        refIIa(60) = 0.089135766
        refIIa(61) = 0.089161834
        refIIa(62) = 0.089188543
        refIIa(63) = 0.089215893
        refIIa(64) = 0.089243887
        refIIa(65) = 0.089272524
        refIIa(66) = 0.089301807
        refIIa(67) = 0.089331736
        refIIa(68) = 0.089362312
        refIIa(69) = 0.089393536
        refIIa(70) = 0.08942541
        refIIa(71) = 0.089457936
        refIIa(72) = 0.089491114
        refIIa(73) = 0.089524946
        refIIa(74) = 0.089559432
        refIIa(75) = 0.089594576
        refIIa(76) = 0.089630378
        refIIa(77) = 0.089666839
        refIIa(78) = 0.089703962
        refIIa(79) = 0.089741748
        refIIa(80) = 0.089780199
        refIIa(81) = 0.089819316
        refIIa(82) = 0.089859101
        refIIa(83) = 0.089899556
        refIIa(84) = 0.089940683
        refIIa(85) = 0.089982484
        refIIa(86) = 0.09002496
        refIIa(87) = 0.090068115
        refIIa(88) = 0.09011195
        refIIa(89) = 0.090156467
        refIIa(90) = 0.090201668
        refIIa(91) = 0.090247557
        refIIa(92) = 0.090294134
        refIIa(93) = 0.090341403
        refIIa(94) = 0.090389366
        refIIa(95) = 0.090438025
        refIIa(96) = 0.090487384
        refIIa(97) = 0.090537445
        refIIa(98) = 0.09058821
        refIIa(99) = 0.090639682
        refIIa(100) = 0.090691866
        refIIa(101) = 0.090744762
        refIIa(102) = 0.090798375
        refIIa(103) = 0.090852707
        refIIa(104) = 0.090907762
        refIIa(105) = 0.090963543
        refIIa(106) = 0.091020053
        refIIa(107) = 0.091077297
        refIIa(108) = 0.091135276
        refIIa(109) = 0.091193995
        refIIa(110) = 0.091253458
        refIIa(111) = 0.091313668
        refIIa(112) = 0.09137463
        refIIa(113) = 0.091436346
        refIIa(114) = 0.091498822
        refIIa(115) = 0.091562061
        refIIa(116) = 0.091626068
        refIIa(117) = 0.091690846
        refIIa(118) = 0.091756401
        refIIa(119) = 0.091822736
        refIIa(120) = 0.091889857
        refIIa(121) = 0.091957768
        refIIa(122) = 0.092026473
        refIIa(123) = 0.092095978
        refIIa(124) = 0.092166288
        refIIa(125) = 0.092237408
        refIIa(126) = 0.092309342
        refIIa(127) = 0.092382097
        refIIa(128) = 0.092455678
        refIIa(129) = 0.092530089
        refIIa(130) = 0.092605338
        refIIa(131) = 0.092681429
        refIIa(132) = 0.092758369
        refIIa(133) = 0.092836163
        refIIa(134) = 0.092914818
        refIIa(135) = 0.09299434
        refIIa(136) = 0.093074734
        refIIa(137) = 0.093156008
        refIIa(138) = 0.093238168
        refIIa(139) = 0.093321221
        refIIa(140) = 0.093405174
        refIIa(141) = 0.093490032
        refIIa(142) = 0.093575805
        refIIa(143) = 0.093662498
        refIIa(144) = 0.093750119
        refIIa(145) = 0.093838676
        refIIa(146) = 0.093928176
        refIIa(147) = 0.094018627
        refIIa(148) = 0.094110036
        refIIa(149) = 0.094202412
        refIIa(150) = 0.094295763
        refIIa(151) = 0.094390096
        refIIa(152) = 0.094485421
        refIIa(153) = 0.094581747
        refIIa(154) = 0.09467908
        refIIa(155) = 0.094777432
        refIIa(156) = 0.094876809
        refIIa(157) = 0.094977223
        refIIa(158) = 0.095078681
        refIIa(159) = 0.095181193
        refIIa(160) = 0.09528477
        refIIa(161) = 0.09538942
        refIIa(162) = 0.095495153
        refIIa(163) = 0.09560198
        refIIa(164) = 0.095709911
        refIIa(165) = 0.095818956
        refIIa(166) = 0.095929126
        refIIa(167) = 0.096040431
        refIIa(168) = 0.096152882
        refIIa(169) = 0.09626649
        refIIa(170) = 0.096381267
        refIIa(171) = 0.096497223
        refIIa(172) = 0.096614371
        refIIa(173) = 0.096732722
        refIIa(174) = 0.096852288
        refIIa(175) = 0.09697308
        refIIa(176) = 0.097095112
        refIIa(177) = 0.097218395
        refIIa(178) = 0.097342942
        refIIa(179) = 0.097468766
        refIIa(180) = 0.09759588
        refIIa(181) = 0.097724296
        refIIa(182) = 0.097854029
        refIIa(183) = 0.097985092
        refIIa(184) = 0.098117498
        refIIa(185) = 0.098251262
        refIIa(186) = 0.098386396
        refIIa(187) = 0.098522917
        refIIa(188) = 0.098660837
        refIIa(189) = 0.098800173
        refIIa(190) = 0.098940938
        refIIa(191) = 0.099083147
        refIIa(192) = 0.099226817
        refIIa(193) = 0.099371962
        refIIa(194) = 0.099518598
        refIIa(195) = 0.099666741
        refIIa(196) = 0.099816407
        refIIa(197) = 0.099967612
        refIIa(198) = 0.100120373
        refIIa(199) = 0.100274707
        refIIa(200) = 0.10043063
        refIIa(201) = 0.10058816
        refIIa(202) = 0.100747314
        refIIa(203) = 0.100908109
        refIIa(204) = 0.101070564
        refIIa(205) = 0.101234696
        refIIa(206) = 0.101400524
        refIIa(207) = 0.101568066
        refIIa(208) = 0.101737341
        refIIa(209) = 0.101908368
        refIIa(210) = 0.102081166
        refIIa(211) = 0.102255754
        refIIa(212) = 0.102432153
        refIIa(213) = 0.102610381
        refIIa(214) = 0.102790459
        refIIa(215) = 0.102972408
        refIIa(216) = 0.103156248
        refIIa(217) = 0.103342
        refIIa(218) = 0.103529684
        refIIa(219) = 0.103719323
        refIIa(220) = 0.103910938
        refIIa(221) = 0.10410455
        refIIa(222) = 0.104300183
        refIIa(223) = 0.104497857
        refIIa(224) = 0.104697596
        refIIa(225) = 0.104899423
        refIIa(226) = 0.105103361
        refIIa(227) = 0.105309432
        refIIa(228) = 0.105517662
        refIIa(229) = 0.105728073
        refIIa(230) = 0.10594069
        refIIa(231) = 0.106155537
        refIIa(232) = 0.106372639
        refIIa(233) = 0.106592021
        refIIa(234) = 0.106813708
        refIIa(235) = 0.107037726
        refIIa(236) = 0.107264101
        refIIa(237) = 0.107492858
        refIIa(238) = 0.107724025
        refIIa(239) = 0.107957627
        refIIa(240) = 0.108193691
        refIIa(241) = 0.108432246
        refIIa(242) = 0.108673317
        refIIa(243) = 0.108916934
        refIIa(244) = 0.109163125
        refIIa(245) = 0.109411916
        refIIa(246) = 0.109663339
        refIIa(247) = 0.10991742
        refIIa(248) = 0.11017419
        refIIa(249) = 0.110433678
        refIIa(250) = 0.110695915
        refIIa(251) = 0.110960929
        refIIa(252) = 0.111228753
        refIIa(253) = 0.111499416
        refIIa(254) = 0.111772949
        refIIa(255) = 0.112049385
        refIIa(256) = 0.112328755
        refIIa(257) = 0.11261109
        refIIa(258) = 0.112896424
        refIIa(259) = 0.113184789
        refIIa(260) = 0.113476217
        refIIa(261) = 0.113770744
        refIIa(262) = 0.114068401
        refIIa(263) = 0.114369223
        refIIa(264) = 0.114673245
        refIIa(265) = 0.114980501
        refIIa(266) = 0.115291026
        refIIa(267) = 0.115604855
        refIIa(268) = 0.115922024
        refIIa(269) = 0.11624257
        refIIa(270) = 0.116566527
        refIIa(271) = 0.116893934
        refIIa(272) = 0.117224827
        refIIa(273) = 0.117559244
        refIIa(274) = 0.117897222
        refIIa(275) = 0.118238799
        refIIa(276) = 0.118584014
        refIIa(277) = 0.118932906
        refIIa(278) = 0.119285514
        refIIa(279) = 0.119641877
        refIIa(280) = 0.120002035
        refIIa(281) = 0.120366028
        refIIa(282) = 0.120733898
        refIIa(283) = 0.121105684
        refIIa(284) = 0.121481429
        refIIa(285) = 0.121861174
        refIIa(286) = 0.122244962
        refIIa(287) = 0.122632833
        refIIa(288) = 0.123024833
        refIIa(289) = 0.123421003
        refIIa(290) = 0.123821387
        refIIa(291) = 0.12422603
        refIIa(292) = 0.124634975
        refIIa(293) = 0.125048268
        refIIa(294) = 0.125465953
        refIIa(295) = 0.125888077
        refIIa(296) = 0.126314684
        refIIa(297) = 0.126745822
        refIIa(298) = 0.127181538
        refIIa(299) = 0.127621877
        refIIa(300) = 0.128066889
        refIIa(301) = 0.12851662
        refIIa(302) = 0.128971119
        refIIa(303) = 0.129430436
        refIIa(304) = 0.129894618
        refIIa(305) = 0.130363716
        refIIa(306) = 0.13083778
        refIIa(307) = 0.131316859
        refIIa(308) = 0.131801006
        refIIa(309) = 0.132290271
        refIIa(310) = 0.132784706
        refIIa(311) = 0.133284362
        refIIa(312) = 0.133789294
        refIIa(313) = 0.134299552
        refIIa(314) = 0.134815192
        refIIa(315) = 0.135336266
        refIIa(316) = 0.13586283
        refIIa(317) = 0.136394937
        refIIa(318) = 0.136932643
        refIIa(319) = 0.137476003
        refIIa(320) = 0.138025074
        refIIa(321) = 0.138579912
        refIIa(322) = 0.139140574
        refIIa(323) = 0.139707117
        refIIa(324) = 0.140279599
        refIIa(325) = 0.140858079
        refIIa(326) = 0.141442615
        refIIa(327) = 0.142033266
        refIIa(328) = 0.142630093
        refIIa(329) = 0.143233155
        refIIa(330) = 0.143842513
        refIIa(331) = 0.144458227
        refIIa(332) = 0.145080361
        refIIa(333) = 0.145708975
        refIIa(334) = 0.146344132
        refIIa(335) = 0.146985895
        refIIa(336) = 0.147634328
        refIIa(337) = 0.148289494
        refIIa(338) = 0.148951459
        refIIa(339) = 0.149620286
        refIIa(340) = 0.150296041
        refIIa(341) = 0.150978791
        refIIa(342) = 0.151668602
        refIIa(343) = 0.15236554
        refIIa(344) = 0.153069673
        refIIa(345) = 0.153781068
        refIIa(346) = 0.154499796
        refIIa(347) = 0.155225923
        refIIa(348) = 0.15595952
        refIIa(349) = 0.156700656
        refIIa(350) = 0.157449403
        refIIa(351) = 0.15820583
        refIIa(352) = 0.15897001
        refIIa(353) = 0.159742015
        refIIa(354) = 0.160521916
        refIIa(355) = 0.161309787
        refIIa(356) = 0.162105702
        refIIa(357) = 0.162909735
        refIIa(358) = 0.16372196
        refIIa(359) = 0.164542453
        refIIa(360) = 0.165371289
        refIIa(361) = 0.166208544
        refIIa(362) = 0.167054296
        refIIa(363) = 0.167908621
        refIIa(364) = 0.168771598
        refIIa(365) = 0.169643305
        refIIa(366) = 0.170523821
        refIIa(367) = 0.171413225
        refIIa(368) = 0.172311598
        refIIa(369) = 0.173219019
        refIIa(370) = 0.174135572
        refIIa(371) = 0.175061336
        refIIa(372) = 0.175996395
        refIIa(373) = 0.176940832
        refIIa(374) = 0.177894729
        refIIa(375) = 0.178858171
        refIIa(376) = 0.179831243
        refIIa(377) = 0.18081403
        refIIa(378) = 0.181806617
        refIIa(379) = 0.182809091
        refIIa(380) = 0.183821539
        refIIa(381) = 0.184844048
        refIIa(382) = 0.185876707
        refIIa(383) = 0.186919604
        refIIa(384) = 0.187972829
        refIIa(385) = 0.189036471
        refIIa(386) = 0.190110621
        refIIa(387) = 0.191195371
        refIIa(388) = 0.192290811
        refIIa(389) = 0.193397034
        refIIa(390) = 0.194514134
        refIIa(391) = 0.195642203
        refIIa(392) = 0.196781335
        refIIa(393) = 0.197931627
        refIIa(394) = 0.199093172
        refIIa(395) = 0.200266067
        refIIa(396) = 0.201450409
        refIIa(397) = 0.202646295
        refIIa(398) = 0.203853823
        refIIa(399) = 0.203853823

    End Sub

    ''' <summary>
    ''' Steps from 380 to 780 in whole units and computes an RGB colour for each step from piecewise
    ''' linear ramps. Only the colour for 385 is used, as the ScatterGraph1 background; all the
    ''' others are discarded.
    ''' </summary>
    Sub Wavelength_To_RGB()
        Dim intensMax As Long
        intensMax = 1
        Dim gamma As Double
        gamma = 0.8

        Dim Wave As Long
        For Wave = 380 To 780
            Dim waveLen = CDbl(Wave)
            Dim R As Double
            Dim G As Double
            Dim B As Double

            Dim factor As Double
            ' Each band ramps one channel between 0 and 1 while holding the other two at 0 or 1. A
            ' shared boundary such as 440 or 510 is taken by the earlier band, and because
            ' adjacent ramps meet at equal values, the colour there is the same either way.
            If ((waveLen >= 380) And (waveLen <= 440)) Then
                R = -(waveLen - 440) / (440 - 380)
                G = 0
                B = 1

            ElseIf ((waveLen >= 440) And (waveLen <= 490)) Then
                R = 0
                G = (waveLen - 440) / (490 - 440)
                B = 1

            ElseIf ((waveLen >= 490) And (waveLen <= 510)) Then
                R = 0
                G = 1
                B = -(waveLen - 510) / (510 - 490)

            ElseIf ((waveLen >= 510) And (waveLen <= 580)) Then
                R = (waveLen - 510) / (580 - 510)
                G = 1
                B = 0

            ElseIf ((waveLen >= 580) And (waveLen <= 645)) Then
                R = 1
                G = -(waveLen - 645) / (645 - 580)
                B = 0

            ElseIf ((waveLen >= 645) And (waveLen <= 780)) Then
                R = 1
                G = 0
                B = 0

            Else
                R = 0
                B = 0
                G = 0
            End If

            ' Let the intensity fall off near the vision limits 
            If ((waveLen > 700)) Then
                factor = 0.3 + 0.7 * (780 - waveLen) / (780 - 700)
            ElseIf ((waveLen < 420)) Then
                factor = 0.3 + 0.7 * (waveLen - 380) / (420 - 380)
            Else
                factor = 1.0
            End If
            ' The 0.8 power brightens the mid-range after dimming, and Pow(0, 0.8) is 0, so a zero
            ' channel stays dark. Channels stay within 0..1, so multiplying by 255 keeps them
            ' within the 0..255 range that Color.FromArgb accepts.
            R = (Pow(factor * R, gamma))
            G = (Pow(factor * G, gamma))
            B = (Pow(factor * B, gamma))
            R = (R * 255)
            G = (G * 255)
            B = (B * 255)
            ' CInt rounds to the nearest integer, ties to even. Traced for 385: R = 55 / 60 ≈
            ' 0.917, G = 0, B = 1, factor = 0.3875; then R = (0.3552)^0.8 ≈ 0.437, giving 111, and
            ' B = 0.3875^0.8 ≈ 0.468, giving 119. The colour is therefore (111, 0, 119).
            Dim iRed As Integer = CInt(R)
            Dim iGreen As Integer = CInt(G)
            Dim iBlue As Integer = CInt(B)
            Dim WaveColor As Color = Color.FromArgb(iRed, iGreen, iBlue)

            ' Only this one step reaches the graph, so changing the compared value changes the
            ' background colour; the loop still runs through all 401 steps.
            If Wave = 385 Then
                Scan.ScatterGraph1.BackColor = WaveColor

            End If

        Next Wave


    End Sub

    Sub RGB2()
        Dim dom As Color

    End Sub
End Module
