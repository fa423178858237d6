' Helpers for the Scan form and its ScatterGraph1 chart: they recolor and reset labels, turn the
' spectrum in plot 1 into a new snapshot plot, and min-max normalize a plot. Normalizing passes
' the data through plot 5 as scratch space. Snapshots share the CustomSnapShots table, indexed by
' plot position: column 0 marks the slot as used, column 1 holds its line color and column 2 its
' caption. RefreshNMAxisLocked stays True while a snapshot is built, and PostProcessingLog
' collects normalization steps until CleanFileMetaData empties it. Other helpers clear match
' columns in an Access database, compare two files by MD5 hash, test web access and add a default
' ini key.
Option Strict Off
Option Explicit On

Partial Module Module1

    ''' <summary>
    ''' Every listed control is set on each call, so this puts the whole group back to one fixed
    ''' scheme: the first group chartreuse, the rest white and the links light blue.
    ''' </summary>
    Public Sub ChartreuseLabelSet()
        Scan.Label14.ForeColor = Color.Chartreuse
        Scan.Label22.ForeColor = Color.Chartreuse
        Scan.Label15.ForeColor = Color.Chartreuse
        Scan.Label16.ForeColor = Color.Chartreuse
        Scan.Label18.ForeColor = Color.Chartreuse
        Scan.Label72.ForeColor = Color.Chartreuse
        Scan.Label20.ForeColor = Color.Chartreuse
        Scan.Label8.ForeColor = Color.Chartreuse
        Scan.Label74.ForeColor = Color.Chartreuse
        Scan.Label24.ForeColor = Color.Chartreuse
        Scan.Label26.ForeColor = Color.Chartreuse
        Scan.Label6.ForeColor = Color.Chartreuse
        Scan.Label40.ForeColor = Color.Chartreuse
        Scan.Label38.ForeColor = Color.Chartreuse
        Scan.Label30.ForeColor = Color.Chartreuse
        Scan.Label60.ForeColor = Color.Chartreuse
        Scan.Label37.ForeColor = Color.Chartreuse
        Scan.Label31.ForeColor = Color.Chartreuse
        Scan.Label65.ForeColor = Color.Chartreuse
        Scan.Label33.ForeColor = Color.Chartreuse
        Scan.Label35.ForeColor = Color.Chartreuse
        Scan.Label71.ForeColor = Color.Chartreuse
        Scan.Label28.ForeColor = Color.Chartreuse
        'labels remaining to be white
        Scan.Label39.ForeColor = Color.White
        Scan.Label41.ForeColor = Color.White
        Scan.Label23.ForeColor = Color.White
        Scan.Label13.ForeColor = Color.White
        Scan.Label58.ForeColor = Color.White
        Scan.Label36.ForeColor = Color.White
        Scan.Label42.ForeColor = Color.White
        Scan.LabelIntensityCorrected.ForeColor = Color.White
        Scan.Label32.ForeColor = Color.White
        Scan.Label34.ForeColor = Color.White
        Scan.LabelSavGol.ForeColor = Color.White
        Scan.TextBox2.ForeColor = Color.White
        Scan.Label27.ForeColor = Color.White
        Scan.Label17.ForeColor = Color.White
        Scan.Label21.ForeColor = Color.White
        Scan.Label19.ForeColor = Color.White
        Scan.Label46.ForeColor = Color.White
        Scan.Label73.ForeColor = Color.White
        Scan.Label75.ForeColor = Color.White
        Scan.TextBox1.ForeColor = Color.White
        Scan.LabelN.ForeColor = Color.White
        Scan.LabelN2.ForeColor = Color.White
        Scan.LinkLabel1.LinkColor = Color.LightBlue
        Scan.RRUFF1.LinkColor = Color.LightBlue
        Scan.RRUFF2.LinkColor = Color.LightBlue
        Scan.RRUFF3.LinkColor = Color.LightBlue
    End Sub

    Public Sub DataViewGrid1OpenSnapShot()

        ' The flag is True from here until just before RefreshSnapShotAnnotations. No Try/Finally
        ' surrounds these steps, so an exception in between leaves it True.
        RefreshNMAxisLocked = True

        ' The handler runs synchronously, so plot 1 is read below only after the selection change
        ' for the current row has been processed.
        Scan.DataGridView1_SelectionChanged(Scan.DataGridView1, System.EventArgs.Empty)

        Dim DestSpectra As NationalInstruments.UI.ScatterPlot
        Dim Snapshot As Integer
        Dim MetaData As String
        Dim SpectraX, SpectraY As Object

        SpectraY = Scan.ScatterGraph1.Plots(1).GetYData()
        SpectraX = Scan.ScatterGraph1.Plots(1).GetXData()
        ' The clone's axes are reassigned to plot 1's axes, so the snapshot is drawn on the same
        ' scales as the live spectrum.
        DestSpectra = Scan.ScatterGraph1.Plots(1).Clone()
        DestSpectra.XAxis = Scan.ScatterGraph1.Plots(1).XAxis
        DestSpectra.YAxis = Scan.ScatterGraph1.Plots(1).YAxis

        DestSpectra.Visible = True
        Scan.ScatterGraph1.Plots.Add(DestSpectra)

        ' The added plot is the last one, and its index picks its row in CustomSnapShots. If the
        ' graph held 6 plots before the Add, the new plot is 6 and takes its color from
        ' CustomSnapShots(6, 1). An index past the array's first bound raises an error.
        Scan.ScatterGraph1.Plots.Item(Scan.ScatterGraph1.Plots.Count - 1).LineColor = CustomSnapShots(Scan.ScatterGraph1.Plots.Count - 1, 1)

        Snapshot = Scan.ScatterGraph1.Plots.Count - 1
        CustomSnapShots(Snapshot, 0) = True

        ' The caption is the link text, " - ", then column 3 of the grid's current row. A grid
        ' with no current row throws here.
        MetaData = Scan.LinkLabel1.Text + " - " & Scan.DataGridView1.Item(3, Scan.DataGridView1.CurrentRow.Index).Value
        CustomSnapShots(Snapshot, 2) = MetaData
        ' Plot 1 is emptied once its data lives in the snapshot, so the spectrum is not drawn
        ' twice.
        Scan.ScatterGraph1.Plots(1).ClearData()
        RefreshNMAxisLocked = False

        RefreshSnapShotAnnotations()

    End Sub

    Public Sub DataViewGrid2OpenSnapShot()

        RefreshNMAxisLocked = True

        ' Same steps as DataViewGrid1OpenSnapShot, but the caption is read from DataGridView2's
        ' current row.
        Scan.DataGridView2_SelectionChanged(Scan.DataGridView1, System.EventArgs.Empty)

        Dim DestSpectra As NationalInstruments.UI.ScatterPlot
        Dim Snapshot As Integer
        Dim MetaData As String
        Dim SpectraX, SpectraY As Object

        SpectraY = Scan.ScatterGraph1.Plots(1).GetYData()
        SpectraX = Scan.ScatterGraph1.Plots(1).GetXData()
        DestSpectra = Scan.ScatterGraph1.Plots(1).Clone()
        DestSpectra.XAxis = Scan.ScatterGraph1.Plots(1).XAxis
        DestSpectra.YAxis = Scan.ScatterGraph1.Plots(1).YAxis

        DestSpectra.Visible = True
        Scan.ScatterGraph1.Plots.Add(DestSpectra)

        Scan.ScatterGraph1.Plots.Item(Scan.ScatterGraph1.Plots.Count - 1).LineColor = CustomSnapShots(Scan.ScatterGraph1.Plots.Count - 1, 1)

        Snapshot = Scan.ScatterGraph1.Plots.Count - 1
        CustomSnapShots(Snapshot, 0) = True

        MetaData = Scan.LinkLabel1.Text + " - " & Scan.DataGridView2.Item(3, Scan.DataGridView2.CurrentRow.Index).Value
        CustomSnapShots(Snapshot, 2) = MetaData
        Scan.ScatterGraph1.Plots(1).ClearData()
        RefreshNMAxisLocked = False

        RefreshSnapShotAnnotations()

    End Sub

    ''' <summary>
    ''' The minimum is shifted to 0, or to 1 for transmittance types, and the data is then scaled so
    ''' the maximum reaches 2 (absorbance types), 99 (transmittance types), or CurrentSpectrumMax
    ''' when NormF is nonzero. Example, absorbance with Y = {5, 10, 15}: shifted {0, 5, 10},
    ''' normfact 0.2, result {0, 1, 2}. Transmittance: shifted {1, 6, 11}, normfact 9, result {9,
    ''' 54, 99}.
    ''' </summary>
    Public Sub Normalize(Optional ByVal NormF As Double = 0, Optional ByVal PlotIn As Integer = 0, Optional ByVal PlotOut As Integer = 0)
        'normalize plot [PlotIn] and export to plot [PlotOut]
        'calculates max & min itself, so no need to calculate them before calling Normalize()

        StoreTmp()

        Dim min, max, normfact As Double
        Dim X, Y As Object

        Dim j As Integer
        Y = Scan.ScatterGraph1.Plots(PlotIn).GetYData() 'intensity
        X = Scan.ScatterGraph1.Plots(PlotIn).GetXData() 'wavelength
        ' Any intensity below this start value replaces it. If every value is above it, the
        ' minimum stays at this value.
        min = 1000000000.0#


        'find the minimum/start point
        Scan.ScatterGraph1.Plots(5).ClearData()

        ' The bound comes from X but Y is indexed with it, so both arrays must be the same length.
        For j = 0 To UBound(X)
            If Y(j) < min Then min = Y(j)
        Next

        Dim MinForFTIR As Double = 0
        If CurrentSpectrumType = enumSpectrum.Transmittance Or CurrentSpectrumType = enumSpectrum.FourierTransmittance Or CurrentSpectrumType = enumSpectrum.FourierTransform Then MinForFTIR = 1
        For j = 0 To UBound(X)
            Y(j) = Y(j) - min + MinForFTIR
            Scan.ScatterGraph1.Plots(5).PlotXYAppend(X(j), Y(j))
        Next

        ' Y is read back from scratch plot 5, so the maximum search sees the shifted values.
        Y = Scan.ScatterGraph1.Plots(5).GetYData()

        'find the maximum
        Scan.ScatterGraph1.Plots(5).ClearData()

        ' If every shifted value is 0 (a flat spectrum of a type with offset 0), max stays 0. The
        ' Double division then gives Infinity or NaN instead of an error.
        max = 0.0#

        For j = 0 To UBound(X)
            If Y(j) > max Then max = Y(j)
        Next

        ' For any spectrum type outside both groups, normfact keeps its default of 0 and every
        ' output value becomes 0.
        If CurrentSpectrumType = enumSpectrum.Absorbance Or CurrentSpectrumType = enumSpectrum.FourierAbsorbance Or CurrentSpectrumType = enumSpectrum.FourierRaman Then
            If NormF = 0 Then normfact = 2 / max Else normfact = CurrentSpectrumMax / max
        ElseIf CurrentSpectrumType = enumSpectrum.Transmittance Or CurrentSpectrumType = enumSpectrum.FourierTransmittance Or CurrentSpectrumType = enumSpectrum.FourierTransform Then 'FTIR
            If NormF = 0 Then normfact = 99 / max Else normfact = CurrentSpectrumMax / max
        End If

        ' X and Y are already held in local arrays, so PlotOut may be the same plot as PlotIn.
        Scan.ScatterGraph1.Plots(PlotOut).ClearData()

        For j = 0 To UBound(X)
            Y(j) = Y(j) * normfact
            Scan.ScatterGraph1.Plots(PlotOut).PlotXYAppend(X(j), Y(j))
        Next j

        ' Peak markers and the stored maximum are recomputed from the normalized data.
        ClearPeakFinds()
        GetMax()

        ' Only normalizing into the main plot 0 is recorded in the post-processing log.
        If PlotOut = 0 Then PostProcessingLog += "Normalization (Min-Max) "

    End Sub

    ''' <summary>
    ''' Every row of RamanSpectras gets Open emptied and both match-percentage columns set to null.
    ''' The Finally closes the connection even if the update fails.
    ''' </summary>
    Public Sub CleanMatchPercentages()
        Dim cn As New ADODB.Connection
        cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;"
        cn.Open()
        Try
        Dim cm As New ADODB.Command
        cm.ActiveConnection = cn
        cm.CommandText = "UPDATE RamanSpectras SET [Open]='', [M%]=null, [M%BS]=null"
        cm.Execute()
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Throws when either path is missing. The files' raw bytes are hashed and compared.
    ''' </summary>
    Public Function CompareFiles(ByVal FileFullPath1 As String, ByVal FileFullPath2 As String) As Boolean
        ' Both paths are checked before any stream is opened, so a missing file throws with that
        ' file's path in the message.
        If Not System.IO.File.Exists(FileFullPath1) Then
            Throw New System.Exception(FileFullPath1 + " doesn't exist")
        End If

        If Not System.IO.File.Exists(FileFullPath2) Then
            Throw New System.Exception(FileFullPath2 + " doesn't exist")
        End If

        Dim hashvalue1 As String
        Dim hashvalue2 As String
        Dim bytevalue1() As Byte
        Dim bytevalue2() As Byte
        Dim FS As System.IO.FileStream
        Dim MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider()

        Try
            ' Open the file and return a Stream for the file
            FS = New System.IO.FileStream(FileFullPath1, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)

            ' Read the content of the file
            Dim SR As New System.IO.StreamReader(FS)

            ' Get the bytes of each file
            bytevalue1 = New System.IO.BinaryReader(FS).ReadBytes(CInt(FS.Length))

            ' Compute the hash for each file of the given byte array
            hashvalue1 = BitConverter.ToString(MD5.ComputeHash(bytevalue1))

            ' Close the underlying file and reader
            SR.Close()
            ' Closing the StreamReader also closes FS, so this second close has no further effect.
            FS.Close()

            ' Open the file and return a Stream for the file
            FS = New System.IO.FileStream(FileFullPath2, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)

            ' Read the content of the file
            SR = New System.IO.StreamReader(FS)

            ' Get the bytes of each file
            bytevalue2 = New System.IO.BinaryReader(FS).ReadBytes(CInt(FS.Length))

            ' Compute the hash for each file of the given byte array
            hashvalue2 = BitConverter.ToString(MD5.ComputeHash(bytevalue2))

            ' The hashes are compared as BitConverter hex strings, so equal content gives equal
            ' strings.
            CompareFiles = (hashvalue1 = hashvalue2)

            ' Close the underlying file and reader
            SR.Close()
            FS.Close()

            ' Clean memory after the set - reset the computed file values
            bytevalue1 = Nothing
            bytevalue2 = Nothing

        Catch ex As Exception
            ' Throw the error message to the user

            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' The metadata labels go back to the "-" placeholder, while LabelSWver and TextBoxPost become
    ''' empty. PostProcessingLog is also cleared, so Normalize entries start fresh.
    ''' </summary>
    Public Sub CleanFileMetaData()

        Scan.Label59.Text = "-"
        Scan.Label44.Text = "-"

        Scan.Label56.Text = "-"
        Scan.Label52.Text = "-"
        Scan.Label25.Text = "-"
        Scan.Label54.Text = "-"

        Scan.Label64.Text = "-"
        Scan.Label69.Text = "-"
        Scan.LabelHW.Text = "-"
        Scan.LabelSN.Text = "-"
        Scan.LabelSWver.Text = ""
        Scan.LabelSTag.Text = "-"

        Scan.LabelSize.Text = "-"
        Scan.LabelCut.Text = "-"

        Scan.LabelOperator.Text = "-"
        Scan.LabelOwner.Text = "-"

        Scan.TextBoxPost.Text = ""
        PostProcessingLog = ""

        'FTIR
        Scan.TextBox3.Text = "-"
        Scan.TextBoxPost.Text = ""

        Scan.Label69.Text = "-" 'hardware ver
        Scan.Label67.Text = "-" 'soft ver
        Scan.Label62.Text = "-" 'soft tag
        Scan.Label56.Text = "-"  'size
        Scan.Label52.Text = "-" 'cut
        Scan.Label25.Text = "-" 'oper
        Scan.Label54.Text = "-" 'owner
        Scan.Label49.Text = "-" 'resolution 
        Scan.Label51.Text = "-" 'gain
        Scan.LabelFTIRRes.Text = "-" 'resolution 
        Scan.LabelFTIRGain.Text = "-" 'gain
    End Sub

    ''' <summary>
    ''' Any exception from GetResponse gives False: DNS failure, timeout, or an HTTP error status,
    ''' which GetResponse raises as an exception. A response of any kind that arrives without an
    ''' exception gives True.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean

        ' Initialize the variables.
        Dim objWebReq As System.Net.WebRequest
        Dim objResp As System.Net.WebResponse

        ' Attempt to open the URL.
        objWebReq = System.Net.WebRequest.Create("http://www.google.com/")

        Try
            ' Attempt to get a response and close it.
            objResp = objWebReq.GetResponse
            objResp.Close()
            objWebReq = Nothing

            ' Return success.
            Return True

            ' If there was an error, return the failure.
        Catch ex As Exception
            objWebReq = Nothing
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The key is read with the sentinel default "NonExistent", and "True" is written only when
    ''' that sentinel comes back. An existing value is kept, except a stored value that is itself
    ''' "NonExistent".
    ''' </summary>
    Public Sub UpdateSpectrometerSpesificIniFile(File As String)
        Dim IniFil As IniFile = New IniFile(App_Path() & "\Tools\" & File & ".ini")
        'update settings
        Dim r As String
        r = IniFil.GetString("Settings", "RunSplineAfterFull", "NonExistent")
        If r = "NonExistent" Then IniFil.WriteString("Settings", "RunSplineAfterFull", "True")
    End Sub

End Module
