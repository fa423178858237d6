Option Strict Off
Option Explicit On

Imports ADODB
Imports NationalInstruments.UI
Imports System.IO
Imports NationalInstruments.UI.WindowsForms
Imports Microsoft.Win32
Imports Thorlabs.PM100D.Interop
Imports NETSPAM
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Net.Mail

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

#Region "FTIR"

    'FTIR

#Region "Calibration Fingerprints"


    Public Sub FTIR_Emerald_Natural()



        ' Earlier snapshots and peak labels are removed first, so only this view's labels remain.
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()

        'set spectrum to FTIR
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim yDataFTIR, xDataFTIR As Object, yMaxFTIR As Double, yMinFTIR As Double, lMinX As Integer, lMaxX As Integer


        ' Plot 5 must already hold the FTIR spectrum. Its data is read late-bound as Object, which
        ' relies on Option Strict Off.
        yDataFTIR = ScatterGraph1.Plots(5).GetYData
        xDataFTIR = ScatterGraph1.Plots(5).GetXData

        yMaxFTIR = 0
        yMinFTIR = 100000000000.0#
        lMinX = 2200
        lMaxX = 5700
        ' In this loop yMaxFTIR collects the largest y and yMinFTIR the smallest y between 2200
        ' and 5700. If no point falls in that range, both keep their starting values of 0 and
        ' 1E11.
        For l As Integer = 0 To UBound(xDataFTIR) Step 1
            If xDataFTIR(l) <= lMaxX And xDataFTIR(l) >= lMinX Then
                If yMaxFTIR < yDataFTIR(l) Then yMaxFTIR = yDataFTIR(l) 'find max y in range
                If yDataFTIR(l) < yMinFTIR Then yMinFTIR = yDataFTIR(l) 'find min y in range
            End If
        Next
        With ScatterGraph1
            ' Animation is switched on only for this one zoom and then switched back off.
            .ZoomAnimation = True
            ' The zoom height is the range's max minus min, plus 20% headroom. For example, min
            ' 0.1 and max 0.6 give a height of 0.6, so the view runs from 0.1 to 0.7. The width is
            ' always 3500.
            .ZoomXY(ScatterGraph1.Plots(0), lMinX, yMinFTIR, lMaxX - lMinX, (yMaxFTIR - yMinFTIR) * 1.2)
            .ZoomAnimation = False
        End With

        'annotate
        For l As Integer = 0 To UBound(xDataFTIR) Step 1
            ' These labels need an exact match on x. A spectrum whose points don't land exactly on
            ' these wavenumbers gets no labels.
            If xDataFTIR(l) = 4200 Then ModuleFTIR.FTIR_DrawAnnotationMinor(xDataFTIR(l), yDataFTIR(l), "Nat (shoulder)", FTIRAnnotationColor, 1, 0, 0, True) 'natural
            If xDataFTIR(l) = 2290 Then ModuleFTIR.FTIR_DrawAnnotationMinor(xDataFTIR(l), yDataFTIR(l), "Nat (or Tairus)", FTIRAnnotationColor, 1, 0, 0, True)
            If xDataFTIR(l) = 2340 Then ModuleFTIR.FTIR_DrawAnnotationMinor(xDataFTIR(l), yDataFTIR(l), "Nat", FTIRAnnotationColor, 1, 0, 0, True)
            If xDataFTIR(l) = 2358 Then ModuleFTIR.FTIR_DrawAnnotationMinor(xDataFTIR(l), yDataFTIR(l), "CO₂ Nat (or Tairus)", FTIRAnnotationColor, 1, 0, 0, True)
            If xDataFTIR(l) = 2672 Then ModuleFTIR.FTIR_DrawAnnotationMinor(xDataFTIR(l), yDataFTIR(l), "Deuterium, Nat", FTIRAnnotationColor, 1, 0, 0, True) 'dodgy
            If xDataFTIR(l) = 2641 Then ModuleFTIR.FTIR_DrawAnnotationMinor(xDataFTIR(l), yDataFTIR(l), "Deuterium, Nat", FTIRAnnotationColor, 1, 0, 0, True)
            If xDataFTIR(l) = 2685 Then ModuleFTIR.FTIR_DrawAnnotationMinor(xDataFTIR(l), yDataFTIR(l), "Deuterium, Nat", FTIRAnnotationColor, 1, 0, 0, True)

            If xDataFTIR(l) = 2849 Then ModuleFTIR.FTIR_DrawAnnotationMinor(xDataFTIR(l), yDataFTIR(l), "skin oil", FTIRFingerprintColor, 1, 0, 0, True) 'sh05 white paper
            If xDataFTIR(l) = 2918 Then ModuleFTIR.FTIR_DrawAnnotationMinor(xDataFTIR(l), yDataFTIR(l), "skin oil", FTIRFingerprintColor, 1, 0, 0, True)

        Next

    End Sub


