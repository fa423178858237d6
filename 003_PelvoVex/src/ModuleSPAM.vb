' Spectrum routines that read a plot's x and y arrays from a form's graph, pass them through SPAM
' library objects, and write the results back as plots, annotations, labels or list rows. The peak
' routines share one pattern. They pick a laser wavelength, optionally convert x with
' GetWavelengthScale and set a threshold from the largest signal. They then load the finder
' buffers and call getNextPeakWavelength repeatedly from a rising start point until it returns 0
' or less. The polymer variants also store each peak's Raman shift in PolymersTemp, turn a fixed
' series of queries into weighted rows of PolymersTemp2, and list Polymers3. Other routines
' compute CIE L*a*b* color ratings, squash y values, or resample spectra with splines.
Imports PelvoVex.Module1
Imports System.Math
Imports NationalInstruments.UI

Module ModuleSPAM

    ''' <summary>
    ''' Marks each peak the SPAM finder reports in a Scan plot with a cloned annotation. ScaleIn 1
    ''' converts x through GetWavelengthScale before the search, and ScaleIn 2 takes x as it is.
    ''' ScaleOut selects the caption: 1 shows GetRamanScale of the peak rounded to a whole number,
    ''' and 2 shows the peak's x to one decimal. Earlier annotations are not removed here.
    ''' </summary>
    Public Sub SPAMFindPeaks(ByVal PlotNumber As Integer, Optional ByVal ScaleIn As Integer = 1, Optional ByVal ScaleOut As Integer = 1)
        ' GetYData and GetXData return Object arrays, so the element arithmetic below is late
        ' bound.
        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetXData
        ' 532 stays unless Label67's text passes IsNumeric; the text is then converted implicitly
        ' to Double.
        Dim Wavelength As Double = 532
        If IsNumeric(Scan.Label67.Text) Then ' 1st laser wavelength
            Wavelength = Scan.Label67.Text
        End If

        'Convert x-axis data
        If ScaleIn = 1 Then
            ' Each x value is replaced by GetWavelengthScale(Wavelength, x). The finder, the N3Det
            ' band and the equality match below all work in these converted units.
            For i = 0 To UBound(Spectrum)
                xData(i) = GetWavelengthScale(Wavelength, xData(i))
            Next i
        End If

        'Find maximum signal of spectrum
        Dim MaxSignal As Double = 0
        ' The scan stops one short of the last index. Because it starts at 0, an all-negative
        ' spectrum gives MaxSignal 0 and a threshold of 0.
        For i = 0 To UBound(Spectrum) - 1
            If Spectrum(i) > MaxSignal Then
                MaxSignal = Spectrum(i)
            End If
        Next

        ' Peaks holds indices 0 to 5000, one slot per found peak, and PeakCount is the next free
        ' slot.
        Dim Peaks(5000) As XYPointAnnotation
        Dim PeakCount As Integer = 0
        Dim Peak As Double
        Dim SignalHeight As Double

        ' Threshold is 1% of MaxSignal: a maximum of 20000 counts gives 200, passed to the finder
        ' on every call.
        Dim Threshold As Double = MaxSignal / 100 * 1
        ' Starting at 1 lets the Do Until loop make its first pass. Afterwards the variable holds
        ' the finder's latest result.
        Dim DeltaWavelength As Double = 1
        Dim Buffer As Double

        Dim SpectralMathObj As New SPAM.NETSpectralMath

        Dim Finder As SPAM.NETAdvancedPeakFinding = SpectralMathObj.createAdvancedPeakFindingObject()

        ' Buffers are sized from UBound(xData) − 1 and filled for indices 0 to UBound − 1, so the
        ' last sample is not loaded.
        Finder.allocateBuffers(UBound(xData) - 1)

        For i = 0 To UBound(xData) - 1
            ' Arguments are index, then y, then x.
            Finder.setBufferElements(i, Spectrum(i), xData(i))

        Next i


        ' The first search starts at the x value at index 0.
        Buffer = xData(0)
        Dim Order As Integer = 3

        ' Each pass asks the finder for a peak starting from Buffer. A result of 0 or less ends
        ' the search, and the Exit Do leaves before an annotation is built for it.
        Do Until DeltaWavelength <= 0
            DeltaWavelength = Finder.getNextPeakWavelength(Buffer, Order, Threshold)
            If DeltaWavelength <= 0 Then Exit Do
            ' N3Det is shared outside this routine. This routine only sets it to True and never
            ' clears it, and the band is in the finder's x units (converted when ScaleIn is 1).
            If DeltaWavelength >= 414.7 And DeltaWavelength <= 415.9 Then
                N3Det = True
            End If


            SignalHeight = 0

            ' Each annotation is a clone of XyPointAnnotation1, so it keeps that template's
            ' styling. Only visibility, caption color, tag, caption, position and tooltip are set
            ' here.
            Peaks(PeakCount) = Scan.XyPointAnnotation1.Clone
            Peaks(PeakCount).Visible = True

            ' The two named themes get dark gray captions, and every other theme gets black.
            If CurrentColorTheme = "SYRADEX Black" Or CurrentColorTheme = "Steel Blue" Then
                Peaks(PeakCount).CaptionForeColor = Color.DarkGray
            Else
                Peaks(PeakCount).CaptionForeColor = Color.Black
            End If

            ' The tag joins the text and the plot number, e.g. plot 5 gives "PeakFind5", so
            ' annotations can be told apart by source plot.
            Peaks(PeakCount).Tag = "PeakFind" & PlotNumber

            ' SignalHeight stays 0 unless some x equals the peak position exactly. When several
            ' do, the last match wins, and the search also covers the last sample that was not
            ' loaded into the finder.
            For i = 0 To UBound(xData)
                If xData(i) = DeltaWavelength Then
                    SignalHeight = Spectrum(i)
                End If
            Next i

            ' The four ScaleIn/ScaleOut pairs are tested separately, and any other pair leaves
            ' caption, position and tooltip as cloned. Only the 2/2 pair places the marker at the
            ' raw peak x; the others place it at GetRamanScale of the peak. Round is Math.Round,
            ' which rounds halves to even, so 1000.5 becomes 1000.
            If ScaleIn = 1 And ScaleOut = 1 Then

                ' Example: a Raman shift of 1001.6 is captioned 1002, while the tooltip keeps the
                ' full value followed by a comma and the height.
                Peaks(PeakCount).Caption = Round(GetRamanScale(Wavelength, DeltaWavelength), 0)
                Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)
                Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

            End If

            If ScaleIn = 1 And ScaleOut = 2 Then

                ' The caption shows the peak x to one decimal, e.g. 562.47 shows as 562.5, while
                ' the marker still sits at its Raman shift.
                Peaks(PeakCount).Caption = Round(DeltaWavelength, 1)
                Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)

                Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

            End If

            If ScaleIn = 2 And ScaleOut = 2 Then

                Peaks(PeakCount).Caption = Round(DeltaWavelength, 1)
                Peaks(PeakCount).SetPosition(DeltaWavelength, SignalHeight)
                Peaks(PeakCount).ToolTip = DeltaWavelength & "," & SignalHeight

            End If

            ' Here x was never converted, yet it still goes through GetRamanScale, exactly as in
            ' the 1/1 case.
            If ScaleIn = 2 And ScaleOut = 1 Then

                Peaks(PeakCount).Caption = Round(GetRamanScale(Wavelength, DeltaWavelength), 0)
                Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)
                Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

            End If

            Scan.ScatterGraph1.Annotations.Add(Peaks(PeakCount))

            PeakCount += 1
            ' The next search starts 0.1 past the peak just found, so each call begins beyond the
            ' previous result.
            Buffer = DeltaWavelength + 0.1
            SignalHeight = 0

        Loop

        ' A single refresh after the loop draws all the added annotations together.
        Scan.ScatterGraph1.Refresh()

    End Sub


    ''' <summary>
    ''' Same peak marking as SPAMFindPeaks, but only points whose x lies inside the Scan graph's
    ''' current x-axis range are searched, and N3Det is not checked. The copied points keep their
    ''' original order in fixed arrays.
    ''' </summary>
    Public Sub SPAMFindPeaksOfArea(ByVal PlotNumber As Integer, Optional ByVal ScaleIn As Integer = 1, Optional ByVal ScaleOut As Integer = 1)

        'Set up internal data set

        Dim XaxisMin As Double = Scan.ScatterGraph1.XAxes(0).Range.Minimum
        Dim XaxisMax As Double = Scan.ScatterGraph1.XAxes(0).Range.Maximum

        Dim ySource As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        Dim xSource As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetXData

        ' Each array has 100001 slots, so at most that many in-range points fit. Slots past j keep
        ' 0.0 and take part in conversion, the maximum and buffer loading like the copied points.
        Dim ySpectrum(100000) As Double
        Dim xSpectrum(100000) As Double

        Dim j As Integer = 0

        'Constructing the newly composited data set 
        '(with height and poststion as in the original)
        For i = 0 To UBound(xSource)
            ' Bounds are inclusive: for an axis of 200 to 1800, points at x = 200 and x = 1800 are
            ' both kept. j counts the kept points and is the next slot to fill.
            If xSource(i) >= XaxisMin And xSource(i) <= XaxisMax Then
                xSpectrum(j) = xSource(i)
                ySpectrum(j) = ySource(i)
                j += 1
            End If
        Next


        Dim Wavelength As Double = 532
        If IsNumeric(Scan.Label67.Text) Then ' 1st laser wavelength
            Wavelength = Scan.Label67.Text
        End If


        'Convert x-axis data
        If ScaleIn = 1 Then
            ' The loop covers every slot, so the zero-filled tail is converted as well.
            For i = 0 To UBound(ySpectrum)
                    xSpectrum(i) = GetWavelengthScale(Wavelength, xSpectrum(i))
            Next i
        End If

        'Find maximum signal of spectrum
        Dim MaxSignal As Double = 0
        For i = 0 To UBound(ySpectrum) - 1
            If ySpectrum(i) > MaxSignal Then
                MaxSignal = ySpectrum(i)
            End If
        Next

        Dim Peaks(5000) As XYPointAnnotation
        Dim PeakCount As Integer = 0
        Dim Peak As Double
        Dim SignalHeight As Double

        ' 1% of the largest value among the slots examined.
        Dim Threshold As Double = MaxSignal / 100 * 1
        Dim DeltaWavelength As Double = 1
        Dim Buffer As Double

        Dim SpectralMathObj As New SPAM.NETSpectralMath

        Dim Finder As SPAM.NETAdvancedPeakFinding = SpectralMathObj.createAdvancedPeakFindingObject()

        ' Sizing and loading follow the whole 100001-slot arrays, not just the j copied points.
        Finder.allocateBuffers(UBound(xSpectrum) - 1)

        For i = 0 To UBound(xSpectrum) - 1
            Finder.setBufferElements(i, ySpectrum(i), xSpectrum(i))

        Next i


        ' The search starts at the first copied point, the lowest-index point inside the axis
        ' range.
        Buffer = xSpectrum(0)
        Dim Order As Integer = 3

        Do Until DeltaWavelength <= 0
            DeltaWavelength = Finder.getNextPeakWavelength(Buffer, Order, Threshold)
            If DeltaWavelength <= 0 Then Exit Do


            SignalHeight = 0

            Peaks(PeakCount) = Scan.XyPointAnnotation1.Clone
            Peaks(PeakCount).Visible = True

            If CurrentColorTheme = "SYRADEX Black" Or CurrentColorTheme = "Steel Blue" Then
                Peaks(PeakCount).CaptionForeColor = Color.DarkGray
            Else
                Peaks(PeakCount).CaptionForeColor = Color.Black
            End If

            Peaks(PeakCount).Tag = "PeakFind" & PlotNumber

            ' Matching scans every slot, including the zero-filled tail.
            For i = 0 To UBound(xSpectrum)
                If xSpectrum(i) = DeltaWavelength Then
                    SignalHeight = ySpectrum(i)
                End If
            Next i

            If ScaleIn = 1 And ScaleOut = 1 Then

                Peaks(PeakCount).Caption = Round(GetRamanScale(Wavelength, DeltaWavelength), 0)
                Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)
                Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

            End If

            If ScaleIn = 1 And ScaleOut = 2 Then

                Peaks(PeakCount).Caption = Round(DeltaWavelength, 1)
                Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)

                Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

            End If

            If ScaleIn = 2 And ScaleOut = 2 Then

                Peaks(PeakCount).Caption = Round(DeltaWavelength, 1)
                Peaks(PeakCount).SetPosition(DeltaWavelength, SignalHeight)
                Peaks(PeakCount).ToolTip = DeltaWavelength & "," & SignalHeight

            End If

            If ScaleIn = 2 And ScaleOut = 1 Then

                Peaks(PeakCount).Caption = Round(GetRamanScale(Wavelength, DeltaWavelength), 0)
                Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)
                Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

            End If


            ' Earlier annotations on the graph are kept; this only adds.
            Scan.ScatterGraph1.Annotations.Add(Peaks(PeakCount))

            PeakCount += 1
            Buffer = DeltaWavelength + 0.1
            SignalHeight = 0

        Loop

        
        Scan.ScatterGraph1.Refresh()
    End Sub

    Public Sub SPAMDiaN()

    End Sub

    ''' <summary>
    ''' Finds peaks in an EmeOil plot within its visible x range, records each Raman shift in
    ''' PolymersTemp, scores polymers through the weighted query series, fills EmeOil.ListView1, and
    ''' returns the first Polymers3 row's SumOfPoints. Any exception shows a message box, and the
    ''' method then returns whatever NumOfPeaks held, 0 if it was never set. Only Raman shifts below
    ''' 3070 are drawn, but each finite shift is stored.
    ''' </summary>
    Public Function SPAMEmeraldOilPeaks2(ByVal PlotNumber As Integer, Optional ByVal ScaleIn As Integer = 1, Optional ByVal ScaleOut As Integer = 1) As Integer
        'Weighted Peaks
        Dim NumOfPeaks As Integer
        ' Created outside Try so Finally can reach it. Finally closes it only when it is not
        ' already closed, because the Try also closes it at the end.
        Dim PolymerConn As New ADODB.Connection
        Try

            Dim PeakCmd As New ADODB.Command
            Dim PeakRs As New ADODB.Recordset
            Dim PeakName As String
            Dim Peaks(5000) As XYPointAnnotation
            Dim PeakCount As Integer = 0
            Dim Peak As Double
            Dim SignalHeight As Double
            Dim Threshold As Double
            Dim DeltaWavelength As Double
            Dim Buffer As Double
            Dim ListItem As System.Windows.Forms.ListViewItem
            Dim HitResultItem As String()
            Dim Order As Integer
            'SNR analysis
            Dim x_int As Double
            Dim y_int As Double


            'Set up connection
            PolymerConn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;" & _
