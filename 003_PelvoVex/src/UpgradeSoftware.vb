' Shows an update check window. On load it sets the window icon from SoftwareMode. If a connection
' is available, it reads the updates location from the application's ini file, downloads a
' plain-text version file from there, and compares the version listed for the running process's
' bitness with the application's own product version. The labels are filled with the verdict, both
' versions, the download address and install instructions. The address label later feeds the link
' handler, which opens it only if it is an absolute http or https URL.
Imports System.IO
Imports System.Net
Public Class UpgradeSoftware

    Private Sub UpgradeSoftware_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' One icon is chosen for each of the three known modes; any other mode keeps the form's
        ' designer icon.
        If SoftwareMode = "Ram" Then

            Dim MyIcon As New System.Drawing.Icon(App_Path() + "\GRIco.ico")
            Me.Icon = MyIcon
            Me.Refresh()

        End If

        If SoftwareMode = "UVN" Then

            Dim MyIcon As New System.Drawing.Icon(App_Path() + "\GSIco.ico")
            Me.Icon = MyIcon
            Me.Refresh()

        End If

        If SoftwareMode = "FTIR" Then


            Dim MyIcon As New System.Drawing.Icon(App_Path() + "\GFIco.ico")
            Me.Icon = MyIcon
            Me.Refresh()

        End If

        If Not IsConnectionAvailable() Then

            ' Style 0 + 16 + 0 is an OK button with the critical icon, and the labels then keep
            ' their designer text.
            MsgBox("Please verify your computer is connected to the Internet.", 0 + 16 + 0, "Internet connection")

        Else

            'Get info about the latest software version
            Dim processorbit As Integer
            Dim InstalledVersion As Double

            ' Bitness follows the running process, not the operating system, so a 32-bit process
            ' on 64-bit Windows uses the 32-bit entry.
            If Environment.Is64BitProcess = True Then
                processorbit = 64
            Else

                processorbit = 32
            End If

            Dim systemini As New IniFile(App_Path() & "\QuavaLia.ini")
            ' "(none)" is returned when the key is absent from the ini file.
            Dim UpdatesLocation As String = systemini.GetString("URL", "UpdatesLocation", "(none)")

            Dim request As WebRequest = WebRequest.Create(UpdatesLocation & "/SWVer.txt")
            Dim s As Stream = request.GetResponse.GetResponseStream()
            Dim sr As StreamReader = New StreamReader(s)

            Dim line As String = ""
            Dim i As Integer = 0
            Dim out(6) As String
            Dim TestVer As String
            Dim strOther As String
            Dim strVersion32, strVersion64, SWurl32, SWurl64 As String
            Dim Avail, AppVer As Integer

            ' Reads until ReadLine returns Nothing, and that final Nothing is not stored, so lines
            ' absent from the file leave their slots Nothing.
            Do While Not line Is Nothing
                line = sr.ReadLine()
                If Not line Is Nothing Then
                    out(i) = line
                End If
                i += 1
            Loop
            sr.Close()

            TestVer = out(0)
            strVersion32 = out(1)
            SWurl32 = out(2)
            strOther = out(3)
            strVersion64 = out(4)
            SWurl64 = out(5)

            'Check is version from the version file newer than version in software
            AppVer = Replace(Application.ProductVersion, ".", "")
            Avail = Replace(strVersion32, ".", "")


            If processorbit = 32 Then

                ' Dots are removed and the digits compared as whole numbers, so available 1.2.3
                ' gives 123 and installed 1.2.0 gives 120, a positive difference of 3 that reports
                ' a newer version. Despite its name, the variable holds this difference.
                InstalledVersion = CInt(Replace(strVersion32, ".", "")) - CInt(Replace(Application.ProductVersion, ".", ""))

            Else

                InstalledVersion = CInt(Replace(strVersion64, ".", "")) - CInt(Replace(Application.ProductVersion, ".", ""))

            End If


            ' Zero or negative means the listed version is the same as or older than the running
            ' one.
            If InstalledVersion <= 0 Then

                Me.LabelOtsikko.Text = "Your current software is up to date"
            Else


                Me.LabelOtsikko.Text = "A new software version is available for download"

            End If

            If processorbit = 32 Then

                'x86 versio
                Me.LabelInstalled.Text = Application.ProductVersion & " 32bit"
                Me.LabelAvailable.Text = strVersion32 & " 32bit"
                Me.LabelURL.Text = SWurl32
            Else

                Me.LabelInstalled.Text = Application.ProductVersion & " 64bit"
                Me.LabelAvailable.Text = strVersion64 & " 64bit"
                Me.LabelURL.Text = SWurl64

            End If

            'Inform user about uninstalling current version in Control Panel
            'The uninstallation does not remove any of your calibration files, spectra etc.
            'Install the new version from install package
            Me.LabelControlpanel.Text = "Remove current installation (named as " & System.Windows.Forms.Application.ProductName & ") " & Chr(13) & _
                Chr(10) & "from the Control Panel of your computer."


            ' Only this exact path string counts as the default; any other path, including one
            ' differing in letter case, gets the message to reuse it.
            If App_Path() = "C:\MAGI\PelvoVex" Then

                Me.LabelInstallationpath.Text = "The software is currently installed to default installation " & Chr(13) & Chr(10) & "path: " & App_Path() & "." + Chr(13) + Chr(10) + "Please do not change the path suggested by the installation" + Chr(13) + Chr(10) + "wizard."

            Else

                Me.LabelInstallationpath.Text = "Important! The software is currently installed to following location in" & Chr(13) & Chr(10) & _
                    "your computer: " & App_Path() & Chr(13) & Chr(10) & "Please use the same path for installing the new version."

            End If


        End If   'If connection is available
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim target As Uri = Nothing
        ' Only absolute http or https addresses are handed to the shell, so text from the version
        ' file with another scheme or bad form does nothing.
        If Uri.TryCreate(Me.LabelURL.Text, UriKind.Absolute, target) AndAlso _
            (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) Then
            System.Diagnostics.Process.Start(target.AbsoluteUri)
        End If

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()

    End Sub

    Private Sub LabelAvailable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAvailable.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes the window without further action.
        Me.Close()
    End Sub
End Class
