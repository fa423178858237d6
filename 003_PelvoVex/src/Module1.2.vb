' Holds four helpers for the spectrum software: an online library-update check, a process launcher
' that waits for the process to exit, an in-place radix-2 complex FFT, and a polynomial-fit
' convolution smoothing of a graph plot. The update check reads a version and spectrum counts from
' a local database table. It compares them with integers downloaded from a URL taken from an INI
' file, then either fills the download form or stays nearly silent when run hidden. FFT and
' SavGolSmooth both read plot data from the Scan form's scatter graph, but only the smoothing
' writes results back, choosing the target plot from PlotNumber and the undo flag. All branches
' rely on the shared module values SoftwareMode and PrimarySpectrum.
Imports System.Math
Imports NationalInstruments.UI.WindowsForms
Imports ADODB
Imports System.Data.SqlClient
Imports System.Net
Imports Thorlabs.PM100D_32.Interop
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports NationalInstruments.UI
Imports System.Text
Imports System.Runtime.InteropServices

Partial Module Module1


    ''' <summary>
    ''' Compares the local reference library with the online one and, unless Hidden, shows the
    ''' download form with local and online values side by side. With no connection it returns
    ''' before any file or network access. Failures while downloading or parsing the version text
    ''' are not caught here and reach the caller.
    ''' </summary>
    Public Sub OpenLibraryUpdate(Optional ByVal Hidden As Boolean = False)
        If (IsConnectionAvailable()) = False Then
            If Hidden = False Then
                If SoftwareMode = "Ram" Then
                    MsgBox("Please verify your computer is connected to the Internet for downloading the newest QuavaLia reference library.", MsgBoxStyle.Critical, "Internet connection")
                End If
                If SoftwareMode = "FTIR" Then MsgBox("Please verify your computer is connected to the Internet for downloading the newest SelladexFTIR reference library.", MsgBoxStyle.Critical, "Internet connection")
                If SoftwareMode = "UVN" Then MsgBox("Please verify your computer is connected to the Internet for downloading the newest SelladexSphere reference library.", MsgBoxStyle.Critical, "Internet connection")

            End If

            Exit Sub
        End If


        Dim mdbpath1 As String
        ' Each mode has its own database file next to the executable; the three checks are
        ' independent, so only the matching one sets the path.
        If SoftwareMode = "Ram" Then
            mdbpath1 = App_Path() & "/QuavaLia.accdb"
        End If
        If SoftwareMode = "FTIR" Then
            mdbpath1 = App_Path() & "/SelladexFtir.accdb"
        End If
        If SoftwareMode = "UVN" Then
            mdbpath1 = App_Path() & "/SelladexSphere.accdb"
        End If
        Dim DbFilePresent As Boolean

        DbFilePresent = My.Computer.FileSystem.FileExists(mdbpath1)

        Dim conn1 As ADODB.Connection
        Dim rs1 As ADODB.Recordset
        Dim sqlstr1 As String
        Dim RamanVerNumber As Integer
        Dim RamanNumber As Integer
        Dim ramanpl As Integer
        Dim FTIRNo As Integer
        Dim UVNSpec As Integer
        ' A missing database gives all-zero local values, so any online version above zero counts
        ' as newer and is offered for download.
        If DbFilePresent = True Then
            conn1 = New ADODB.Connection()
            conn1.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & mdbpath1 & ";OLE DB Services=-1;Persist Security Info=False;"
            conn1.Open()
            rs1 = New ADODB.Recordset()
            ' Only the first record of DBVer is read: one row holding the library version and the
            ' per-type spectrum counts.
            rs1.CursorLocation = CursorLocationEnum.adUseClient
            rs1.CursorType = CursorTypeEnum.adOpenKeyset
            rs1.LockType = LockTypeEnum.adLockReadOnly
            sqlstr1 = "SELECT * FROM DBVer"
            rs1.Open(sqlstr1, conn1)
            RamanVerNumber = rs1.Fields("Version").Value
            RamanNumber = rs1.Fields("RamanCount").Value
            ramanpl = rs1.Fields("PLCount").Value
            FTIRNo = rs1.Fields("FTIRCount").Value
            UVNSpec = rs1.Fields("UVNCount").Value
            rs1.Close()
            conn1.Close()
        Else
            RamanVerNumber = 0
            RamanNumber = 0
            ramanpl = 0
            FTIRNo = 0
            UVNSpec = 0
        End If


        'The following performs the online part of the code
        Dim configFile As New IniFile(App_Path() & "\QuavaLia.ini")
        Dim destinationURL As String
        ' When the INI has no UpdatesLocation key, the URL is built from "(none)" and does not
        ' form a valid URI for the request below.
        Dim updatesURL As String = configFile.GetString("URL", "UpdatesLocation", "(none)")
        ' Every mode reads its own version text file from the same updates folder.
        If SoftwareMode = "Ram" Then
            destinationURL = updatesURL & "/DBVer_2.txt"
        End If
        If SoftwareMode = "FTIR" Then
            destinationURL = updatesURL & "/DBVer_SelladexFtir_1.txt"
        End If
        If SoftwareMode = "UVN" Then
            destinationURL = updatesURL & "/DBVer_SelladexSphere_1.txt"
        End If
        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(destinationURL)
        Dim response As System.Net.WebResponse = request.GetResponse
        Dim srm As System.IO.Stream = response.GetResponseStream
        Dim reader As New System.IO.StreamReader(srm)
        Dim line As String = ""
        Dim i As Integer = 0
        ' valuex holds up to five integers, one per line of the downloaded text; a sixth line
        ' would overrun the array.
        Dim valuex(4) As Integer

        ' Read the file line by line
        Try
        ' The loop runs once more after the last line: ReadLine returns Nothing, nothing is stored
        ' and i still increments. A line that is not an integer makes CInt throw, and Finally
        ' closes the reader and response before the exception leaves the method.
        Do While (line IsNot Nothing)

            line = reader.ReadLine
            If Not line Is Nothing Then
                valuex(i) = CInt(line)
            End If
            i = i + 1

        Loop
        Finally
            reader.Close()
            response.Close()
        End Try

        Dim destinationLibVer1string As String = "", destinationLibVer2string As String = ""
        Dim destinationLibVer As Integer, destinationLib1 As Integer, destinationLib2 As Integer
        ' In this mode the downloaded lines are: library version, Raman count, PL count, minimum
        ' software version, and a fifth value kept only as text.
        If SoftwareMode = "Ram" Then
            destinationLibVer = valuex(0)
            destinationLib1 = valuex(1)
            destinationLib2 = valuex(2)
            Dim destinationLib2Version As String = CStr(valuex(3))
            destinationLibVer1string = CStr(valuex(4))
            Dim destinationLibVer2 = valuex(3)
            Dim localSoftwareVersion As Integer = Replace(Application.ProductVersion, ".", "")

            If localSoftwareVersion < destinationLibVer2 Then
                If Hidden = False Then
                    MsgBox("This version of the software does not support the newest library format. Please upgrade your software version.", MsgBoxStyle.OkOnly, "Notice")
                End If

                Exit Sub
            End If

            Dim numberDaysJan As Integer = destinationLib1 - RamanNumber
            Dim numberDaysRod As Integer = destinationLib2 - ramanpl
        End If
        ' In this mode the lines are: library version, spectrum count (kept as text for the list),
        ' and minimum software version.
        If SoftwareMode = "FTIR" Then
            destinationLibVer = valuex(0)
            destinationLibVer1string = CStr(valuex(1))
            Dim destinationLibFTIR2Version As String = CStr(valuex(2))
            Dim destinationLibFTIROnline As Integer = valuex(2)
            Dim localSoftwareVersion As Integer = Replace(Application.ProductVersion, ".", "")


            If localSoftwareVersion < destinationLibFTIROnline Then
                If Hidden = False Then
                    MsgBox("This version of the software does not support the newest library format. Please upgrade your software version.", MsgBoxStyle.OkOnly, "Notice")
                End If
                Exit Sub
            End If

            Dim numberDaysFTIR As Integer = destinationLibVer1string - FTIRNo
        End If
        ' In this mode the lines are: library version, spectrum count (kept as text for the list),
        ' and minimum software version.
        If SoftwareMode = "UVN" Then
            destinationLibVer = valuex(0)
            destinationLibVer2string = CStr(valuex(1))
            Dim destinationLibVersionUVN As String = CStr(valuex(2))
            Dim destinationLibVer2 = valuex(2)
            Dim localSoftwareVersion As Integer = Replace(Application.ProductVersion, ".", "")

            If localSoftwareVersion < destinationLibVer2 Then
                If Hidden = False Then
                    MsgBox("This version of the software does not support the newest library format. Please upgrade your software version.", MsgBoxStyle.OkOnly, "Notice")
                End If
                Exit Sub
            End If

            Dim numberDaysUV As Integer = destinationLibVer2string - FTIRNo
        End If

        ' Each list row has three columns: a label, the local value and the online value.
        If Hidden = False Then
            ' Show is not modal, so the rows below are added after the form is already on screen.
            LibraryDownload.Owner = Scan
            LibraryDownload.Show()

            If (SoftwareMode = "Ram") Then LibraryDownload.Text = "Online Library Update - QuavaLia"
            If (SoftwareMode = "FTIR") Then LibraryDownload.Text = "Online Library Update - SelladexFtir"
            If (SoftwareMode = "UVN") Then LibraryDownload.Text = "Online Library Update - SelladexSphere"

            Dim arrItems(3) As String
            arrItems(0) = "Library version:"
            arrItems(1) = CStr(RamanVerNumber)
            arrItems(2) = CStr(destinationLibVer)
            Dim lvItem As New ListViewItem(arrItems)
            LibraryDownload.ListView1.Items.Add(lvItem)

            If (SoftwareMode = "Ram") Then
                arrItems(0) = "# of Raman spectra:"
                arrItems(1) = CStr(RamanNumber)
                arrItems(2) = CStr(destinationLib1)
                lvItem = New ListViewItem(arrItems)
                LibraryDownload.ListView1.Items.Add(lvItem)

                arrItems(0) = "# of PL spectra:"
                arrItems(1) = CStr(ramanpl)
                arrItems(2) = CStr(destinationLib2)
                lvItem = New ListViewItem(arrItems)
                LibraryDownload.ListView1.Items.Add(lvItem)
            End If

            If (SoftwareMode = "FTIR") Then
                arrItems(0) = "# of FTIR spectra:"
                arrItems(1) = CStr(FTIRNo)
                arrItems(2) = destinationLibVer1string
                lvItem = New ListViewItem(arrItems)
                LibraryDownload.ListView1.Items.Add(lvItem)
            End If

            If (SoftwareMode = "UVN") Then
                arrItems(0) = "# of spectra:"
                arrItems(1) = CStr(UVNSpec)
                arrItems(2) = destinationLibVer2string
                lvItem = New ListViewItem(arrItems)
                LibraryDownload.ListView1.Items.Add(lvItem)
            End If

            ' Only the library version decides whether an update is offered; counts are shown but
            ' never compared. Disabling Button1 stops a download from being started.
            If (RamanVerNumber >= destinationLibVer) Then
                LibraryDownload.Label6.Text = "Your current library is up to date"
                LibraryDownload.Button1.Enabled = False
            End If
        End If

        ' In hidden mode the only feedback is a short message when the online version is newer;
        ' otherwise nothing appears.
        If Hidden = True Then
            If RamanVerNumber < destinationLibVer Then
                MsgBox("new")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts ProcessPath with Arguments in a normal window and blocks the calling thread until the
    ''' process exits; Close then releases the process object's resources.
    ''' </summary>
    Public Sub ShellandWait(ByVal ProcessPath As String, ByVal Arguments As String)
        Dim Proc As New Process
        With Proc.StartInfo
            .FileName = ProcessPath
            .Arguments = Arguments
            .WindowStyle = ProcessWindowStyle.Normal
        End With
        Proc.Start()
        Proc.WaitForExit()
        Proc.Close()
    End Sub

    ''' <summary>
    ''' In-place complex FFT of FR (real parts) and FI (imaginary parts) with N = 2^LnN points at
    ''' indexes 1..N, so each array needs an upper bound of at least N. sign sets the direction of
    ''' the twiddle rotation. The result is scaled by 1/sqrt(N), so forward and inverse passes use
    ''' the same factor.
    ''' </summary>
    Public Sub FFT(ByVal FR As Double(), ByVal FI As Double(), ByVal LnN As Integer, ByVal sign As Integer)
        Dim Seq As Integer, InvSeq As Integer, HalfN As Integer, Partner As Integer
        Dim ButterflyOffset As Integer, index1 As Integer, BlockSize As Integer, HalfBlock As Integer
        Dim temp As Double, temp_FR As Double
        Dim Wr As Double, Wi As Double, Wm As Double, Ws As Double, XpRe As Double, XpIm As Double
        Dim N As Integer, sqrtN As Double
        Dim Data As Object
        Dim xdata As Object
        Data = Scan.ScatterGraph1.Plots(PrimarySpectrum).GetYData()
        xdata = Scan.ScatterGraph1.Plots(PrimarySpectrum).GetXData()

        ' e.g. LnN = 3 gives N = 8 and HalfN = 4.
        N = 2 ^ LnN
        'change indexes so they are bit reversed
        HalfN = N / 2
        InvSeq = 1
        For Seq = 1 To N - 1
            If (Seq < InvSeq) Then
                'swap p FR[Seq] with FR[InvSeq]
                temp = FR(Seq)
                FR(Seq) = FR(InvSeq)
                FR(InvSeq) = temp
                'swap q FI[Seq] with FI[InvSeq]
                temp = FI(Seq)
                FI(Seq) = FI(InvSeq)
                FI(InvSeq) = temp
            End If
            ' InvSeq advances like a binary counter whose carry runs from the top bit down: while
            ' the offset is below InvSeq it is subtracted and halved, then the remaining offset is
            ' added.
            ButterflyOffset = HalfN
            While ButterflyOffset < InvSeq
                InvSeq = InvSeq - ButterflyOffset
                ButterflyOffset = ButterflyOffset / 2
            End While
            InvSeq = InvSeq + ButterflyOffset
        Next
        'Complex Fourier Transform
        For index1 = 1 To LnN

            ' Stage index1 combines partners HalfBlock apart inside blocks of BlockSize; e.g.
            ' index1 = 1 gives blocks of 2 with partners 1 apart, and index1 = LnN gives one block
            ' of N.
            BlockSize = 2 ^ index1
            HalfBlock = BlockSize / 2

            'Cos(0) = 1.0; Sin(0) = 0
            Wr = 1.0
            Wi = 0.0

            ' (Wm, Ws) is the unit step for angle sign*PI/HalfBlock; multiplying W by it after
            ' each pass rotates the twiddle factor without calling Cos and Sin again. For
            ' HalfBlock = 1 the step is (-1, 0).
            Wm = Cos(PI / HalfBlock)
            Ws = sign * Sin(PI / HalfBlock)

            ' InvSeq is reused here as the position inside a block, 1..HalfBlock; each position
            ' visits every block in steps of BlockSize with the same W.
            For InvSeq = 1 To HalfBlock
                Seq = InvSeq
                While Seq <= N
                    'Just like transforming to polar form.
                    Partner = Seq + HalfBlock
                    XpRe = FR(Partner) * Wr - FI(Partner) * Wi
                    XpIm = FR(Partner) * Wi + FI(Partner) * Wr

                    FR(Partner) = FR(Seq) - XpRe
                    FI(Partner) = FI(Seq) - XpIm

                    FR(Seq) = FR(Seq) + XpRe
                    FI(Seq) = FI(Seq) + XpIm
                    Seq = Seq + BlockSize
                End While

                ' W = W * (Wm + i*Ws); temp_FR holds the new real part so the imaginary update
                ' still uses the old Wr.
                temp_FR = Wr * Wm - Wi * Ws
                Wi = Wr * Ws + Wi * Wm
                Wr = temp_FR
            Next
        Next


        'Normalize
        sqrtN = 1.0 / Math.Sqrt(N)
        For Seq = 1 To N
            FR(Seq) = FR(Seq) * sqrtN
            FI(Seq) = FI(Seq) * sqrtN


        Next
    End Sub


    ''' <summary>
    ''' Smooths the Y values of plot PlotNumber with a symmetric weighted window of half-width
    ''' Degree and writes them back against the same X values. PlotNumber 0 is read from plot 0 but
    ''' written to plot PrimarySpectrum.
    ''' </summary>
    Public Sub SavGolSmooth(ByVal PlotNumber As Integer, ByVal Degree As Integer, ByVal Undoable As Boolean)

        Dim i, j As Integer

        Dim foo As Double
        Dim npts As Integer


        ' The center weight sits at column 1, the weight for offset k at column k + 1, and the
        ' divisor at column 0. For row 1, 17 + 2*12 - 2*3 = 35, so a constant signal passes
        ' through unchanged.
        Dim SavGolCoeffs(20, 20) As Integer
        'Indicies in the SavGola coefficients matrix are Savgolcoeffs(i , j)
        'where i  is the degree of the smoothing function (from 1 to up to 20).
        'If i  is exceeding 20 then one should extend this matrix up to a higher
        'value. j denotes position of coefficients in the range from 1 to 2i  + 1.
        'j = 0 denotes the so called normalization coefficients (SavGolCoeffs(i , 0))
        'in which result of a convolution is divided. These coefficients
        'correspond to i -order polynomial fitting.

        'First order polynomial fitting (i  = 1)
        SavGolCoeffs(1, 1) = 17
        SavGolCoeffs(1, 2) = 12
        SavGolCoeffs(1, 3) = -3
        SavGolCoeffs(1, 0) = 35

        'Second order
        SavGolCoeffs(2, 1) = 7
        SavGolCoeffs(2, 2) = 6
        SavGolCoeffs(2, 3) = 3
        SavGolCoeffs(2, 4) = -2
        SavGolCoeffs(2, 0) = 21

        'Third order
        SavGolCoeffs(3, 1) = 59
        SavGolCoeffs(3, 2) = 54
        SavGolCoeffs(3, 3) = 39
        SavGolCoeffs(3, 4) = 14
        SavGolCoeffs(3, 5) = -21
        SavGolCoeffs(3, 0) = 231

        'Fourth order
        SavGolCoeffs(4, 1) = 89
        SavGolCoeffs(4, 2) = 84
        SavGolCoeffs(4, 3) = 69
        SavGolCoeffs(4, 4) = 44
        SavGolCoeffs(4, 5) = 9
        SavGolCoeffs(4, 6) = -36
        SavGolCoeffs(4, 0) = 429

        'Fifth order
        SavGolCoeffs(5, 1) = 25
        SavGolCoeffs(5, 2) = 24
        SavGolCoeffs(5, 3) = 21
        SavGolCoeffs(5, 4) = 16
        SavGolCoeffs(5, 5) = 9
        SavGolCoeffs(5, 6) = 0
        SavGolCoeffs(5, 7) = -11
        SavGolCoeffs(5, 0) = 143

        'Sixth order
        SavGolCoeffs(6, 1) = 167
        SavGolCoeffs(6, 2) = 162
        SavGolCoeffs(6, 3) = 147
        SavGolCoeffs(6, 4) = 122
        SavGolCoeffs(6, 5) = 87
        SavGolCoeffs(6, 6) = 42
        SavGolCoeffs(6, 7) = -13
        SavGolCoeffs(6, 8) = -78
        SavGolCoeffs(6, 0) = 1105

        'Seventh order
        SavGolCoeffs(7, 1) = 43
        SavGolCoeffs(7, 2) = 42
        SavGolCoeffs(7, 3) = 39
        SavGolCoeffs(7, 4) = 34
        SavGolCoeffs(7, 5) = 27
        SavGolCoeffs(7, 6) = 18
        SavGolCoeffs(7, 7) = 7
        SavGolCoeffs(7, 8) = -6
        SavGolCoeffs(7, 9) = -21
        SavGolCoeffs(7, 0) = 323

        'Eighth order 
        SavGolCoeffs(8, 1) = 269
        SavGolCoeffs(8, 2) = 264
        SavGolCoeffs(8, 3) = 249
        SavGolCoeffs(8, 4) = 224
        SavGolCoeffs(8, 5) = 189
        SavGolCoeffs(8, 6) = 144
        SavGolCoeffs(8, 7) = 89
        SavGolCoeffs(8, 8) = 24
        SavGolCoeffs(8, 9) = -51
        SavGolCoeffs(8, 10) = -136
        SavGolCoeffs(8, 0) = 2261

        'Ninth order
        SavGolCoeffs(9, 1) = 329
        SavGolCoeffs(9, 2) = 324
        SavGolCoeffs(9, 3) = 309
        SavGolCoeffs(9, 4) = 284
        SavGolCoeffs(9, 5) = 249
        SavGolCoeffs(9, 6) = 204
        SavGolCoeffs(9, 7) = 149
        SavGolCoeffs(9, 8) = 84
        SavGolCoeffs(9, 9) = 9
        SavGolCoeffs(9, 10) = -76
        SavGolCoeffs(9, 11) = -171
        SavGolCoeffs(9, 0) = 3059

        'Tenth order
        SavGolCoeffs(10, 1) = 79
        SavGolCoeffs(10, 2) = 78
        SavGolCoeffs(10, 3) = 75
        SavGolCoeffs(10, 4) = 70
        SavGolCoeffs(10, 5) = 63
        SavGolCoeffs(10, 6) = 54
        SavGolCoeffs(10, 7) = 43
        SavGolCoeffs(10, 8) = 30
        SavGolCoeffs(10, 9) = 15
        SavGolCoeffs(10, 10) = -2
        SavGolCoeffs(10, 11) = -21
        SavGolCoeffs(10, 12) = -42
        SavGolCoeffs(10, 0) = 806

        'Eleventh order
        SavGolCoeffs(11, 1) = 467
        SavGolCoeffs(11, 2) = 462
        SavGolCoeffs(11, 3) = 447
        SavGolCoeffs(11, 4) = 422
        SavGolCoeffs(11, 5) = 387
        SavGolCoeffs(11, 6) = 322
        SavGolCoeffs(11, 7) = 287
        SavGolCoeffs(11, 8) = 222
        SavGolCoeffs(11, 9) = 147
        SavGolCoeffs(11, 10) = 62
        SavGolCoeffs(11, 11) = -33
        SavGolCoeffs(11, 12) = -138
        SavGolCoeffs(11, 13) = -253
        SavGolCoeffs(11, 0) = 5135

        Dim YY(1) As Double

        ' LogMe is fixed to False, so both log branches are inactive and smoothing works on the
        ' raw values.
        Dim LogMe As Boolean ' selects the smoothing algorithm

        LogMe = False    'Use this if you want to work with a 
        ' straightforward smoothing

        'The log-smoothing uses logarithm values of y-values
        'if they exist; if not then the original values are used.

        Dim Ydata As Object
        Dim Xdata As Object
        Ydata = Scan.ScatterGraph1.Plots(PlotNumber).GetYData()
        Xdata = Scan.ScatterGraph1.Plots(PlotNumber).GetXData()

        ' npts is the last index, not the count: 0..npts covers every point, and Y gets the same
        ' bounds.
        npts = UBound(Xdata)

        Dim Y(UBound(Xdata)) As Double 'array for filtered values
        ReDim YY(npts)   'array for data (Xdata, Ydata)

        ' selection of lines in range
        If LogMe = True Then
            For i = 1 To npts
                If Ydata(i) <> 0 Then
                    Ydata(i) = Log(Ydata(i))
                Else
                    Ydata(i) = 0.000001
                End If
            Next 'i
        End If 'Logme = True

        ' A full window does not fit at the first Degree and last Degree points, so they keep
        ' their raw values. The other copied points are overwritten by the main loop.
        For i = 0 To Degree
            Y(i) = Ydata(i)   'filtration The graph is kept in the parts near beginning and end
        Next
        For i = npts - (Degree + 1) To npts
            Y(i) = Ydata(i)  'filtration
        Next

        'beginning
        For i = 0 + Degree To npts - Degree
            foo = Ydata(i) * SavGolCoeffs(Degree - 1, 1)    'filtration
            For j = 1 To Degree
                foo = foo + (Ydata(i - j) * (SavGolCoeffs(Degree - 1, j + 1)))
                foo = foo + (Ydata(i + j) * (SavGolCoeffs(Degree - 1, j + 1)))
            Next
            'Denominator for a normalization of equations.
            Y(i) = foo / SavGolCoeffs(Degree - 1, 0)   'filtration
        Next

        If LogMe = True Then
            For i = 1 To npts
                Ydata(i) = Exp(Ydata(i))
                Y(i) = Exp(Y(i))
            Next 'i
        End If
        ' The graph's data is cleared first, then the smoothed points are appended one by one with
        ' their original X values.
        If PlotNumber = 0 Then
            Scan.ScatterGraph1.Plots(PrimarySpectrum).ClearData()
            ' With Undoable True, plot 4 keeps its previous data; otherwise it receives the same
            ' smoothed points.
            If Undoable = False Then Scan.ScatterGraph1.Plots(4).ClearData()
            For index1 As Integer = 0 To UBound(Y)
                Scan.ScatterGraph1.Plots(PrimarySpectrum).PlotXYAppend(Xdata(index1), Y(index1))
                If Undoable = False Then Scan.ScatterGraph1.Plots(4).PlotXYAppend(Xdata(index1), Y(index1))
            Next 'index1
        Else
            ' Plot 5 and any other plot number are written back to the plot they were read from.
            If PlotNumber = 5 Then
                Scan.ScatterGraph1.Plots(5).ClearData()
                For index1 As Integer = 0 To UBound(Y)
                    Scan.ScatterGraph1.Plots(5).PlotXYAppend(Xdata(index1), Y(index1))
                Next 'index1
            Else
                Scan.ScatterGraph1.Plots(PlotNumber).ClearData()
                For index1 As Integer = 0 To UBound(Y)
                    Scan.ScatterGraph1.Plots(PlotNumber).PlotXYAppend(Xdata(index1), Y(index1))
                Next 'index1
            End If
        End If
    End Sub

End Module
