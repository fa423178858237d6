' Starts measurements and relays toolbar and menu actions for the main spectrum form, opening
' other windows and sending their output to the clipboard or the browser. Before any acquisition,
' the handlers check the power test, the calibration flags and whether the last dark spectrum
' matches the current exposure and boxcar settings. They then hand control to the Full or PreScan
' forms. Shared state such as SoftwareMode, CalibrationDone and the clipboard-image settings comes
' from fields declared outside these handlers, and these handlers read it but do not change it.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports System.Math
Imports SpectraTools
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports OmniDriver

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The site address comes from the URL/Website key of the INI file in the application
        ' folder; if the key is missing, the default "(none)" is used, so the browser is asked to
        ' open "(none)/Libraries.aspx?id=" followed by the label text.
        Dim IniFile As New IniFile(App_Path() & "\QuavaLia.ini")
        Dim WebPage As String = IniFile.GetString("URL", "Website", "(none)")
        System.Diagnostics.Process.Start(WebPage & "/Libraries.aspx?id=" & LabelID.Text)
    End Sub

    Private Sub RRUFF1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles RRUFF1.LinkClicked
        ' Each of the three result links opens the same fixed web address with that label's own
        ' text appended, so the label text must already be a valid path on that site.
        System.Diagnostics.Process.Start("http://rruff.info/" & RRUFF1.Text)
    End Sub

    Private Sub RRUFF2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles RRUFF2.LinkClicked
        System.Diagnostics.Process.Start("http://rruff.info/" & RRUFF2.Text)
    End Sub

    Private Sub RRUFF3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles RRUFF3.LinkClicked
        System.Diagnostics.Process.Start("http://rruff.info/" & RRUFF3.Text)
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SearchAgainstBroadScanLibraryToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Full.Show()
        Full.AcquireSpectrum(1, "Normal")
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' UVN and FTIR spectra are trimmed to a user-chosen range; every other mode trims to the
        ' fingerprint zone instead.
        If SoftwareMode = "UVN" Or SoftwareMode = "FTIR" Then
            TrimCustomRangeToolStripMenuItem.PerformClick()
        Else
            TrimFingerprintZoneToolStripMenuItem1.PerformClick()
        End If
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Dim line As String = ""
        Me.Cursor = Cursors.WaitCursor

        ' The first plot is read back through late binding, so x and Y are arrays of equal length
        ' whose pairs become "x,y" lines.
        Dim Y As Object = ScatterGraph1.Plots.Item(0).GetYData
        Dim x As Object = ScatterGraph1.Plots.Item(0).GetXData

        ' With an empty plot, UBound returns -1, the loop does not run, line stays empty and the
        ' clipboard is left unchanged.
        For t = 0 To UBound(x)
            line = line & x(t) & "," & Y(t) & vbNewLine
        Next

        If Len(line) > 0 Then
            Clipboard.SetText(line)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub CopyGraphImageToClipboardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyGraphImageToClipboardToolStripMenuItem.Click
        CopyImage.Owner = Me
        CopyImage.Show()
        ' Each stored setting checks its matching radio button, and an unrecognised value leaves
        ' the dialog's current choice in place; a theme of 0 selects white, 1 selects black.
        If ColorThemeOfClipboardImage = 0 Then
            CopyImage.RadioButtonWhite.Checked = True
        End If
        If ColorThemeOfClipboardImage = 1 Then
            CopyImage.RadioButtonBlack.Checked = True
        End If
        If SizeOfOfClipboardImage = "Current" Then
            CopyImage.RadioButtonSizeCurrent.Checked = True
        End If
        If SizeOfOfClipboardImage = "Mini" Then
            CopyImage.RadioButtonSizeMini.Checked = True
        End If
        If SizeOfOfClipboardImage = "Small" Then
            CopyImage.RadioButtonSizeSmall.Checked = True
        End If
        If SizeOfOfClipboardImage = "Medium" Then
            CopyImage.RadioButtonSizeMedium.Checked = True
        End If
        If SizeOfOfClipboardImage = "Large" Then
            CopyImage.RadioButtonSizeLarge.Checked = True
        End If
        If SizeOfOfClipboardImage = "ExtraLarge" Then
            CopyImage.RadioButtonExtraLarge.Checked = True
        End If
        If SizeOfOfClipboardImage = "Custom" Then
            CopyImage.RadioButtonSizeCustom.Checked = True
        End If
        CopyImage.NumericUpDownCustomSize1.Value = CustomSizeOfClipboardImage1
        CopyImage.NumericUpDownCustomSize2.Value = CustomSizeOfClipboardImage2
        ' When the caption is hidden on the graph, the text box gets a notice instead of the
        ' caption and is disabled, so no caption can be edited.
        If CheckBox4.Checked Then
            CopyImage.TextBox1.Text = ScatterGraph1.Caption
        Else
            CopyImage.TextBox1.Text = "Caption is currently hidden."
            CopyImage.TextBox1.Enabled = False
        End If
        CopyImage.NumericUpDownLineWidth.Value = LineWidthOfClipboardImage
    End Sub


    Private Sub FullScanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullScanToolStripMenuItem.Click
        ' TestPower returning 0 is treated as no power, and the scan stops before any other check.
        If TestPower() = 0 Then
            MsgBox("Power failure detected. Please verify the system is powered and try again.", MsgBoxStyle.Critical, "Measurement aborted")
            Exit Sub
        End If
        If SoftwareMode = "Ram" Then
            If CalibrationDone = False And RequireCalibration = True Then
                MsgBox("Please perform calibration first.", MsgBoxStyle.OkOnly, "Measurement aborted")
                Exit Sub
            End If
        End If
        ' Because And binds tighter than Or, an exposure-time mismatch aborts in every mode, while
        ' a boxcar mismatch aborts only in Raman mode.
        If LatestDarkSpectrumIntegrationtime <> NumericUpDownIntTime.Value Or LatestDarkSpectrumBoxCar <> NumericUpDownBoxCar.Value And SoftwareMode = "Ram" Then
            MsgBox("Latest Dark spectrum exposure time does not match with current exposure time value. Please acquire DarkScan first.", MsgBoxStyle.OkOnly, "Measurement aborted")
            Exit Sub
        End If
        Full.Owner = Me
        Full.Show()
        ' The averages count from the form is passed on, unlike the prescan paths, which always
        ' request a single acquisition.
        Full.AcquireSpectrum(NumericUpDownAverages.Value, "Normal")
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub NumericUpDownBoxCar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBoxCar.ValueChanged
        ' With no spectrometer connected, the handler returns before touching the driver, so the
        ' control can change freely while offline.
        If ConnectedSpectrometer = "" Then
            Exit Sub
        End If
        ' The exposure value is scaled by 1000 before it reaches the driver, so 100 becomes
        ' 100000; it is re-sent together with the boxcar width on each change.
        wrapper.setIntegrationTime(spectrometerIndex, NumericUpDownIntTime.Value * 1000)
        wrapper.setBoxcarWidth(spectrometerIndex, NumericUpDownBoxCar.Value)
        If SoftwareMode = "Ram" Then
            ' In Raman mode the intensity calibration is reloaded for the new boxcar width, and
            ' the user is warned when no file exists for it.
            Call ReadIntensityCalibrationFile()

            If Not IntensityCalibrationExists Then
                MsgBox("Intensity calibration file for BoxCar " & NumericUpDownBoxCar.Value & " was not found. All spectra are recorded without spectral intensity correction.", MsgBoxStyle.OkOnly, "Notice!")
            End If
        End If
    End Sub

    Private Sub PreScanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreScanToolStripMenuItem.Click
        ' Unlike the other scan paths, this check runs regardless of SoftwareMode, and both the
        ' exposure and the boxcar must match the last dark spectrum.
        If CalibrationDone = False And RequireCalibration = True Then
            MsgBox("Please perform calibration first.", MsgBoxStyle.OkOnly, "Measurement aborted")
            Exit Sub
        End If
        If LatestDarkSpectrumIntegrationtime <> NumericUpDownIntTime.Value Or LatestDarkSpectrumBoxCar <> NumericUpDownBoxCar.Value Then
            MsgBox("Dark spectrum exposure time or boxcar value does not match with current values.", MsgBoxStyle.OkOnly, "Measurement aborted")
            Exit Sub
        End If
        Full.Show()
        Full.AcquireSpectrum(1, "Normal")
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        PreScanToolStripMenuItem1.PerformClick()
    End Sub

    Private Sub PreScanToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreScanToolStripMenuItem1.Click
        If TestPower() = 0 Then
            MsgBox("Power failure detected. Please verify the system is powered and try again.", MsgBoxStyle.Critical, "Measurement aborted")
            Exit Sub
        End If
        If SoftwareMode = "Ram" Then
            If CalibrationDone = False And RequireCalibration = True Then
                MsgBox("Please perform calibration first.", MsgBoxStyle.OkOnly, "Measurement aborted")
                Exit Sub
            End If
        End If
        ' The auto-scan flag is cleared before PreScan opens, so the window starts as a manually
        ' initiated prescan.
        AutoScanIsInitiated = False
        PreScan.Owner = Me
        PreScan.Show()
    End Sub


    ''' <summary>
    ''' Opens PreScan the same way as the manual prescan menu item but skips the power test, then
    ''' clicks PreScan's Button2 to start it at once.
    ''' </summary>
    Public Sub DirectRamanAutoScan()
        If SoftwareMode = "Ram" Then
            If CalibrationDone = False And RequireCalibration = True Then
                MsgBox("Please perform calibration first.", MsgBoxStyle.OkOnly, "Measurement aborted")
                Exit Sub
            End If
        End If
        AutoScanIsInitiated = False
        PreScan.Owner = Me
        PreScan.Show()

        ' The click is sent after Show, so PreScan's form is already displayed when its handler
        ' runs.
        PreScan.Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' Identical to the Raman path except that PreScan's Button3 is clicked instead of Button2.
    ''' </summary>
    Public Sub DirectPLAutoScan()
        If SoftwareMode = "Ram" Then
            If CalibrationDone = False And RequireCalibration = True Then
                MsgBox("Please perform calibration first.", MsgBoxStyle.OkOnly, "Measurement aborted")
                Exit Sub
            End If
        End If
        AutoScanIsInitiated = False
        PreScan.Owner = Me
        PreScan.Show()

        PreScan.Button3.PerformClick()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' The second X axis is shown only in Raman mode, with the box checked and a current
        ' spectrum present; in any other mode this handler leaves the axis as it is.
        If SoftwareMode = "Ram" Then 'Raman mode
            If CheckBox3.Checked = True Then
                If CurrentSpectrumExists = True Then
                    ScatterGraph1.XAxes.Item(1).Visible = True
                Else
                    ScatterGraph1.XAxes.Item(1).Visible = False
                End If
            Else
                ScatterGraph1.XAxes.Item(1).Visible = False
            End If
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        RefreshMySpectraFolderList()
    End Sub


End Class
