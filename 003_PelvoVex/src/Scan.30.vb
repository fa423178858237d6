' Classifies a spectrum held in plot 5 of ScatterGraph1 as a diamond type and fills the shared
' DiaN result form. DiaAnalysis2 first rejects spectra whose values at fixed X positions break a
' chain of rises and falls, then tests a few X positions for the IIb branch. Otherwise it writes
' the data to tempA.txt and runs GETQBA on a worker thread. It reads the processed curve back from
' tempB.txt, shifts and scales it, subtracts refIIa, and grades the nitrogen level from the
' curve's maximum in a window. SPAM peak finding and DiaN.TestPeak results then set flags that
' drive the ListView rows and the type label. The sub also depends on the temp files under
' App_Path, Databaselocation, BackgroundImg and FTIRDiamondAnalysisDisclaimerVisible.
Imports System.IO
Imports System.Threading
Imports ADODB
Imports NationalInstruments.UI

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

#Region "Diamond Analysis"
    ''' <summary>
    ''' Runs the whole analysis in one pass on the UI thread, writing into the single DiaN instance,
    ''' which is closed first if its handle already exists. It returns early on a failed rejection
    ''' check, on the Shift-only path, and on the autocorr path when boron was found.
    ''' </summary>
    Sub DiaAnalysis2()
        If DiaN.IsHandleCreated = True Then DiaN.Close()

        Dim [Continue] As Boolean = True

        'Automatic correction
        Dim autocorr As Boolean = False
        ' Shift+Ctrl together sets autocorr, which at the end sends plot 1 of ScatterGraph2 to the
        ' clipboard and opens FisherExcel. Shift alone hands off to the DiamondFTIRAnalysis menu
        ' item and returns without running this analysis.
        If My.Computer.Keyboard.ShiftKeyDown = True And My.Computer.Keyboard.CtrlKeyDown = True Then
            autocorr = True
        Else
            If My.Computer.Keyboard.ShiftKeyDown = True Then
                DiamondFTIRAnalysisToolStripMenuItem.PerformClick()
                Exit Sub
            End If
        End If

        'Default values
        'Diamond type
        Dim DiaType As String = "Type I"
        ' These defaults survive unless the nitrogen thresholds or the IIb branch change them;
        ' e.g. a tv of 13.25 or more keeps "Type I" and "Very high".
        Dim DiaNValue As String = "Very high"

        'Detect significant absorption
        Dim ThBar As Double
        ' Later lookups match X by exact equality, such as Xdata(i) = 1750. An X position missing
        ' from the data is never matched, and its variable keeps its previous value.
        Call SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim Ydata As Object = ScatterGraph1.Plots(5).GetYData
        Dim Xdata As Object = ScatterGraph1.Plots(5).GetXData

        'Detect bars
        Dim DiaIDText As String = "Not identified as diamond spectrum."
        ' ThBar starts as the Y at X 1750, or 0 if that X is absent. Each loop below compares the
        ' Y at its X with ThBar, requires a rise or a fall, and then carries that Y forward as the
        ' new bar. Any break in the chain shows NotDiamond and ends the sub.
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 1750 Then ThBar = Ydata(i)
        Next
        ' The Y at 1845 must not be below the bar; e.g. 0.40 after 0.35 passes, and 0.40 becomes
        ' the bar for the next check.
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 1845 Then
                If Ydata(i) < ThBar Then
                    [Continue] = False
                    NotDiamond.Owner = Me
                    NotDiamond.Show()
                    Exit Sub
                Else
                    ThBar = Ydata(i)
                    Exit For
                End If
            End If
        Next

        ' The Y at 1905 must not be below the Y carried from 1845.
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 1905 Then
                If Ydata(i) < ThBar Then
                    [Continue] = False
                    NotDiamond.Owner = Me
                    NotDiamond.Show()
                    Exit Sub
                Else
                    ThBar = Ydata(i)
                    Exit For
                End If
            End If
        Next

        ' At 2300 the Y must not exceed the bar, so a fall is required here.
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 2300 Then
                If Ydata(i) > ThBar Then
                    [Continue] = False
                    NotDiamond.Owner = Me
                    NotDiamond.Show()
                    Exit Sub
                Else
                    ThBar = Ydata(i)
                    Exit For
                End If
            End If
        Next

        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 2300 Then
                If Ydata(i) < ThBar Then
                    [Continue] = False
                    NotDiamond.Owner = Me
                    NotDiamond.Show()
                    Exit Sub
                Else
                    ThBar = Ydata(i)
                    Exit For
                End If
            End If
        Next

        ' The Y at 2490 must not be below the bar.
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 2490 Then
                If Ydata(i) < ThBar Then
                    [Continue] = False
                    NotDiamond.Owner = Me
                    NotDiamond.Show()
                    Exit Sub
                Else
                    ThBar = Ydata(i)
                    Exit For
                End If
            End If
        Next

        ' The Y at 2600 and then at 2652 must each not exceed the bar.
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 2600 Then
                If Ydata(i) > ThBar Then
                    [Continue] = False
                    NotDiamond.Owner = Me
                    NotDiamond.Show()
                    Exit Sub
                Else
                    ThBar = Ydata(i)
                    Exit For
                End If
            End If
        Next

        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 2652 Then
                If Ydata(i) > ThBar Then
                    [Continue] = False
                    NotDiamond.Owner = Me
                    NotDiamond.Show()
                    Exit Sub
                Else
                    ThBar = Ydata(i)
                    Exit For
                End If
            End If
        Next

        ' The Y at 3204 must not be below the bar.
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 3204 Then
                If Ydata(i) < ThBar Then
                    [Continue] = False
                    NotDiamond.Owner = Me
                    NotDiamond.Show()
                    Exit Sub
                Else
                    ThBar = Ydata(i)
                    Exit For
                End If
            End If
        Next

        ' This is the final check: the Y at 3794 must not exceed the bar, and the bar is not
        ' updated afterwards.
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 3794 Then
                If Ydata(i) > ThBar Then
                    [Continue] = False
                    NotDiamond.Owner = Me
                    NotDiamond.Show()
                    Exit Sub
                Else
                    Exit For
                End If
            End If
        Next

        'Boron analysis
        Dim BoBand As Boolean = False
        Dim Bo1, Bo2, Bo3, Bo4, Bo5, BoF8 As Double
        Dim BoF1 As Boolean = False


        'IIa double peak analysis
        Dim IIacheck1, IIacheck2 As Double

        ' One pass collects the Y at eight fixed X positions. A position absent from the data
        ' leaves its variable at 0.
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 2455 Then Bo2 = Ydata(i)
            If Xdata(i) = 2441 Then Bo1 = Ydata(i)
            If Xdata(i) = 2479 Then Bo3 = Ydata(i)
            If Xdata(i) = 2800 Then Bo4 = Ydata(i)
            If Xdata(i) = 2620 Then Bo5 = Ydata(i)
            If Xdata(i) = 2796 Then IIacheck1 = Ydata(i)
            If Xdata(i) = 2806 Then IIacheck2 = Ydata(i)
            If Xdata(i) = 2836 Then BoF8 = Ydata(i)
        Next

        ' BoF1 is set when the Y at both 2796 and 2806 exceeds the Y at 2836. It later blocks the
        ' IaB test and turns a IIa result into "IIa + minor IIb".
        If IIacheck1 > BoF8 And IIacheck2 > BoF8 Then BoF1 = True

        'Set DiaType
        If Bo2 > Bo1 And Bo2 > Bo3 Then
            ' This branch is reached only when the Y at 2455 is above both 2441 and 2479. If the Y
            ' at 2800 also exceeds the Y at 2620, the spectrum is typed IIb and control jumps to
            ' B2. That skips the temp-file processing, scaling, nitrogen grading, peak finding and
            ' TestPeak calls, so every impurity flag keeps its False default.
            If Bo4 > Bo5 Then
                BoBand = True
                DiaType = "IIb"
                DiaN.Owner = Me
                DiaN.Show()
                GoTo B2
            End If
        End If

        'Other anchor points. They have to be first detect a Type I or Type IIb diamond.
        Call SPAMSPline_to_FTIRInteger(0, 5, False)
        ' Fetches plot 5 again as the arrays that go into tempA.txt; their X values also label the
        ' values read back from tempB.txt.
        Ydata = ScatterGraph1.Plots(5).GetYData
        Xdata = ScatterGraph1.Plots(5).GetXData
        DiaN.Owner = Me

        ' If the background image cannot be loaded, the exception is swallowed and the form keeps
        ' its current background.
        Try
            DiaN.BackgroundImageLayout = ImageLayout.Tile
            DiaN.BackgroundImage = Image.FromFile(App_Path() & "/tools/img/" & BackgroundImg)
        Catch ex As Exception

        End Try

        DiaN.Show()
        DiaN.Refresh()
        ' Plot 0 of ScatterGraph2 stays hidden while it is rebuilt and is made visible only in the
        ' reporting step.
        DiaN.ScatterGraph2.Plots(0).Visible = False


        ' The first line of tempA.txt holds the first X and the step Xdata(1) - Xdata(0); each
        ' following line holds one Y. The step comes from the first two points only, so at least
        ' two evenly spaced points are expected. For example, X values 400, 401, … give a first
        ' line of "400,1".
        Dim objWriter As System.IO.TextWriter = File.CreateText(App_Path() & "\Tools\tempA.txt")
        objWriter.WriteLine(Xdata(0) & "," & Xdata(1) - Xdata(0))
        For i As Integer = 0 To UBound(Ydata)
            objWriter.WriteLine(Ydata(i))
        Next
        objWriter.Close()

        ' GETQBA runs on its own thread, and this thread waits for it to finish before
        ' tempB.txt is read. If the file is absent, plot 0 of ScatterGraph2 gets no new points from it.
        Dim t1 As New Thread(AddressOf GETQBA)
        t1.Start()

        ' Join blocks the UI thread until GETQBA returns, so tempB.txt is complete before it is
        ' read.
        t1.Join()

        ' The first line of tempB.txt is skipped. Line n, for n ≥ 1, is paired with Xdata(n - 1),
        ' so values are expected in the same order as the Y values in tempA.txt. CDbl raises an
        ' exception on a non-numeric line.
        If File.Exists(App_Path() & "\Tools\tempB.txt") Then
            ' Open the file to read from.
            Dim arrArray() As String = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            Dim qq As Integer = 0
            Dim dMin As Double = 0
            For Each lineArray As String In arrArray
                If qq > 0 Then
                    DiaN.ScatterGraph2.Plots(0).PlotXYAppend(CDbl(Xdata(qq - 1)), CDbl(lineArray))
                    If lineArray < dMin Then dMin = lineArray
                End If
                qq = qq + 1
            Next
        End If

        Dim fileAddress As String

        ' Both temp files are deleted so that a later run cannot read a stale tempB.txt left by
        ' this one.
        fileAddress = App_Path() & "\Tools\tempB.txt"
        If File.Exists(fileAddress) Then
            File.Delete(fileAddress)
        End If

        fileAddress = App_Path() & "\Tools\tempA.txt"
        If File.Exists(fileAddress) Then
            File.Delete(fileAddress)
        End If


        Ydata = DiaN.ScatterGraph2.Plots(0).GetYData
        Xdata = DiaN.ScatterGraph2.Plots(0).GetXData

        ' Both branches amount to Y - min, which puts the lowest point at 0. For example, min -0.3
        ' adds 0.3, and min 0.2 subtracts 0.2.
        Dim min As Double = 100000000
        For i As Integer = 0 To UBound(Xdata)
            If Ydata(i) < min Then
                min = Ydata(i)
            End If
        Next

        If min > 0 Then
            For i As Integer = 0 To UBound(Xdata)
                Ydata(i) = Ydata(i) - min
            Next
        Else
            For i As Integer = 0 To UBound(Xdata)
                Ydata(i) = Ydata(i) + Math.Abs(min)
            Next
        End If


        DiaN.ScatterGraph2.Plots(0).ClearData()
        DiaN.ScatterGraph2.Plots(0).PlotXY(Xdata, Ydata)

        'Determine 5365
        Dim ps2_5365 As Integer = 0
        Dim BE5365 As Boolean = False
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 2195 Then
                ps2_5365 = i
                Exit For
            End If
        Next

        For i2 As Integer = ps2_5365 To ps2_5365 + 65
            If i2 = ps2_5365 Then
                IIacheck1 = Ydata(i2)
            Else
                If Ydata(i2) > IIacheck1 Then
                    BE5365 = True
                    Exit For
                Else
                    IIacheck1 = Ydata(i2)
                End If
            End If
        Next


        ' With BE5365 set, a stored curve (SpectrumID 776, WaveNumber 1825 to 2305) is read from
        ' the database at Databaselocation through the ACE OLE DB provider. It is drawn as plot 3
        ' and flagged on the form as an artificial correction. BE5365 also switches the scaling
        ' anchor and the peak rules below.
        If BE5365 = True Then
            Dim con As New ADODB.Connection
            con.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;" & _
            "Data Source=" & Databaselocation & ";" & _
            "OLE DB Services=-1;" & _
            "Persist Security Info=False;"
            con.Open()

            'Retrieve spectrum values
            Dim rs As New ADODB.Recordset
            rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
            rs.LockType = ADODB.LockTypeEnum.adLockReadOnly

            Dim Str As String
            Str = "SELECT * FROM RamanDataBS WHERE SpectrumID=776 AND" & _
            " WaveNumber BETWEEN 1825 AND 2305 ORDER BY WaveNumber"

            rs.Open(Str, con, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            ' Rows arrive in ascending WaveNumber order and are appended as WaveNumber/Count
            ' points.
            While Not rs.EOF
                DiaN.ScatterGraph2.Plots(3).PlotXYAppend(rs.Fields("WaveNumber").Value, rs.Fields("Count").Value)
                rs.MoveNext()
            End While

            'Free resources
            rs.Close()
            con.Close()
            DiaN.ScatterGraph2.Plots(3).Visible = True
            DiaN.ArtificiallyCorrected.Caption = "Artificially corrected" & vbCrLf & "diamond absorption"
            DiaN.ArtificiallyCorrected.Visible = True
        End If

        'Check if there is a peak for diamond absorption
        Ydata = DiaN.ScatterGraph2.Plots(0).GetYData
        Xdata = DiaN.ScatterGraph2.Plots(0).GetXData
        Dim ValueDiaAbs As Double
        ' The anchor X is 1995 normally and 2290 when BE5365 is set. If the anchor X is absent,
        ' ValueDiaAbs stays 0 and the Double division below gives an infinite factor.
        For i As Integer = 0 To UBound(Xdata)
            If BE5365 = False Then
                If Xdata(i) = 1995 Then
                    ValueDiaAbs = Ydata(i)
                    Exit For
                End If
            End If

            If BE5365 = True Then
                If Xdata(i) = 2290 Then
                    ValueDiaAbs = Ydata(i)
                    Exit For
                End If
            End If
        Next

        ' fb scales the curve so that the anchor reaches 12.3, or 5.95 with BE5365. For example,
        ' an anchor Y of 2.46 gives fb = 5; a point of 4 then becomes 20 and is clamped to 15.
        Dim fb As Double
        If BE5365 = False Then fb = 12.3 / ValueDiaAbs
        If BE5365 = True Then fb = 5.95 / ValueDiaAbs

        'Multiply values
        DiaN.ScatterGraph2.Plots(0).ClearData()
        For i As Integer = 0 To UBound(Xdata)
            Ydata(i) = Ydata(i) * fb
            If Ydata(i) > 15 Then
                Ydata(i) = 15
            End If
        Next

        DiaN.ScatterGraph2.Plots(0).ClearData()
        DiaN.ScatterGraph2.Plots(0).PlotXY(Xdata, Ydata)

        Ydata = DiaN.ScatterGraph2.Plots(0).GetYData
        Xdata = DiaN.ScatterGraph2.Plots(0).GetXData

        'Relation, add row
        Dim rowDots As Integer = 0

        ' rowDots ends as the index of the first point whose X is 1001.
        For i2 As Integer = 0 To UBound(Xdata)
            If Xdata(i2) = 1001 Then
                Exit For
            Else
                rowDots = rowDots + 1
            End If
        Next

        'Modify background
        FillRefIIa()
        ' refIIa, filled by FillRefIIa, is subtracted from 400 consecutive points starting at X
        ' 1001 (indexes rowDots to rowDots + 399). This needs at least 400 entries in refIIa and
        ' 400 curve points from that index.
        Dim Cnt As Integer = 0
        For w As Integer = rowDots To rowDots + 399
            Ydata(w) = Ydata(w) - refIIa(Cnt)
            Cnt = Cnt + 1
        Next

        'Nitrogen value
        Dim tv As Double = 0
        ' tv becomes the largest Y with X from 1001 to 1399, with a floor of 0; those points go to
        ' plot 1. Points with X from 1401 to t1max go to plot 0, and X 1400 goes to neither. The
        ' loop stops at X 5301.
        Dim t1max As Integer = 5300
        DiaN.ScatterGraph2.Plots(0).ClearData()
        For i2 As Integer = 0 To UBound(Xdata)
            If Xdata(i2) >= 1001 And Xdata(i2) <= 1399 Then
                DiaN.ScatterGraph2.Plots(1).PlotXYAppend(Xdata(i2), Ydata(i2))
                If Ydata(i2) > tv Then tv = Ydata(i2)
            End If
            If Xdata(i2) >= 1401 And Xdata(i2) <= t1max Then
                DiaN.ScatterGraph2.Plots(0).PlotXYAppend(Xdata(i2), Ydata(i2))
            End If
            If Xdata(i2) = t1max + 1 Then
                Exit For
            End If
        Next

        If tv < 13.25 Then DiaType = "I" : DiaNValue = "High"
        If tv < 9.4 Then DiaType = "I" : DiaNValue = "Moderate"
        If tv < 5.6 Then DiaType = "I" : DiaNValue = "Low-Moderate"
        If tv < 2.85 Then DiaType = "I" : DiaNValue = "Low"
        If tv < 0.9 Then DiaType = "I" : DiaNValue = "Very Low"
        If tv < 0.09 Then DiaType = "IIa" : DiaNValue = "none"

        'Saturation check
        Dim BoronNA As Boolean = False
        ' This check uses the raw plot 5 spectrum, not the GETQBA curve. minLow is the lowest Y
        ' among the leading points with X below 1400; the loop stops at the first X of 1400 or
        ' more, so X is expected to rise.
        Xdata = ScatterGraph1.Plots(5).GetXData
        Ydata = ScatterGraph1.Plots(5).GetYData

        Dim minLow As Double = 10000000
        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) < 1400 Then
                If Ydata(i) < minLow Then
                    minLow = Ydata(i)
                End If
            Else
                Exit For
            End If
        Next

        ' Shifts the whole spectrum by the same Y - minLow rule, so its low-range minimum becomes
        ' 0.
        For i As Integer = 0 To UBound(Xdata)
            If minLow > 0 Then
                Ydata(i) = Ydata(i) - minLow
            Else
                Ydata(i) = Ydata(i) + Math.Abs(minLow)
            End If
        Next

        For i As Integer = 0 To UBound(Xdata)
            If Xdata(i) = 1995 Then
                ValueDiaAbs = Ydata(i)
                Exit For
            End If
        Next

        ' Applies the fb computed from the GETQBA curve, with the same clamp at 15. Any point
        ' below X 1400 that exceeds satLevel sets BoronNA, which swaps the peak windows used
        ' below. The largest such point sets ScatterGraph1's Y range; e.g. maxLow 8 gives 0 to
        ' 9.6.
        Dim maxAll As Double = 0
        Dim maxLow As Double = 0
        Dim satLevel As Double = 10.5
        For i As Integer = 0 To UBound(Xdata)
            Ydata(i) = Ydata(i) * fb
            If Ydata(i) > 15 Then
                Ydata(i) = 15
            End If
            If Ydata(i) > maxAll Then maxAll = Ydata(i)
            If Xdata(i) < 1400 Then
                If Ydata(i) > maxLow Then maxLow = Ydata(i)
                If Ydata(i) > satLevel Then BoronNA = True
            End If
        Next

        ' Copies points up to and including the first X above 1400 into DiaN.ScatterGraph1.
        For i As Integer = 0 To UBound(Xdata)
            DiaN.ScatterGraph1.Plots(0).PlotXYAppend(Xdata(i), Ydata(i))
            If Xdata(i) > 1400 Then Exit For
        Next

        DiaN.ScatterGraph1.YAxes(0).Range = New Range(0, maxLow * 1.2)

        'Impurities analysis
        Dim Aanalysis As Boolean = False
        Dim Banalysis As Boolean = False
        Dim Banalysis4 As Boolean = False
        Dim NAband As Boolean = False
        Dim Bband As Boolean = False

        'Impurities analysis
        Xdata = DiaN.ScatterGraph1.Plots(0).GetXData
        Ydata = DiaN.ScatterGraph1.Plots(0).GetYData

        ' B1stData and axis are both fixed at 1, so the X conversion and the caption and position
        ' step in the peak loop always run.
        Dim n As Integer = 0
        Dim axis As Integer = 1
        Dim B1stData As Integer = 1

        'Get wavelength
        Dim WaveLengthValue As Double = 532
        ' WaveLengthValue defaults to 532 unless Label67 holds numeric text. GetWavelengthScale
        ' converts X before peak finding, and GetRamanScale converts peak positions back for
        ' captions and classification.
        If IsNumeric(Label67.Text) = True Then WaveLengthValue = Label67.Text

        'If values are spectralunits1, convert.
        If B1stData = 1 Then
            For i As Integer = 0 To UBound(Ydata)
                Xdata(i) = GetWavelengthScale(WaveLengthValue, Xdata(i))
            Next
        End If

        'Set minimum
        Dim tn As Double = 0
        ' tn is the largest Y, excluding the last point. One percent of it, dmc, is the threshold
        ' argument passed to getNextPeakWavelength; e.g. tn = 12 gives 0.12.
        For i2 As Integer = 0 To UBound(Ydata) - 1
            If Ydata(i2) > tn Then tn = Ydata(i2)
        Next

        Dim cle(5000) As XYPointAnnotation
        Dim k As Integer = 0

        Dim dmc As Double = tn / 100 * 1
        Dim ch_nm As Double = 1
        Dim pL As New SPAM.NETSpectralMath
        Dim pFinder As SPAM.NETAdvancedPeakFinding

        pFinder = pL.createAdvancedPeakFindingObject()
        pFinder.allocateBuffers(UBound(Xdata) - 1)

        ' Points 0 to UBound(Xdata) - 1 are loaded into the peak finder as Y and converted-X
        ' pairs.
        For i2 As Integer = 0 To UBound(Xdata) - 1
            pFinder.setBufferElements(i2, Ydata(i2), Xdata(i2))
        Next

        ' The search walks upward from the first X, and each next call starts 0.1 past the last
        ' peak found. The loop ends once a returned position is not positive, but the clone and
        ' classification steps still run for that final value.
        Dim dMovingAverage As Double = Xdata(0)
        Dim intPeakWidth As Integer = 3

        While ch_nm > 0
            ch_nm = pFinder.getNextPeakWavelength(dMovingAverage, intPeakWidth, dmc)
            Dim peakHeight As Double = 0
            ' Each peak gets a visible clone of DiaN.XyPointAnnotation1 with a tag "PeakFind" & n.
            ' cle holds indexes 0 to 5000.
            cle(k) = DirectCast(DiaN.XyPointAnnotation1.Clone, XYPointAnnotation)
            cle(k).Visible = True
            cle(k).CaptionForeColor = Color.White
            cle(k).Tag = "PeakFind" & n

            ' peakHeight is the Y at an X exactly equal to ch_nm, or 0 if there is none.
            For j3 As Integer = 0 To UBound(Xdata)
                If Xdata(j3) = ch_nm Then
                    peakHeight = Ydata(j3)
                End If
            Next

            If B1stData = 1 And axis = 1 Then
                cle(k).Caption = GetRamanScale(WaveLengthValue, ch_nm)
                cle(k).SetPosition(GetRamanScale(WaveLengthValue, ch_nm), peakHeight)
                cle(k).ToolTip = GetRamanScale(WaveLengthValue, ch_nm) & "," & peakHeight
            End If

            Try
                ' pc is the peak position converted by GetRamanScale and rounded. A peak is
                ' annotated if it lies in 1006–1014, or if it lies outside 490–990, 200–462 and
                ' 1380–1401 with a height below satLevel. For example, pc 1282 at height 3 is
                ' annotated, while pc 700 never is.
                Dim pc As Integer = Math.Round(GetRamanScale(WaveLengthValue, ch_nm), 0)
                If pc >= 490 And pc <= 990 Then
                ElseIf pc >= 200 And pc <= 462 Then
                ElseIf pc >= 1380 And pc <= 1401 Then
                ElseIf pc >= 1006 And pc <= 1014 Then
                    DiaN.ScatterGraph1.Annotations.Add(cle(k))
                ElseIf peakHeight < satLevel Then
                    DiaN.ScatterGraph1.Annotations.Add(cle(k))
                End If

                ' Without BE5365 or BoronNA, the windows 1278–1286, 1169–1179, 1126–1134,
                ' 1135–1139, 1042–1053 and 1006–1014 set the flags. With BoronNA, only 1006–1014,
                ' 476–484 and 1042–1053 count.
                If BE5365 = False Then
                    If BoronNA = False Then
                        'Bo reference
                        If pc >= 1278 And pc <= 1286 Then
                            'Bo ref 1
                            Aanalysis = True
                        End If

                        If pc >= 1169 And pc <= 1179 Then
                            'Bo ref 2
                            Banalysis = True
                        End If

                        If pc >= 1126 And pc <= 1134 Then
                            'Bo ref 3
                            Banalysis4 = True
                        End If

                        If pc >= 1135 And pc <= 1139 Then
                            'Bo ref 4
                            Bband = True
                        End If

                        If pc >= 1042 And pc <= 1053 Then
                            'Bo ref 5
                            NAband = True
                        End If

                        If pc >= 1006 And pc <= 1014 Then
                            'Bo ref 6
                            Banalysis = True
                        End If
                    Else
                        If pc >= 1006 And pc <= 1014 Then
                            'Bo ref 6
                            Banalysis = True
                        End If
                        If pc >= 476 And pc <= 484 Then
                            'Bo ref 1
                            Aanalysis = True
                        End If

                        If pc >= 1042 And pc <= 1053 Then
                            'Bo ref 5
                            NAband = True
                        End If
                    End If
                End If

                ' With BE5365, only 1006–1014 and 476–484 are checked. Any exception in this block
                ' is swallowed, and the loop continues with the next peak.
                If BE5365 = True Then
                    If pc >= 1006 And pc <= 1014 Then
                        'Bo ref 6
                        Banalysis = True
                    End If
                    If pc >= 476 And pc <= 484 Then
                        'Bo ref 1
                        Aanalysis = True
                    End If
                End If
            Catch ex As Exception
            End Try
            k += 1
            dMovingAverage = ch_nm + 0.1
            peakHeight = 0
        End While

        DiaN.ScatterGraph1.Refresh()

        Dim irr2_389, irr_3H, irr_ng, irr_R3, irr_R1, irr_R4, irr2_N9, irr_R2 As Boolean
        ' Each DiaN.TestPeak call takes an X range and 0; its result is compared with a fixed
        ' threshold for that feature.
        If DiaN.TestPeak(1440, 1460, 0) > 0.08 Then irr2_389 = True Else irr2_389 = False
        If DiaN.TestPeak(4910, 4950, 0) > 0.03 Then irr_3H = True Else irr_3H = False
        If DiaN.TestPeak(4910, 4950, 0) > 0.03 Then irr_ng = True Else irr_ng = False
        If DiaN.TestPeak(3077, 3137, 0) > 0.03 Then irr_R3 = True Else irr_R3 = False
        If DiaN.TestPeak(3222, 3250, 0) > 0.03 Then irr_R1 = True Else irr_R1 = False
        If DiaN.TestPeak(4476, 4516, 0) > 0.03 Then irr_R4 = True Else irr_R4 = False
        If DiaN.TestPeak(1401, 1412, 0) > 0.05 Then irr2_N9 = True Else irr2_N9 = False
        If DiaN.TestPeak(2778, 2794, 0) > 0.03 Then irr_R2 = True Else irr_R2 = False
        Dim IaB As Boolean = False
        ' IaB is tested only when neither BoBand nor BoF1 is set.
        If BoBand = False And BoF1 = False Then
            If DiaN.TestPeak(4015, 4155, 0) > 0.029 Then
                IaB = True
            End If
        End If
        Dim ak_Ib As Boolean = False
        If DiaN.TestPeak(2675, 2699, 0) > 0.001 Then ak_Ib = True

        ' These steps run in order. First, a result above 0.001 in 2675–2699 forces Banalysis4.
        ' Next, NAband is dropped unless Banalysis4 is set. Only then does Bband force Banalysis4,
        ' so with NAband and Bband set but no 2675–2699 result, NAband is dropped.
        If ak_Ib = True Then Banalysis4 = True

        If NAband = True And Banalysis4 = False Then NAband = False
        If Bband = True Then Banalysis4 = True

' B2 is reached both by the IIb jump and by normal flow. Only with BoBand does ScatterGraph1 show
' the raw plot 5 spectrum with "Boron" marks, and PanelBoron replace ScatterGraph2.
B2:     If BoBand = True Then
            'Boron reporting
            DiaN.ScatterGraph1.Caption = "Boron absorption features"
            Xdata = ScatterGraph1.Plots(5).GetXData
            Ydata = ScatterGraph1.Plots(5).GetYData

            DiaN.ScatterGraph1.ClearData()
            DiaN.ScatterGraph1.Plots(0).PlotXY(Xdata, Ydata)

            '1290,2456,2802,2930,3725,4090,5000,5365
            Dim cle2(5000) As XYPointAnnotation
            Dim k2 As Integer = 0

            ' Only X values present exactly in the data receive a mark.
            For i As Integer = 0 To UBound(Xdata)
                If Xdata(i) = 1290 Or Xdata(i) = 2456 Or Xdata(i) = 2802 Or _
                    Xdata(i) = 2930 Or Xdata(i) = 3725 Or Xdata(i) = 4090 Or _
                    Xdata(i) = 5000 Or Xdata(i) = 5365 Then

                    cle2(k2) = DirectCast(DiaN.XyPointAnnotation1.Clone, XYPointAnnotation)
                    cle2(k2).Visible = True
                    cle2(k2).CaptionForeColor = Color.DarkGray
                    cle2(k2).Caption = "Boron"
                    cle2(k2).SetPosition(Xdata(i), Ydata(i))
                    DiaN.ScatterGraph1.Annotations.Add(cle2(k2))
                    k2 = 1
                End If
            Next

            DiaN.ScatterGraph2.Visible = False
            DiaN.PanelBoron.Visible = True
            DiaN.Refresh()

        End If


        ' Rows 0 to 8, column 4, receive the results. Any type other than IIa or IIb maps each
        ' flag to Yes or No, with row 4 always No. IIa sets rows 0–4 to No and the rest to "-".
        ' IIb marks only row 4 Yes.
        If DiaType <> "IIa" And DiaType <> "IIb" Then
            If Aanalysis = True Then
                DiaN.ListView1.Items(0).SubItems(4).Text = "Yes"
            Else
                DiaN.ListView1.Items(0).SubItems(4).Text = "No"
            End If

            If Banalysis = True Then
                DiaN.ListView1.Items(1).SubItems(4).Text = "Yes"
            Else
                DiaN.ListView1.Items(1).SubItems(4).Text = "No"
            End If

            If Banalysis4 = True Then
                DiaN.ListView1.Items(2).SubItems(4).Text = "Yes"
            Else
                DiaN.ListView1.Items(2).SubItems(4).Text = "No"
            End If

            If NAband = True Then
                DiaN.ListView1.Items(3).SubItems(4).Text = "Yes"
            Else
                DiaN.ListView1.Items(3).SubItems(4).Text = "No"
            End If

            DiaN.ListView1.Items(4).SubItems(4).Text = "No"

            If IaB = True Then
                DiaN.ListView1.Items(5).SubItems(4).Text = "Yes"
            Else
                DiaN.ListView1.Items(5).SubItems(4).Text = "No"
            End If

            'Irradation
            If irr2_389 = True Then
                ' When R3, R1, R4 and R2 are also set, the row becomes a grey "Potentially *" and
                ' the irradiation labels are hidden. The checks that follow can show those labels
                ' again.
                DiaN.ListView1.Items(6).SubItems(4).Text = "Yes"
                DiaN.ListView1.Items(6).ForeColor = Color.Red
                DiaN.LabelIrr1.Visible = True
                DiaN.LabelIrr2.Visible = True
                If irr2_389 = True And irr_R3 = True And irr_R1 = True And irr_R4 = True And irr_R2 = True Then
                    DiaN.ListView1.Items(6).SubItems(4).Text = "Potentially *"
                    DiaN.ListView1.Items(6).ForeColor = Color.DarkGray
                    DiaN.LabelPotentially.Visible = True
                    DiaN.LabelIrr1.Visible = False
                    DiaN.LabelIrr2.Visible = False
                End If
                DiaN.Timer1.Enabled = True
            Else
                DiaN.ListView1.Items(6).SubItems(4).Text = "No"
            End If

            If irr_3H = True Then
                DiaN.ListView1.Items(7).SubItems(4).Text = "Yes"
                DiaN.ListView1.Items(7).ForeColor = Color.Red
                DiaN.LabelIrr1.Visible = True
                DiaN.LabelIrr2.Visible = True
                DiaN.Timer1.Enabled = True
            Else
                DiaN.ListView1.Items(7).SubItems(4).Text = "No"
            End If

            If irr_ng = True Then
                DiaN.ListView1.Items(8).SubItems(4).Text = "Yes"
                DiaN.ListView1.Items(8).ForeColor = Color.Red
                DiaN.LabelIrr1.Visible = True
                DiaN.LabelIrr2.Visible = True
            Else
                DiaN.ListView1.Items(8).SubItems(4).Text = "No"
            End If


        ElseIf DiaType = "IIa" Then
            DiaN.ListView1.Items(0).SubItems(4).Text = "No"
            DiaN.ListView1.Items(1).SubItems(4).Text = "No"
            DiaN.ListView1.Items(2).SubItems(4).Text = "No"
            DiaN.ListView1.Items(3).SubItems(4).Text = "No"
            DiaN.ListView1.Items(4).SubItems(4).Text = "No"
            DiaN.ListView1.Items(5).SubItems(4).Text = "-"
            DiaN.ListView1.Items(6).SubItems(4).Text = "-"
            DiaN.ListView1.Items(7).SubItems(4).Text = "-"
            DiaN.ListView1.Items(8).SubItems(4).Text = "-"

        ElseIf DiaType = "IIb" Then
            DiaN.ListView1.Items(0).SubItems(4).Text = "-"
            DiaN.ListView1.Items(1).SubItems(4).Text = "-"
            DiaN.ListView1.Items(2).SubItems(4).Text = "-"
            DiaN.ListView1.Items(3).SubItems(4).Text = "-"
            DiaN.ListView1.Items(4).SubItems(4).Text = "Yes"
            DiaN.ListView1.Items(5).SubItems(4).Text = "-"
            DiaN.ListView1.Items(6).SubItems(4).Text = "-"
            DiaN.ListView1.Items(7).SubItems(4).Text = "-"
            DiaN.ListView1.Items(8).SubItems(4).Text = "-"
        End If

        'Reporting
        DiaN.Opacity = 100
        ' Each later rule overrides LabelType, so the last match wins. For example, with Aanalysis
        ' and Banalysis4 set and Banalysis clear, it goes "IaA", then "Ib", then "IaA + Ib"; Bband
        ' then makes it "IaA + Ib (Y-center)". IIa and IIb override all of these.
        DiaN.LabelType.Text = DiaType
        DiaN.LabelN.Text = DiaNValue
        If Aanalysis = True Then DiaN.LabelType.Text = "IaA"
        If Banalysis = True Then DiaN.LabelType.Text = "IaB"
        If Banalysis4 = True Then DiaN.LabelType.Text = "Ib"

        If Aanalysis = True And Banalysis = True Then DiaN.LabelType.Text = "IaAB"
        If Aanalysis = True And Banalysis = True And Banalysis4 = True Then DiaN.LabelType.Text = "IaAB + Ib"
        If Aanalysis = True And Banalysis4 = True And Banalysis = False Then DiaN.LabelType.Text = "IaA + Ib"

        If Banalysis4 = True And Bband = True And Aanalysis = False And Banalysis = False Then DiaN.LabelType.Text = "Ib (Y-center)"
        If Aanalysis = True And Banalysis4 = True And Bband = True And Banalysis = False Then DiaN.LabelType.Text = "IaA + Ib (Y-center)"

        If DiaType = "IIa" Then DiaN.LabelType.Text = "IIa" : DiaN.LabelN.Text = "none"
        If DiaType = "IIb" Then DiaN.LabelType.Text = "IIb" : DiaN.LabelN.Text = "not calculated" : DiaN.ScatterGraph2.Visible = False


        ' Only a bare "I" from the nitrogen thresholds becomes "Not identified"; the default "Type
        ' I" passes through unchanged.
        If DiaN.LabelType.Text = "I" Then DiaN.LabelType.Text = "Not identified"

        If DiaType = "IIa" And BoF1 = True Then
            DiaN.LabelType.Text = "IIa + minor IIb"
            DiaN.ListView1.Items(4).SubItems(4).Text = "Yes"
        End If

        DiaN.ScatterGraph2.Plots(0).Visible = True
        DiaN.ScatterGraph2.Plots(1).Visible = True

        ' Without the disclaimer, the final texts are saved, the labels are blanked, the panels
        ' are shown, and WriteTextScrolling writes each text back. With the disclaimer,
        ' PanelDisclaimer is placed and the boron and saturation states are kept as the tags "B"
        ' and "S".
        If FTIRDiamondAnalysisDisclaimerVisible = False Then
            'Change values
            Dim a As String = "Diamond"
            Dim a3 As String = DiaN.LabelType.Text
            Dim a4 As String = DiaN.LabelN.Text
            Dim a5 As String = DiaN.LabelIrr2.Text
            DiaN.LabelID.Text = ""
            DiaN.LabelType.Text = ""
            DiaN.LabelN.Text = ""
            DiaN.LabelIrr2.Text = ""

            DiaN.ScatterGraph1.Visible = True
            DiaN.Refresh()

            If BoBand = False Then DiaN.ScatterGraph2.Visible = True
            DiaN.Refresh()
            DiaN.Label1.Visible = True
            DiaN.Refresh()
            DiaN.Label2.Visible = True
            If BE5365 = True Then DiaN.LabelLowQualityWarning.Visible = True
            If BE5365 = True Then DiaN.PanelLowQualityWarning.Visible = True
            DiaN.Panel1.Visible = True
            DiaN.Panel5.Visible = True
            DiaN.Refresh()

            WriteTextScrolling(DiaN.LabelID, a, 18)
            WriteTextScrolling(DiaN.LabelType, a3, 18)
            WriteTextScrolling(DiaN.LabelN, a4, 18)
            If DiaN.LabelIrr2.Visible = True Then
                WriteTextScrolling(DiaN.LabelIrr2, a5, 18)
            End If
        Else
            DiaN.PanelDisclaimer.Left = 3
            DiaN.PanelDisclaimer.Top = 49
            DiaN.PanelDisclaimer.Visible = True
            If BoBand = True Then DiaN.LabelBoron.Tag = "B"
            If BE5365 = True Then DiaN.LabelSatur.Tag = "S"
        End If

        'Fisher-Excel clipboard information
        If autocorr = True Then
            ' Boron results stop here. Otherwise, the plot 1 Y values go to the clipboard one per
            ' line, and CalculateNitrogen receives tv with 2 if Banalysis4 is set, or 1 if not.
            If BoBand = True Then Exit Sub

            Dim a As Object = DiaN.ScatterGraph2.Plots(1).GetYData
            Dim b As String = ""
            For i As Integer = 0 To UBound(a)
                b = b & a(i) & vbCrLf
            Next

            System.Windows.Forms.Clipboard.SetText(b)
            FisherExcel.Show()
            If Banalysis4 = False Then
                FisherExcel.CalculateNitrogen(1, tv, BoBand, True)
            Else
                FisherExcel.CalculateNitrogen(2, tv, BoBand, True)
            End If
        End If

    End Sub
#End Region

End Class
