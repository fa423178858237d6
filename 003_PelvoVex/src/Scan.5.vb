Partial Public Class Scan
    Inherits System.Windows.Forms.Form

#Region "Determine Magnification"

    ''' <summary>
    ''' Every graph-mode button other than Cursor hides the cursor and its label and disables trim
    ''' and label items, because those items act on the cursor position. These handlers share one
    ''' InteractionMode value and differ only in InteractionModeDefault.
    ''' </summary>
    Public Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        CursorLabel.Visible = False

        'Disable Cursor
        ScatterGraph1.Cursors(0).Visible = False

        'this first assigns the interaction mode
        ScatterGraph1.InteractionMode = CType(128, NationalInstruments.UI.GraphInteractionModes)
        'this then sets what mode to return to if you say... hit escape
        ScatterGraph1.InteractionModeDefault = CType(3, NationalInstruments.UI.GraphDefaultInteractionMode)

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        AddLabelToolStripMenuItem.Enabled = False

    End Sub


#End Region

#Region "Panning"
    Public Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click

        CursorLabel.Visible = False

        'Disable Cursor
        ScatterGraph1.Cursors(0).Visible = False

        'this first assigns the interaction mode
        ScatterGraph1.InteractionMode = CType(128, NationalInstruments.UI.GraphInteractionModes)

        'this then sets what mode to return to if you hit escape
        ScatterGraph1.InteractionModeDefault = CType(8, NationalInstruments.UI.GraphDefaultInteractionMode)

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        AddLabelToolStripMenuItem.Enabled = False

    End Sub
#End Region

#Region "Undo zooming"

    Public Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click


        CursorLabel.Visible = False

        'Disable Cursor
        ScatterGraph1.Cursors(0).Visible = False

        'this first assigns the interaction mode
        ScatterGraph1.InteractionMode = CType(128, NationalInstruments.UI.GraphInteractionModes)

        'this then sets what mode to return to if you hit escape
        ScatterGraph1.InteractionModeDefault = CType(1, NationalInstruments.UI.GraphDefaultInteractionMode)

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        AddLabelToolStripMenuItem.Enabled = False

    End Sub
#End Region

#Region "Zoom In/Zoom Out"

    Public Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click

        CursorLabel.Visible = False

        'Disable Cursor
        ScatterGraph1.Cursors(0).Visible = False

        'this first assigns the interaction mode
        ScatterGraph1.InteractionMode = CType(128, NationalInstruments.UI.GraphInteractionModes)

        'this then sets what mode to return to if you hit escape
        ScatterGraph1.InteractionModeDefault = CType(2, NationalInstruments.UI.GraphDefaultInteractionMode)

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        AddLabelToolStripMenuItem.Enabled = False

    End Sub


#End Region

#Region "Cursor"

    ''' <summary>
    ''' The only handler that shows the cursor and enables the trim and label items.
    ''' </summary>
    Public Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ' The snap mode is set before the cursor is moved, so the new position follows it.
        ScatterGraph1.Cursors(0).SnapMode = CType(2, NationalInstruments.UI.CursorSnapMode)

        'finds the center values, puts the crosshair in the center for an easier look
        Dim CurrentPlot As NationalInstruments.UI.XYPlot
        Dim CenterXP1 As Double
        ' The midpoint is Max - (Max - Min) / 2; a range of 100 to 500 gives 500 - 200 = 300.
        Dim CenterYP1 As Double = ScatterGraph1.YAxes(0).Range.Maximum - ((ScatterGraph1.YAxes(0).Range.Maximum - ScatterGraph1.YAxes(0).Range.Minimum) / 2)
        CenterXP1 = ScatterGraph1.XAxes(0).Range.Maximum - ((ScatterGraph1.XAxes(0).Range.Maximum - ScatterGraph1.XAxes(0).Range.Minimum) / 2)

        'Assigns the values found to the cursor
        ScatterGraph1.Cursors(0).YPosition = CenterYP1
        ScatterGraph1.Cursors(0).XPosition = CenterXP1

        'Get's the graph number of the plot the cursor is on
        CurrentPlot = ScatterGraph1.Cursors(0).Plot
        ' IndexOf returns -1 if the cursor's plot is not in the Plots collection; trim and label
        ' code reads this stored index.
        LatestCursorPlotNumber = ScatterGraph1.Plots.IndexOf(CurrentPlot)

        'Makes the cursor visible
        ScatterGraph1.Cursors(0).Visible = True

        'Disable Zooming
        ScatterGraph1.InteractionMode = CType(32, NationalInstruments.UI.GraphInteractionModes)
        ScatterGraph1.InteractionModeDefault = CType(0, NationalInstruments.UI.GraphDefaultInteractionMode)
        TrimLeftOfCursorToolStripMenuItem.Enabled = True
        TrimRightOfCursorToolStripMenuItem.Enabled = True
        AddLabelToolStripMenuItem.Enabled = True
        TrimToolStripMenuItem.Enabled = True

    End Sub
#End Region

#Region "Pick Zoom"

    Public Sub ToolStripButton5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        CursorLabel.Visible = False

        'Disable Cursor
        ScatterGraph1.Cursors(0).Visible = False

        'this first assigns the interaction mode
        ScatterGraph1.InteractionMode = CType(128, NationalInstruments.UI.GraphInteractionModes)

        'this then sets what mode to return to if you hit escape
        ScatterGraph1.InteractionModeDefault = CType(5, NationalInstruments.UI.GraphDefaultInteractionMode)


        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        AddLabelToolStripMenuItem.Enabled = False

    End Sub


    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region "connection form"

    Private Sub FindSpectrometerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindSpectrometerToolStripMenuItem.Click

        'Close spectrometer if one was already connected
        Me.Cursor = Cursors.WaitCursor
        ' Closes any existing connection first by running that menu item's Click handler, so
        ' openAllSpectrometers starts from no open devices.
        CloseSpectrometerConnectionToolStripMenuItem.PerformClick()

        ' The count is -1 when the driver raised an exception, 0 when none were found, and 1 or
        ' more when devices were opened.
        Dim nSpectrometerCount As Integer = wrapper.openAllSpectrometers()
        ' Each branch disables the spectrometer controls until a device is chosen, and restores
        ' the normal cursor.
        If nSpectrometerCount = -1 Then 'An exception has occured 
            Dim sException As String = wrapper.getLastException()
            MsgBox("Exception occured: " & sException)
            nSpectrometerCount = 0
            DisableAllSpectrometerRelatedControls()
            Led1.Value = False
            Me.Cursor = Cursors.Default
        ElseIf nSpectrometerCount >= 1 Then 'One or more spectrometers connected
            DisableAllSpectrometerRelatedControls()
            Led1.Value = False
            Me.Cursor = Cursors.Default
            ' Owner is set before Show so the selection window stays tied to this form.
            SelectSpectrometer.Owner = Me
            ' Show is modeless, so PopulateSpectrometers runs after the window is already open and
            ' this handler returns without waiting for a choice.
            SelectSpectrometer.Show()
            SelectSpectrometer.PopulateSpectrometers()
        ElseIf nSpectrometerCount = 0 Then
            Me.ToolStripStatusLabelSpectrometer.Text = "Spectrometer: " & "No connection."
            DisableAllSpectrometerRelatedControls()
            ' The LED is set to True only when zero spectrometers are found; both other branches
            ' set it to False.
            Led1.Value = True
            Dim formerBackgroundColor As Color = ToolStripStatusLabelSpectrometer.BackColor
            Me.Cursor = Cursors.Default
        End If
    End Sub

#End Region

 
End Class
