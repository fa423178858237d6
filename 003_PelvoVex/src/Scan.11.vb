' Loads one spectrum file into the form: the file is read whole, its format is chosen from the
' first two lines and the extension, and a format-specific loop parses data points into parallel
' wavelength and intensity arrays while header fields go into locals or straight into labels. The
' data is then plotted on plots 0 and 4, the X axis is fitted to the data, and reference tables,
' analysis plots, snapshots and trim menus are reset. The graph mode is switched to match
' CurrentSpectrumType. RefreshNMAxisLocked stays True for the whole load and is released near the
' end and again in the Finally, and CurrentSpectrumLaserWavelength is left at 0 unless a
' calibration header or the GLRAMAN rule sets it.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.IO
Imports System.IO.Ports
Imports System.Xml.Serialization
Imports NationalInstruments
Imports System.Threading.Thread
Imports System.Math
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports OmniDriver
Imports Thorlabs.PM100D_32.Interop


Partial Public Class Scan
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens FilePath &amp; "/" &amp; FileName. When KeepTmpHistory is True, the text Label59 held
    ''' before the call survives the metadata clear and is not replaced by the file name, and
    ''' ClearTmp is skipped.
    ''' </summary>
    Sub OpenFile(FilePath As String, FileName As String, Optional KeepTmpHistory As Boolean = False)
        Cursor = Cursors.WaitCursor
        ' Held True while the graph is rebuilt.
        RefreshNMAxisLocked = True
        ' There is no Catch at this level, so an exception from reading or parsing goes to the
        ' caller after the Finally has run.
        Try
        Dim fs As System.IO.StreamReader
        Dim LineFromFile As String
        Dim arrByLines As String()
        ' Holds the split fields of one data line.
        Dim WvDataStringArray() As Object
        ' These start as Nothing and grow by one element per data point; if no data line is found
        ' they stay Nothing, which is tested before plotting.
        Dim WvData(), IntData() As Double
        Dim xmax, xmin As Double
        ' Counts the stored points and is the index of the next one.
        Dim TempCounter As Integer
        Dim m_Type As String

        ' Header values collected here are written to the labels only after parsing, so a header
        ' absent from the file shows as "" (or "0" for the Integer ones).
        Dim MatStr As String = ""
        Dim ColStr As String = ""
        Dim DateStr As String = ""
        Dim TimeItStr As Integer = 0
        Dim AveStr As Integer = 0
        Dim snitStr As Integer = 0
        Dim wStr As String = ""
        Dim PpStr As String = ""
        Dim FTRStr As Integer = 0
        Dim NotStr As String = ""
        Dim ICorr As String = ""
        Dim WCalC As String = ""
        Dim bStr As String = ""
        Dim dStr As String = ""
        Dim CutStr As String = ""
        Dim OwnerStr As String = ""
        Dim OperatorStr As String = ""

        ' Results from the previous spectrum are cleared before anything new is loaded.
        ClearPeakFinds()
        CleanMatchPercentages()

        ' Saved before CleanFileMetaData so it can be put back when KeepTmpHistory is set.
        Dim strTmp = Label59.Text
        CleanFileMetaData()

        If KeepTmpHistory Then
            Label59.Text = strTmp
        End If

        ' Plots 0 and 4 both receive the new arrays later, so both are emptied here.
        PrimarySpectrum = 0
        ScatterGraph1.Plots(PrimarySpectrum).ClearData()
        ScatterGraph1.Plots(4).ClearData()
        AdjustScaleVisibility(False)

        Dim laserWlCal As Boolean = False

        fs = New System.IO.StreamReader(FilePath & "/" & FileName)
        Dim fileText As String = fs.ReadToEnd()
        ' Line endings are normalised to LF and a final LF is ensured, so the empty piece after
        ' it is the only one the loops below skip.
        arrByLines = (fileText.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).TrimEnd(ControlChars.Lf) & vbLf).Split(ControlChars.Lf)
        ' The whole content is already in fileText, so the reader can be closed before parsing.
        fs.Close()

        ' Set again only by a calibration header or by the GLRAMAN rule.
        CurrentSpectrumLaserWavelength = 0
        TempCounter = 0

            ' The checks below run in order and a later match overwrites an earlier one; for
            ' example, a file whose second line holds "XLAB" and whose first line holds "##NAMES="
            ' ends up as "RRUFF".
            m_Type = "none"

            ' Any exception while detecting the type leaves it as "none", which gives the "not
            ' supported" notice.
            Try
            ' SaveSpectrum writes "# XLAB - Example Lab Devices" on this line.
            If InStr(arrByLines(1), "MAGI") <> 0 Or InStr(arrByLines(1), "XLAB") <> 0 Then
                m_Type = "MAGI"
            End If
            If InStr(arrByLines(0), "BWSpec") <> 0 Then
                m_Type = "BWTEK"
            End If
            If InStr(arrByLines(0), "##NAMES=") <> 0 Then
                m_Type = "RRUFF"
            End If
            ' InStr returns a position and not a Boolean, and any nonzero position combined with
            ' True stays nonzero, so this holds when the text occurs anywhere in the line. The
            ' extension must be exactly ".csv"; ".CSV" does not match.
            If InStr(arrByLines(0), "Created by Instrument") And Path.GetExtension(FilePath & "/" & FileName) = ".csv" Then
                m_Type = "PE_CSV"
            End If
            If InStr(arrByLines(0), "Filename-->,") And Path.GetExtension(FilePath & "/" & FileName) = ".csv" Then
                m_Type = "AVA_CSV"
            End If
                ' A GL Raman file is recognised only when the first line begins with a digit and
                ' the extension is exactly ".rruff".
                If AllowGLRamanFiles = True And IsNumeric(Strings.Left(arrByLines(0), 1)) = True And Path.GetExtension(FilePath & "/" & FileName) = ".rruff" Then
                    m_Type = "GLRAMAN"
                End If
            Catch ex As Exception
                m_Type = "none"
            End Try

            ' The Finally at the end restores the cursor and clears RefreshNMAxisLocked on every exit.
            If m_Type = "none" Then
            ScatterGraph1.EndUpdate()
            Cursor = Cursors.Default
            MsgBox("This file format is not supported.", , "Notice")
            RefreshNMAxisLocked = False
            Exit Sub
        End If

        ' Each format except MAGI and RRUFF is also gated by its own Allow flag, and a disabled
        ' format is refused with the same notice as an unknown one.
        If m_Type = "GLRAMAN" And AllowGLRamanFiles = False Then
            ScatterGraph1.EndUpdate()
            Cursor = Cursors.Default
            MsgBox("This file format is not supported.", , "Notice")
            RefreshNMAxisLocked = False
            Exit Sub
        End If

        If m_Type = "BWTEK" And AllowBWTekFileType = False Then
            ScatterGraph1.EndUpdate()
            Cursor = Cursors.Default
            MsgBox("This file format is not supported.", , "Notice")
            RefreshNMAxisLocked = False
            Exit Sub
        End If


        If m_Type = "PE_CSV" And AllowPECSVFileType = False Then
            ScatterGraph1.EndUpdate()
            Cursor = Cursors.Default
            MsgBox("This file format is not supported.", , "Notice")
            RefreshNMAxisLocked = False
            Exit Sub
        End If

        If m_Type = "AVA_CSV" And AllowAvaSoftCSVFiletype = False Then
            ScatterGraph1.EndUpdate()
            Cursor = Cursors.Default
            MsgBox("This file format is not supported.", , "Notice")
            RefreshNMAxisLocked = False
            Exit Sub
        End If

        ' These three formats share one parser: lines starting with "#" are headers, other lines
        ' holding a comma or tab are data points, and a line reading "#EOF" ends the loop.
        If m_Type = "MAGI" Or m_Type = "RRUFF" Or m_Type = "GLRAMAN" Then


            For i As Integer = 0 To (UBound(arrByLines) - 1)

                LineFromFile = arrByLines(i)

                LineFromFile = Replace(LineFromFile, Chr(10), "") 'Line Feed
                LineFromFile = Replace(LineFromFile, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "")
                LineFromFile = Replace(LineFromFile, Chr(13), "") 'carriage return (?)
                ' Trimming lets an indented header still start with "#" and lets an indented
                ' "#EOF" stop the loop.
                LineFromFile = Trim(LineFromFile)


                'Read Spectrum Data
                If Strings.Left(LineFromFile, 11) = "#EOF" Then
                    ' Reached only when the trimmed line is exactly "#EOF", because Left returns
                    ' the whole line when it is shorter than 11 characters; a line such as "#EOF
                    ' end" goes to the header branch instead.
                    Exit For
                ElseIf Strings.Left(LineFromFile, 1) <> "#" And InStr(LineFromFile, ",") = 0 And InStr(LineFromFile, vbTab) = 0 Then
                    ' A line holding neither a comma nor a tab, blank lines included, is skipped.
                ElseIf Strings.Left(LineFromFile, 1) <> "#" Then
                    ' Every other line not starting with "#" counts as a data point. Both arrays grow by
                    ' one element per point and stay the same length.
                    ReDim Preserve WvData(TempCounter) 'ADDED FOR SSR
                    ReDim Preserve IntData(TempCounter) 'ADDED FOR SSR

                    ' A comma takes priority over a tab, so "1.5,\t200" is split on the comma.
                    If InStr(LineFromFile, ",") <> 0 Then
                        WvDataStringArray = Split(LineFromFile, ",")
                    ElseIf InStr(LineFromFile, vbTab) <> 0 Then
                        WvDataStringArray = Split(LineFromFile, vbTab)
                    End If

                    ' Val reads the leading numeric part with a period as the decimal mark,
                    ' whatever the culture. For example, "785.2, 1034" gives 785.2 and 1034, "abc"
                    ' gives 0, and an empty second field such as in "12," gives intensity 0. Only
                    ' the first two fields are used.
                    WvData(TempCounter) = Val(Trim(WvDataStringArray(0)))
                    IntData(TempCounter) = Val(Trim(WvDataStringArray(1)))
                    TempCounter = TempCounter + 1
                Else

                    'Read File Headers

                    If IsRowHeader(LineFromFile, "# LaserWavelengthCalibration=") Then
                        If Len(Replace(LineFromFile, "# LaserWavelengthCalibration=", "")) > 0 Then
                            laserWlCal = True
                            ' The header text is read with a period as the decimal mark; a decimal
                            ' comma is turned into a period first.
                            CurrentSpectrumLaserWavelength = Replace(Replace(LineFromFile, "# LaserWavelengthCalibration=", ""), ",", ".")
                        End If
                    End If

                    ' TextBoxPost is set again from dStr after parsing, with the same text.
                    If IsRowHeader(LineFromFile, "# PostProcessLog=") Then
                        TextBoxPost.Text = Replace(LineFromFile, "# PostProcessLog=", "")
                    End If

                    If IsRowHeader(LineFromFile, "# HardwareVersion=") Then
                        LabelHW.Text = Replace(LineFromFile, "# HardwareVersion=", "")
                    End If

                    If IsRowHeader(LineFromFile, "# SerialNumber=") Then
                        LabelSN.Text = Replace(LineFromFile, "# SerialNumber=", "")
                    End If
                    If IsRowHeader(LineFromFile, "# SoftwareVersion=") Then
                        LabelSWver.Text = Replace(LineFromFile, "# SoftwareVersion=", "")
                    End If
                    If IsRowHeader(LineFromFile, "# Tag=") Then
                        LabelSTag.Text = Replace(LineFromFile, "# Tag=", "")
                    End If
                    If IsRowHeader(LineFromFile, "# Size=") Then
                        LabelSize.Text = Replace(LineFromFile, "# Size=", "")
                    End If
                    ' LabelFTIRRes is overwritten after parsing by the numeric snitStr.
                    If IsRowHeader(LineFromFile, "# FTIR Resolution=") Then
                        LabelFTIRRes.Text = Replace(LineFromFile, "# FTIR Resolution=", "")
                    End If
                    If IsRowHeader(LineFromFile, "# FTIR Gain=") Then
                        LabelFTIRGain.Text = Replace(LineFromFile, "# FTIR Gain=", "")
                    End If
                    If IsRowHeader(LineFromFile, "# Material=") Then
                        MatStr = Replace(LineFromFile, "# Material=", "")
                    End If

                    If IsRowHeader(LineFromFile, "# Color=") Then
                        ColStr = Replace(LineFromFile, "# Color=", "")
                    End If


                    If IsRowHeader(LineFromFile, "# Cut=") Then
                        CutStr = Replace(LineFromFile, "# Cut=", "")
                    End If

                    If IsRowHeader(LineFromFile, "# Owner=") Then
                        OwnerStr = Replace(LineFromFile, "# Owner=", "")
                    End If

                    If IsRowHeader(LineFromFile, "# Operator=") Then
                        OperatorStr = Replace(LineFromFile, "# Operator=", "")
                    End If

                    ' Kept as the raw text; it is not parsed as a date.
                    If IsRowHeader(LineFromFile, "# TimeStamp=") Then
                        DateStr = Replace(LineFromFile, "# TimeStamp=", "")
                    End If
                    If IsRowHeader(LineFromFile, "# ExposureTime=") Then
                        If IsNumeric(Replace(LineFromFile, "# ExposureTime=", "")) Then
                            ' The numeric text is converted to Integer, which rounds. For example,
                            ' "100" gives 100, "1.5" gives 2, and "100ms" fails IsNumeric and
                            ' gives 0.
                            TimeItStr = Replace(LineFromFile, "# ExposureTime=", "")
                        Else
                            TimeItStr = 0
                        End If


                    End If
                    If IsRowHeader(LineFromFile, "# Averages=") Then
                        If IsNumeric(Replace(LineFromFile, "# Averages=", "")) Then
                            ' Same conversion as the exposure time: whole numbers pass through,
                            ' and non-numeric text gives 0.
                            AveStr = Replace(LineFromFile, "# Averages=", "")
                        Else
                            AveStr = 0
                        End If
                    End If
                    ' For example, "# FTIR Resolution=4" finally shows "4" in LabelFTIRRes, while
                    ' "# FTIR Resolution=4 cm-1" shows "0", because the numeric value replaces the
                    ' raw text set above.
                    If IsRowHeader(LineFromFile, "# FTIR Resolution=") Then
                        If IsNumeric(Replace(LineFromFile, "# FTIR Resolution=", "")) Then
                            snitStr = Replace(LineFromFile, "# FTIR Resolution=", "")
                        Else
                            snitStr = 0
                        End If

                    End If
                    ' Laser power stays as the raw text, units included.
                    If IsRowHeader(LineFromFile, "# LaserPower=") Then
                        PpStr = Replace(LineFromFile, "# LaserPower=", "")
                    End If
                    If IsRowHeader(LineFromFile, "# BoxCar=") Then
                        If IsNumeric(Replace(LineFromFile, "# BoxCar=", "")) Then
                            FTRStr = Replace(LineFromFile, "# BoxCar=", "")
                        Else
                            FTRStr = 0
                        End If

                    End If
                    If IsRowHeader(LineFromFile, "# Notes=") Then
                        NotStr = Replace(LineFromFile, "# Notes=", "")
                    End If
                    If IsRowHeader(LineFromFile, "# Weight=") Then
                        wStr = Replace(LineFromFile, "# Weight=", "")
                    End If
                    ' Runs for every header line, not just the Weight line; it turns a decimal
                    ' comma into a period, so "1,25" becomes "1.25", and repeating it changes
                    ' nothing.
                    wStr = Replace(wStr, ",", ".")


                    If IsRowHeader(LineFromFile, "# IntensityCorrected=") Then
                        ICorr = Replace(LineFromFile, "# IntensityCorrected=", "")
                    End If

                    'laserWlCal
                    If IsRowHeader(LineFromFile, "# LaserWavelengthCalibration=") Then
                        If Len(Replace(LineFromFile, "# LaserWavelengthCalibration=", "")) > 0 Then
                            WCalC = Replace(LineFromFile, "# LaserWavelengthCalibration=", "")
                            laserWlCal = True
                        End If
                    End If


                    If IsRowHeader(LineFromFile, "# Savitzky-Golay=") Then
                        bStr = Replace(LineFromFile, "# Savitzky-Golay=", "")
                    End If
                    If IsRowHeader(LineFromFile, "# PostProcessLog=") Then
                        dStr = Replace(LineFromFile, "# PostProcessLog=", "")
                    End If

                    'SPECTRUM TYPE
                    If IsRowHeader(LineFromFile, "# QuavaLia Spectrum File") Then
                        CurrentSpectrumType = enumSpectrum.Raman
                    End If
                    If IsRowHeader(LineFromFile, "# QuavaLia Spectrum File TRA") Then
                        CurrentSpectrumType = enumSpectrum.Transmittance 'TRA NOT TESTED
                    End If
                    If IsRowHeader(LineFromFile, "# QuavaLia Spectrum File ABS") Then
                        CurrentSpectrumType = enumSpectrum.Absorbance
                    End If
                    If IsRowHeader(LineFromFile, "# QuavaLia Spectrum File RAW") Then
                        CurrentSpectrumType = enumSpectrum.RawSpectrometer
                    End If
                    If IsRowHeader(LineFromFile, "# QuavaLia Spectrum File FTA") Then
                        CurrentSpectrumType = enumSpectrum.FourierAbsorbance
                    End If
                    If IsRowHeader(LineFromFile, "# QuavaLia Spectrum File FTT") Then
                        CurrentSpectrumType = enumSpectrum.FourierTransmittance
                    End If
                    If IsRowHeader(LineFromFile, "# QuavaLia Spectrum File FTR") Then
                        CurrentSpectrumType = enumSpectrum.FourierRaman
                    End If
                    If IsRowHeader(LineFromFile, "# QuavaLia Spectrum File FTS") Then
                        CurrentSpectrumType = enumSpectrum.FourierTransform
                    End If

                    'Restore Annotations From File
                    If IsRowHeader(LineFromFile, "# Label=") Then
                        ' A label header carries six semicolon-separated fields: x, y, caption,
                        ' arrow flag, and the caption's x and y pixel offsets. For example, "#
                        ' Label=1001.5;2300;Quartz;1;10;-5" places "Quartz" at (1001.5, 2300) with
                        ' its arrow shown and the caption shifted by 10 and -5 pixels. Fewer than
                        ' six fields raise an index exception, and a caption containing ";" shifts
                        ' the later fields.
                        Dim TmpValStrArr(5) As String
                        Dim TmpValstr As String

                        Dim locX, locY As Double
                        Dim AnWidth As Integer
                        Dim strText As String
                        Dim locOffX As Single 'pixel offset
                        Dim locOffY As Single 'pixel offset

                        TmpValstr = Replace(LineFromFile, "# Label=", "")

                        ' Split returns a new array that replaces the six-element one declared
                        ' above.
                        TmpValStrArr = Split(TmpValstr, ";")

                        locX = Val(Trim(TmpValStrArr(0)))
                        locY = Val(Trim(TmpValStrArr(1)))
                        strText = Trim(TmpValStrArr(2))
                        ' An arrow flag of 1 shows the arrow; any other value, 0 included, hides
                        ' it.
                        AnWidth = Val(Trim(TmpValStrArr(3)))
                        locOffX = Val(Trim(TmpValStrArr(4)))
                        locOffY = Val(Trim(TmpValStrArr(5)))

                    '1st define annotation cloning from standard annotation
                    Dim Annot = CType(XyPointAnnotation1.Clone, XYPointAnnotation)

                    '2nd define the axis attached to annotation
                    Annot.XAxis = XAxis1
                    Annot.YAxis = YAxis1

                    'Define visibility
                    Annot.Visible = True

                    'assign tag, needed for double click select
                    Annot.Tag = "PeakFind0"

                    'Define X-Y annotation location
                    Annot.SetPosition(locX, locY)

                    ' The tooltip shows the stored coordinates as "x,y".
                    Annot.ToolTip = locX & "," & locY

                    ' MoveAndEdit lets the user drag and edit the restored label like any other
                    ' annotation.
                    Annot.ToolTipMode = AnnotationToolTipMode.MoveAndEdit

                    If AnWidth = 1 Then
                        Annot.ArrowVisible = True
                    Else
                        Annot.ArrowVisible = False
                    End If


                    ' The caption colour depends only on whether the theme name is exactly "MAGI
                    ' Black".
                    If CurrentColorTheme = "MAGI Black" Then
                        Annot.CaptionForeColor = Color.DarkGray
                    Else
                        Annot.CaptionForeColor = Color.Black
                    End If
                    Annot.Caption = strText

                    'add annotation onto graph
                    ScatterGraph1.Annotations.Add(Annot)

                    ' BoundsAlignment.None with the two offsets places the caption at a pixel
                    ' offset from the point; the offsets come from the last two fields of the
                    ' header.
                    Annot.CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, locOffX, locOffY)

                End If


            End If

            Next

        End If

        ' BWTek lines are semicolon-separated. A line is data when it starts with a digit; the
        ' wavelength comes from the fourth field and the intensity from the eighth.
        If m_Type = "BWTEK" Then
            For i As Integer = 0 To (UBound(arrByLines) - 1) 'Added to correct for extra character at end of file
                LineFromFile = arrByLines(i)
                LineFromFile = Replace(LineFromFile, Chr(10), "") 'Line Feed
                LineFromFile = Replace(LineFromFile, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "")
                LineFromFile = Replace(LineFromFile, Chr(13), "") 'carriage return (?)
                ' Commas are replaced before splitting, so decimal commas become periods. For
                ' example, "laser_wavelength;532,1" becomes "laser_wavelength;532.1".
                LineFromFile = Replace(LineFromFile, ",", ".")
                LineFromFile = Trim(LineFromFile)

                If IsNumeric(Strings.Left(LineFromFile, 1)) Then    'first character it is the digit
                    'REDIM
                    ReDim Preserve WvData(TempCounter) 'ADDED FOR SSR
                    ReDim Preserve IntData(TempCounter) 'ADDED FOR SSR

                    WvDataStringArray = Split(LineFromFile, ";")

                    ' A data line with fewer than eight fields raises an index exception, which
                    ' goes to the caller.
                    WvData(TempCounter) = Val(Trim(WvDataStringArray(3)))
                    IntData(TempCounter) = Val(Trim(WvDataStringArray(7)))
                    TempCounter = TempCounter + 1
                Else
                    If IsRowHeader(LineFromFile, "laser_wavelength;") Then
                        If Len(Replace(LineFromFile, "laser_wavelength;", "")) > 0 Then
                            laserWlCal = True
                            CurrentSpectrumLaserWavelength = CDbl(Replace(Replace(LineFromFile, ",", "."), "laser_wavelength;", ""))
                        End If

                    End If
                    If IsRowHeader(LineFromFile, "model;") Then
                        LabelHW.Text = Replace(LineFromFile, "model;", "")
                    End If
                End If
                ' Assigned on every iteration, so a BWTek file always ends as Raman.
                CurrentSpectrumType = enumSpectrum.Raman
            Next
        End If

            ' Parsing starts at the third line, so the first two lines never count as data even if
            ' they begin with a digit.
            If m_Type = "PE_CSV" Then
            For i As Integer = 2 To (UBound(arrByLines) - 1) 'Added to correct for extra character at end of file
                LineFromFile = arrByLines(i)
                LineFromFile = Replace(LineFromFile, Chr(10), "") 'Line Feed
                LineFromFile = Replace(LineFromFile, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "")
                LineFromFile = Replace(LineFromFile, Chr(13), "") 'carriage return (?)
                LineFromFile = Trim(LineFromFile)

                If IsNumeric(Strings.Left(LineFromFile, 1)) Then    'first character it is the digit
                    'REDIM
                    ReDim Preserve WvData(TempCounter) 'ADDED FOR SSR
                    ReDim Preserve IntData(TempCounter) 'ADDED FOR SSR

                    WvDataStringArray = Split(LineFromFile, ",")

                    WvData(TempCounter) = Val(Trim(WvDataStringArray(0)))

                    Dim TmpInt = Val(Trim(WvDataStringArray(1)))

                    ' An intensity of exactly 0, as in "4000,0", is stored as 0.01. Non-numeric
                    ' text that Val reads as 0 is treated the same way.
                    If TmpInt = 0 Then
                        TmpInt = 0.01
                    End If

                    IntData(TempCounter) = TmpInt

                    TempCounter = TempCounter + 1
                Else
                End If


            Next

            ' The unit header may be on the second or third line. "cm-1,%T" does not contain
            ' "cm-1,A", so the two tests cannot both match; if neither matches,
            ' CurrentSpectrumType keeps its previous value.
            If InStr(arrByLines(1), "cm-1,%T") Or InStr(arrByLines(2), "cm-1,%T") Then
                'Transmittance PE FTIR
                CurrentSpectrumType = enumSpectrum.FourierTransmittance
            End If

            If InStr(arrByLines(1), "cm-1,A") Or InStr(arrByLines(2), "cm-1,A") Then
                'Absorbance PE FTIR
                CurrentSpectrumType = enumSpectrum.FourierAbsorbance
            End If
            End If


        ' Parsed like the PE CSV format, including the 0 to 0.01 replacement, but the type is
        ' always RawSpectrometer.
        If m_Type = "AVA_CSV" Then

            For i As Integer = 2 To (UBound(arrByLines) - 1) 'Added to correct for extra character at end of file
                LineFromFile = arrByLines(i)
                LineFromFile = Replace(LineFromFile, Chr(10), "") 'Line Feed
                LineFromFile = Replace(LineFromFile, Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "")
                LineFromFile = Replace(LineFromFile, Chr(13), "") 'carriage return (?)
                LineFromFile = Trim(LineFromFile)

                If IsNumeric(Strings.Left(LineFromFile, 1)) Then    'first character it is the digit
                    'REDIM
                    ReDim Preserve WvData(TempCounter) 'ADDED FOR SSR
                    ReDim Preserve IntData(TempCounter) 'ADDED FOR SSR

                    WvDataStringArray = Split(LineFromFile, ",")

                    WvData(TempCounter) = Val(Trim(WvDataStringArray(0)))

                    Dim TmpInt = Val(Trim(WvDataStringArray(1)))

                    If TmpInt = 0 Then
                        TmpInt = 0.01
                    End If

                    IntData(TempCounter) = TmpInt

                    TempCounter = TempCounter + 1
                Else

                End If

            Next

            'Spectrum Type Raw
            CurrentSpectrumType = enumSpectrum.RawSpectrometer

        End If

        ' The file name shown in Label59 is the bare FileName, without the folder.
        If KeepTmpHistory = False Then
            Label59.Text = FileName  'added in for SNR
        End If

        ' All formats pass through here, so formats without these headers leave the labels at ""
        ' or "0".
        Label49.Text = MatStr
        Label51.Text = ColStr
        Label44.Text = DateStr 'Timestamp Info
        Label56.Text = CStr(TimeItStr) 'Integration Time
        Label52.Text = CStr(AveStr)
        LabelFTIRRes.Text = CStr(snitStr)
        Label25.Text = PpStr 'Laser Power
        Label54.Text = CStr(FTRStr)
        Label62.Text = wStr
        TextBox3.Text = NotStr
        Label64.Text = ICorr 'Transmission Correction
        Label69.Text = bStr 'Savitzky Golay Parameters
        Label67.Text = WCalC 'laserWlCal
        TextBoxPost.Text = dStr 'PostProcessLog
        LabelCut.Text = CutStr
        LabelOwner.Text = OwnerStr
        LabelOperator.Text = OperatorStr

        ' Without a calibration header the wavelength is forced back to 0, even if a header line
        ' was present but empty.
        If Not laserWlCal Then
            CurrentSpectrumLaserWavelength = 0
        End If

        'GL Raman Edit
        If m_Type = "GLRAMAN" Then
            laserWlCal = True
            CurrentSpectrumLaserWavelength = 532.2 'GL static value
            Label67.Text = "532.2"

        End If

        ' Built from the labels just filled, so a missing material or colour leaves extra spaces.
        AnnotationTextSample = "Sample: " & Label59.Text & " " & Label49.Text & " " & Label51.Text
        AnnotationTextReference = ""

        ' Reached when no line qualified as data. After the notice, the Finally still restores the
        ' cursor and the lock.
        If WvData Is Nothing Then
            MsgBox("This file format is not supported.", , "Notice")
            Exit Sub
        End If

        CurrentSpectrumExists = True ' added for SS
        ' Plot 4 receives the same arrays as the primary plot.
        ScatterGraph1.Plots.Item(PrimarySpectrum).PlotXYAppend(WvData, IntData)
        ScatterGraph1.Plots.Item(4).PlotXYAppend(WvData, IntData)

        Dim NM As New SPAM.NETNumericalMethods

        ' Both finder methods return an index into WvData, so the axis spans the data however the
        ' file orders it. For example, points from 3200 down to 200 give an X range from 200 to
        ' 3200.
        xmin = WvData(NM.findSmallestElement(WvData))
        xmax = WvData(NM.findLargestElement(WvData))

        CType(ScatterGraph1.XAxes(0), Scale).Range = New Range(xmin, xmax) 'min and max axis

        ToolStripButton17.Enabled = True  'THIS IS FOR EDIT SCAN WHEN A NEW FILE HAS JUST BEEN OPEN
        SaveSpectrumToolStripMenuItem.Enabled = True

        GetMax()

        'Reset Integration fnc
        ScatterGraph1.Plots(1).ClearData()
        DataGridView1.ClearSelection()

        'Print graph title
        ScatterGraph1.Caption = Path.GetFileName(FileName)

        ' Blocks the UI thread for 500 ms before the tables are refilled.
        Sleep(500)

        ' Held True while the data sets are cleared, refilled and their columns hidden, and
        ' released once that is done.
        ReferenceListsLocked = True 'clear rows in reference table

        Panel1.Visible = False 'get rid of messy grid in data collection
        Panel2.Visible = False 'get rid of messy grid in data collection

        Refresh()


        If KeepTmpHistory = False Then
            ClearTmp()
        End If

        ' Both reference data sets are emptied and refilled from their table adapters.
        QuavaLiaDataSet.Clear()
        QuavaLiaDataSet2.Clear()
        List1TableAdapter.Fill(QuavaLiaDataSet.List1)
        List2TableAdapter.Fill(QuavaLiaDataSet2.List2)


        'Return tables

        DataGridView1.Columns(0).Visible = False
        ' Column visibility is applied again after the refill.
        DataGridView1.Columns(4).Visible = False

        DataGridView2.Columns(0).Visible = False

        ReferenceListsLocked = False

        GroupBox1.Enabled = True
        ToolsToolStripMenuItem.Enabled = True

        TabControl1.SelectTab(0)

        ' Still True from the start of the method; it is released only after the plot resets and
        ' the graph mode switch below.
        RefreshNMAxisLocked = True 'disable NM routine

        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False

        'Reset snapshots functions
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()

        'Reset goodness fit,percent concentration table and figures plots
        ScatterGraph1.Plots(6).ClearData()
        ' Plots 6, 7 and 8 are cleared together with plot 6.
        ScatterGraph1.Plots(7).ClearData()
        ScatterGraph1.Plots(8).ClearData()

        RefreshSaturationWarning()

        ' Each spectrum type maps to a three-letter graph-mode code. A type outside these eight
        ' leaves the graph mode as it was.
        If CurrentSpectrumType = enumSpectrum.Raman Then
            ModifyGraphType("RAM")
        ElseIf CurrentSpectrumType = enumSpectrum.RawSpectrometer Then
            ModifyGraphType("RAW")
        ElseIf CurrentSpectrumType = enumSpectrum.Absorbance Then
            ModifyGraphType("ABS")
        ElseIf CurrentSpectrumType = enumSpectrum.Transmittance Then
            ModifyGraphType("TRA")
        ElseIf CurrentSpectrumType = enumSpectrum.FourierAbsorbance Then
            ModifyGraphType("FTA")
        ElseIf CurrentSpectrumType = enumSpectrum.FourierTransmittance Then
            ModifyGraphType("FTT")
        ElseIf CurrentSpectrumType = enumSpectrum.FourierRaman Then
            ModifyGraphType("FTR")
        ElseIf CurrentSpectrumType = enumSpectrum.FourierTransform Then
            ModifyGraphType("FTS")
        End If

        ' Plot 5 is hidden after every load.
        ScatterGraph1.Plots(5).Visible = False

        ' Both the current and the default interaction are reset to zoom-rectangle.
        ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomRectangle
        ScatterGraph1.InteractionModeDefault = GraphDefaultInteractionMode.ZoomRectangle

        'enable grey out of trim functions, if a trim is required it will be initiate from the plot menu
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        AddLabelToolStripMenuItem.Enabled = False


        ' Released before the snapshot annotations and the graph are refreshed.
        RefreshNMAxisLocked = False 'enable NM routine

        RefreshSnapShotAnnotations()

        ListView1.SelectedItems.Clear()

        'Render label --orbit safe for loop
        ScatterGraph1.Refresh()

        Cursor = Cursors.Default

        Finally
            ' Also runs after the normal path and after every early exit and exception, so the
            ' wait cursor and the lock never outlast the call.
            Cursor = Cursors.Default
            RefreshNMAxisLocked = False
        End Try

    End Sub




End Class