#End Region

#Region "Snapshots"



    Public Function FTIR_OpenRef(ByVal RefID As Integer, ByRef PlotName As String, ByVal PlotColor As String, Optional MinY As Double = 0, Optional MaxY As Double = 0, Optional MinX As Double = 0, Optional MaxX As Double = 15000) As Integer


        'S03 new db 2021

        'Uses new database to open a reference file

        'This should be very similar to PeakFinder, but without the peakfinding bit


        Dim conn As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim c2 As Integer
        Dim SQL As String, XArray() As Double, YArray() As Double, YCpsCorrectionMultiplier As Double, YMaxMax As Double
        Dim linecolor As System.Drawing.Color
        Dim NewNewPlot As ScatterPlot
        Dim peakCollectionIdx As Integer


        'Open db connection
        conn = New ADODB.Connection
        conn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        conn.Open()


        'select
        'have to only select the relevant spectrumID, otherwise you get a huge xy array
        Try
        rs = New ADODB.Recordset
        ' A client-side cursor gives an exact RecordCount, and the ReDim below sizes both arrays
        ' from it.
        rs.CursorLocation = CursorLocationEnum.adUseClient
        rs.CursorType = CursorTypeEnum.adOpenKeyset
        rs.LockType = LockTypeEnum.adLockReadOnly

        ' ORDER BY WaveNumber makes XArray ascend, and the x range limits how many rows come back.
        SQL = "SELECT * FROM RamanDataBS WHERE SpectrumID=" & RefID & " AND WaveNumber BETWEEN " & MinX & " AND " & MaxX & " ORDER BY WaveNumber"

        rs.Open(SQL, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        ReDim XArray(rs.RecordCount - 1), YArray(rs.RecordCount - 1)

        YCpsCorrectionMultiplier = 1 'make the 20sec spectra (frequency x20) the same height
        YMaxMax = 0 'find the max y value in the whole dataset (same for all rows now, thanks to the stored procedure)

        ' When MaxY is zero the counts are used as stored. Otherwise every point is scaled by one
        ' factor so the tallest Count equals MaxY. For example, a tallest Count of 2000 with MaxY
        ' 1 gives a factor of 0.0005.
        If MaxY <> 0 Then
            Do Until rs.EOF 'for normalising, has to have a constant multiplier though (normal) or it would warp the graph
                If rs.Fields("Count").Value > YMaxMax Then YMaxMax = rs.Fields("Count").Value
                rs.MoveNext()
            Loop
            ' The rewind is needed because the copy loop below reads from the first row again.
            rs.MoveFirst()

            YCpsCorrectionMultiplier = MaxY / YMaxMax

        End If


        c2 = 0
        Do Until rs.EOF

            XArray(c2) = rs.Fields("WaveNumber").Value
            YArray(c2) = rs.Fields("Count").Value * YCpsCorrectionMultiplier

            c2 = c2 + 1
            rs.MoveNext()

        Loop

        'Clear and Redefine Plot#1
        ScatterGraph1.Plots(1).ClearData()
        ' Plot 1 is only staging. It is filled here, cloned, and emptied again, so it holds no
        ' data once this returns.
        ScatterGraph1.Plots(1).PlotXYAppend(XArray, YArray)


        'Copy Plot#1 and Move it to Next Custom Plot
        NewNewPlot = ScatterGraph1.Plots(1).Clone()
        ' The axes are set explicitly so the overlay shares plot 1's scales.
        NewNewPlot.XAxis = ScatterGraph1.Plots(1).XAxis
        NewNewPlot.YAxis = ScatterGraph1.Plots(1).YAxis
        NewNewPlot.Visible = True
        ScatterGraph1.Plots.Add(NewNewPlot)

        'set colour
        ScatterGraph1.Plots(ScatterGraph1.Plots.Count - 1).LineColor = System.Drawing.ColorTranslator.FromHtml(PlotColor)

        'finally mark plot as a snapshot
        peakCollectionIdx = ScatterGraph1.Plots.Count - 1

        ' CustomSnapShots is keyed by plot index. Column 0 holds the flag, column 1 the colour and
        ' column 2 the name, so it must have room for every plot index.
        CustomSnapShots(peakCollectionIdx, 0) = True
        CustomSnapShots(peakCollectionIdx, 2) = PlotName
        CustomSnapShots(peakCollectionIdx, 1) = System.Drawing.ColorTranslator.FromHtml(PlotColor)


        'Clear Once Again Just To Be Safe
        ScatterGraph1.Plots(1).ClearData()


        'close db
        Finally
        If rs IsNot Nothing AndAlso rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
        conn.Close()
        End Try

        'refresh snapshot annotations, checkboxes, etc
        RefreshSnapShotAnnotations()


        ' Callers get back the plot index of the new overlay.
        FTIR_OpenRef = peakCollectionIdx


    End Function

#End Region

#End Region

#Region "Absorbance"


    ''' <summary>
    ''' This matches FTIR_OpenRef line for line and reads the same RamanDataBS table, so a change to
    ''' one should be copied to the other.
    ''' </summary>
    Function ABS_Openref(ByVal RefID As Integer, ByRef PlotName As String, ByVal PlotColor As String, Optional MinY As Double = 0, Optional MaxY As Double = 0, Optional MinX As Double = 0, Optional MaxX As Double = 15000) As Integer


        'S03 new db 2021

        'Uses new database to open a reference file

        'This should be very similar to PeakFinder, but without the peakfinding bit


        Dim conn As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim c2 As Integer
        Dim SQL As String, XArray() As Double, YArray() As Double, YCpsCorrectionMultiplier As Double, YMaxMax As Double
        Dim linecolor As System.Drawing.Color
        Dim NewNewPlot As ScatterPlot
        Dim peakCollectionIdx As Integer


        'Open db connection
        conn = New ADODB.Connection
        conn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        conn.Open()


        'select
        'have to only select the relevant spectrumID, otherwise you get a huge xy array
        Try
        rs = New ADODB.Recordset
        rs.CursorLocation = CursorLocationEnum.adUseClient
        rs.CursorType = CursorTypeEnum.adOpenKeyset
        rs.LockType = LockTypeEnum.adLockReadOnly

        SQL = "SELECT * FROM RamanDataBS WHERE SpectrumID=" & RefID & " AND WaveNumber BETWEEN " & MinX & " AND " & MaxX & " ORDER BY WaveNumber"

        rs.Open(SQL, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        ReDim XArray(rs.RecordCount - 1), YArray(rs.RecordCount - 1)

        YCpsCorrectionMultiplier = 1 'make the 20sec spectra (frequency x20) the same height
        YMaxMax = 0 'find the max y value in the whole dataset (same for all rows now, thanks to the stored procedure)

        If MaxY <> 0 Then
            Do Until rs.EOF 'for normalising, has to have a constant multiplier though (normal) or it would warp the graph
                If rs.Fields("Count").Value > YMaxMax Then YMaxMax = rs.Fields("Count").Value
                rs.MoveNext()
            Loop
            rs.MoveFirst()

            YCpsCorrectionMultiplier = MaxY / YMaxMax

        End If


        c2 = 0
        Do Until rs.EOF

            XArray(c2) = rs.Fields("WaveNumber").Value
            YArray(c2) = rs.Fields("Count").Value * YCpsCorrectionMultiplier

            c2 = c2 + 1
            rs.MoveNext()

        Loop

        'Clear and Redefine Plot#1
        ScatterGraph1.Plots(1).ClearData()
        ScatterGraph1.Plots(1).PlotXYAppend(XArray, YArray)


        'Copy Plot#1 and Move it to Next Custom Plot
        NewNewPlot = ScatterGraph1.Plots(1).Clone()
        NewNewPlot.XAxis = ScatterGraph1.Plots(1).XAxis
        NewNewPlot.YAxis = ScatterGraph1.Plots(1).YAxis
        NewNewPlot.Visible = True
        ScatterGraph1.Plots.Add(NewNewPlot)

        'set colour
        ScatterGraph1.Plots(ScatterGraph1.Plots.Count - 1).LineColor = System.Drawing.ColorTranslator.FromHtml(PlotColor)

        'finally mark plot as a snapshot
        peakCollectionIdx = ScatterGraph1.Plots.Count - 1

        CustomSnapShots(peakCollectionIdx, 0) = True
        CustomSnapShots(peakCollectionIdx, 2) = PlotName
        CustomSnapShots(peakCollectionIdx, 1) = System.Drawing.ColorTranslator.FromHtml(PlotColor)


        'Clear Once Again Just To Be Safe
        ScatterGraph1.Plots(1).ClearData()


        'close db
        Finally
        If rs IsNot Nothing AndAlso rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
        conn.Close()
        End Try

        'refresh snapshot annotations, checkboxes, etc
        RefreshSnapShotAnnotations()


        ABS_Openref = peakCollectionIdx


    End Function


#End Region

End Class
