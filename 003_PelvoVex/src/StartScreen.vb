' Acts as a startup splash form. It picks the instrument mode from command-line switches and shows
' the matching logos, then prepares the application folder before the main form opens. Load
' restores pending temporary database copies, deletes leftover lock and temp files, makes sure
' PelvoVex.ini exists and fills missing defaults into QuavaLia.ini. It then checks that the Access
' database engine can open the configured database, offering an installer run and restart if it
' cannot. Timer1 starts only after all of that succeeds, and its first tick shows Scan and hides
' this form.
Imports ADODB
Imports System.Text

Public Class StartScreen

    ''' <summary>
    ''' Every step here runs in order on the UI thread, so the one-second sleeps below delay startup
    ''' by three seconds for each database copy being restored.
    ''' </summary>
    Private Sub StartScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim commandLineArgs As String() = System.Environment.GetCommandLineArgs
        ' RAM is the default. Matching is case-insensitive through ToLower, and the last mode
        ' switch wins, so "-ftir -UVN" ends as UVN. The first argument is the executable path and
        ' matches no case.
        StartedWithArgument = "RAM"

        For Each Arg As String In commandLineArgs
            Select Case Arg.ToLower
                Case "-uvn"
                    StartedWithArgument = "UVN"
                Case "-ftir"
                    StartedWithArgument = "FTIR"
                Case "-emerald"
                    ' The Emerald and Diamond flags are independent of the mode and of each other,
                    ' so both can be set. Nothing here resets them to False.
                    FTIR_ApplicatioMode_Emerald = True
                Case "-diamond"
                    FTIR_ApplicatioMode_Diamond = True
            End Select
        Next

        ' Exactly one branch applies, so only one mode's logo boxes become visible. SoftwareMode
        ' is set to "Ram" in mixed case while StartedWithArgument holds "RAM", so code comparing
        ' these values must use the matching spelling.
        If StartedWithArgument = "RAM" Then
            PictureBox3.Visible = True
            PictureBox2.Visible = True
            SoftwareMode = "Ram"
            Me.Refresh()
        ElseIf StartedWithArgument = "FTIR" Then
            PictureBox6.Visible = True
            PictureBox1.Visible = True
            SoftwareMode = "FTIR"
            Me.Refresh()
        ElseIf StartedWithArgument = "UVN" Then
            PictureBox7.Visible = True
            SoftwareMode = "UVN"
            Me.Refresh()
        End If

        ClearTmp()

        LabelVersion.Text = "Version: " & Application.ProductVersion
        If Environment.Is64BitProcess Then
            LabelVersion.Text = "Version: " & Application.ProductVersion & " x64"
        End If

        ' The end year is taken from the clock at run time.
        Label1.Text = "Copyright 2011-" & Year(Now) & ". All Rights reserved. " & "Northwind Optics, J. Doe, R. Roe"

        Me.Refresh()

        ' Only a 64-bit process swaps in the two driver DLLs from Tools\OmniDriver64, and only
        ' when CompareFiles reports a difference. The copy overwrites the file in the application
        ' folder. A missing source leaves the existing file untouched, and a 32-bit process never
        ' touches these files.
        If Environment.Is64BitProcess Then
            If CompareFiles(App_Path() & "\Tools\OmniDriver64\NETOmniDriver-NET40.dll", App_Path() & "\NETOmniDriver-NET40.dll") = False Then
                Dim FromOmni As String = App_Path() & "\Tools\OmniDriver64\NETOmniDriver-NET40.dll"
                Dim ToOmni As String = App_Path() & "\NETOmniDriver-NET40.dll"
                If My.Computer.FileSystem.FileExists(FromOmni) Then
                    System.IO.File.Copy(FromOmni, ToOmni, True)
                End If
            Else
            End If
            If CompareFiles(App_Path() & "\Tools\OmniDriver64\NETSpam-NET40.dll", App_Path() & "\NETSpam-NET40.dll") = False Then
                Dim FromSpam As String = App_Path() & "\Tools\OmniDriver64\NETSpam-NET40.dll"
                Dim ToSpam As String = App_Path() & "\NETSpam-NET40.dll"
                If My.Computer.FileSystem.FileExists(FromSpam) Then
                    System.IO.File.Copy(FromSpam, ToSpam, True)
                End If
            Else
            End If
        End If
        ' Each leftover .laccdb lock file is deleted inside its own Try, so a file that cannot be
        ' removed does not stop the others, and the error is dropped. The forward slash in the
        ' path is accepted by Windows.
        Try
            If My.Computer.FileSystem.FileExists(App_Path() & "/QuavaLia.laccdb") Then
                System.IO.File.Delete(App_Path() & "/QuavaLia.laccdb")
            End If
        Catch ex As Exception
        End Try
        Try
            If My.Computer.FileSystem.FileExists(App_Path() & "/SelladexFtir.laccdb") Then
                System.IO.File.Delete(App_Path() & "/SelladexFtir.laccdb")
            End If
        Catch ex As Exception
        End Try
        Try
            If My.Computer.FileSystem.FileExists(App_Path() & "/SelladexSphere.laccdb") Then
                System.IO.File.Delete(App_Path() & "/SelladexSphere.laccdb")
            End If
        Catch ex As Exception
        End Try
        ' A TempQuavaLiaC.accdb file marks a replacement waiting to be swapped in. The original is
        ' deleted first because File.Copy without overwrite throws if the target exists. The temp
        ' copy is then removed. Nothing here is caught, so a failed delete or copy stops Load.
        If My.Computer.FileSystem.FileExists(App_Path() & "\TempQuavaLiaC.accdb") Then
            Dim OriginalFileRam = App_Path() & "\QuavaLia.accdb"
            If System.IO.File.Exists(OriginalFileRam) = True Then
                System.IO.File.Delete(OriginalFileRam)
            Else
            End If
            System.Threading.Thread.Sleep(1000)
            Dim FromTempFileRam As String = App_Path() & "\TempQuavaLiaC.accdb"
            System.IO.File.Copy(FromTempFileRam, OriginalFileRam)
            System.Threading.Thread.Sleep(1000)
            OriginalFileRam = App_Path() & "\TempQuavaLiaC.accdb"
            System.IO.File.Delete(OriginalFileRam)
            System.Threading.Thread.Sleep(1000)
        End If
        ' Same delete, copy and remove sequence for the FTIR database, with the same three
        ' one-second pauses.
        If My.Computer.FileSystem.FileExists(App_Path() & "\TempSelladexFtirC.accdb") Then
            Dim OriginalFileFtir = App_Path() & "\SelladexFtir.accdb"
            If System.IO.File.Exists(OriginalFileFtir) = True Then
                System.IO.File.Delete(OriginalFileFtir)
            Else
            End If
            System.Threading.Thread.Sleep(1000)
            Dim FromTempFileFtir As String = App_Path() & "\TempSelladexFtirC.accdb"
            System.IO.File.Copy(FromTempFileFtir, OriginalFileFtir)
            System.Threading.Thread.Sleep(1000)
            OriginalFileFtir = App_Path() & "\TempSelladexFtirC.accdb"
            System.IO.File.Delete(OriginalFileFtir)
            System.Threading.Thread.Sleep(1000)
        End If
        ' Same sequence again for the Sphere database.
        If My.Computer.FileSystem.FileExists(App_Path() & "\TempSelladexSphereC.accdb") Then
            Dim OriginalFileSphere = App_Path() & "\SelladexSphere.accdb"
            If System.IO.File.Exists(OriginalFileSphere) = True Then
                System.IO.File.Delete(OriginalFileSphere)
            Else
            End If
            System.Threading.Thread.Sleep(1000)
            Dim FromTempFileSphere As String = App_Path() & "\TempSelladexSphereC.accdb"
            System.IO.File.Copy(FromTempFileSphere, OriginalFileSphere)
            System.Threading.Thread.Sleep(1000)
            OriginalFileSphere = App_Path() & "\TempSelladexSphereC.accdb"
            System.IO.File.Delete(OriginalFileSphere)
            System.Threading.Thread.Sleep(1000)
        End If
        ' Temp files without the trailing C are only deleted, never copied over the originals.
        If My.Computer.FileSystem.FileExists(App_Path() & "\TempQuavaLia.accdb") Then
            System.IO.File.Delete(App_Path() & "\TempQuavaLia.accdb")
        Else
        End If
        If My.Computer.FileSystem.FileExists(App_Path() & "\TempSelladexFtir.accdb") Then
            System.IO.File.Delete(App_Path() & "\TempSelladexFtir.accdb")
        Else
        End If
        If My.Computer.FileSystem.FileExists(App_Path() & "\TempSelladexSphere.accdb") Then
            System.IO.File.Delete(App_Path() & "\TempSelladexSphere.accdb")
        Else
        End If

        ' QuavaLia.ini receives almost all of the defaults below. SelladexFtir.ini is only read,
        ' for the serial number.
        Dim Ram As New IniFile(App_Path() & "\QuavaLia.ini")
        Dim Ftir As New IniFile(App_Path() & "\SelladexFtir.ini")
        ' GetBytes emits no byte-order mark, so a newly created file holds just the text [USB]
        ' with no line break.
        If My.Computer.FileSystem.FileExists(App_Path() & "\PelvoVex.ini") = False Then
            Dim myfile As System.IO.FileStream
            myfile = System.IO.File.Create(App_Path() & "\PelvoVex.ini")
            Dim info As Byte() = New UTF8Encoding(True).GetBytes("[USB]")
            myfile.Write(info, 0, info.Length)
            myfile.Close()
        End If
        Dim Raman532 As New IniFile(App_Path() & "\PelvoVex.ini")
        ' The serial number is copied only when the FTIR ini has one. Without it, an existing
        ' value in PelvoVex.ini is left as it is.
        If My.Computer.FileSystem.FileExists(App_Path() & "\SelladexFtir.ini") Then
            ' "(none)" is the missing-key sentinel, so a serial stored literally as "(none)" is
            ' also treated as absent.
            Dim SerialNumber As String = Ftir.GetString("USB", "Device_Serial_Number", "(none)")
            If SerialNumber <> "(none)" Then
                Raman532.WriteString("USB", "Device_Serial_Number", SerialNumber)
            End If
        End If

        ' This first group writes a folder default only when the key is absent. A key that is
        ' present but empty keeps its empty value until the next group repairs it.
        Dim TestSpectraFolderSet As String = Ram.GetString("Settings", "MySpectraFolderUVVisNir", "(none)")
        If TestSpectraFolderSet = "(none)" Then
            Ram.WriteString("Settings", "MySpectraFolderUVVisNIR", App_Path() & "\MySpectra")
        End If
        Dim TestSpectraFolderSetFtir As String = Ram.GetString("Settings", "MySpectraFolderFTIR", "(none)")
        If TestSpectraFolderSetFtir = "(none)" Then
            Ram.WriteString("Settings", "MySpectraFolderFTIR", App_Path() & "\MySpectra")
        End If
        Dim TestSpectraFolderSetImage As String = Ram.GetString("Settings", "ImageFolder", "(none)")
        If TestSpectraFolderSetImage = "(none)" Then
            Ram.WriteString("Settings", "ImageFolder", App_Path() & "\MySpectra")
        End If
        Dim TestSpectraFolderSetImageUVVisNIR As String = Ram.GetString("Settings", "ImageFolderUVVisNIR", "(none)")
        If TestSpectraFolderSetImageUVVisNIR = "(none)" Then
            Ram.WriteString("Settings", "ImageFolderUVVisNIR", App_Path() & "\MySpectra")
        End If
        Dim TestSpectraFolderSetImageFTIR As String = Ram.GetString("Settings", "ImageFolderFTIR", "(none)")
        If TestSpectraFolderSetImageFTIR = "(none)" Then
            Ram.WriteString("Settings", "ImageFolderFTIR", App_Path() & "\MySpectra")
        End If

        ' This second group catches keys that exist with an empty value. An absent key returns
        ' "(none)", which has length 6, so it is not rewritten here. MySpectraFolder has no
        ' absence check above, so this is the only place it is written, and only when it is
        ' present and empty.
        Dim YesSpectraFolder As String = Ram.GetString("Settings", "MySpectraFolder", "(none)")
        If Len(YesSpectraFolder) = 0 Then
            Ram.WriteString("Settings", "MySpectraFolder", App_Path() & "\MySpectra")
        End If
        Dim YesSpectraFolderUVVisNir As String = Ram.GetString("Settings", "MySpectraFolderUVVisNir", "(none)")
        If Len(YesSpectraFolderUVVisNir) = 0 Then
            Ram.WriteString("Settings", "MySpectraFolderUVVisNir", App_Path() & "\MySpectra")
        End If
        Dim YesSpectraFolderFtir As String = Ram.GetString("Settings", "MySpectraFolderFTIR", "(none)")
        If Len(YesSpectraFolderFtir) = 0 Then
            Ram.WriteString("Settings", "MySpectraFolderFTIR", App_Path() & "\MySpectra")
        End If

        Dim YesSpectraFolderImage As String = Ram.GetString("Settings", "ImageFolder", "(none)")
        If Len(YesSpectraFolderImage) = 0 Then
            Ram.WriteString("Settings", "ImageFolder", App_Path() & "\MySpectra")
        End If
        Dim YesSpectraFolderImageUVVisNIR As String = Ram.GetString("Settings", "ImageFolderUVVisNIR", "(none)")
        If Len(YesSpectraFolderImageUVVisNIR) = 0 Then
            Ram.WriteString("Settings", "ImageFolderUVVisNIR", App_Path() & "\MySpectra")
        End If
        Dim YesSpectraFolderImageFTIR As String = Ram.GetString("Settings", "ImageFolderFTIR", "(none)")
        If Len(YesSpectraFolderImageFTIR) = 0 Then
            Ram.WriteString("Settings", "ImageFolderFTIR", App_Path() & "\MySpectra")
        End If

        ' AutoConnect defaults to True only when the key is absent. An empty value is kept.
        Dim TestAutoConnect As String = Ram.GetString("Settings", "AutoConnect", "(none)")
        If TestAutoConnect = "(none)" Then
            Ram.WriteString("Settings", "AutoConnect", "True")
        End If

        ' Unlike the surrounding defaults, these two are written on every start, overwriting any
        ' saved box-car width or tool visibility.
        Ram.WriteInteger("Settings", "BoxCar", 0)
        Ram.WriteString("Settings", "ShowBoxCarTool", "False")

        ' The remaining settings use "NonExistent" as the sentinel and follow the same rule: write
        ' a default only when the key is absent, leave empty values alone.
        Dim ColorTheme As String = Ram.GetString("Settings", "ColorTheme", "NonExistent")
        If ColorTheme = "NonExistent" Then
            Ram.WriteString("Settings", "ColorTheme", "MAGI Black")
        End If

        Dim Xaxis As String = Ram.GetString("Settings", "ReverseXAxis", "NonExistent")
        If Xaxis = "NonExistent" Then
            Ram.WriteString("Settings", "ReverseXAxis", "False")
        End If
        Dim Yaxis As String = Ram.GetString("Settings", "LogYAxis", "NonExistent")
        If Yaxis = "NonExistent" Then
            Ram.WriteString("Settings", "LogYaxis", "False")
        End If
        Dim AutoScaleReference As String = Ram.GetString("Settings", "AutoScaleRef", "NonExistent")
        If AutoScaleReference = "NonExistent" Then
            Ram.WriteString("Settings", "AutoScaleRef", "True")
        End If
        Dim AutoPileReference As String = Ram.GetString("Settings", "AutoPileRef", "NonExistent")
        If AutoPileReference = "NonExistent" Then
            Ram.WriteString("Settings", "AutoPileRef", "False")
        End If
        Dim WavelengthScale As String = Ram.GetString("Settings", "WavelengthScaleVisible", "NonExistent")
        If WavelengthScale = "NonExistent" Then
            Ram.WriteString("Settings", "WavelengthScaleVisible", "True")
        End If
        Dim RamanSearchSpeed As String = Ram.GetString("Settings", "RamanSearchSpeed", "NonExistent")
        If RamanSearchSpeed = "NonExistent" Then
            ' RamanSearchSpeed and Linewidth are stored as integers, 5 and 1. The other flags are
            ' stored as the strings "True" or "False".
            Ram.WriteInteger("Settings", "RamanSearchSpeed", 5)
        End If
        Dim Maximize As String = Ram.GetString("Settings", "MaximizeWindowOnStartUp", "NonExistent")
        If Maximize = "NonExistent" Then
            Ram.WriteString("Settings", "MaximizeWindowOnStartUp", "False")
        End If
        Dim Linewidth As String = Ram.GetString("Settings", "Linewidth", "NonExistent")
        If Linewidth = "NonExistent" Then
            Ram.WriteInteger("Settings", "Linewidth", 1)
        End If
        Dim AutoSave As String = Ram.GetString("Settings", "AutoSave", "NonExistent")
        If AutoSave = "NonExistent" Then
            Ram.WriteString("Settings", "AutoSave", "False")
        End If
        Dim AutoSaveUVVisNir As String = Ram.GetString("Settings", "AutoSaveUVVisNIR", "NonExistent")
        If AutoSaveUVVisNir = "NonExistent" Then
            Ram.WriteString("Settings", "AutoSaveUVVisNIR", "False")
        End If
        Dim AutoSaveFTIR As String = Ram.GetString("Settings", "AutoSaveFTIR", "NonExistent")
        If AutoSaveFTIR = "NonExistent" Then
            Ram.WriteString("Settings", "AutoSaveFTIR", "False")
        End If
        Dim VisibleViz As String = Ram.GetString("Settings", "VisibleSpectrumUVVisNIR", "NonExistent")
        If VisibleViz = "NonExistent" Then
            Ram.WriteString("Settings", "VisibleSpectrumUVVisNIR", "True")
        End If

        ' Every tip is switched on by default. Only absent keys are written, so a tip the user
        ' turned off stays off.
        Dim ShowTipCalibration As String = Ram.GetString("Tips", "ShowTipCalibration", "NonExistent")
        If ShowTipCalibration = "NonExistent" Then
            Ram.WriteString("Tips", "ShowTipCalibration", "True")
        End If
        Dim ShowTipDiaGuard As String = Ram.GetString("Tips", "ShowTipDiaGuard", "NonExistent")
        If ShowTipDiaGuard = "NonExistent" Then
            Ram.WriteString("Tips", "ShowTipDiaGuard", "True")
        End If
        Dim ShowTipCalibReminder As String = Ram.GetString("Tips", "ShowTipCalibReminder", "NonExistent")
        If ShowTipCalibReminder = "NonExistent" Then
            Ram.WriteString("Tips", "ShowTipCalibReminder", "True")
        End If
        Dim ShowTipCalibSuccess As String = Ram.GetString("Tips", "ShowTipCalibSuccess", "NonExistent")
        If ShowTipCalibSuccess = "NonExistent" Then
            Ram.WriteString("Tips", "ShowTipCalibSuccess", "True")
        End If
        Dim ShowTipSearchPLReady As String = Ram.GetString("Tips", "ShowTipSearchRamReady", "NonExistent")
        If ShowTipSearchPLReady = "NonExistent" Then
            Ram.WriteString("Tips", "ShowTipSearchRamReady", "True")
        End If
        Dim ShowTipSearchRamReady As String = Ram.GetString("Tips", "ShowTipSearchPLReady", "NonExistent")
        If ShowTipSearchRamReady = "NonExistent" Then
            Ram.WriteString("Tips", "ShowTipSearchPLReady", "True")
        End If

        ' DatabaseName is shared beyond this form. If the key is missing it becomes "(none)",
        ' dbpath becomes the application folder plus "\(none)", the probe below fails and the
        ' driver prompt appears.
        DatabaseName = Ram.GetString("Database", "Name", "(none)")

        Dim dbpath As String = App_Path() & "\" & DatabaseName
        ' Opening and immediately closing the connection is only a probe. Any exception, whether
        ' from a missing ACE OLE DB 12.0 provider or a missing database file, leads to the same
        ' recovery prompt.
        Dim ado2 As Connection = New Connection
        ado2.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & dbpath & ";OLE DB Services=-1;Persist Security Info=False;"
        Try
            ado2.Open()
            ado2.Close()
        Catch ex As Exception

            ' The installer is chosen by the process bitness, x64 for a 64-bit process, because
            ' the provider must match the process. "/passive" runs it without prompts. After
            ' Application.Restart, End terminates this instance, and answering No ends at once. In
            ' either case Load never reaches Timer1.Start.
            If Environment.Is64BitProcess = True Then
                Dim Question As Integer
                Question = MessageBox.Show("It looks like the database driver installation is still missing. Would you like to attempt automatic recovery?", "Database driver", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                If Question = DialogResult.Yes Then
                    ShellandWait(App_Path() & "\AccessDatabaseEngine_X64.exe", "/passive")
                    Application.Restart()
                    End
                Else
                    End
                End If
            Else
                Dim Question As Integer
                Question = MessageBox.Show("It looks like the database driver installation is still missing. Would you like to attempt automatic recovery?", "Database driver", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                If Question = DialogResult.Yes Then
                    ShellandWait(App_Path() & "\AccessDatabaseEngine.exe", "/passive")
                    Application.Restart()
                    End
                Else
                    End
                End If
            End If
        End Try

        ' The timer is started last, so Scan can appear only after every check above has passed.
        Timer1.Start()

    End Sub
    ''' <summary>
    ''' Stopping the timer inside the handler makes this run once. The splash is hidden rather than
    ''' closed, so the form object stays alive while Scan is open.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Scan.Show()
        Timer1.Stop()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Empty handler, so painting uses only the default behaviour.
    ''' </summary>
    Private Sub Panel2_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Empty handler, so clicking this logo does nothing.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click

    End Sub
End Class
