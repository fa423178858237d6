Imports PelvoVex.Scan
Public Class License
    ''' <summary>
    ''' Hashes the ASCII bytes of the input with MD5 and returns the digest as lowercase hex, two
    ''' characters per byte, so the result is always 32 characters long.
    ''' </summary>
    Private Function getMD5Hash(ByVal strToHash As String) As String
        Dim md5Obj As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim bytesToHash() As Byte = System.Text.Encoding.ASCII.GetBytes(strToHash)
        bytesToHash = md5Obj.ComputeHash(bytesToHash)

        Dim strResult As String = ""

        For Each b As Byte In bytesToHash
            ' The format "x2" pads each byte to two lowercase digits; for example, byte 10 becomes
            ' "0a" rather than "a".
            strResult += b.ToString("x2")
        Next

        Return strResult
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The file name is left empty here and chosen below, before anything is written.
        Dim ini As IniFile = New IniFile("")

        ' A unit-specific file Tools\<serial>.ini takes precedence; the key goes to the general
        ' QuavaLia.ini only when that file is absent.
        SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & LabelSN.Text & ".ini")
        If SpectrometerSpesificIniFileExists Then
            ini.SetFileName(App_Path() & "\Tools\" & LabelSN.Text & ".ini")
        Else
            ini.SetFileName(App_Path() & "\QuavaLia.ini")
        End If

        ini.WriteString("Spectrometer", "Key", TextBox1.Text)
        ' Reinitializes the spectrometer at the index shown in LabelIndex, after the key has been
        ' stored.
        Scan.InitializeSpectrometer(LabelIndex.Text)
    End Sub

    Private Sub License_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        ' The connection is checked first, and the cursor is restored before the message box
        ' appears.
        If Not IsConnectionAvailable() Then
            Me.Cursor = Cursors.Default
            MsgBox("Please verify your computer is connected to the Internet.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Internet connection")
            Exit Sub
        End If
        Dim ini As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        ' If UpdatesLocation is missing, the default "(none)" is used as the base of the query
        ' URL, which carries the serial number.
        Dim URL As String = ini.GetString("URL", "UpdatesLocation", "(none)")
        URL = URL & "/LisQuery1.asp?magisn=" & LabelSN.Text
        Dim req As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
        Dim res As System.Net.WebResponse = req.GetResponse()
        Dim st As System.IO.Stream = res.GetResponseStream()
        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(st)
        Dim responseData As [String] = String.Empty
        ' SaveData starts with one slot, so SaveData(0) exists even when the response has no
        ' lines.
        Dim SaveData(0) As String
        Dim ArrIndex As Int32 = 0
        ' Each non-empty read is stored at its line index, and the array grows by one slot per
        ' line.
        Do
            responseData = sr.ReadLine()
            If Not (responseData Is Nothing) Then
                If ArrIndex > UBound(SaveData) Then ReDim Preserve SaveData(ArrIndex)
                SaveData(ArrIndex) = responseData
            End If
            ArrIndex = ArrIndex + 1
        Loop While Not (responseData Is Nothing)
        sr.Close()
        res.Close()
        ' Only the first response line is used, and the value "0" means the server has no key for
        ' this serial.
        Dim FoundKey As String = SaveData(0)
        If FoundKey = "0" Then
            Me.Cursor = Cursors.Default
            MsgBox("No license key found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Veltora Licensing Server")
        Else
            Me.Cursor = Cursors.Default
            TextBox1.Text = FoundKey
            PictureBoxOpen.Visible = True
            PictureBox3.Visible = False
            PanelSuccess.Visible = True
        End If

        ' Resets the cursor on every path that reaches the end of the handler.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub GroupBox1_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
