Imports System.IO
Imports System.Net
Public Class LibraryDownload
    ''' <summary>
    ''' One WebClient serves the whole form, so the cancel button and the download started by
    ''' Button1 act on the same transfer and raise their events through the handlers attached in
    ''' Button1_Click.
    ''' </summary>
    Dim fileReader As New WebClient
    ''' <summary>
    ''' Set only by the cancel button; the completion handler reads it so that a user cancel takes
    ''' the cleanup path without showing an error message.
    ''' </summary>
    Dim DownloadCanceled As Boolean = False
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The flag is set before CancelAsync so it is already true when the completion event fires
        ' with Cancelled set.
        DownloadCanceled = True
        fileReader.CancelAsync()
        System.Threading.Thread.Sleep(1000)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim IniF As IniFile = New IniFile(App_Path() & "\QuavaLia.ini")
        Dim UpLoc As String = IniF.GetString("URL", "UpdatesLocation", "(none)")

        Dim DbLoc As String = ""
        ' The downloaded file name depends on the mode. If the mode is none of the three values,
        ' DbLoc stays empty and the URL ends in "/Temp".
        If SoftwareMode = "Ram" Then
            DbLoc = IniF.GetString("Database", "Name", "(none)")
        End If

        If SoftwareMode = "FTIR" Then
            DbLoc = "SelladexFtir.accdb"
        End If

        If SoftwareMode = "UVN" Then
            DbLoc = "SelladexSphere.accdb"
        End If

        ' For example, in FTIR mode this gives "TempSelladexFtir.accdb", which is the same name
        ' the completion handler later checks for.
        DbLoc = "Temp" & DbLoc
        Dim fileURL As String = String.Empty
        Dim fileName As String = String.Empty

        Try
            ' Button1 is disabled a few lines later, which keeps a second click from attaching
            ' these handlers again.
            AddHandler fileReader.DownloadProgressChanged, AddressOf filereader_ProgressChanged
            AddHandler fileReader.DownloadFileCompleted, AddressOf filereader_DownloadCompleted

            fileURL = UpLoc + "/" + DbLoc
            ' The text after the last slash is normally DbLoc itself, so the file is saved under
            ' its Temp name next to the application.
            fileName = fileURL.Substring(fileURL.LastIndexOf("/") + 1)
            Me.Text = "Downloading..."
            Me.Refresh()
            Button3.Visible = False
            Button1.Enabled = False
            Panel1.Visible = True
            Label4.Text = "Progress: 0%"
            Tank1.Visible = True
            Me.Refresh()
            ' Timer1 advances SecondsPassed, which the progress handler uses as the elapsed time
            ' for the speed figure.
            Timer1.Enabled = True
            ' Download the file from the installation website to Application startup path. 
            fileReader.DownloadFileAsync(New Uri(fileURL), App_Path() & "\" & fileName)

        Catch ex As HttpListenerException
            ' Errors thrown before the asynchronous transfer starts end up in these handlers, for
            ' example a URL that cannot be parsed by New Uri. Errors that happen during the
            ' transfer arrive in the completion handler instead.
            MsgBox("Error accessing " + fileURL & " - " & ex.Message)
        Catch ex As Exception
            MsgBox("Error accessing " + fileURL & " - " & ex.Message)
        End Try
    End Sub
    Private Sub filereader_ProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        Dim bytesIn As Double = Double.Parse(e.BytesReceived.ToString())
        Dim totalBytes As Double = Double.Parse(e.TotalBytesToReceive.ToString())
        ' For example, 512000 bytes received out of 2048000 gives 25, which is shown as "Progress:
        ' 25%".
        Dim percentage As Double = bytesIn / totalBytes * 100

        Tank1.Value = Integer.Parse(Math.Truncate(percentage).ToString())

        Label4.Text = "Progress: " & Integer.Parse(Math.Truncate(percentage).ToString()) & "%"
        Label4.Refresh()
        ' This value is not rounded, so 2048000 bytes shows as "2000 kb", while 1500 bytes shows
        ' as "1.46484375 kb".
        LabelSize.Text = totalBytes / 1024 & " kb"
        LabelSize.Refresh()
        LabelDownloaded.Text = Math.Ceiling(bytesIn / 1024) & " kb"
        LabelDownloaded.Refresh()
        ' Math.Max prevents division by zero before the first timer tick. For example, 300 KB
        ' received at 0 seconds divides by 1 and shows 300 kb/s.
        LabelSpeed.Text = (Math.Ceiling((bytesIn / 1024) / Math.Max(SecondsPassed, 1))) & " kb/s"


    End Sub

    Private Sub filereader_DownloadCompleted(ByVal sender As Object, ByVal e As ComponentModel.AsyncCompletedEventArgs)
        ' Success requires all three conditions: no user cancel, no transfer error, and no
        ' cancellation reported by WebClient.
        If DownloadCanceled = False AndAlso e.Error Is Nothing AndAlso Not e.Cancelled Then
            Me.Cursor = Cursors.Default
            Label4.Text = "Saving..."
            Label4.Refresh()
            If SoftwareMode = "Ram" Then
                Dim fileExists As Boolean
                ' In Ram mode the check uses a fixed file name, not the ini Database Name used to
                ' build the URL, so the copy happens only when those two names match.
                fileExists = My.Computer.FileSystem.FileExists(App_Path() & "\TempQuavaLia.accdb")
                If fileExists = True Then
                    ' File.Copy without the overwrite argument throws if the "C" copy already
                    ' exists. The temporary file is deleted only after the copy succeeds.
                    File.Copy(App_Path() & "\TempQuavaLia.accdb", App_Path() & "\TempQuavaLiaC.accdb")
                    System.Threading.Thread.Sleep(1000)
                    File.Delete(App_Path() & "\TempQuavaLia.accdb")
                End If
                ' The application restarts whether or not the file was found.
                Application.Restart()
            End If

            If SoftwareMode = "FTIR" Then
                Dim fileExists As Boolean
                fileExists = My.Computer.FileSystem.FileExists(App_Path() & "\TempSelladexFtir.accdb")
                If fileExists = True Then
                    File.Copy(App_Path() & "\TempSelladexFtir.accdb", App_Path() & "\TempSelladexFtirC.accdb")
                    System.Threading.Thread.Sleep(1000)
                    File.Delete(App_Path() & "\TempSelladexFtir.accdb")
                End If
                Application.Restart()
            End If

            If SoftwareMode = "UVN" Then
                Dim fileExists As Boolean
                fileExists = My.Computer.FileSystem.FileExists(App_Path() & "\TempSelladexSphere.accdb")
                If fileExists = True Then
                    File.Copy(App_Path() & "\TempSelladexSphere.accdb", App_Path() & "\TempSelladexSphereC.accdb")
                    System.Threading.Thread.Sleep(1000)
                    File.Delete(App_Path() & "\TempSelladexSphere.accdb")
                End If
                Application.Restart()
            End If
        Else
            ' This is the failure or cancel path: any partly downloaded temporary file for the
            ' current mode is removed.
            Me.Cursor = Cursors.WaitCursor
            If SoftwareMode = "Ram" Then
                Dim fileExists As Boolean
                fileExists = My.Computer.FileSystem.FileExists(App_Path() & "\TempQuavaLia.accdb")
                If fileExists = True Then
                    Dim file3 As String = App_Path() & "\TempQuavaLia.accdb"
                    If System.IO.File.Exists(file3) = True Then
                        System.IO.File.Delete(file3)
                    End If

                End If
            End If
            If SoftwareMode = "FTIR" Then
                Dim fileExists As Boolean
                fileExists = My.Computer.FileSystem.FileExists(App_Path() & "\TempSelladexFtir.accdb")
                If fileExists = True Then
                    Dim file3 As String = App_Path() & "\TempSelladexFtir.accdb"
                    If System.IO.File.Exists(file3) = True Then
                        System.IO.File.Delete(file3)
                    End If

                End If
            End If
            If SoftwareMode = "UVN" Then
                Dim fileExists As Boolean
                fileExists = My.Computer.FileSystem.FileExists(App_Path() & "\TempSelladexSphere.accdb")
                If fileExists = True Then
                    Dim file3 As String = App_Path() & "\TempSelladexSphere.accdb"
                    If System.IO.File.Exists(file3) = True Then
                        System.IO.File.Delete(file3)
                    End If

                End If
            End If
            Me.Cursor = Cursors.Default
            ' A message is shown only for a real error; a user cancel closes the form silently.
            If e.Error IsNot Nothing AndAlso DownloadCanceled = False Then
                MsgBox("Error downloading library - " & e.Error.Message)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Counts ticks of Timer1 since the download started. The speed calculation treats each tick as
    ''' one second.
    ''' </summary>
    Private SecondsPassed As Integer = 0
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        SecondsPassed += 1
    End Sub

    Private Sub LibraryDownload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each mode loads its own icon file from the application folder.
        If SoftwareMode = "Ram" Then
            Dim GRicon As New Icon(App_Path() & "\GRIco.ico")
            Me.Icon = GRicon
            Me.Refresh()
        End If
        If SoftwareMode = "UVN" Then
            Dim GRicon As New Icon(App_Path() & "\GSIco.ico")
            Me.Icon = GRicon
            Me.Refresh()
        End If
        If SoftwareMode = "FTIR" Then
            Dim GRicon As New Icon(App_Path() & "\GFIco.ico")
            Me.Icon = GRicon
            Me.Refresh()
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
