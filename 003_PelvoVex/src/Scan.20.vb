Imports System.Threading
Imports NationalInstruments.UI
Imports System
Imports NationalInstruments.UI.WindowsForms
Imports System.IO

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Dim StartOffset As DateTime
    Dim EndOffset As DateTime

    Sub FindPeaks(ScaleType As Integer, Optional PlotNumber As Integer = 0) 'ScaleType:1=cm-1, 2=nm, 3=cambiato string
        'NOTE: RequireDLL: tempA, tempB saved in \Tools
        Me.Cursor = Cursors.WaitCursor
        Dim SensorImageX As Object = ScatterGraph1.Plots(PlotNumber).GetYData
        Dim SensorImageX_DataX As Object = ScatterGraph1.Plots(PlotNumber).GetXData
        Dim objWriter As System.IO.TextWriter = File.CreateText(App_Path() & "\Tools\tempA.txt") 'salvo su file il piano corrente
        If LabelHW.Text = "PelvoVexSG" Then
            ' The "start,step" header assumes even spacing from the first two points. For example,
            ' 200 and 200.5 give "200,0.5".
            objWriter.WriteLine(SensorImageX_DataX(0) & "," & SensorImageX_DataX(1) - SensorImageX_DataX(0))
        End If
        For i As Integer = 0 To UBound(SensorImageX)
            objWriter.WriteLine(SensorImageX(i))
        Next
        objWriter.Close()
        Dim oThread As New Thread(AddressOf GETDIF2)         'passo il piano corrente alla funzione GETDIF2
        oThread.Start()                                     'funzione che mi legge il background e calcola la derivata seconda 2 punti
        ' The helper thread is joined before its output is read, and if
        ' tempB is not there the whole block is skipped.
        oThread.Join()
        If File.Exists(App_Path() & "\Tools\tempB.txt") Then
            ScatterGraph1.Plots(5).ClearData()
            Dim ProvaBackground As String() = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            Dim ProvaCounter As Integer = 0
            GetMax()
            For Each line As String In ProvaBackground                           'line contains current line string
                ' The first line of tempB is skipped, so line k maps to X index k-1.
                If ProvaCounter > 0 Then
                    ' Only negative values are kept and positive ones become 0. The next pass
                    ' turns the negatives into positive peaks.
                    If CDbl(line) <= 0 Then
                        ScatterGraph1.Plots(5).PlotXYAppend(SensorImageX_DataX(ProvaCounter - 1), CDbl(line))
                    Else
                        ScatterGraph1.Plots(5).PlotXYAppend(SensorImageX_DataX(ProvaCounter - 1), 0.0)
                    End If

                End If
                ProvaCounter += 1
            Next
            SensorImageX = ScatterGraph1.Plots(5).GetYData
            SensorImageX_DataX = ScatterGraph1.Plots(5).GetXData

            ScatterGraph1.Plots(5).ClearData()                                    'faccio il valore assoluto dei valori negativi della derivata
            For i As Integer = 0 To UBound(SensorImageX_DataX)
                ScatterGraph1.Plots(5).PlotXYAppend(SensorImageX_DataX(i), Math.Abs(CDbl(SensorImageX(i))))
            Next
            SensorImageX = ScatterGraph1.Plots(5).GetYData                            'faccio il self scale per il disegno della derivata
            SensorImageX_DataX = ScatterGraph1.Plots(5).GetXData

            Dim MaxValue As Double = 0                                          'calcolo il max della derivata
            For i As Integer = 0 To UBound(SensorImageX)
                If SensorImageX(i) > MaxValue Then MaxValue = SensorImageX(i)
            Next
            ' This scales the curve to the spectrum height. For example, a CurrentSpectrumMax of
            ' 40000 over a MaxValue of 200 gives a factor of 200.
            Dim ScaleFactor As Double = CurrentSpectrumMax / MaxValue
            ScatterGraph1.Plots(5).ClearData()                                    'azzero la derivata
            For i As Integer = 0 To UBound(SensorImageX)
                SensorImageX(i) = SensorImageX(i) * ScaleFactor                 'imposto il self scale della derivata
                ScatterGraph1.Plots(5).PlotXYAppend(SensorImageX_DataX(i), SensorImageX(i))    'ridisegno la derivata 
            Next


        End If
        Dim myPath As String = App_Path() & "\Tools\tempB.txt"
        ' Removing tempB here means the check below sees only the file written by GETDIF.
        If File.Exists(myPath) Then File.Delete(myPath)
        ScatterGraph1.Cursors(0).Visible = False
        CursorLabel.Visible = False
        ScatterGraph1.Plots(5).Visible = True
        ScatterGraph1.InteractionMode = CType(128, GraphInteractionModes)
        ScatterGraph1.InteractionModeDefault = CType(3, GraphDefaultInteractionMode)
        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False

        GetMax()
        Dim logger As Double = 0
        Dim LineCounter As Integer = 1
        Dim KneePointsWL(1) As Double
        Dim KneePointsWLI(1) As Double
        Dim Prova As Object = 0
        Dim ps As Object = ScatterGraph1.Plots(5).GetYData
        ' The last point is left out of the maximum.
        For i As Integer = 0 To UBound(ps) - 1
            If ps(i) > Prova Then Prova = ps(i)
        Next
        SensorImageX = ScatterGraph1.Plots(5).GetYData                                'identifico i knee points
        Dim si As Object = ScatterGraph1.Plots(0).GetYData
        SensorImageX_DataX = ScatterGraph1.Plots(5).GetXData
        For i As Integer = 0 To UBound(SensorImageX)
            If SensorImageX(i) > logger Then
                ' LineCounter equals i+1 here. The arrays grow only on rising points, so the slots
                ' skipped in between stay 0 and are passed over later.
                ReDim Preserve KneePointsWL(LineCounter)
                ReDim Preserve KneePointsWLI(LineCounter)
                Dim PTH As Integer = 100
                If SoftwareMode = "UVN" Then PTH = 50

                ' The point must exceed Prova/PTH. With a derivative maximum of 5000 that means
                ' above 50, or above 100 in UVN mode.
                If SensorImageX(i) * PTH > Prova Then                      'solo nei picchi che si vedono mi piazzo dei marker, quelli piccoli e non visibili no
                    KneePointsWL(LineCounter) = SensorImageX_DataX(i)
                    ' The label height is taken from plot 0, two points after the knee.
                    KneePointsWLI(LineCounter) = si(Math.Min(i + 2, UBound(si)))
                    ' Each rising point clears the slot before it, so in a run of rising values
                    ' only the last one stays as a knee point.
                    KneePointsWL(LineCounter - 1) = 0                          'se sono in un picco metto a zero il punto prima per disabilitare i picchi successivi
                Else
                    KneePointsWL(LineCounter) = 0
                End If
            End If
            LineCounter += 1
            logger = SensorImageX(i)
        Next
        SensorImageX = ScatterGraph1.Plots(5).GetYData
        SensorImageX_DataX = ScatterGraph1.Plots(5).GetXData

        'calcolo esatto del picco native algorithm
        Dim objWriter2 As System.IO.TextWriter = File.CreateText(App_Path() & "\Tools\tempA.txt") 'salvo su file il piano corrente
        ' Here the header is written whatever the hardware label is.
        objWriter2.WriteLine(SensorImageX_DataX(0) & "," & SensorImageX_DataX(1) - SensorImageX_DataX(0))
        For i As Integer = 0 To UBound(SensorImageX)
            objWriter2.WriteLine(SensorImageX(i))
        Next
        objWriter2.Close()
        Dim oThread2 As New Thread(AddressOf GETDIF)         'passo il piano corrente alla funzione GETDIF
        oThread2.Start()                                     'funzione che mi legge il background e calcola la derivata seconda 2 punti
        oThread2.Join()
        If File.Exists(App_Path() & "\Tools\tempB.txt") Then
            ScatterGraph1.Plots(5).ClearData()
            Dim ProvaBackground As String() = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            Dim ProvaCounter As Integer = 0
            GetMax()
            For Each line As String In ProvaBackground                           'line contains current line string
                If ProvaCounter > 0 Then

                    ScatterGraph1.Plots(5).PlotXYAppend(SensorImageX_DataX(ProvaCounter - 1), CDbl(line))
                Else
                End If
                ProvaCounter += 1
            Next
        End If
        ' PelvoVexSG data is not smoothed.
        If LabelHW.Text <> "PelvoVexSG" Then
            If SoftwareMode = "UVN" Then
                SavGolSmooth(5, 11, True)
            Else
                SavGolSmooth(5, 2, True)
            End If

        End If

        SensorImageX = ScatterGraph1.Plots(5).GetYData                                  'identifico i picchi con il metodo tangente
        ' Padding to 10001 entries keeps the reads at Xcenter+5 inside the array, and the added
        ' entries read as 0. Longer data is cut to 10001 points.
        ReDim Preserve SensorImageX(10000)
        ClearPeakFinds()
        ' At most 5001 labels fit.
        Dim myAnnotation(5000) As NationalInstruments.UI.XYPointAnnotation
        Dim AnnotationCounter As Integer = 0
        ' Every knee slot is read.
        For i As Integer = 0 To UBound(KneePointsWL)
            If KneePointsWL(i) <> 0 Then
                Dim x1 As Double = 0
                Dim x2, xmid, y1, y2, m, q As Double
                Dim y11 As Double = 0
                Dim Xcenter As Integer
                Dim Xleft As Integer = 0
                Dim Xright As Integer = 0
                ' Xcenter ends as the last index whose X exactly equals the knee position. The
                ' last five points are not searched.
                For s As Integer = 0 To UBound(SensorImageX_DataX) - 5           'trovo il cursore
                    If SensorImageX_DataX(s) = KneePointsWL(i) Then Xcenter = s
                Next
                ' This looks from two points before to five after for the first negative value,
                ' where the curve has crossed zero.
                For s As Integer = Xcenter - 2 To Xcenter + 5
                    If s < 0 Then s = 1
                    If s + 2 > UBound(SensorImageX_DataX) Then Exit For
                    If SensorImageX(s) < 0 Then
                        x1 = SensorImageX_DataX(s + 2)      'trovo i punti della retta di picco
                        Xleft = s
                        y11 = SensorImageX_DataX(s + 1)
                        Xright = s - 1
                        If Xright <= 0 Then Xright = 1
                        Exit For
                    End If
                Next
                ' The y values at Xright and Xleft (s-1 and s) are paired with the x values at s+1
                ' and s+2, two points later.
                x2 = y11 : xmid = x1 : y1 = SensorImageX(Xright) : y2 = SensorImageX(Xleft)       'retta passante per due punti
                ' This is the zero crossing of the line through the two points. For example, y1=4
                ' at x2=100 and y2=-2 at xmid=102 give m=-3, q=304 and absc of about 101.33.
                m = (y2 - y1) / (xmid - x2)
                q = y1 - m * x2
                Dim absc As Double = -q / m                                'azzero la retta e trovo il picco
                If Double.IsNaN(absc) Then Continue For
                myAnnotation(AnnotationCounter) = XyPointAnnotation1.Clone()
                myAnnotation(AnnotationCounter).Visible = True
                myAnnotation(AnnotationCounter).Tag = "PeakFind"
                myAnnotation(AnnotationCounter).SetPosition(absc, KneePointsWLI(i))
                ' ScaleType 1 labels whole wavenumbers and 3 shows the X value as nm. Any other
                ' value is converted using the laser wavelength.
                If ScaleType = 1 Then
                    myAnnotation(AnnotationCounter).Caption = Format(absc, "0")
                ElseIf ScaleType = 3 Then
                    myAnnotation(AnnotationCounter).Caption = Format(absc, "0.0") & "nm"
                Else
                    myAnnotation(AnnotationCounter).Caption = Format(GetWavelengthScale(CurrentSpectrumLaserWavelength, absc), "0.0") & "nm"
                End If
                ScatterGraph1.Annotations.Add(myAnnotation(AnnotationCounter))
                If KneePointsWLI(i) < 1000 Then
                    myAnnotation(AnnotationCounter).CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -15, -34)
                Else
                    myAnnotation(AnnotationCounter).CaptionAlignment = New AnnotationCaptionAlignment(BoundsAlignment.None, -18, -34)
                End If
                AnnotationCounter += 1
            End If

        Next
        Dim myPath2 As String = App_Path() & "\Tools\tempA.txt"
        If File.Exists(myPath2) Then File.Delete(myPath2)
        If File.Exists(myPath) Then File.Delete(myPath)
        ScatterGraph1.Plots(5).Visible = False
        RefreshNMAxis(CurrentNMAxisColor, False)
        ScatterGraph1.Refresh()
        Me.Cursor = Cursors.Default
    End Sub
End Class
