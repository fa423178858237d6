''' <summary>
''' Checks in the background whether a newer reference library database is published online, and
''' tells the main Scan window when one is. CheckLibraryVersion starts BackgroundWorker1; its DoWork
''' handler downloads Blacklist.txt into BlacklistedKey, reads the local database version for the
''' current SoftwareMode, then downloads the remote version number and sets
''' NewLibraryVersionAvailableFlag. RunWorkerCompleted then runs on the UI thread, where it is safe
''' to touch Scan's menu. A download or parse failure makes DoWork exit early and leaves the flag as
''' it was.
''' </summary>
Public Class LibraryUpdateAsync

    Private Sub LibraryUpdateAsync_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub CheckLibraryVersion()
        ' RunWorkerAsync throws if the worker is still running, so a second call during a check is
        ' ignored.
        If BackgroundWorker1.IsBusy <> True Then
            ' Start the asynchronous operation.
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' With no connection the worker ends at once, but RunWorkerCompleted still fires and
        ' closes the form.
        If IsConnectionAvailable() = False Then
            Exit Sub
        End If

        Dim INIFilePath As String = App_Path() & "\QuavaLia.ini"
        Dim MyINIFile As New IniFile(INIFilePath)
        Dim VerFileLocation, DBLocationOfOpenInstance As String
        VerFileLocation = MyINIFile.GetString("URL", "UpdatesLocation", "(none)")

        Dim DatabaseVersionNum As Integer
        Dim FileExists As Boolean

        'DOWNLOAD The Blacklist.txt File
        Dim URL5 As String = VerFileLocation & "/Blacklist.txt"
        ' The ten key slots are reset to the placeholder first, so keys from an earlier download
        ' do not linger if this file is shorter or fails to arrive.
        For i = 0 To 9
            BlacklistedKey(i) = "XXXXXX"
        Next
        Try
            Dim myRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL5)
            ' Read the entire page
            Using myResponse As System.Net.WebResponse = myRequest.GetResponse()
            Dim myStream As System.IO.Stream = myResponse.GetResponseStream()
            Using myReader As New System.IO.StreamReader(myStream)
            Dim StrLine As String = ""
            Dim Counter As Integer = 0
            While StrLine IsNot Nothing
                ' Read each line from the file into a string
                StrLine = myReader.ReadLine
                If StrLine IsNot Nothing Then
                    BlacklistedKey(Counter) = StrLine
                End If
                ' Counter also advances after the final Nothing read, which ends the loop without
                ' writing anything.
                Counter = Counter + 1
            End While
            myReader.Close()
            End Using
            End Using
        Catch ex As Exception
            Exit Sub
        End Try
        ' Picks the local database file that belongs to the active SoftwareMode.
        If SoftwareMode = "Ram" Then

            DBLocationOfOpenInstance = App_Path() & "/QuavaLia.accdb"
        End If
        If SoftwareMode = "FTIR" Then
            'SelladexFTIR Library
            DBLocationOfOpenInstance = App_Path() & "/SelladexFtir.accdb"
        End If
        If SoftwareMode = "UVN" Then
            DBLocationOfOpenInstance = App_Path() & "/SelladexSphere.accdb"
        End If
        FileExists = My.Computer.FileSystem.FileExists(DBLocationOfOpenInstance)
        If FileExists = True Then
            Dim ADOConType As Type = System.Type.GetTypeFromCLSID(New Guid("00000514-0000-0010-8000-00AA006D2EA4"))
            Dim ADOCon As ADODB.Connection = CType(CreateObject("ADODB.Connection"), ADODB.Connection)
            ADOCon.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & DBLocationOfOpenInstance & ";OLE DB Services=-1;Persist Security Info=False;"

            ADOCon.Open()
            Dim rsRecordsetType As Type = System.Type.GetTypeFromCLSID(New Guid("00000535-0000-0010-8000-00AA006D2EA4"))
            Dim rsRecordset As ADODB.Recordset = CType(CreateObject("ADODB.Recordset"), ADODB.Recordset)

            rsRecordset.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rsRecordset.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
            rsRecordset.LockType = ADODB.LockTypeEnum.adLockReadOnly

            Dim SqlString As String = "SELECT * FROM DBVer"
            rsRecordset.Open(SqlString, ADOCon)

            ' Only the Version field of the first row of DBVer is used.
            DatabaseVersionNum = rsRecordset.Fields("Version").Value

            rsRecordset.Close()
            ADOCon.Close()

        Else
            ' A missing local database counts as version 0, so any remote version above 0 flags an
            ' update.
            DatabaseVersionNum = 0
        End If

        If SoftwareMode = "Ram" Then

            URL5 = VerFileLocation & "/DBVer_2.txt"
        End If
        If SoftwareMode = "FTIR" Then

            URL5 = VerFileLocation & "/DBVer_SelladexFtir_1.txt"
        End If
        If SoftwareMode = "UVN" Then
            URL5 = VerFileLocation & "/DBVer_SelladexSphere_1.txt"
        End If
        ' Holds up to five numbers from the version file; a line that CInt cannot convert throws,
        ' and the Catch ends the check.
        Dim PP(4) As Integer
        Try
            Dim myRequest2 As System.Net.WebRequest = System.Net.WebRequest.Create(URL5)
            ' Read the entire page
            Using myResponse2 As System.Net.WebResponse = myRequest2.GetResponse()
            Dim myStream2 As System.IO.Stream = myResponse2.GetResponseStream()
            Using myReader2 As New System.IO.StreamReader(myStream2)
            Dim StrLine2 As String = ""
            Dim Counter2 As Integer = 0
            'Read the Library version number...
            While StrLine2 IsNot Nothing
                ' Read each line from the file into a string
                StrLine2 = myReader2.ReadLine
                If StrLine2 IsNot Nothing Then

                    PP(Counter2) = CInt(StrLine2)
                End If
                Counter2 = Counter2 + 1
            End While
            myReader2.Close()
            End Using
            End Using
        Catch ex As Exception
            Exit Sub
        End Try

        ' Only the first line of the remote file is compared.
        Dim LibraryVersionNum As Integer = PP(0)

        ' For example, local 3 and remote 5 set the flag True; local 5 and remote 5 set it False.
        If DatabaseVersionNum < LibraryVersionNum Then
            NewLibraryVersionAvailableFlag = True
        Else
            NewLibraryVersionAvailableFlag = False
        End If
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If NewLibraryVersionAvailableFlag = True Then
            ' The menu item is only shown here, never hidden, so a True result from an earlier
            ' check stays visible.
            Scan.LibraryUpdateAvailableToolStripMenuItem.Visible = True
        End If
        ' The form exists only to host the worker, so it closes after every check, whatever the
        ' outcome.
        Me.Close()
    End Sub
End Class
