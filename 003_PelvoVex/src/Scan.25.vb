' Handles the scan form's menu and toolbar commands. It trims the shown spectrum to a fixed zone,
' a custom range or one side of the graph cursor; starts the dark/full acquisition; toggles
' unit-response calibration mode; writes an intensity correction file from the current spectrum;
' snapshots a plot; and records where a mouse press starts on a plot. The cursor trims pick their
' plot from LatestCursorPlotNumber, with 99999 replaced by plot 0. The fingerprint trim and one
' pair of cursor trims call StoreTmp before TrimX so the data from before the trim is stored
' first. The correction file is computed from plot 0 and the laser-wavelength and boxcar controls,
' so plot 0 must hold the measured reference spectrum when it is saved.
Imports System.IO
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Math

Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports OmniDriver

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With the graph cursor visible, trims the plot the cursor last selected. Otherwise it trims
    ''' plot 0, hides plot 5 and records the step as "TrimFP ". During an auto scan that record goes
    ''' to the post-processing box and background removal follows; outside an auto scan it goes to
    ''' PostProcessingLog.
    ''' </summary>
    Sub TrimFingerprintZoneToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TrimFingerprintZoneToolStripMenuItem1.Click

        Me.Cursor = Cursors.WaitCursor

        ' Stores the current data before TrimX changes the plot.
        StoreTmp()

        If ScatterGraph1.Cursors(0).Visible = True Then

            TrimX(DefaultFingerprintZoneMin, DefaultFingerprintZoneMax, LatestCursorPlotNumber)
            If LatestCursorPlotNumber = 0 Then
            End If

        Else

            TrimX(DefaultFingerprintZoneMin, DefaultFingerprintZoneMax, 0)
            ScatterGraph1.Plots(5).Visible = False

            If AutoScanIsInitiated = True Then
                TextBoxPost.Text = TextBoxPost.Text + "TrimFP "
                ' Clicking the background-removal item chains that step directly after the trim
                ' while an auto scan runs.
                RemoveBackgroundToolStripMenuItem.PerformClick()
            Else
                PostProcessingLog = PostProcessingLog + "TrimFP "
            End If

        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the Trimming window owned by this form and prefills its bounds with the graph's
    ''' current X axis minimum and maximum. The plot number is filled in only when the cursor is
    ''' visible, and the unit label becomes nm in UVN mode.
    ''' </summary>
    Sub TrimCustomRangeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TrimCustomRangeToolStripMenuItem.Click
        Dim i As Integer
        Dim j As Integer

        Refresh()

        Trimming.Owner = Me
        Trimming.Show()

        i = Ceiling(ScatterGraph1.XAxes(0).Range.Minimum)
        j = Ceiling(ScatterGraph1.XAxes(0).Range.Maximum) - 1

        Trimming.TextBox2.Text = ScatterGraph1.XAxes(0).Range.Minimum
        Trimming.TextBox3.Text = ScatterGraph1.XAxes(0).Range.Maximum

        If ScatterGraph1.Cursors(0).Visible = True Then
            Trimming.TextBox1.Text = LatestCursorPlotNumber
        End If

        If SoftwareMode = "UVN" Then
            Trimming.Label2.Text = "nm"
        End If

    End Sub

    ''' <summary>
    ''' Passes the range 0 to cursor X for plot X, where a plot number of 99999 becomes 0. CheckBox1
    ''' swaps to the range cursor X to 1000000, with 1000000 serving as the upper bound. The
    ''' left-of-cursor handlers use the same two ranges in the opposite order.
    ''' </summary>
    Private Sub TrimRightOfCursorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TrimRightOfCursorToolStripMenuItem.Click
        Dim X As Integer
        X = LatestCursorPlotNumber
        If X = 99999 Then X = 0
        If CheckBox1.Checked = False Then
            TrimX(0, ScatterGraph1.Cursors(0).XPosition, X)
        Else
            TrimX(ScatterGraph1.Cursors(0).XPosition, 1000000, X)
        End If
    End Sub

    Private Sub TrimLeftOfCursorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TrimLeftOfCursorToolStripMenuItem.Click
        Dim X As Integer
        X = LatestCursorPlotNumber
        If X = 99999 Then X = 0
        If CheckBox1.Checked = False Then
            TrimX(ScatterGraph1.Cursors(0).XPosition, 1000000, X)
        Else
            TrimX(0, ScatterGraph1.Cursors(0).XPosition, X)
        End If
    End Sub

    ''' <summary>
    ''' Same as the other left-of-cursor handler, but calls StoreTmp first so the untrimmed data is
    ''' stored before TrimX.
    ''' </summary>
    Private Sub TrimLeftOfCursorToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TrimLeftOfCursorToolStripMenuItem1.Click
        Dim X As Integer
        X = LatestCursorPlotNumber
        If X = 99999 Then X = 0
        StoreTmp()
        If CheckBox1.Checked = False Then
            TrimX(ScatterGraph1.Cursors(0).XPosition, 1000000, X)
        Else
            TrimX(0, ScatterGraph1.Cursors(0).XPosition, X)
        End If
    End Sub

    ''' <summary>
    ''' Same as the other right-of-cursor handler, but calls StoreTmp before trimming.
    ''' </summary>
    Private Sub TrimRightOfCursorToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TrimRightOfCursorToolStripMenuItem1.Click
        Dim X As Integer
        X = LatestCursorPlotNumber
        If X = 99999 Then X = 0
        StoreTmp()
        If CheckBox1.Checked = False Then
            TrimX(0, ScatterGraph1.Cursors(0).XPosition, X)
        Else
            TrimX(ScatterGraph1.Cursors(0).XPosition, 1000000, X)
        End If
    End Sub

    Private Sub XYCursorFloatingToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles XYCursorFloatingToolStripMenuItem1.Click
        XYCursorFloatingToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Aborts when TestPower returns 0. In Ram mode it also aborts until calibration is done, but
    ''' only while RequireCalibration is set. Otherwise it flags the dark/full sequence, shows the
    ''' Dark window and starts the dark acquisition, in that order.
    ''' </summary>
    Sub DarkFullToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DarkFullToolStripMenuItem.Click

        If TestPower() = 0 Then
            MsgBox("Power failure detected. Please verify the system is powered and try again.", MsgBoxStyle.Critical, "Measurement aborted")
            Exit Sub
        End If

        'Analyse du mode de fonctionnement pour l'operation et verification de la validite de la presence d'un spectromètre connecté
        If SoftwareMode = "Ram" Then
            If CalibrationDone = False And RequireCalibration = True Then  '' GERE LA PASSAGE EXPERT OBLIGATOIRE à la calibration avant de faire des mesures valables
                MsgBox("Please perform calibration first.", MsgBoxStyle.OkOnly, Title:="Measurement aborted")

                Exit Sub
            End If
        End If

        DarkAndFullIsInitiated = True
        Dark.Owner = Me
        Dark.Show()
        Dark.AcquireDarkSpectrum()
    End Sub

    Private Sub ToolStripButton21_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton21.Click
        DarkFullToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Toggles calibration mode. Entering needs a Yes in a dialog whose default button is No;
    ''' declining changes nothing. The two branches set the same controls to opposite visibility, so
    ''' a control added to one list must be added to the other.
    ''' </summary>
    Private Sub UnitResponseCalibrationModeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UnitResponseCalibrationModeToolStripMenuItem.Click
        Dim result4 As System.Windows.Forms.DialogResult
        If IntensityCalibrationMode = False Then
            result4 = MessageBox.Show("Important files on your QuavaLia system may be overwritten. Do you really want to enter Unit Response Calibration Mode?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If result4 = DialogResult.Yes Then
                IntensityCalibrationMode = True
                UnitResponseCalibrationModeToolStripMenuItem.Checked = True
                UnitResponseWarning.Visible = True
                NumericUpDownBoxCar.Visible = True
                Label11.Visible = True
                ToolStripButton19.Visible = True
                ToolStripButton4.Visible = False
                ToolStripButton7.Visible = False
                ToolStripButton12.Visible = False
                ToolStripSeparator4.Visible = False
                ToolStripSeparator6.Visible = False
            Else
                ' Stop code execution here.
                Exit Sub
            End If
        Else
            IntensityCalibrationMode = False
            UnitResponseCalibrationModeToolStripMenuItem.Checked = False
            UnitResponseWarning.Visible = False
            NumericUpDownBoxCar.Visible = False
            Label11.Visible = False
            ToolStripButton19.Visible = False
            ToolStripButton4.Visible = True
            ToolStripButton7.Visible = True
            ToolStripButton12.Visible = True
            ToolStripSeparator4.Visible = True
            ToolStripSeparator6.Visible = True
        End If
    End Sub

    Public Sub SaveIntensityCorrectionFile()
        SaveIntensityCorrectionFilePro()
    End Sub

    ''' <summary>
    ''' Writes a correction file to the Tools folder, named after the boxcar value and the
    ''' spectrometer serial. For each point it evaluates a fifth-order polynomial in Raman shift,
    ''' scaled by 70/X², and divides it by the measured Y. It then divides every ratio by the
    ''' smallest one and writes "X,value" lines, followed by "#EOF".
    ''' </summary>
    Public Sub SaveIntensityCorrectionFilePro()

        Dim X As Object = Nothing
        Dim Y As Object = Nothing
        Dim RamanScale As Double
        Dim RamanShift As Double

        Dim i As Integer

        'Ouverture du fichier intensity calibration
        Dim sw As New StreamWriter(App_Path & "\Tools\" & "ICALIB_BC" & NumericUpDownBoxCar.Value & "_" & wrapper.getSerialNumber(0) & ".txt")
        sw.NewLine = vbCrLf ' ReadIntensityCalibrationFile splits the lines at CR

        'Ajout des headers
        sw.WriteLine("########################################################")
        sw.WriteLine("# Northwind Optics Lab")
        sw.WriteLine("# QuavaLia Instrument Response Calibration File")
        sw.WriteLine("# Reference=NIST Standard Reference Material 2242")
        sw.WriteLine("# Normalization=min")
        sw.WriteLine("# HardwareVersion=PelvoVexSG")
        If Not ConnectedSpectrometer = "" Then
            sw.WriteLine("# SerialNumber=" & wrapper.getSerialNumber(0))
        Else
            sw.WriteLine("# SerialNumber=Unknown")
        End If
        sw.WriteLine("# SoftwareVersion=" & Application.ProductVersion)
        sw.WriteLine("# LaserWavelengthCalibration=" & NumericUpDown1.Value)
        sw.WriteLine("# Averages=" & NumericUpDownAverages.Value)
        sw.WriteLine("# BoxCar=" & NumericUpDownBoxCar.Value)
        sw.WriteLine("########################################################")

        'Recuperation des valeurs des cosntantes pour le calcul
        'les valeurs doivent etre en cm-1
        Y = ScatterGraph1.Plots.Item(0).GetYData
        X = ScatterGraph1.Plots.Item(0).GetXData

        'Determination du min et max de l'intensite CPS AUx
        Dim LocalMax As Double = 0
        ' Starts high so the first ratio below 1e7 replaces it as the minimum.
        Dim LocalMin As Double = 1.0E+7

        'Determine le Raman Scale
        Dim ICalib_CPS_AUX() As Double
        Dim ICalib_CPS_AUX_Norm() As Double
        Dim ICalib_CPS_AU() As Double
        Dim d As Double

        ReDim ICalib_CPS_AU(UBound(X))
        ReDim ICalib_CPS_AUX(UBound(X))
        ReDim ICalib_CPS_AUX_Norm(UBound(X))

        d = 0
        For i = 0 To UBound(X)
            RamanScale = GetRamanScale(NumericUpDown1.Value, X(i))
            ' Treats the laser value and X as wavelengths in nm. For example, laser 785 and X 850
            ' give 1e7*(1/785 - 1/850) ≈ 974 cm-1.
            RamanShift = 1.0E+7 * (1 / NumericUpDown1.Value - 1 / X(i))

            ' A GetRamanScale value below 4000 uses the A coefficient set; 4000 and above uses the
            ' C set.
            If RamanScale < 4000 Then
                ICalib_CPS_AU(i) = 70 / X(i) ^ 2 * (N2242_A0 + N2242_A1 * RamanShift + N2242_A2 * RamanShift ^ 2 + N2242_A3 * RamanShift ^ 3 + N2242_A4 * RamanShift ^ 4 + N2242_A5 * RamanShift ^ 5)
            Else
                ICalib_CPS_AU(i) = 70 / X(i) ^ 2 * (N2242_C0 + N2242_C1 * RamanShift + N2242_C2 * RamanShift ^ 2 + N2242_C3 * RamanShift ^ 3 + N2242_C4 * RamanShift ^ 4 + N2242_C5 * RamanShift ^ 5)
            End If

            ' Ratio of the reference curve to the measured intensity at this point.
            ICalib_CPS_AUX(i) = ICalib_CPS_AU(i) / Y(i)

            If ICalib_CPS_AUX(i) > LocalMax Then LocalMax = ICalib_CPS_AUX(i)
            If ICalib_CPS_AUX(i) < LocalMin Then LocalMin = ICalib_CPS_AUX(i)

        Next

        'Normalisation
        For i = 0 To UBound(X)
            'Normalisation de ICalib_CPS_AUX
            ICalib_CPS_AUX_Norm(i) = ICalib_CPS_AUX(i) / LocalMin
        Next

        ' The second pass joins the two polynomial ranges and writes every point; points below
        ' 4000 are written as normalized, without change.
        For i = 0 To UBound(X)

            RamanScale = GetRamanScale(NumericUpDown1.Value, X(i))

            If RamanScale < 4000 Then

            Else

                ' d is the gap at the first point of the C range: for example, a previous value of
                ' 1.8 and a current value of 1.5 give d = 0.3, so the current value becomes 1.8.
                ' The same d then shifts every later point. If the gap is exactly 0, it is worked
                ' out again at the next point.
                If d = 0 Then
                    d = ICalib_CPS_AUX_Norm(i - 1) - ICalib_CPS_AUX_Norm(i)
                End If

                ICalib_CPS_AUX_Norm(i) = ICalib_CPS_AUX_Norm(i) + d

            End If

            sw.WriteLine(X(i) & "," & ICalib_CPS_AUX_Norm(i))

        Next

        sw.WriteLine("#EOF")

        'Fermeture du fichier
        sw.Close()

        'Message pour informer de la sauvegarde du fichier
        MsgBox("Intensity calibration file has been saved to " & App_Path & "\Tools\" & "ICALIB_BC" & NumericUpDownBoxCar.Value & "_" & wrapper.getSerialNumber(0) & ".txt")

    End Sub

    ''' <summary>
    ''' Clones plot 1 onto the same axes as a new visible plot. It colours the clone from
    ''' CustomSnapShots(index, 1) and marks CustomSnapShots(index, 0) True, where index is the
    ''' clone's position. For example, with 6 plots before the click, the clone sits at index 6.
    ''' </summary>
    Private Sub TakeSnapshotToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TakeSnapshotToolStripMenuItem.Click

        Dim Y As Object = (ScatterGraph1.Plots.Item(1).GetYData)
        Dim X As Object = (ScatterGraph1.Plots.Item(1).GetXData)

        ' Create the new ScatterPlot
        Dim myPlot As ScatterPlot = CType(ScatterGraph1.Plots(1).Clone, ScatterPlot)

        myPlot.XAxis = ScatterGraph1.Plots(1).XAxis
        myPlot.YAxis = ScatterGraph1.Plots(1).YAxis
        myPlot.Visible = True

        ' Add the new history plot
        ScatterGraph1.Plots.Add(myPlot)

        ' Set the color of the new history plot.
        ScatterGraph1.Plots(ScatterGraph1.Plots.Count - 1).LineColor =
           CType(CustomSnapShots(ScatterGraph1.Plots.Count - 1, 1), Color)

        CustomSnapShots(ScatterGraph1.Plots.Count - 1, 0) = True

    End Sub

    ''' <summary>
    ''' Acts only in interaction mode 0. It stores the data and the zoom level, then finds the plot
    ''' under the mouse.
    ''' </summary>
    Private Sub ScatterGraph1_PlotAreaMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ScatterGraph1.PlotAreaMouseDown

        If Not (ScatterGraph1.InteractionMode = 0) Then Exit Sub   ' Do nothing if zoom mode is enabled

        StoreTmp()      ' don't stores two times

        RecordZoomLevel()       ' Must come after StoreTmp

        Dim X As Double
        Dim Y As Double
        Dim PlotOjb As XYPlot   ' + in the mouse

        ' GetPlotAt fills X and Y with the data coordinates of the hit; Y stays NaN when the press
        ' is not on a plot.
        PlotOjb = ScatterGraph1.GetPlotAt(e.X, e.Y, X, Y)

        If Not Double.IsNaN(Y) Then ' + in a plot graph area

            ' MoveInitialPoint is recorded only for a plot drawn one pixel wider than LineWidth;
            ' presses on other plots record nothing.
            If PlotOjb.LineWidth = (LineWidth + 1) Then
                MoveInitialPoint = Y        'obtient le Y de la coordonnee ou a eu lieu le premier click
            Else
                'No move

            End If

        End If

    End Sub

End Class
