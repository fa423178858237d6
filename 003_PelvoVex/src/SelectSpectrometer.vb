''' <summary>
''' Finds the attached spectrometers and lets the user pick one to connect. PopulateSpectrometers
''' opens every device through Scan.wrapper and keeps only those whose serial-number prefix fits the
''' current SoftwareMode. Each kept device becomes a ListView1 row holding its index, serial,
''' product label and an optional description. With no match the form closes; with exactly one, that
''' row is selected and Button2's handler connects it without user input; otherwise the user
''' chooses. Button2 and a row double-click hand the row's index to Scan.InitializeSpectrometer,
''' while Button1 closes without connecting.
''' </summary>
Public Class SelectSpectrometer

#Region "User code"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    Private Sub SelectSpectrometer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Public Sub PopulateSpectrometers()
        Dim NSC As Integer
        Dim ProductName As String
        Dim id As Integer
        Dim lvi As ListViewItem
        ' Row buffer for index, serial, product label and description, reused for every device so
        ' each column is rewritten before a row is added.
        Dim itm(0 To 3) As String
        Dim ini As New IniFile("")
        ' Counts only devices accepted for the current mode, not every opened device, and decides
        ' below whether to close, auto-connect or ask.
        Dim NoOfSpecsX As Integer
        Dim SpectrometerOK As Boolean

        NoOfSpecsX = 0
        NSC = 0

        ' The returned count sets the loop range, and each index in 0 to NSC-1 is what ends up in
        ' the row's first column.
        NSC = Scan.wrapper.openAllSpectrometers()
        For id = 0 To NSC - 1
            itm(0) = CStr(id)
            ProductName = Scan.wrapper.getSerialNumber(id)
            itm(1) = ProductName
            SpectrometerOK = False

            ' Only one of the two mode blocks can run for a given SoftwareMode; any other mode
            ' adds no rows, so the form closes below.
            If SoftwareMode = "Ram" Then
                If Microsoft.VisualBasic.Left(itm(1), 4) = "SYRADEX" Then
                    itm(2) = "SYRADEX QuavaLia-532"
                    SpectrometerOK = True
                    NoOfSpecsX = NoOfSpecsX + 1
                ElseIf Microsoft.VisualBasic.Left(itm(1), 4) = "MAGQ" Then
                    itm(2) = "SYRADEX QuavaLia-532SG"
                    SpectrometerOK = True
                    NoOfSpecsX = NoOfSpecsX + 1
                ElseIf Microsoft.VisualBasic.Left(itm(1), 3) = "QEP" Then
                    itm(2) = "SYRADEX QuavaLia-532SG"
                    SpectrometerOK = True
                    NoOfSpecsX = NoOfSpecsX + 1
                ElseIf Microsoft.VisualBasic.Left(itm(1), 4) = "MAGR" Then
                    itm(2) = "SYRADEX QuavaLia-532SG"
                    SpectrometerOK = True
                    NoOfSpecsX = NoOfSpecsX + 1
                Else
                    'There is no known serial number. 
                    itm(2) = "Unknown product"
                    SpectrometerOK = False
                End If

                ' Descriptions come from an optional ini file named after the serial in the Tools
                ' folder; with no file the description column stays empty.
                SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & Scan.wrapper.getSerialNumber(id) & ".ini")

                If SpectrometerSpesificIniFileExists Then
                    ini.SetFileName(App_Path() & "\Tools\" & Scan.wrapper.getSerialNumber(id) & ".ini")
                    itm(3) = ini.GetString("Spectrometer", "Description", "")
                Else
                    itm(3) = ""
                End If

                If SpectrometerOK Then
                    lvi = New ListViewItem(itm)
                    ListView1.Items.Add(lvi)
                End If

            End If

            ' Reset so an acceptance in the Ram block cannot carry into the UVN check.
            SpectrometerOK = False

            If SoftwareMode = "UVN" Then
                ' Prefixes are compared at their own lengths, e.g. a serial starting "HR4C1351"
                ' matches the 8-character test and is labelled SelladexSphere.
                If Microsoft.VisualBasic.Left(itm(1), 11) = "USB2+F00812" Then
                    itm(2) = "SYRADEX SelladexSphere"
                    SpectrometerOK = True
                    NoOfSpecsX = NoOfSpecsX + 1
                ElseIf Microsoft.VisualBasic.Left(itm(1), 8) = "HR4C1351" Then
                    itm(2) = "SYRADEX SelladexSphere"
                    SpectrometerOK = True
                    NoOfSpecsX = NoOfSpecsX + 1
                ElseIf Microsoft.VisualBasic.Left(itm(1), 8) = "HR4C1332" Then
                    itm(2) = "SYRADEX SelladexSphere"
                    SpectrometerOK = True
                    NoOfSpecsX = NoOfSpecsX + 1
                ElseIf Microsoft.VisualBasic.Left(itm(1), 4) = "MAGA" Then
                    itm(2) = "SYRADEX SelladexSphere UV-Vis-NIR"
                    SpectrometerOK = True
                    NoOfSpecsX = NoOfSpecsX + 1
                Else
                    'There is no known serial number. 
                    itm(2) = "Unknown product"
                    SpectrometerOK = False
                End If

                SpectrometerSpesificIniFileExists = My.Computer.FileSystem.FileExists(App_Path() & "\Tools\" & Scan.wrapper.getSerialNumber(id) & ".ini")

                If SpectrometerSpesificIniFileExists Then
                    ini.SetFileName(App_Path() & "\Tools\" & Scan.wrapper.getSerialNumber(id) & ".ini")
                    itm(3) = ini.GetString("Spectrometer", "Description", "")
                Else
                    itm(3) = ""
                End If

                If SpectrometerOK Then
                    lvi = New ListViewItem(itm)
                    ListView1.Items.Add(lvi)
                End If


            End If

        Next id

        'Select automatically 
        If NoOfSpecsX >= 1 Then
            ' Selecting the first row must happen before the single-device PerformClick below,
            ' because Button2's handler exits when nothing is selected.
            ListView1.Items(0).Selected = True
            ListView1.Select()
        End If

        If NoOfSpecsX = 0 Then
            Me.Close()
        ElseIf NoOfSpecsX = 1 Then
            Me.Button2.PerformClick()
        Else

            If SoftwareMode = "Ram" Then
                Me.Label1.Text = "More than one QuavaLia spectrometer was found.  Please select the spectrometer to be connected."
                Me.Refresh()
            End If

            If SoftwareMode = "UVN" Then
                Me.Label1.Text = "More than one SelladexSphere spectrometer was found.  Please select the spectrometer to be connected."
                Me.Refresh()
            End If

            ' Makes the form fully opaque so the list is seen only when the user has a choice to
            ' make.
            Me.Opacity = 100
        End If

    End Sub


    Public Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SpecId As Integer

        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The first column holds the device index written during population, so converting it back
        ' gives the id the wrapper expects.
        SpecId = CInt(ListView1.SelectedItems(0).Text)
        Me.Cursor = Cursors.Default
        Scan.InitializeSpectrometer(SpecId)
        Me.Close()

    End Sub

#End Region

    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick

        ' Double-clicking a row connects through the same path as Button2.
        Button2.PerformClick()

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