"Persist Security Info=False;"
            ' The database path comes from Databaselocation, and any failure to open lands in the
            ' Catch.
            PolymerConn.Open()


            PeakCmd.ActiveConnection = PolymerConn
            ' Both work tables are emptied first so that rows from an earlier run do not add to
            ' this run's peaks or points.
            PeakCmd.CommandText = "DELETE FROM PolymersTemp"
            PeakCmd.Execute()
            PeakCmd.CommandText = "DELETE FROM PolymersTemp2"
            PeakCmd.Execute()

            ' Cursor settings are made once and kept by every Open on this Recordset below.
            PeakRs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            PeakRs.CursorType = ADODB.CursorTypeEnum.adOpenDynamic
            PeakRs.LockType = ADODB.LockTypeEnum.adLockOptimistic


            ' The range comes from EmeOil's graph, while the wavelength below is read from
            ' Scan.Label67.
            Dim XaxisMin As Double = EmeOil.ScatterGraph1.XAxes(0).Range.Minimum
            Dim XaxisMax As Double = EmeOil.ScatterGraph1.XAxes(0).Range.Maximum


            Dim Spectrum As Object = EmeOil.ScatterGraph1.Plots(PlotNumber).GetYData
            Dim xData As Object = EmeOil.ScatterGraph1.Plots(PlotNumber).GetXData

            ' Arrays get at least 5001 slots: 1024 input points give 5001, while 8000 points
            ' (UBound 7999) give exactly 8000. Unfilled slots keep 0.
            Dim xSpectrum(Max(5000, UBound(xData))) As Double
            Dim ySpectrum(Max(5000, UBound(xData))) As Double

            Dim j As Integer = 0

            'Constructing the newly composited data set 
            '(with height and poststion as in the original)
            For i = 0 To UBound(xData)

                ' Only points inside the inclusive axis range are copied, packed from index 0.
                If xData(i) >= XaxisMin And xData(i) <= XaxisMax Then
                    xSpectrum(j) = xData(i)
                    ySpectrum(j) = Spectrum(i)
                    j += 1
                End If

            Next


            Dim Wavelength As Double = 532
            If IsNumeric(Scan.Label67.Text) Then ' 1st laser wavelength
                Wavelength = Scan.Label67.Text
            End If


            'Convert x-axis data
            If ScaleIn = 1 Then
                For i = 0 To UBound(ySpectrum)
                    ' Every slot is converted, the zero-filled ones included.
                    xSpectrum(i) = GetWavelengthScale(Wavelength, xSpectrum(i))
                Next i
            End If

            'Find maximum signal of spectrum
            Dim MaxSignal As Double = 0
            For i = 0 To UBound(ySpectrum) - 1
                If ySpectrum(i) > MaxSignal Then
                    MaxSignal = ySpectrum(i)
                End If
            Next

            ' 1% of the largest value in the examined slots; for a maximum of 8000 the finder gets
            ' 80.
            Threshold = MaxSignal / 100 * 1
            DeltaWavelength = 1

            Dim SpectralMathObj As New SPAM.NETSpectralMath

            Dim Finder As SPAM.NETAdvancedPeakFinding = SpectralMathObj.createAdvancedPeakFindingObject()

            Finder.allocateBuffers(UBound(xSpectrum) - 1)

            For i = 0 To UBound(xSpectrum) - 1
                Finder.setBufferElements(i, ySpectrum(i), xSpectrum(i))

            Next i


            ' The search starts at the first in-range point.
            Buffer = xSpectrum(0)
            Order = 3

            Do Until DeltaWavelength <= 0
                DeltaWavelength = Finder.getNextPeakWavelength(Buffer, Order, Threshold)
                If DeltaWavelength <= 0 Then Exit Do

                SignalHeight = 0

                ' Captions here are always white, with no theme check.
                Peaks(PeakCount) = EmeOil.XyPointAnnotation1.Clone
                Peaks(PeakCount).Visible = True

                Peaks(PeakCount).CaptionForeColor = Color.White

                Peaks(PeakCount).Tag = "PeakFind" & PlotNumber

                For i = 0 To UBound(xSpectrum)
                    If xSpectrum(i) = DeltaWavelength Then
                        SignalHeight = ySpectrum(i)
                    End If
                Next i


                If ScaleIn = 1 And ScaleOut = 1 Then

                    Peaks(PeakCount).Caption = Round(GetRamanScale(Wavelength, DeltaWavelength), 0)
                    Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)
                    Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

                End If

                If ScaleIn = 1 And ScaleOut = 2 Then

                    Peaks(PeakCount).Caption = Round(DeltaWavelength, 1)
                    Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)

                    Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

                End If

                If ScaleIn = 2 And ScaleOut = 2 Then

                    Peaks(PeakCount).Caption = Round(DeltaWavelength, 1)
                    Peaks(PeakCount).SetPosition(DeltaWavelength, SignalHeight)
                    Peaks(PeakCount).ToolTip = DeltaWavelength & "," & SignalHeight

                End If

                If ScaleIn = 2 And ScaleOut = 1 Then

                    Peaks(PeakCount).Caption = Round(GetRamanScale(Wavelength, DeltaWavelength), 0)
                    Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)
                    Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

                End If

                ' RamanShift is tested twice, once by its text and once with Double.IsInfinity, so
                ' no infinite value reaches the SQL.
                Dim RamanShift As Double = GetRamanScale(Wavelength, DeltaWavelength)
                If Not RamanShift.ToString = "-Infinity" Then
                    If Not Double.IsInfinity(RamanShift) Then
                        ' InvariantCulture keeps a '.' decimal separator in the SQL literal. In a
                        ' locale that writes 1234,5 the VALUES list would otherwise hold two
                        ' numbers.
                        PeakCmd.CommandText = "INSERT INTO PolymersTemp (Peak) VALUES (" & GetRamanScale(Wavelength, DeltaWavelength).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                        PeakCmd.Execute()
                    End If
                End If

                ' Peaks at 3070 or above go into PolymersTemp but are not drawn. PeakCount still
                ' advances, so their slot stays used.
                If GetRamanScale(Wavelength, DeltaWavelength) < 3070 Then
                    EmeOil.ScatterGraph1.Annotations.Add(Peaks(PeakCount))
                End If

                PeakCount += 1
                Buffer = DeltaWavelength + 0.1


                SignalHeight = 0

            Loop


            ' One refresh after all annotations have been added.
            EmeOil.ScatterGraph1.Refresh()


            'Create hit list in datagrid


            PeakRs.Open("SELECT * FROM Polymers2_Peak", PolymerConn)


            'Calculate the number of peak matches and store in the temporary table

            Do Until PeakRs.EOF = True


                ' Each row of Polymers2_Peak adds one 4-point row for its PolymerID, and six more
                ' queries follow with weights 4, 4, 2, 2, 1 and 1, so one polymer can collect
                ' several rows. PolymerID is pasted into the SQL text as it is.
                PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",4)"

                PeakCmd.Execute()
                PeakRs.MoveNext()
            Loop

            PeakRs.Close()
            ' The same Recordset is reused, so it must be closed before each new Open.
            PeakRs.Open("SELECT * FROM Polymers2_PeakMinus1", PolymerConn)


            'Calculate the number of peak matches and store in the temporary table

            Do Until PeakRs.EOF = True


                PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",4)"

                PeakCmd.Execute()
                PeakRs.MoveNext()
            Loop

            PeakRs.Close()
            PeakRs.Open("SELECT * FROM Polymers2_PeakPlus1", PolymerConn)


            'Calculate the number of peak matches and store in the temporary table

            Do Until PeakRs.EOF = True


                PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",4)"

                PeakCmd.Execute()
                PeakRs.MoveNext()
            Loop

            PeakRs.Close()
            PeakRs.Open("SELECT * FROM Polymers2_PeakMinus2", PolymerConn)


            'Calculate the number of peak matches and store in the temporary table

            Do Until PeakRs.EOF = True


                ' Queries named Minus2 and Plus2 add 2 points per row.
                PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",2)"

                PeakCmd.Execute()
                PeakRs.MoveNext()
            Loop

            PeakRs.Close()
            PeakRs.Open("SELECT * FROM Polymers2_PeakPlus2", PolymerConn)


            'Calculate the number of peak matches and store in the temporary table

            Do Until PeakRs.EOF = True


                PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",2)"

                PeakCmd.Execute()
                PeakRs.MoveNext()
            Loop

            PeakRs.Close()
            PeakRs.Open("SELECT * FROM Polymers2_PeakMinus3", PolymerConn)


            'Calculate the number of peak matches and store in the temporary table

            Do Until PeakRs.EOF = True

                ' Queries named Minus3 and Plus3 add 1 point per row.
                PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",1)"


                PeakCmd.Execute()
                PeakRs.MoveNext()
            Loop

            PeakRs.Close()
            PeakRs.Open("SELECT * FROM Polymers2_PeakPlus3", PolymerConn)


            'Calculate the number of peak matches and store in the temporary table

            Do Until PeakRs.EOF = True

                PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",1)"

                PeakCmd.Execute()
                PeakRs.MoveNext()
            Loop

            'Write hits old to summary list
            PeakRs.Close()
            ' Four columns: ID, points, Substance, then Origin and Type joined by a space.
            ReDim HitResultItem(3)

            PeakRs.Open("SELECT * FROM Polymers3", PolymerConn)


            ' NumOfPeaks, the return value, is the first Polymers3 row's SumOfPoints, or 0 when
            ' that is null. Reading a field of an empty recordset raises an error, which goes to
            ' the Catch.
            If Not IsDBNull(PeakRs.Fields("SumOfPoints").Value) Then
                NumOfPeaks = PeakRs.Fields("SumOfPoints").Value
            Else
                NumOfPeaks = 0
            End If


            ' Rows are appended to the list view; it is not cleared here.
            Do Until PeakRs.EOF = True
                HitResultItem(0) = CStr(PeakRs.Fields("ID").Value)

                ' A null SumOfPoints is listed as "0" so that every row has a points column.
                If Not IsDBNull(PeakRs.Fields("SumOfPoints").Value) Then
                    HitResultItem(1) = CStr(PeakRs.Fields("SumOfPoints").Value)
                Else
                    HitResultItem(1) = "0"
                End If

                HitResultItem(2) = CStr(PeakRs.Fields("Substance").Value)
                HitResultItem(3) = PeakRs.Fields("Origin").Value & " " & PeakRs.Fields("Type").Value

                ListItem = New System.Windows.Forms.ListViewItem(HitResultItem)

                EmeOil.ListView1.Items.Add(ListItem)
                PeakRs.MoveNext()
            Loop

            PeakRs.Close()

            EmeOil.Show()
            ' Selecting item 0 needs at least one row; an empty list raises here and ends in the
            ' Catch.
            EmeOil.ListView1.Items(0).Selected = True
            EmeOil.ListView1.Focus()

            PolymerConn.Close()

        Catch err As Exception
            ' Every failure, from opening the database to selecting the first row, ends here, and
            ' no exception detail is shown.
            MsgBox("An error occured during the analysis. If the problem persits, please contact SYRADEX support.", _
            MsgBoxStyle.OkOnly, "Error")

        Finally
            ' Runs after both success and failure, so the connection is never left open by this
            ' method.
            If PolymerConn.State <> ADODB.ObjectStateEnum.adStateClosed Then PolymerConn.Close()
        End Try
        Return NumOfPeaks


    End Function

    ''' <summary>
    ''' Variant of SPAMEmeraldOilPeaks2 that works on a Scan plot, draws every found peak with theme
    ''' colors, and lists hits in PeakResults with three columns. The connection opens before Try,
    ''' so an open failure goes straight to the caller. Other errors also reach the caller after
    ''' Finally closes the connection. No value is returned.
    ''' </summary>
    Public Sub SPAMEmeraldOilPeaks(ByVal PlotNumber As Integer, Optional ByVal ScaleIn As Integer = 1, Optional ByVal ScaleOut As Integer = 1)
        Dim PolymerConn As New ADODB.Connection
        Dim PeakCmd As New ADODB.Command
        Dim PeakRs As New ADODB.Recordset
        Dim PeakName As String
        Dim Peaks(5000) As XYPointAnnotation
        Dim PeakCount As Integer = 0
        Dim Peak As Double
        Dim SignalHeight As Double
        Dim Threshold As Double
        Dim DeltaWavelength As Double
        Dim Buffer As Double
        Dim Order As Integer
        Dim x_int As Double
        Dim y_int As Double
        Dim ListItem As System.Windows.Forms.ListViewItem
        Dim HitResultItem As String()
        'Set up connection
        PolymerConn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;" & _
        "Persist Security Info=False;"
        PolymerConn.Open()
        Try

        ' The command keeps this connection for all the deletes and inserts below.
        PeakCmd.ActiveConnection = PolymerConn
        ' Emptying both work tables keeps results of an earlier run out of this one.
        PeakCmd.CommandText = "DELETE FROM PolymersTemp"
        PeakCmd.Execute()
        PeakCmd.CommandText = "DELETE FROM PolymersTemp2"
        PeakCmd.Execute()

        PeakRs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        PeakRs.CursorType = ADODB.CursorTypeEnum.adOpenDynamic
        PeakRs.LockType = ADODB.LockTypeEnum.adLockOptimistic


        ' The visible range of the Scan graph limits which points are searched.
        Dim XaxisMin As Double = Scan.ScatterGraph1.XAxes(0).Range.Minimum
        Dim XaxisMax As Double = Scan.ScatterGraph1.XAxes(0).Range.Maximum

        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetXData

        ' Same sizing rule as in SPAMEmeraldOilPeaks2: at least 5001 slots, with unused slots left
        ' at 0.
        Dim xSpectrum(Max(5000, UBound(xData))) As Double
        Dim ySpectrum(Max(5000, UBound(xData))) As Double

        Dim j As Integer = 0

        'Constructing the newly composited data set 
        '(with height and poststion as in the original)
        For i = 0 To UBound(xData)

            ' Inclusive bounds; kept points are packed from index 0 in their original order.
            If xData(i) >= XaxisMin And xData(i) <= XaxisMax Then
                xSpectrum(j) = xData(i)
                ySpectrum(j) = Spectrum(i)
                j += 1
            End If

        Next


        Dim Wavelength As Double = 532
        If IsNumeric(Scan.Label67.Text) Then ' 1st laser wavelength
            Wavelength = Scan.Label67.Text
        End If


        'Convert x-axis data
        If ScaleIn = 1 Then
            For i = 0 To UBound(ySpectrum)
                xSpectrum(i) = GetWavelengthScale(Wavelength, xSpectrum(i))
            Next i
        End If

        'Find maximum signal of spectrum
        Dim MaxSignal As Double = 0
        For i = 0 To UBound(ySpectrum) - 1
            If ySpectrum(i) > MaxSignal Then
                MaxSignal = ySpectrum(i)
            End If
        Next

        ' 1% of the largest value among the examined slots.
        Threshold = MaxSignal / 100 * 1
        DeltaWavelength = 1

        Dim SpectralMathObj As New SPAM.NETSpectralMath

        Dim Finder As SPAM.NETAdvancedPeakFinding = SpectralMathObj.createAdvancedPeakFindingObject()

        Finder.allocateBuffers(UBound(xSpectrum) - 1)

        For i = 0 To UBound(xSpectrum) - 1
            Finder.setBufferElements(i, ySpectrum(i), xSpectrum(i))

        Next i


        ' The search starts at the first in-range point.
        Buffer = xSpectrum(0)
        Order = 3

        Do Until DeltaWavelength <= 0
            DeltaWavelength = Finder.getNextPeakWavelength(Buffer, Order, Threshold)
            If DeltaWavelength <= 0 Then Exit Do


            SignalHeight = 0

            Peaks(PeakCount) = Scan.XyPointAnnotation1.Clone
            Peaks(PeakCount).Visible = True

            If CurrentColorTheme = "SYRADEX Black" Or CurrentColorTheme = "Steel Blue" Then
                Peaks(PeakCount).CaptionForeColor = Color.DarkGray
            Else
                Peaks(PeakCount).CaptionForeColor = Color.Black
            End If

            Peaks(PeakCount).Tag = "PeakFind" & PlotNumber

            For i = 0 To UBound(xSpectrum)
                If xSpectrum(i) = DeltaWavelength Then
                    SignalHeight = ySpectrum(i)
                End If
            Next i


            If ScaleIn = 1 And ScaleOut = 1 Then

                Peaks(PeakCount).Caption = Round(GetRamanScale(Wavelength, DeltaWavelength), 0)
                Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)
                Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

            End If

            If ScaleIn = 1 And ScaleOut = 2 Then

                Peaks(PeakCount).Caption = Round(DeltaWavelength, 1)
                Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)

                Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

            End If

            If ScaleIn = 2 And ScaleOut = 2 Then

                Peaks(PeakCount).Caption = Round(DeltaWavelength, 1)
                Peaks(PeakCount).SetPosition(DeltaWavelength, SignalHeight)
                Peaks(PeakCount).ToolTip = DeltaWavelength & "," & SignalHeight

            End If

            If ScaleIn = 2 And ScaleOut = 1 Then

                Peaks(PeakCount).Caption = Round(GetRamanScale(Wavelength, DeltaWavelength), 0)
                Peaks(PeakCount).SetPosition(GetRamanScale(Wavelength, DeltaWavelength), SignalHeight)
                Peaks(PeakCount).ToolTip = GetRamanScale(Wavelength, DeltaWavelength) & "," & SignalHeight

            End If

            Dim RamanShift As Double = GetRamanScale(Wavelength, DeltaWavelength)
            ' Only a value whose text is "-Infinity" is skipped; any other value is inserted.
            If Not RamanShift.ToString = "-Infinity" Then
                PeakCmd.CommandText = "INSERT INTO PolymersTemp (Peak) VALUES (" & GetRamanScale(Wavelength, DeltaWavelength).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                PeakCmd.Execute()
            End If

            ' Every peak is drawn here, with no 3070 cut.
            Scan.ScatterGraph1.Annotations.Add(Peaks(PeakCount))


            PeakCount += 1
            Buffer = DeltaWavelength + 0.1


            SignalHeight = 0

        Loop


        Scan.ScatterGraph1.Refresh()


        'Create hit list in datagrid


        PeakRs.Open("SELECT * FROM Polymers2_Peak", PolymerConn)


        'Calculate the number of peak matches and store in the temporary table

        Do Until PeakRs.EOF = True


            ' Same weighting as in SPAMEmeraldOilPeaks2: 4 points for this query and the two ±1
            ' queries, 2 for ±2, and 1 for ±3.
            PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",4)"

            PeakCmd.Execute()
            PeakRs.MoveNext()
        Loop

        PeakRs.Close()
        PeakRs.Open("SELECT * FROM Polymers2_PeakMinus1", PolymerConn)


        'Calculate the number of peak matches and store in the temporary table

        Do Until PeakRs.EOF = True


            PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",4)"

            PeakCmd.Execute()
            PeakRs.MoveNext()
        Loop

        PeakRs.Close()
        PeakRs.Open("SELECT * FROM Polymers2_PeakPlus1", PolymerConn)


        'Calculate the number of peak matches and store in the temporary table

        Do Until PeakRs.EOF = True


            PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",4)"

            PeakCmd.Execute()
            PeakRs.MoveNext()
        Loop

        PeakRs.Close()
        PeakRs.Open("SELECT * FROM Polymers2_PeakMinus2", PolymerConn)


        'Calculate the number of peak matches and store in the temporary table

        Do Until PeakRs.EOF = True


            PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",2)"

            PeakCmd.Execute()
            PeakRs.MoveNext()
        Loop

        PeakRs.Close()
        PeakRs.Open("SELECT * FROM Polymers2_PeakPlus2", PolymerConn)


        'Calculate the number of peak matches and store in the temporary table

        Do Until PeakRs.EOF = True


            PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",2)"

            PeakCmd.Execute()
            PeakRs.MoveNext()
        Loop

        PeakRs.Close()
        PeakRs.Open("SELECT * FROM Polymers2_PeakMinus3", PolymerConn)


        'Calculate the number of peak matches and store in the temporary table

        Do Until PeakRs.EOF = True

            PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",1)"


            PeakCmd.Execute()
            PeakRs.MoveNext()
        Loop

        PeakRs.Close()
        PeakRs.Open("SELECT * FROM Polymers2_PeakPlus3", PolymerConn)


        'Calculate the number of peak matches and store in the temporary table

        Do Until PeakRs.EOF = True

            PeakCmd.CommandText = "INSERT INTO PolymersTemp2 (PolymerID, Points) VALUES (" & PeakRs.Fields("PolymerID").Value & ",1)"

            PeakCmd.Execute()
            PeakRs.MoveNext()
        Loop

        'Write hits old to summary list
        PeakRs.Close()
        ReDim HitResultItem(3)

        PeakRs.Open("SELECT * FROM Polymers3", PolymerConn)


        Do Until PeakRs.EOF = True
            ' ID and SumOfPoints are put into String slots by implicit conversion.
            HitResultItem(0) = PeakRs.Fields("ID").Value

            If Not IsDBNull(PeakRs.Fields("SumOfPoints").Value) Then
                HitResultItem(1) = PeakRs.Fields("SumOfPoints").Value
            Else
                HitResultItem(1) = "0"
            End If

            ' Third column: Substance, followed by Origin and Type in parentheses.
            HitResultItem(2) = PeakRs.Fields("Substance").Value & " (" & PeakRs.Fields("Origin").Value & " " & PeakRs.Fields("Type").Value & ")"

            ListItem = New System.Windows.Forms.ListViewItem(HitResultItem)

            ' Rows are appended to PeakResults' list without clearing it first.
            PeakResults.ListView1.Items.Add(ListItem)
            PeakRs.MoveNext()
        Loop

        PeakRs.Close()

        PeakResults.Show()
        PeakResults.Text = "Results: Weighted polymer peaks analysis"
        ' An empty list raises here, and the exception leaves the method after Finally runs.
        PeakResults.ListView1.Items(0).Selected = True
        PeakResults.ListView1.Focus()
        Finally
            ' Closes the connection on success and on failure alike.
            PolymerConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Computes the CIE L*a*b* color of Scan plot 0 with the SPAM color objects and fills CIEForm
    ''' with the numbers and with word ratings for hue, chroma and lightness, plus a code built from
    ''' them. ObserverIndex and IlluminantIndex select entries in the library's CIE tables.
    ''' </summary>
    Public Sub SPAMColor(Optional ByVal ObserverIndex As Integer = 0, Optional ByVal IlluminantIndex As Integer = 2)

        ' Despite its name, xData holds the y values and xData2 holds the x values.
        Dim xData As Object = Scan.ScatterGraph1.Plots(0).GetYData
        Dim xData2 As Object = Scan.ScatterGraph1.Plots(0).GetXData
        Dim spectrumData(UBound(xData)) As Double

        For i = 0 To UBound(xData)

            If CurrentSpectrumType = enumSpectrum.Absorbance Then 'Natural Log (-Log(Y))
                ' Absorbance A becomes 10^(2 − A): A = 0 gives 100, A = 1 gives 10 and A = 2 gives
                ' 1. Other spectrum types pass unchanged.
                spectrumData(i) = 10 ^ (2 - xData(i))
            Else
                spectrumData(i) = xData(i)
            End If

        Next

        ' Plot 5 serves as a hidden scratch plot. The data is plotted, read back as arrays and
        ' cleared, leaving plot 5 empty and invisible.
        Scan.ScatterGraph1.Plots(5).Visible = False
        Scan.ScatterGraph1.Plots(5).ClearData()
        Scan.ScatterGraph1.Plots(5).PlotXY(xData2, spectrumData)
        Dim spectrumYData As Object = Scan.ScatterGraph1.Plots(5).GetYData
        Dim spectrumXData As Object = Scan.ScatterGraph1.Plots(5).GetXData
        Scan.ScatterGraph1.Plots(5).ClearData()

        Dim numericalMethodsObj As New SPAM.NETNumericalMethods()

        ' This warns when the data does not reach down to 380 nm or up to 780 nm. Cancel stops
        ' the analysis; OK continues it.
        If spectrumXData(numericalMethodsObj.findSmallestElement(spectrumXData)) > 380 Or spectrumXData(numericalMethodsObj.findLargestElement(spectrumXData)) < 780 Then
            If MsgBox("Spectral range of 380-780nm is required for reliable color analysis.", MsgBoxStyle.OkCancel, "Notice") = MsgBoxResult.Cancel Then
                numericalMethodsObj.Dispose()
                Exit Sub
            End If
        End If

        ' Disposed both on the cancel path and here, once the range check is done.
        numericalMethodsObj.Dispose()

        Dim spectralMathObj As New SPAM.NETSpectralMath()
        Dim CIEConsts As SPAM.NETCIEConstants = spectralMathObj.createCIEConstantsObject()
        Dim CoreReflectObj As SPAM.NETCoreReflection = spectralMathObj.createCoreReflectionObject()
        Dim advColorObj As SPAM.NETAdvancedColor = spectralMathObj.createAdvancedColorObject()
        ' The observer and illuminant are fetched before CIEConsts is disposed and are used after
        ' it.
        Dim observer As SPAM.NETCIEObserver = CIEConsts.getCIEObserverByIndex(ObserverIndex)
        Dim illuminant As SPAM.NETIlluminant = CIEConsts.getIlluminantByIndex(IlluminantIndex)

        CIEConsts.Dispose()


        ' Uses the converted y values with the plot's x, giving XYZ values for the chosen observer
        ' and illuminant. A*b* and L* then come from them below.
        Dim XYZ_Stimulus As SPAM.NETCIEColor = advColorObj.computeReflectiveChromaticity(spectrumXData, spectrumYData, observer, illuminant)

        advColorObj.Dispose()

        Dim LAB_Stimulus As SPAM.NETCIELAB = spectralMathObj.createCIELABObject(XYZ_Stimulus)

        CIEForm.Owner = Scan
        CIEForm.Show()
        ' Plot 0 gets the color point and then the origin, appended to any earlier points; plot 1
        ' gets the point alone.
        CIEForm.ScatterGraph1.Plots(0).PlotXYAppend(LAB_Stimulus.aStar, LAB_Stimulus.bStar)
        CIEForm.ScatterGraph1.Plots(0).PlotXYAppend(0, 0)
        CIEForm.ScatterGraph1.Plots(1).PlotXYAppend(LAB_Stimulus.aStar, LAB_Stimulus.bStar)


        CIEForm.LabelL.Text = FormatNumber(LAB_Stimulus.getLStar, 4)
        CIEForm.Labela.Text = FormatNumber(LAB_Stimulus.aStar, 4)
        CIEForm.Labelb.Text = FormatNumber(LAB_Stimulus.bStar, 4)

        CIEForm.LabelL2.Text = FormatNumber(LAB_Stimulus.getLStar, 4)
        CIEForm.LabelC.Text = FormatNumber(LAB_Stimulus.getChroma, 4)
        CIEForm.LabelH.Text = FormatNumber(LAB_Stimulus.getHue, 4)

        'Calculate GIA color code values
        'Hue
        Dim GIAColorFamily As String = ""
        Dim GIAColorFamilyAbr As String = ""
        Dim GIAColorNum As Integer = 0

        ' A negative hue is wrapped into 0–360: −30 becomes 330, which falls in the "purple" band.
        Dim H As Double = LAB_Stimulus.getHue
        If H < 0 Then
            H = 360 + H
        End If


        ' There are 31 bands, each 360/31 ≈ 11.6129 degrees wide, numbered 30 and 31 first and
        ' then 1 to 29. Select Case takes the first match, so a hue exactly on a bound goes to the
        ' lower band. Example: H = 100 lies in 92.90–104.52 and gives "orangy Yellow", number 7. A
        ' hue above 360 matches no case and leaves the defaults.
        Select Case H

            Case 0 To 11.61290323
                GIAColorFamily = "strongly purplish Red"
                GIAColorFamilyAbr = "stpR"
                GIAColorNum = 30
            Case 11.61290323 To 23.22580645
                GIAColorFamily = "slightly purplish Red"
                GIAColorFamilyAbr = "slpR"
                GIAColorNum = 31
            Case 23.22580645 To 34.83870968
                GIAColorFamily = "Red"
                GIAColorFamilyAbr = "R"
                GIAColorNum = 1
            Case 34.83870968 To 46.4516129
                GIAColorFamily = "orangy Red"
                GIAColorFamilyAbr = "oR"
                GIAColorNum = 2
            Case 46.4516129 To 58.06451613
                GIAColorFamily = "Red-Orange / Orange-Red"
                GIAColorFamilyAbr = "RO/OR"
                GIAColorNum = 3
            Case 58.06451613 To 69.67741935
                GIAColorFamily = "reddish Orange"
                GIAColorFamilyAbr = "rO"
                GIAColorNum = 4
            Case 69.67741935 To 81.29032258
                GIAColorFamily = "Orange"
                GIAColorFamilyAbr = "O"
                GIAColorNum = 5
            Case 81.29032258 To 92.90322581
                GIAColorFamily = "yellowish Orange"
                GIAColorFamilyAbr = "yO"
                GIAColorNum = 6
            Case 92.90322581 To 104.516129
                GIAColorFamily = "orangy Yellow"
                GIAColorFamilyAbr = "oY"
                GIAColorNum = 7
            Case 104.516129 To 116.1290323
                GIAColorFamily = "Yellow"
                GIAColorFamilyAbr = "Y"
                GIAColorNum = 8
            Case 116.1290323 To 127.7419355
                GIAColorFamily = "greenish Yellow"
                GIAColorFamilyAbr = "gY"
                GIAColorNum = 9
            Case 127.7419355 To 139.3548387
                GIAColorFamily = "Yellow-Green / Green-Yellow"
                GIAColorFamilyAbr = "YG/GY"
                GIAColorNum = 10
            Case 139.3548387 To 150.9677419
                GIAColorFamily = "strongly yellowish Green"
                GIAColorFamilyAbr = "styG"
                GIAColorNum = 11
            Case 150.9677419 To 162.5806452
                GIAColorFamily = "yellowish Green"
                GIAColorFamilyAbr = "yG"
                GIAColorNum = 12
            Case 162.5806452 To 174.1935484
                GIAColorFamily = "slightly yellowish Green"
                GIAColorFamilyAbr = "slyG"
                GIAColorNum = 13
            Case 174.1935484 To 185.8064516
                GIAColorFamily = "Green"
                GIAColorFamilyAbr = "G"
                GIAColorNum = 14
            Case 185.8064516 To 197.4193548
                GIAColorFamily = "very slightly bluish Green"
                GIAColorFamilyAbr = "vslbG"
                GIAColorNum = 15
            Case 197.4193548 To 209.0322581
                GIAColorFamily = "bluish Green"
                GIAColorFamilyAbr = "bG"
                GIAColorNum = 16
            Case 209.0322581 To 220.6451613
                GIAColorFamily = "very strongly bluish Green"
                GIAColorFamilyAbr = "vstbG"
                GIAColorNum = 17
            Case 220.6451613 To 232.2580645
                GIAColorFamily = "Green-Blue / Blue-Green"
                GIAColorFamilyAbr = "GB/BG"
                GIAColorNum = 18
            Case 232.2580645 To 243.8709677
                GIAColorFamily = "very strongly greenish Blue"
                GIAColorFamilyAbr = "vstgB"
                GIAColorNum = 19
            Case 243.8709677 To 255.483871
                GIAColorFamily = "greenish Blue"
                GIAColorFamilyAbr = "gB"
                GIAColorNum = 20
            Case 255.483871 To 267.0967742
                GIAColorFamily = "very slightly greenish Blue"
                GIAColorFamilyAbr = "vslgB"
                GIAColorNum = 21
            Case 267.0967742 To 278.7096774
                GIAColorFamily = "Blue"
                GIAColorFamilyAbr = "B"
                GIAColorNum = 22
            Case 278.7096774 To 290.3225806
                GIAColorFamily = "violetish blue"
                GIAColorFamilyAbr = "vB"
                GIAColorNum = 23
            Case 290.3225806 To 301.9354839
                GIAColorFamily = "bluish Violet"
                GIAColorFamilyAbr = "bV"
                GIAColorNum = 24
            Case 301.9354839 To 313.5483871
                GIAColorFamily = "Violet"
                GIAColorFamilyAbr = "V"
                GIAColorNum = 25
            Case 313.5483871 To 325.1612903
                GIAColorFamily = "violetish Purple"
                GIAColorFamilyAbr = "vP"
                GIAColorNum = 26
            Case 325.1612903 To 336.7741935
                GIAColorFamily = "purple"
                GIAColorFamilyAbr = "P"
                GIAColorNum = 27
            Case 336.7741935 To 348.3870968
                GIAColorFamily = "reddish Purple"
                GIAColorFamilyAbr = "rP"
                GIAColorNum = 28
            Case 348.3870968 To 360
                GIAColorFamily = "Red-Purple / Purple-Red"
                GIAColorFamilyAbr = "RP/PR"
                GIAColorNum = 29
        End Select
        
        CIEForm.LabelHWord.Text = GIAColorFamilyAbr & " (" & GIAColorFamily & ")"
        'C
        Dim C As Double = LAB_Stimulus.getChroma

        ' Six chroma steps of about 16.666 each. The lower three read "Brownish" for hues strictly
        ' between 0 and 127.7419355, the start of band 10, and "Grayish" otherwise. A chroma above
        ' 100 matches nothing and leaves LabelCWord unchanged. Example: C = 40 at H = 60 gives the
        ' brownish text of the 33.332–49.998 step.
        Select Case C
            Case 83.33 To 100
                CIEForm.LabelCWord.Text = "Vivid"
            Case 66.664 To 83.33
                CIEForm.LabelCWord.Text = "Strong"
            Case 49.998 To 66.664
                CIEForm.LabelCWord.Text = "Moderately Strong"
            Case 33.332 To 49.998
                If H > 0 And H < 127.7419355 Then
                    CIEForm.LabelCWord.Text = "Very Slighly Brownish"
                Else

                    CIEForm.LabelCWord.Text = "Very Slighly Grayish"
                End If
            Case 16.666 To 33.332

                If H > 0 And H < 127.7419355 Then
                    CIEForm.LabelCWord.Text = "Slightly Brownish"
                Else

                    CIEForm.LabelCWord.Text = "Slightly Grayish"
                End If
            Case 0 To 16.666

                If H > 0 And H < 127.7419355 Then
                    CIEForm.LabelCWord.Text = "Brownish"
                Else

                    CIEForm.LabelCWord.Text = "Grayish"
                End If

                
        End Select
        Dim GIASaturation As Integer = 0
        Dim GIASaturationWord As String = ""
        ' The same ladder with exact sixths as bounds, giving GIASaturation 1 to 6. The bounds
        ' differ slightly from those above, so C = 16.6665 reads "Slightly" on LabelCWord but gets
        ' saturation 1 here.
        Select Case C
            Case 83.33333333333334 To 100
                GIASaturation = 6
                GIASaturationWord = "Vivid"

            Case 66.66666666666667 To 83.33333333333334
                GIASaturation = 5
                GIASaturationWord = "Strong"

            Case 50 To 66.66666666666667
                GIASaturation = 4
                GIASaturationWord = "Moderately strong"

            Case 33.333333333333336 To 50
                GIASaturation = 3
                GIASaturationWord = "Very slightly"
                ' The plain word just set is replaced by one of these two in every case.
                If H > 0 And H < 127.7419355 Then
                    GIASaturationWord = "Very slightly brownish"
                Else
                    GIASaturationWord = "Very slightly grayish"
                End If


            Case 16.666666666666668 To 33.333333333333336
                GIASaturation = 2
                GIASaturationWord = "Slightly"
                If H > 0 And H < 127.7419355 Then
                    GIASaturationWord = "Slightly brownish"
                Else
                    GIASaturationWord = "Slightly grayish"
                End If


            Case 0 To 16.666666666666668
                GIASaturation = 1
                If H > 0 And H < 127.7419355 Then
                    GIASaturationWord = "Brownish"
                Else
                    GIASaturationWord = "Grayish"
                End If

        End Select

        ' L* rounded to four decimals, the same text as in LabelL, is graded in steps of 10. A
        ' value exactly on a bound takes the higher band, so 90 gives "Colourless/white", and
        ' values outside 0–100 leave the label unchanged.
        Select Case CDbl(FormatNumber(LAB_Stimulus.getLStar, 4))
            Case 90 To 100
                CIEForm.LabelL2Word.Text = "Colourless/white"
            Case 80 To 90
                CIEForm.LabelL2Word.Text = "Extremely light"
            Case 70 To 80
                CIEForm.LabelL2Word.Text = "Very light "
            Case 60 To 70
                CIEForm.LabelL2Word.Text = "Light"
            Case 50 To 60
                CIEForm.LabelL2Word.Text = "Medium light"
            Case 40 To 50
                CIEForm.LabelL2Word.Text = "Medium"
            Case 30 To 40
                CIEForm.LabelL2Word.Text = "Medium dark"
            Case 20 To 30
                CIEForm.LabelL2Word.Text = "Dark"
            Case 10 To 20
                CIEForm.LabelL2Word.Text = "Very dark"
            Case 0 To 10
                CIEForm.LabelL2Word.Text = "Extremely dark"
        End Select


        'tone

        Dim GIASValue As Integer = 0
        Dim GIATone As String = ""
        Dim L As Double = CDbl(FormatNumber(LAB_Stimulus.getLStar, 4))
        ' Tone value 1 to 8 from the same rounded L*; everything below 30 shares 8, "Very dark".
        Select Case L
            Case 90 To 100
                GIASValue = 1
                GIATone = "Colorless"
            Case 80 To 90
                GIASValue = 2
                GIATone = "Very light"
            Case 70 To 80
                GIASValue = 3
                GIATone = "Light"
            Case 60 To 70
                GIASValue = 4
                GIATone = "Medium light"
            Case 50 To 60
                GIASValue = 5
                GIATone = "Medium"
            Case 40 To 50
                GIASValue = 6
                GIATone = "Medium dark"
            Case 30 To 40
                GIASValue = 7
                GIATone = "Dark"
            Case 20 To 30
                GIASValue = 8
                GIATone = "Very dark"
            Case 10 To 20
                GIASValue = 8
                GIATone = "Very dark"
            Case 0 To 10
                GIASValue = 8
                GIATone = "Very dark"
        End Select

        'Display GIA color code to label on CIEForm
        CIEForm.LabelGIATone.Text = GIATone
        CIEForm.LabelGIAHue.Text = GIAColorFamily
        CIEForm.LabelGIASaturation.Text = GIASaturationWord
        ' The code is the hue abbreviation, the tone value, a slash and the saturation: hue band
        ' "yO", L* 55 and C 60 give "yO5/4".
        CIEForm.LabelGIAColor.Text = GIAColorFamilyAbr & GIASValue & "/" & GIASaturation

    End Sub

    ''' <summary>
    ''' Replaces each y value of a plot with a sigmoid of it, scaled to the spectrum's range: the
    ''' value's place between the lowest and the highest value, taken onto -6 to 6, goes through
    ''' 1 / (1 + e^-x) and back onto that range. The result is written to the output plot.
    ''' </summary>
    Public Sub SigmoidSquashing(ByVal PlotNumberIn As Integer, ByVal PlotNumberOut As Integer, ByVal PlotOutVisible As Boolean)

        Scan.Cursor = Cursors.WaitCursor

        'Plot Data Declaration
        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetXData
        Dim MinSignal As Double
        Dim MaxSignal As Double

        'Plot Min and Max
        Dim NumericalMethodsObj = New SPAM.NETNumericalMethods
        ' Lowest and highest come from the input y values before any of them change.
        MinSignal = Spectrum(NumericalMethodsObj.findSmallestElement(Spectrum))
        MaxSignal = Spectrum(NumericalMethodsObj.findLargestElement(Spectrum))

        ' Worked values: a point at the middle of the range gives exp(0) = 1 and stays where it
        ' is. The lowest point maps to about Min + 0.0025 × range and the highest to about Min +
        ' 0.9975 × range, since e^6 ≈ 403.4.
        For i = 0 To UBound(xData)

            ' A flat spectrum (equal lowest and highest value) gives NaN.
            Spectrum(i) = MinSignal + (MaxSignal - MinSignal) / (1 + Math.Exp(6 - 12 * (Spectrum(i) - MinSignal) / (MaxSignal - MinSignal)))

        Next

        ' The output plot is cleared and redrawn with the original x and the new y.
        Scan.ScatterGraph1.Plots(PlotNumberOut).ClearData()
        'Adds processed XY data to a scatter plot
        Scan.ScatterGraph1.Plots(PlotNumberOut).PlotXY(xData, Spectrum)

        If PlotOutVisible Then

            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = True

        Else

            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = False

        End If

        ' Each transform appends a tag ending in a space to the shared PostProcessingLog.
        PostProcessingLog = PostProcessingLog & "SigmoidSquash "

        ' Undo is offered and the nm axis redrawn after every change made here.
        Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        Scan.RefreshNMAxis(CurrentNMAxisColor)
        Scan.ScatterGraph1.Refresh()
        Scan.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Replaces each y of a plot with its square root and writes the result to the output plot: 400
    ''' becomes 20, 2 becomes about 1.414, and a negative value becomes NaN.
    ''' </summary>
    Public Sub SquareRootSquashing(ByVal PlotNumberIn As Integer, ByVal PlotNumberOut As Integer, ByVal PlotOutVisible As Boolean)

        Scan.Cursor = Cursors.WaitCursor

        'Plot Data Declaration
        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetXData
        Dim MinElement As Integer
        Dim MaxElement As Integer

        'Plot Max
        Dim NumericalMethodsObj = New SPAM.NETNumericalMethods
        MinElement = Round(xData(NumericalMethodsObj.findSmallestElement(xData)))
        MaxElement = Round(xData(NumericalMethodsObj.findLargestElement(xData)))

        For i = 0 To UBound(xData)

            Spectrum(i) = Math.Sqrt(Spectrum(i))

        Next

        Scan.ScatterGraph1.Plots(PlotNumberOut).ClearData()
        'Adds processed XY data to a scatter plot
        Scan.ScatterGraph1.Plots(PlotNumberOut).PlotXY(xData, Spectrum)

        If PlotOutVisible Then

            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = True

        Else

            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = False

        End If

        ' Same log, undo and redraw steps as SigmoidSquashing, with its own tag.
        PostProcessingLog = PostProcessingLog & "SquareRootSquash "

        Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        Scan.RefreshNMAxis(CurrentNMAxisColor)
        Scan.ScatterGraph1.Refresh()
        Scan.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Resamples a Scan plot with a cubic spline onto whole-number x from the rounded smallest x to
    ''' the rounded largest x. Example: x from 199.6 to 3200.4 gives the grid 200, 201, … 3200, 3001
    ''' points. Round takes halves to even, so 200.5 becomes 200.
    ''' </summary>
    Public Sub SPAMSPline_to_RamanInteger(ByVal PlotNumberIn As Integer, ByVal PlotNumberOut As Integer, ByVal PlotOutVisible As Boolean)

        Dim SplineY As Double()
        Dim SplineX As Double()

        'Cursor to hourglass.
        Scan.Cursor = Cursors.WaitCursor
        Dim MinElement As Integer
        Dim MaxElement As Integer

        'Intialize spectrum data and global arrays

        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetXData


        Dim NumericalMethodsObj = New SPAM.NETNumericalMethods

        'Find max and min value on x axis
        MinElement = Round(xData(NumericalMethodsObj.findSmallestElement(xData)))
        MaxElement = Round(xData(NumericalMethodsObj.findLargestElement(xData)))

        'Set up data arrays for new ployt

        ReDim SplineX(MaxElement - MinElement)

        'Set up data arrays for snew plot
        For i = 0 To MaxElement - MinElement
            ' Grid index i holds x = MinElement + i, one unit apart.
            SplineX(i) = MinElement + i

        Next i

        ReDim SplineY(MaxElement - MinElement)

        ' cubicSpline returns a new array with one y per grid x, replacing the array sized just
        ' above.
        SplineY = NumericalMethodsObj.cubicSpline(xData, Spectrum, SplineX)


        Scan.ScatterGraph1.Plots(PlotNumberOut).ClearData()
        ' For input plots 6 and 8 the first ten grid points are written with y 0, and spline
        ' values start at index 10, which needs at least ten grid points. Points with x at or
        ' below 0 are left out in both branches.
        If PlotNumberIn = 8 Or PlotNumberIn = 6 Then
            For Z = 0 To 9
                Scan.ScatterGraph1.Plots(PlotNumberOut).PlotXYAppend(SplineX(Z), 0)
            Next
            For i = 10 To UBound(SplineX)
                If SplineX(i) > 0 Then
                    Scan.ScatterGraph1.Plots(PlotNumberOut).PlotXYAppend(SplineX(i), SplineY(i))
                End If
            Next
        Else
            For i = 0 To UBound(SplineX)
                If SplineX(i) > 0 Then
                    Scan.ScatterGraph1.Plots(PlotNumberOut).PlotXYAppend(SplineX(i), SplineY(i))
                End If
            Next
        End If


        If PlotOutVisible Then
            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = True
        Else
            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = False
        End If


        ' No PostProcessingLog entry is made here, unlike SPAMSPline and the FTIR variant.
        Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        Scan.RefreshNMAxis(CurrentNMAxisColor)
        Scan.ScatterGraph1.Refresh()
        Scan.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Uses the same integer grid as SPAMSPline_to_RamanInteger, but the first five output points
    ''' pair grid x with the first five original y values instead of spline values, and no x &gt; 0
    ''' filter applies. It needs at least five input points and five grid points.
    ''' </summary>
    Public Sub SPAMSPline_to_FTIRInteger(ByVal PlotNumberIn As Integer, ByVal PlotNumberOut As Integer, ByVal PlotOutVisible As Boolean)

        Dim SplineY As Double()
        Dim SplineX As Double()

        'Cursor to hourglass.
        Scan.Cursor = Cursors.WaitCursor
        Dim MinElement As Integer
        Dim MaxElement As Integer

        'Intialize spectrum data and global arrays

        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetXData


        Dim NumericalMethodsObj = New SPAM.NETNumericalMethods

        'Find max and min value on x axis
        MinElement = Round(xData(NumericalMethodsObj.findSmallestElement(xData)))
        MaxElement = Round(xData(NumericalMethodsObj.findLargestElement(xData)))

        'Set up data arrays for new ployt

        ReDim SplineX(MaxElement - MinElement)

        'Set up data arrays for snew plot
        For i = 0 To MaxElement - MinElement
            SplineX(i) = MinElement + i

        Next i

        ReDim SplineY(MaxElement - MinElement)

        SplineY = NumericalMethodsObj.cubicSpline(xData, Spectrum, SplineX)


        Scan.ScatterGraph1.Plots(PlotNumberOut).ClearData()
            For i = 0 To 4
                Scan.ScatterGraph1.Plots(PlotNumberOut).PlotXYAppend(SplineX(i), Spectrum(i))
            Next

            For i = 5 To UBound(SplineX)
            Scan.ScatterGraph1.Plots(PlotNumberOut).PlotXYAppend(SplineX(i), SplineY(i))
        Next
        

        If PlotOutVisible Then
            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = True
        Else
            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = False
        End If

        ' Logs "SplineXInt " but, unlike the Raman variant, neither enables undo nor redraws the
        ' nm axis.
        PostProcessingLog = PostProcessingLog & "SplineXInt "

        Scan.ScatterGraph1.Refresh()
        Scan.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same as SPAMSPline_to_FTIRInteger, but on ManagLibRaman's second graph, with no cursor
    ''' change and no log entry.
    ''' </summary>
    Public Sub SPAMSPline_to_FTIRIntegerImport(ByVal PlotNumberIn As Integer, ByVal PlotNumberOut As Integer, ByVal PlotOutVisible As Boolean)

        Dim SplineY As Double()
        Dim SplineX As Double()

        Dim MinElement As Integer
        Dim MaxElement As Integer

        'Intialize spectrum data and global arrays

        Dim Spectrum As Object = ManagLibRaman.ScatterGraph2.Plots(PlotNumberIn).GetYData
        Dim xData As Object = ManagLibRaman.ScatterGraph2.Plots(PlotNumberIn).GetXData


        Dim NumericalMethodsObj = New SPAM.NETNumericalMethods

        'Find max and min value on x axis
        MinElement = Round(xData(NumericalMethodsObj.findSmallestElement(xData)))
        MaxElement = Round(xData(NumericalMethodsObj.findLargestElement(xData)))

        'Set up data arrays for new ployt

        ReDim SplineX(MaxElement - MinElement)

        'Set up data arrays for snew plot
        For i = 0 To MaxElement - MinElement
            SplineX(i) = MinElement + i

        Next i

        ReDim SplineY(MaxElement - MinElement)

        SplineY = NumericalMethodsObj.cubicSpline(xData, Spectrum, SplineX)


        ManagLibRaman.ScatterGraph2.Plots(PlotNumberOut).ClearData()

        For i = 0 To 4
            ManagLibRaman.ScatterGraph2.Plots(PlotNumberOut).PlotXYAppend(SplineX(i), Spectrum(i))
        Next

        For i = 5 To UBound(SplineX)
            ManagLibRaman.ScatterGraph2.Plots(PlotNumberOut).PlotXYAppend(SplineX(i), SplineY(i))
        Next


        If PlotOutVisible Then
            ManagLibRaman.ScatterGraph2.Plots(PlotNumberOut).Visible = True
        Else
            ManagLibRaman.ScatterGraph2.Plots(PlotNumberOut).Visible = False
        End If

        ManagLibRaman.ScatterGraph2.Refresh()

    End Sub

    ''' <summary>
    ''' Integer-grid resampling on ManagLibRaman's second graph with linear instead of cubic
    ''' interpolation. Interpolated values of 70000 or more are left out of the output plot.
    ''' </summary>
    Public Sub SPAMSplineToIntegerAVACSV_Import(ByVal PlotNumberIn As Integer, ByVal PlotNumberOut As Integer, ByVal PlotOutVisible As Boolean)

        Dim SplineY As Double()
        Dim SplineX As Double()

        Dim MinElement As Integer
        Dim MaxElement As Integer
        Dim i As Integer
        'Intialize spectrum data and global arrays

        Dim Spectrum As Object = ManagLibRaman.ScatterGraph2.Plots(PlotNumberIn).GetYData
        Dim xData As Object = ManagLibRaman.ScatterGraph2.Plots(PlotNumberIn).GetXData


        Dim NumericalMethodsObj = New SPAM.NETNumericalMethods

        'Find max and min value on x axis
        MinElement = Round(xData(NumericalMethodsObj.findSmallestElement(xData)))
        MaxElement = Round(xData(NumericalMethodsObj.findLargestElement(xData)))

        'Set up data arrays for new ployt

        ReDim SplineX(MaxElement - MinElement)

        'Set up data arrays for snew plot
        For i = 0 To MaxElement - MinElement
            SplineX(i) = MinElement + i

        Next i

        ReDim SplineY(MaxElement - MinElement)

        SplineY = NumericalMethodsObj.linearSpline(xData, Spectrum, SplineX)


        ManagLibRaman.ScatterGraph2.Plots(PlotNumberOut).ClearData()

        For i = 0 To UBound(SplineX)
            ' Example: grid points whose value is 71234 are skipped, so the plotted x can have
            ' gaps.
            If SplineY(i) < 70000 Then
                ManagLibRaman.ScatterGraph2.Plots(PlotNumberOut).PlotXYAppend(SplineX(i), SplineY(i))
            End If
        Next

        If PlotOutVisible Then
            ManagLibRaman.ScatterGraph2.Plots(PlotNumberOut).Visible = True
        Else
            ManagLibRaman.ScatterGraph2.Plots(PlotNumberOut).Visible = False
        End If

        ManagLibRaman.ScatterGraph2.Refresh()

    End Sub

    ''' <summary>
    ''' Doubles the point density: each gap gets its midpoint, so n points become 2n − 1, and a
    ''' cubic spline through the original points supplies the y values. Example: x 100, 102, 104
    ''' becomes 100, 101, 102, 103, 104.
    ''' </summary>
    Public Sub SPAMSPline(ByVal PlotNumberIn As Integer, ByVal PlotNumberOut As Integer, ByVal PlotOutVisible As Boolean)

        Dim SplineX As Double()
        Dim SplineY As Double()

        'Cursor to hourglass.
        Scan.Cursor = Cursors.WaitCursor

        'Intialize spectrum data and global arrays

        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetXData

        ReDim SplineX(UBound(xData) * 2)

        For i = 0 To UBound(xData) - 1
            SplineX(i * 2) = xData(i)
            ' The loop stops one short so that i + 1 stays in range, and the last original x is
            ' placed after it.
            SplineX(i * 2 + 1) = (xData(i) + xData(i + 1)) / 2
        Next i
        SplineX(UBound(xData) * 2) = xData(UBound(xData))

        Dim NumericalMethodsObj As New SPAM.NETNumericalMethods

        ReDim SplineY(UBound(xData) * 2)

        SplineY = NumericalMethodsObj.cubicSpline(xData, Spectrum, SplineX)
        Scan.ScatterGraph1.Plots(PlotNumberOut).ClearData()

        For i = 0 To UBound(SplineX)
            ' Points at x of 0 or less are skipped.
            If SplineX(i) > 0 Then

                Scan.ScatterGraph1.Plots(PlotNumberOut).PlotXYAppend(SplineX(i), SplineY(i))

            End If
        Next


        If PlotOutVisible Then
            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = True
        Else
            Scan.ScatterGraph1.Plots(PlotNumberOut).Visible = False

        End If

        ' Logs "Spline " once per call, so repeated calls add repeated tags.
        PostProcessingLog = PostProcessingLog & "Spline "

        Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = True
        Scan.RefreshNMAxis(CurrentNMAxisColor)
        Scan.ScatterGraph1.Refresh()
        Scan.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Resamples Calibration2's plot 0 with a cubic spline onto a 0.1 grid from 1288.8 to 1363.8
    ''' and replaces that plot with the result.
    ''' </summary>
    Public Sub SPAMSPline_for_calib()


        Dim SplineX As Double()
        Dim SplineY As Double()

        'Intialize spectrum data and global arrays

        Dim Spectrum As Object = Calibration2.ScatterGraph1.Plots(0).GetYData
        Dim xData As Object = Calibration2.ScatterGraph1.Plots(0).GetXData


        Dim NumericalMethodsObj As New SPAM.NETNumericalMethods

        ' There are 4401 slots for about 751 grid values. The rest keep 0, and the x > 0 test
        ' below keeps them off the plot.
        ReDim SplineX(4400)
        Dim k As Integer = 0

        ' X is a Double stepped by 0.1, so rounding in the repeated additions decides whether
        ' 1363.8 itself is reached.
        For X = 1288.8 To 1363.8 Step 0.1
            SplineX(k) = X
            k += 1
        Next X

        ReDim SplineY(440)

        SplineY = NumericalMethodsObj.cubicSpline(xData, Spectrum, SplineX)
        Calibration2.ScatterGraph1.Plots(0).ClearData()

        For i = 0 To UBound(SplineX)
            If SplineX(i) > 0 Then

                Calibration2.ScatterGraph1.Plots(0).PlotXYAppend(SplineX(i), SplineY(i))

            End If
        Next


        Calibration2.ScatterGraph1.Refresh()

    End Sub

    ''' <summary>
    ''' Copies the points inside the visible x range onto scratch plot 5 and runs BkgCorr on it. Two
    ''' SPAMSPline passes then raise its density from n to 4n − 3 points, the largest y goes into
    ''' Sum, and a SpectrumPeak object is built from the result. Each SPAMSPline call also logs
    ''' "Spline " and enables undo.
    ''' </summary>
    Public Sub SPAMPeak(ByVal PlotNumberIn As Integer)
        'It select only data within the x-axis range
        Dim Sum As Double


        Dim XAxisMin As Double = Scan.ScatterGraph1.XAxes(0).Range.Minimum
        Dim XAxisMax As Double = Scan.ScatterGraph1.XAxes(0).Range.Maximum

        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetXData

        Scan.ScatterGraph1.Plots(5).ClearData()

        Dim xSource() As Object
        Dim ySource() As Object

        For i = 0 To UBound(xData)

            If xData(i) >= XAxisMin And xData(i) <= XAxisMax Then

                ' ReDim Preserve uses the source index, so the arrays grow to the last in-range
                ' index, and slots before the first in-range point stay Nothing.
                ReDim Preserve xSource(i)

                ReDim Preserve ySource(i)

                xSource(i) = xData(i)

                ySource(i) = Spectrum(i)

                Scan.ScatterGraph1.Plots(5).PlotXYAppend(xSource(i), ySource(i))

            End If

        Next

        Scan.ScatterGraph1.Plots(5).Visible = True
        BkgCorr(5)
        Scan.ScatterGraph1.Plots(5).Visible = True
        SPAMSPline(5, 5, True)
        SPAMSPline(5, 5, True)

        Dim Spectrum2 As Object = Scan.ScatterGraph1.Plots(5).GetYData
        Dim xData2 As Object = Scan.ScatterGraph1.Plots(5).GetXData

        ' Sum ends as the largest y of the processed plot, or 0 if no value is positive.
        Sum = 0
        For i = 0 To UBound(Spectrum2)
            If Spectrum2(i) > Sum Then
                Sum = Spectrum2(i)
            End If
        Next



        Dim LocalSpline As New SPAM.NETSpectralMath
        Dim LocalPeak As New SPAM.NETSpectrumPeak
        ' Called with 0 as its first argument and the twice-splined plot 5 data.
        LocalPeak = LocalSpline.createSpectrumPeakObject(0, xData2, Spectrum2)

    End Sub

    ''' <summary>
    ''' Runs the SPAM peak finder over a Scan plot and builds a SpectrumPeak object for each
    ''' reported peak; nothing is drawn or stored. The threshold is 20% of the largest loaded y, so
    ''' a maximum of 5000 gives 1000.
    ''' </summary>
    Public Sub CalculateFTIRPeak(ByVal PlotNumberIn As Integer)
        Dim Threshold As Double = 0
        Dim CurrentPeakMaxSignal As Double
        Dim i As Integer
        Dim Peak As Double
        Dim peak_start_entry As Double
        Dim Order As Integer

        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetXData

        Dim SpectralMathObj As New SPAM.NETSpectralMath

        Peak = 1


        Dim Finder As SPAM.NETAdvancedPeakFinding = SpectralMathObj.createAdvancedPeakFindingObject()

        Finder.allocateBuffers(UBound(xData) - 1)


        For i = 0 To UBound(xData) - 1
            Finder.setBufferElements(i, Spectrum(i), xData(i))

            ' Threshold gathers the largest loaded y, starting from 0, during the same loop that
            ' fills the buffers.
            If Spectrum(i) > Threshold Then
                Threshold = Spectrum(i)
            End If

        Next

        peak_start_entry = xData(0)
        Order = 3
        Do Until Peak <= 0

            Peak = Finder.getNextPeakWavelength(peak_start_entry, Order, Threshold / 100 * 20) 'This threshold determines where to stop the peak search in relation to max signal

            ' Also built for the final result of 0 or less, because the loop test comes after this
            ' line.
            Dim Tester As SPAM.NETSpectrumPeak = SpectralMathObj.createSpectrumPeakObject(Peak, xData, Spectrum)


            ' The next search begins one x unit past the peak, not 0.1 as in the marking routines.
            peak_start_entry = Peak + 1

        Loop

    End Sub

    ''' <summary>
    ''' Copies the visible part of a Scan plot to plot 5, runs BkgCorr, and resamples the result
    ''' onto a 0.1 grid with a cubic spline. It then marks peaks on plot 5 through SPAMFindPeaks
    ''' with ScaleIn and ScaleOut 2, so x stays unconverted and captions show x to one decimal.
    ''' </summary>
    Public Sub SPAMPeakAnalysis(ByVal PlotNumberIn As Integer)

        Dim Spectrum As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetYData
        Dim xData As Object = Scan.ScatterGraph1.Plots(PlotNumberIn).GetXData



        Scan.ScatterGraph1.Plots(5).ClearData()


        Dim XAxisMin As Double = Scan.ScatterGraph1.XAxes(0).Range.Minimum
        Dim XAxisMax As Double = Scan.ScatterGraph1.XAxes(0).Range.Maximum

        For i = 0 To UBound(xData)

            If xData(i) >= XAxisMin And xData(i) <= XAxisMax Then

                ' Points are appended in source order, with inclusive bounds.
                Scan.ScatterGraph1.Plots(5).PlotXYAppend(xData(i), Spectrum(i))

            End If

        Next

        BkgCorr(5)
        Scan.ScatterGraph1.Plots(5).Visible = True


        'Create NM axis data and store in DataArray() for optimized performance with the spline function

        Dim DisplayRange As Double

        Dim DeltaNM As Double

        Dim DataCount As Integer = 0

        Dim DataArray(Max(10000, CInt((XAxisMax - XAxisMin) * 10) + 1)) As Double

        ' The grid steps by 0.1 across the axis range, with at least 10001 slots; for example,
        ' 400–450 gives 501 points.
        For DeltaNM = XAxisMin To XAxisMax Step 0.1

            DataArray(DataCount) = DeltaNM

            DataCount += 1

        Next

        ' Read back after BkgCorr, so the spline is fitted to the corrected data.
        Dim unsplined As Object = Scan.ScatterGraph1.Plots(5).GetYData
        Dim unsplinedX As Object = Scan.ScatterGraph1.Plots(5).GetXData

        'Determine spline
        Dim NumericalMethodsObj As New SPAM.NETNumericalMethods

        Dim Spline() As Double
        ReDim Spline(10000)


        ' The spline is evaluated at every DataArray slot, including the zero-filled ones past
        ' DataCount.
        Spline = NumericalMethodsObj.cubicSpline(unsplinedX, unsplined, DataArray)
        Scan.ScatterGraph1.Plots(5).ClearData()


        For i = 0 To UBound(DataArray)
            ' Only positive spline values are plotted, so fits at or below zero leave gaps, and
            ' the unused zero-x slots appear only where their fitted y is above 0.
            If Spline(i) > 0 Then
                Scan.ScatterGraph1.Plots(5).PlotXYAppend(DataArray(i), Spline(i))
            End If
        Next

        Scan.ScatterGraph1.Refresh()

        ' ScaleIn 2 keeps the grid x as it is, and the markers sit at those x values.
        SPAMFindPeaks(5, 2, 2)

    End Sub

End Module
