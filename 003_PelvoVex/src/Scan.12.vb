' Handles part of the main scan form: opening the file selected in ListView1, starting
' calibration, removing background, and a timer that ages the laser calibration and shows
' spectrometer temperatures. Toolbar buttons forward to menu items through PerformClick, so the
' menu handlers hold the logic. The timer shares CalibrationDone, LatestCalibration and
' WarningGiven with the calibration code, and clears CalibrationDone once the age limit is
' reached. FTIRDiamondMatchPercentage normalises plot 5, writes its points into
' RamanSearchDataTemp keyed by X value, and then reads one MFDLS score back from Search2Final.
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Public Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("No file was selected for opening.", MsgBoxStyle.OkOnly, "Notice")
            Exit Sub
        End If

        ' Only the first selected item is opened, even when several are selected.
        OpenFile(ReadDir, ListView1.SelectedItems(0).Text, False)

    End Sub
    Private Sub CalibrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalibrationToolStripMenuItem.Click
        Dim IniSettings As New IniFile(App_Path() & "\QuavaLia.ini")
        ' A missing setting defaults to "True", so the tip window Calibration1 appears unless the
        ' ini file holds another value.
        Dim ShowTip As String = IniSettings.GetString("Tips", "ShowTipCalibration", "True")

        ' Any value other than "True", not just "False", takes the Else branch, which shows
        ' Calibration2 and calls Aloita on it.
        If ShowTip = "True" Then Calibration1.Owner = Me : Calibration1.Show() Else Calibration2.Owner = Me : Calibration2.Show() : Calibration2.Aloita()
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        CalibrationToolStripMenuItem.PerformClick()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Temp As Double

        ' The age is incremented before the TimerLocked check, so it keeps counting while the
        ' timer is locked, and stops once CalibrationDone is cleared.
        If CalibrationDone Then LatestCalibration = LatestCalibration + 1

        If TimerLocked Then Exit Sub

        If SoftwareMode = "Ram" Then
            ' The warning fires once: clearing CalibrationDone skips the label update below and
            ' stops the counting, while WarningGiven blocks repeats until a later tick finds
            ' CalibrationDone true again.
            If WarnExpiredCalibration And LatestCalibration >= 30 And WarningGiven = False Then
                CalibrationDone = False
                WarningGiven = True
                LabelCalibration.Text = "Laser calibration: Expired"
                MsgBox("Laser calibration age is more than 30 minutes. Please perform new calibration before continuing acquistions.", MsgBoxStyle.OkOnly, "Calibration expired")
            End If
        End If

        If CalibrationDone Then
            LabelCalibration.Text = "Laser calibration: " & LatestCalibration & " minutes ago"
            WarningGiven = False
        End If

        If ConnectedSpectrometer <> "" Then
            If wrapper.isFeatureSupportedBoardTemperature(0) Then

                If TemperatureUnit = "C" Then
                    Celsiuslabel.Text = "Spectrometer temp: " & FormatNumber(wrapper.getFeatureControllerBoardTemperature(0).getBoardTemperatureCelsius, 1) & "°C"
                End If
                If TemperatureUnit = "F" Then
                    Celsiuslabel.Text = "Spectrometer temp: " & FormatNumber(CelsiusToFahrenheit(wrapper.getFeatureControllerBoardTemperature(0).getBoardTemperatureCelsius), 1) & "°F"
                End If

                ' When thermoelectric support is reported, the detector temperature overwrites the
                ' board temperature in the same label.
                If wrapper.isFeatureSupportedThermoElectric(0) = 1 Then
                    Temp = wrapper.getFeatureControllerThermoElectric(0).getDetectorTemperatureCelsius

                    If TemperatureUnit = "C" Then
                        Celsiuslabel.Text = "Detector temp: " & FormatNumber(Temp, 1) & "°C"
                    End If

                    If TemperatureUnit = "F" Then
                        Celsiuslabel.Text = "Detector temp: " & FormatNumber(CelsiusToFahrenheit(wrapper.getFeatureControllerThermoElectric(0).getDetectorTemperatureCelsius), 1) & "°F"
                    End If

                    ' Readings above 45 or ones that format to -0.1 are shown as a dash.
                    If Temp > 45 Or FormatNumber(Temp, 1) = -0.1 Then Celsiuslabel.Text = "Detector temp: -"
                End If
            End If
        End If

    End Sub

    Private Sub ToolStripButton7_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        AutoScanToolStripMenuItem.PerformClick()
    End Sub
    Public Sub RemoveBackgroundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveBackgroundToolStripMenuItem.Click
        'Removes selected background from current data, if no cursor present, perform it on the primary spectrum
        If ScatterGraph1.Cursors.Item(0).Visible = True Then
            BkgCorr(LatestCursorPlotNumber)
        Else
            BkgCorr(PrimarySpectrum)
        End If
    End Sub
    Function FTIRDiamondMatchPercentage()

        Dim Cn As New ADODB.Connection
        Cn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=" & "False" & ";"
        Cn.Open()

        Dim cmd2 As New ADODB.Command
        ' Every row is cleared first, so rows whose ID matches no X value of the plot stay Null.
        cmd2.CommandText = "UPDATE RamanSearchDataTemp SET AU=Null, AUPrev=Null"
        cmd2.ActiveConnection = Cn
        cmd2.Execute()

        ' Plot 5 is read right after these two calls, so they must run first.
        SPAMSPline_to_RamanInteger(0, 5, False)
        TrimX(1600, 2300, 5)

        Dim tempx As Object = ScatterGraph1.Plots(5).GetXData
        Dim ResultY As Object = ScatterGraph1.Plots(5).GetYData
        Dim PreviousY As Object = ScatterGraph1.Plots(5).GetYData

        'Search Lowest Point
        Dim tempy2 As Double = 1000000
        Dim tempy3 As Double = 0

        For i = 0 To UBound(ResultY)
            If ResultY(i) < tempy2 Then
                tempy2 = ResultY(i)
            End If
        Next

        'Subtract Lowest Point
        For i = 0 To UBound(ResultY)

            ResultY(i) = ResultY(i) - tempy2
        Next

        'Search Highest Point
        For i = 0 To UBound(ResultY)
            If ResultY(i) > tempy3 Then
                tempy3 = ResultY(i)
            End If
        Next

        'Divide by highest point and multiply by 2
        For i = 0 To UBound(ResultY)

            ' Values are scaled into 0..2: for Y values 3, 5, 7 the minimum 3 gives 0, 2, 4, and
            ' the maximum 4 then gives 0, 1, 2.
            ResultY(i) = (ResultY(i) / tempy3) * 2
        Next

        Dim PeaksFound As Integer = 1
        Dim PeaksTotal As Integer = 0
        ' With PeaksNeeded at 1, PeaksFound is reset to 1 after every point, so every point is
        ' written and PeaksTotal ends equal to the point count.
        Dim PeaksNeeded As Integer = 1


        For i = 0 To UBound(ResultY)
            If PeaksFound = 1 Then
                If i >= 1 Then
                    ' AUPrev holds the previous point's normalised value, and 0 for the first
                    ' point.
                    PreviousY(i) = ResultY(i - 1)
                Else
                    PreviousY(i) = 0
                End If

                PeaksTotal = PeaksTotal + 1

                cmd2.CommandText = "UPDATE RamanSearchDataTemp SET AU=?, AUPrev=? WHERE ID=?"
                ' The command is reused for each row, so the previous row's parameters are removed
                ' before the three new ones are appended.
                While cmd2.Parameters.Count > 0
                    cmd2.Parameters.Delete(0)
                End While
                cmd2.Parameters.Append(cmd2.CreateParameter("AU", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , ResultY(i)))
                cmd2.Parameters.Append(cmd2.CreateParameter("AUPrev", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , PreviousY(i)))
                ' The row to update is chosen by matching ID against the point's X value.
                cmd2.Parameters.Append(cmd2.CreateParameter("ID", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , tempx(i)))
                cmd2.Execute()

            End If

            PeaksFound = PeaksFound + 1

            If PeaksNeeded = 1 Or PeaksFound = PeaksNeeded Then
                PeaksFound = 1
            End If
        Next


        Dim rs As New ADODB.Recordset
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.CursorType = ADODB.CursorTypeEnum.adOpenForwardOnly
        rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
        ' Only SpectrumID 432 is read, after all rows have been written.
        rs.Open("select SpectrumID, MFDLS from Search2Final WHERE SpectrumID= 432", Cn)


        Dim SpectrumScore = rs.Fields("MFDLS").Value
        rs.Close()
        Cn.Close()

        ' With no declared return type, the function returns the MFDLS field value as Object.
        Return SpectrumScore

    End Function

End Class
