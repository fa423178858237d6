' Rescales an overlay plot on the Scan form's scatter graph so its peak in its visible window
' matches the peak of live plot 0, then puts back the zoom saved before the redraw.
' RecordZoomLevel and RetainZoomLevel share the module-level Bounds rectangle, so a record call
' must come before the matching retain call. ChangeTheme reads a thm_ ini file from the tools
' folder and applies its colours and images to the Scan form, using a default for each missing
' key. PopulateThemeList fills a combo box with the Name of each such file, and WriteTextScrolling
' types text into a control one character at a time.
Imports NationalInstruments
Imports System.IO
Imports System.Threading


Partial Module Module1

    ''' <summary>
    ''' Example: if the tallest point of plot 0 inside the visible X window is 800 and the overlay's
    ''' tallest point inside its own window is 200, the factor is 4 and every overlay Y value is
    ''' multiplied by 4, so both peaks reach 800. Both peaks start at 0, so only positive maxima are
    ''' found.
    ''' </summary>
    Public Sub SuperImpose(ByVal PlotNumber As Integer)
        If CurrentSpectrumExists = False Then Exit Sub
        ' The primary X range is read before RecordZoomLevel runs and limits the peak search on
        ' plot 0.
        Dim PreviousXZoomMin As Double = Scan.ScatterGraph1.XAxes(0).Range.Minimum
        Dim PreviousXZoomMax As Double = Scan.ScatterGraph1.XAxes(0).Range.Maximum
        Dim PreviousYZoomMin As Double = Scan.ScatterGraph1.YAxes(0).Range.Minimum
        Dim PreviousYZoomMax As Double = Scan.ScatterGraph1.YAxes(0).Range.Maximum
        Dim RangeXPrevious As Double = PreviousXZoomMax - PreviousXZoomMin
        Dim RangeYPrevious As Double = PreviousYZoomMax - PreviousYZoomMin
        'record the current zoom level
        RecordZoomLevel()
        ' Only the X position decides whether a point counts; points above or below the visible Y
        ' range still take part.
        Dim YPeakCurrent As Double = 0
        Dim YDataCurrent = Scan.ScatterGraph1.Plots(0).GetYData
        Dim XDataCurrent = Scan.ScatterGraph1.Plots(0).GetXData
        For i As Integer = 0 To UBound(XDataCurrent)
            If (XDataCurrent(i) >= PreviousXZoomMin) And (XDataCurrent(i) <= PreviousXZoomMax) Then
                If YDataCurrent(i) > YPeakCurrent Then YPeakCurrent = YDataCurrent(i)
            End If
        Next
        'find the peak of the superimposed plot within its own zoom window
        Dim PreviousXZoomMin2 As Double = Scan.ScatterGraph1.XAxes(1).Range.Minimum
        ' The overlay is measured against the second X axis range, so its window can differ from
        ' the one used for plot 0.
        Dim PreviousXZoomMax2 As Double = Scan.ScatterGraph1.XAxes(1).Range.Maximum
        Dim YPeakPrevious As Double = 0
        Dim YDataPrevious = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        Dim XDataPrevious = Scan.ScatterGraph1.Plots(PlotNumber).GetXData
        For i As Integer = 0 To UBound(XDataPrevious)
            If (XDataPrevious(i) >= PreviousXZoomMin2) And (XDataPrevious(i) <= PreviousXZoomMax2) Then
                If YDataPrevious(i) > YPeakPrevious Then YPeakPrevious = YDataPrevious(i)
            End If
        Next
        Dim MultiplicationFactor As Double
        ' The ratio scales the overlay toward the live peak: below 1 shrinks the overlay, above 1
        ' enlarges it.
        MultiplicationFactor = YPeakCurrent / YPeakPrevious
        ' Plot number 1 also clears and refills plot 2 with the same scaled data, so the two stay
        ' identical; any other number touches only its own plot.
        If PlotNumber = 1 Then
            Scan.ScatterGraph1.Plots(1).ClearData()
            Scan.ScatterGraph1.Plots(2).ClearData()
        Else
            Scan.ScatterGraph1.Plots(PlotNumber).ClearData()
        End If

        ' Scaled values are written back into the copied array and appended point by point, in
        ' their original order.
        For i As Integer = 0 To UBound(XDataPrevious)
            YDataPrevious(i) = MultiplicationFactor * YDataPrevious(i)
            If PlotNumber = 1 Then
                Scan.ScatterGraph1.Plots(1).PlotXYAppend(XDataPrevious(i), YDataPrevious(i))
                Scan.ScatterGraph1.Plots(2).PlotXYAppend(XDataPrevious(i), YDataPrevious(i))
            Else
                Scan.ScatterGraph1.Plots(PlotNumber).PlotXYAppend(XDataPrevious(i), YDataPrevious(i))
            End If
        Next
        ' Old peak markers for this plot are cleared because they no longer match the rescaled
        ' heights. The zoom captured earlier is then reapplied.
        ClearPeakFindsOfPlot(PlotNumber)
        RetainZoomLevel()
    End Sub

    ''' <summary>
    ''' Applies the rectangle last stored in Bounds, measured against plot 0's axes. Without an
    ''' earlier record call, whatever Bounds already holds is used.
    ''' </summary>
    Public Sub RetainZoomLevel()
        Scan.ScatterGraph1.ZoomXY(Scan.ScatterGraph1.Plots(0), Bounds.X, Bounds.Y, Bounds.Width, Bounds.Height)
    End Sub

    ''' <summary>
    ''' Stores the current view as origin plus size. For example, an X range of 400 to 700 gives X =
    ''' 400 and Width = 300.
    ''' </summary>
    Public Sub RecordZoomLevel()
        Bounds.X = Scan.ScatterGraph1.Plots(0).XAxis.Range.Minimum
        'Line above represents the XMinimum
        Bounds.Width = Scan.ScatterGraph1.Plots(0).XAxis.Range.Maximum - Scan.ScatterGraph1.XAxes(0).Range.Minimum
        'Line above represents the width from XMinimum to XMaximum
        Bounds.Y = Scan.ScatterGraph1.Plots(0).YAxis.Range.Minimum
        'Line above represents the YMinimum
        Bounds.Height = Scan.ScatterGraph1.Plots(0).YAxis.Range.Maximum - Scan.ScatterGraph1.YAxes(0).Range.Minimum
        'Line above represents the Height from YMinimum to YMaximum
    End Sub
    ''' <summary>
    ''' Writes into the same Bounds as RecordZoomLevel, so whichever record call ran last decides
    ''' what RetainZoomLevel applies.
    ''' </summary>
    Public Sub RecordZoomLevelEmeOil()
        Bounds.X = EmeOil.ScatterGraph1.Plots(0).XAxis.Range.Minimum
        'Line above represents the XMinimum
        Bounds.Width = EmeOil.ScatterGraph1.Plots(0).XAxis.Range.Maximum - EmeOil.ScatterGraph1.XAxes(0).Range.Minimum
        'Line above represents the width from XMinimum to XMaximum
        Bounds.Y = EmeOil.ScatterGraph1.Plots(0).YAxis.Range.Minimum
        'Line above represents the YMinimum
        Bounds.Height = EmeOil.ScatterGraph1.Plots(0).YAxis.Range.Maximum - EmeOil.ScatterGraph1.YAxes(0).Range.Minimum
        'Line above represents the Height from YMinimum to YMaximum
    End Sub
    ''' <summary>
    ''' The control is late-bound, so any object with Text and Refresh works. Existing text is kept,
    ''' and each character is drawn at once. The calling thread blocks for about length × SleepTime
    ''' ms: 20 characters at 50 ms take roughly one second.
    ''' </summary>
    Public Sub WriteTextScrolling(ByRef Labelname As Object, ByVal Teksti As String, ByVal SleepTime As Integer)
        Dim Characters As Char
        For Each Characters In Teksti
            Labelname.Text += Characters
            Labelname.Refresh()
            Threading.Thread.Sleep(SleepTime)
        Next
    End Sub
    ''' <summary>
    ''' The theme name becomes part of the file name, so theme Dark reads Tools/thm_Dark.ini. Every
    ''' key has a default, and colours are stored as ARGB integers.
    ''' </summary>
    Public Sub ChangeTheme(ByVal Theme As String)
        Dim ThemeIni As New IniFile((App_Path() + "/Tools/thm_" + Theme + ".ini"))
        ' ThemeVersion defaults to 1 when the key is absent, so only an explicit value of 0 or
        ' less skips the whole theme.
        Dim ThemeVersion As Integer = ThemeIni.GetInteger("Theme", "ThemeVersion", 1)

        'Verify the Theme version
        If ThemeVersion > 0 Then

            'Load all the variables made by MakeTheme
            'Scan Variables
            Scan.BackColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "MainBackColor", &HFF424242))
            ' The graph is transparent so the form's background colour or image shows behind it.
            Scan.ScatterGraph1.BackColor = Color.Transparent

            Try
                ' Any failure to load the named image clears the background instead of stopping
                ' the theme change.
                ReplaceScanBackgroundImage(Image.FromFile(App_Path() + "/tools/img/" + ThemeIni.GetString("Theme", "MainBkgImg", "")))
            Catch ex As Exception
                ReplaceScanBackgroundImage(Nothing)
            End Try


            'ScatterGraph1 Variables
            Scan.ScatterGraph1.PlotAreaColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphPlotAreaColor", &HFF000000))
            Scan.ScatterGraph1.SelectionColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphPlotAreaSelectionColor", &HFF7FFF00))
            Scan.ScatterGraph1.CaptionForeColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphCaptionForeColor", -1))
            Scan.ScatterGraph1.YAxes(0).MajorDivisions.GridColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphYAxesMajorDivisionsGridColor", &HFF006400))
            Scan.ScatterGraph1.YAxes(0).MinorDivisions.GridColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphYAxesMinorDivisionsGridColor", &HFF003200))
            Scan.ScatterGraph1.XAxes(0).MajorDivisions.GridColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesMajorDivisionsGridColor", &HFF006400))
            Scan.ScatterGraph1.XAxes(0).MinorDivisions.GridColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesMinorDivisionsGridColor", &HFF003200))
            Scan.ScatterGraph1.Plots(0).LineColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphPlot0LineColor", &HFF7FFF00))
            Scan.ScatterGraph1.Plots(1).LineColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphPlot1LineColor", -1))
            ' The caption colours of the two annotations follow the plot line colours just set, so
            ' each caption matches its plot.
            Scan.ScatterGraph1.Annotations(1).CaptionForeColor = Scan.ScatterGraph1.Plots(0).LineColor
            Scan.ScatterGraph1.Annotations(2).CaptionForeColor = Scan.ScatterGraph1.Plots(1).LineColor

            Scan.ScatterGraph1.YAxes(0).CaptionForeColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphYAxesCaptionForeColor", -1))
            Scan.ScatterGraph1.YAxes(0).MajorDivisions.LabelForeColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphYAxesMajorDivisionsLabelForeColor", -1))
            Scan.ScatterGraph1.YAxes(0).MajorDivisions.TickColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphYAxesMajorDivisionsTickColor", -1))

            Scan.ScatterGraph1.XAxes(0).CaptionForeColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesCaptionForeColor", -1))
            ' The second X axis reads the same keys as the first, so both axes always look alike.
            Scan.ScatterGraph1.XAxes(1).CaptionForeColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesCaptionForeColor", -1))
            Scan.ScatterGraph1.XAxes(0).MajorDivisions.LabelForeColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesMajorDivisionsLabelForeColor", -1))
            Scan.ScatterGraph1.XAxes(1).MajorDivisions.LabelForeColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesMajorDivisionsLabelForeColor", -1))
            Scan.ScatterGraph1.XAxes(0).MajorDivisions.TickColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesMajorDivisionsTickColor", -1))
            Scan.ScatterGraph1.XAxes(1).MajorDivisions.TickColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesMajorDivisionsTickColor", -1))
            Scan.ScatterGraph1.XAxes(0).MinorDivisions.TickColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesMinorDivisionsTickColor", -1))
            Scan.ScatterGraph1.XAxes(1).MinorDivisions.TickColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "GraphXAxesMinorDivisionsTickColor", -1))


            'Cursor Variables
            Scan.ScatterGraph1.Cursors(0).Color = Color.FromArgb(ThemeIni.GetInteger("Theme", "Cursor0Color", &HFFFF0000))

            'Toolbar Variables
            Scan.ToolStrip2.BackColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "ToolStripBackColor", &HFFF0F0F0))
            ' Both toolbars share one key and always get the same colour.
            Scan.ToolStrip1.BackColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "ToolStripBackColor", &HFFF0F0F0))
            'BarSpace Variables
            Scan.PictureBox2.BackColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "AcquisitionParametersBarBackColor", &HFF424242))
            Try
                ' A missing or unreadable bar image leaves the picture box empty and shows only
                ' its back colour.
                Scan.PictureBox2.Image = Image.FromFile(App_Path() + "/tools/img/" + ThemeIni.GetString("Theme", "AcquisitionParametersBarBkgImg", ""))
            Catch ex As Exception
                Scan.PictureBox2.Image = Nothing
            End Try

            ' Kept in the module-level variable and passed to RefreshNMAxis at the end, so the
            ' redrawn axis uses the new colour.
            CurrentNMAxisColor = Color.FromArgb(ThemeIni.GetInteger("Theme", "NMAxisColor", -1))

            'change label colors
            Dim HeaderColor As Integer = ThemeIni.GetInteger("Theme", "HeaderColor", &HFF000000)
            Dim DataColor As Integer = ThemeIni.GetInteger("Theme", "DataColor", &HFF000000)
            Dim LinkColor As Integer = ThemeIni.GetInteger("Theme", "LinkColor", &HFF000000)
            ' The three colours are passed as raw ARGB integers; ChangeLabelColors does the
            ' conversion.
            ChangeLabelColors(HeaderColor, DataColor, LinkColor)

            'internal PelvoVex Things
            Scan.Refresh()
            ' Annotations and the NM axis are redrawn only after every colour has been set, so
            ' they pick up the new theme.
            RefreshSnapShotAnnotations()
            Scan.RefreshNMAxis(CurrentNMAxisColor, True)

        End If
    End Sub
    ''' <summary>
    ''' Items are added without clearing the combo box, so calling this twice lists each theme
    ''' twice. Any exception, such as a missing tools folder, silently ends the scan and keeps the
    ''' entries added so far.
    ''' </summary>
    Public Sub PopulateThemeList(ByRef ObjComboBox As Object)
        Dim ThemeIni As IniFile
        Dim strTmp As String
        Dim PredFolderInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(App_Path() + "/tools/")
        Try
            For Each objFile As FileInfo In PredFolderInfo.GetFiles
                'See if the file is an .ini file and add its content if it is
                If objFile.Extension = ".ini" Then

                    'Theme files are named thm_Name.ini
                    If Left(objFile.Name, 4) = "thm_" Then
                        'Get its name
                        ThemeIni = New IniFile(App_Path() + "/Tools/" + objFile.Name)
                        ' The entry shown is the Name key, not the file name; a theme without a
                        ' Name adds an empty entry.
                        strTmp = ThemeIni.GetString("Theme", "Name", "")

                        ObjComboBox.Items.Add(strTmp)
                    End If
                End If

            Next
        Catch ex As Exception
        End Try

    End Sub


End Module
