' Edits the spectrum graph on the Scan form in place and resets Options controls, working through
' module-level state such as CurrentSpectrumType, PostProcessingLog, AnnotationsVisible and
' CustomSnapShots. Plot 0 is the main spectrum and plot 6 holds a reference curve that is kept
' point-for-point aligned with it: trimming plot 0 trims both by the same indices. The x-axis
' converters rewrite only plot 0 and flip CurrentSpectrumType, so each one accepts only the state
' the other leaves behind. The annotation loops all walk down to index 1, so the graph's first
' annotation is never examined or removed by them.
Imports System, System.Drawing, System.Runtime.InteropServices.Marshal, System.Threading, System.Windows.Forms
Imports Microsoft.VisualBasic, System.Runtime.InteropServices
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.IO.Ports
Imports System.Xml.Linq
Imports NationalInstruments
Imports OOIIF.OmniDriver
Imports System.Windows.Markup
Imports NETSpam
Imports System.Threading.Thread
Imports Microsoft.VisualBasic.PowerPacks
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml
Imports System.Net.Mail

Partial Module Module1

    ''' <summary>
    ''' Keeps only points whose x lies in the inclusive range [Min, Max], in two passes: count the
    ''' matches, size the arrays, then copy. For example, x = 100, 200, 300, 400 with Min 150 and
    ''' Max 350 gives newcnt 2 and keeps 200 and 300 with their y values.
    ''' </summary>
    Public Sub TrimX(Min As Double, Max As Double, PlotNumber As Integer)

        'PlotNumber = 0 means trim only the 1st plot on ScatterGraph, 1 means trim only 2nd plot of graph etc.

        Dim ydata
        Dim xdata
        Dim ref

        Dim nxdata() As Double
        Dim nydata() As Double
        Dim nref() As Double

        Dim newcnt As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim strarray() As String
        Dim annval As Double

        ydata = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        xdata = Scan.ScatterGraph1.Plots(PlotNumber).GetXData

        ' Plot 6 is read on every call but used only when PlotNumber is 0; its values are taken by
        ' the same index j as plot 0's, so it must be at least as long as plot 0's data.
        ref = Scan.ScatterGraph1.Plots(6).GetYData

        newcnt = 0
        For i = 0 To UBound(xdata)
            If xdata(i) >= Min And xdata(i) <= Max Then
                newcnt = newcnt + 1
            End If
        Next

        ' With no point in range, newcnt is 0 and the arrays are sized to upper bound -1, i.e.
        ' empty, so the plot ends up cleared.
        ReDim nxdata(newcnt - 1)
        ReDim nydata(newcnt - 1)
        ReDim nref(newcnt - 1)

        newcnt = 0
        For j = 0 To UBound(xdata)
            If xdata(j) >= Min And xdata(j) <= Max Then
                nxdata(newcnt) = xdata(j)
                nydata(newcnt) = ydata(j)
                If PlotNumber = 0 Then
                    ' UBound(ref) > 0 needs at least two reference points; with fewer, nref stays
                    ' all zeros and plot 6 is left untouched below.
                    If UBound(ref) > 0 Then nref(newcnt) = ref(j)
                End If
                newcnt = newcnt + 1
            End If
        Next

        Scan.ScatterGraph1.Plots(PlotNumber).ClearData()
        Scan.ScatterGraph1.Plots(PlotNumber).PlotXYAppend(nxdata, nydata)

        GetMax()

        ' Only a trim of plot 0 moves the reference curve, refreshes the saturation warning,
        ' enables undo and logs the step, e.g. Min 200 and Max 1800 append "TrimCustom:200-1800 ".
        If PlotNumber = 0 Then
            If UBound(ref) > 0 Then
                Scan.ScatterGraph1.Plots(6).ClearData()
                Scan.ScatterGraph1.Plots(6).PlotXYAppend(nxdata, nref)
            End If

            RefreshSaturationWarning()
            Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = True
            PostProcessingLog = PostProcessingLog & "TrimCustom:" & CStr(Min) & "-" & CStr(Max) & " "
        End If

        ' Peak markers are tagged "PeakFind" plus their plot number, e.g. "PeakFind2" for plot 2,
        ' and their tooltip starts with the peak's x value before a comma; markers of this plot
        ' whose x falls outside [Min, Max] are disposed.
        For k = Scan.ScatterGraph1.Annotations.Count - 1 To 1 Step -1
            If InStr(Scan.ScatterGraph1.Annotations(k).Tag, "PeakFind") Then
                ' The text left after removing "PeakFind" must be a plain integer or CInt throws.
                If CInt(Replace(Scan.ScatterGraph1.Annotations(k).Tag, "PeakFind", "")) = PlotNumber Then
                    ReDim strarray(2)
                    strarray = Split(Scan.ScatterGraph1.Annotations(k).ToolTip, ",")
                    ' Val reads the leading number of the first field, so a tooltip of "532.1,
                    ' 1200" gives 532.1.
                    annval = Val(Trim(strarray(0)))
                    If annval < Min Then Scan.ScatterGraph1.Annotations(k).Dispose()
                    If annval > Max Then Scan.ScatterGraph1.Annotations(k).Dispose()
                End If
            End If
        Next

        Scan.RefreshNMAxis(CurrentNMAxisColor, False)

        ' In drag-cursor mode, clicks the menu item or toolbar button matching the first cursor's
        ' snap mode: floating or otherwise.
        If Scan.ScatterGraph1.InteractionMode = GraphInteractionModes.DragCursor Then
            If Scan.ScatterGraph1.Cursors(0).SnapMode = CursorSnapMode.Floating Then
                Scan.XYCursorFloatingToolStripMenuItem.PerformClick()
            Else
                Scan.ToolStripButton6.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes every caption tagged "PlotAnn" and, if annotations are visible, rebuilds one per
    ''' non-empty plot 0, non-empty plot 1 and enabled custom snapshot. Captions stack 14 pixels
    ''' apart from an offset of 5, so three captions sit at 5, 19 and 33.
    ''' </summary>
    Public Sub RefreshSnapShotAnnotations()

        Dim SnapShotName() As String
        Dim SnapShotColor() As Color
        Dim ReDimIndex As Integer
        Dim i As Integer
        Dim j As Integer
        Dim yindex As Integer
        Dim k As Integer

        ' The arrays start with one slot so ReDim Preserve can grow them; ReDimIndex, not the
        ' array length, counts real entries, since the length is 1 even when no snapshot is
        ' enabled.
        ReDim SnapShotName(0)
        ReDim SnapShotColor(0)

        ReDimIndex = 0

        ' Snapshot rows are read from index 9 upward; column 0 is the enabled flag, column 1 the
        ' color and column 2 the caption.
        For k = 9 To UBound(CustomSnapShots, 1) Step 1
            If CustomSnapShots(k, 0) = True Then
                ReDim Preserve SnapShotName(ReDimIndex)
                ReDim Preserve SnapShotColor(ReDimIndex)
                SnapShotName(ReDimIndex) = CustomSnapShots(k, 2)
                SnapShotColor(ReDimIndex) = CustomSnapShots(k, 1)
                ReDimIndex = ReDimIndex + 1
            End If
        Next

        For i = Scan.ScatterGraph1.Annotations.Count - 1 To 1 Step -1
            If Scan.ScatterGraph1.Annotations(i).Tag = "PlotAnn" Then Scan.ScatterGraph1.Annotations(i).Dispose()
        Next i

        ' Removal runs before this check, so turning annotations off still clears the old
        ' captions.
        If AnnotationsVisible = False Then Exit Sub

        yindex = 5

        If Scan.ScatterGraph1.Plots(0).HistoryCount > 0 Then

            Dim MyNewCustomAnnotation As XYPointAnnotation = New XYPointAnnotation

            ' The freshly created annotation is discarded in favour of a clone of the form's
            ' template XyPointAnnotation1, so each caption inherits the template's settings before
            ' the overrides below.
            MyNewCustomAnnotation = Scan.XyPointAnnotation1.Clone

            MyNewCustomAnnotation.Visible = True

            ' An empty AnnotationTextSample leaves the template's caption in place, whereas plot 1
            ' gets an empty caption when its text is empty.
            If Len(AnnotationTextSample) > 0 Then
                DirectCast(MyNewCustomAnnotation, XYAnnotation).Caption = AnnotationTextSample
            End If

            DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionVisible = True
            DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionForeColor = Scan.ScatterGraph1.Plots(0).LineColor
            ' For plot 0, a location other than "TopLeft" or "TopRight" keeps the template's
            ' alignment; the other captions fall back to TopLeft.
            If AnnotationsLocation = "TopLeft" Then DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionAlignment = New AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 5, yindex)
            If AnnotationsLocation = "TopRight" Then DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionAlignment = New AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopRight, 5, yindex)
            yindex = yindex + 14
            DirectCast(MyNewCustomAnnotation, XYAnnotation).ArrowVisible = False
            DirectCast(MyNewCustomAnnotation, ControlEntity).Tag = "PlotAnn"
            MyNewCustomAnnotation.AutoHide = False
            Scan.ScatterGraph1.Annotations.Add(MyNewCustomAnnotation)
        End If

        If Scan.ScatterGraph1.Plots(1).HistoryCount > 0 Then

            Dim MyNewCustomAnnotation As XYPointAnnotation = New XYPointAnnotation

            MyNewCustomAnnotation = Scan.XyPointAnnotation1.Clone

            MyNewCustomAnnotation.Visible = True
            Dim Annotation As String = ""

            If Len(AnnotationTextReference) > 0 Then
                Annotation = AnnotationTextReference
            End If

            DirectCast(MyNewCustomAnnotation, XYAnnotation).Caption = Annotation

            DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionVisible = True
            DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionForeColor = Scan.ScatterGraph1.Plots(1).LineColor
            DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionAlignment = New AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 5, yindex)
            If AnnotationsLocation = "TopRight" Then DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionAlignment = New AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopRight, 5, yindex)
            yindex = yindex + 14
            DirectCast(MyNewCustomAnnotation, XYAnnotation).ArrowVisible = False
            DirectCast(MyNewCustomAnnotation, ControlEntity).Tag = "PlotAnn"
            MyNewCustomAnnotation.AutoHide = False
            Scan.ScatterGraph1.Annotations.Add(MyNewCustomAnnotation)
        End If

        For j = 0 To ReDimIndex - 1

            Dim MyNewCustomAnnotation As XYPointAnnotation = New XYPointAnnotation

            MyNewCustomAnnotation = Scan.XyPointAnnotation1.Clone

            MyNewCustomAnnotation.Visible = True
            DirectCast(MyNewCustomAnnotation, XYAnnotation).Caption = SnapShotName(j)
            DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionVisible = True
            DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionForeColor = SnapShotColor(j)
            DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionAlignment = New AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopLeft, 5, yindex)
            If AnnotationsLocation = "TopRight" Then DirectCast(MyNewCustomAnnotation, XYAnnotation).CaptionAlignment = New AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.TopRight, 5, yindex)
            yindex = yindex + 14
            DirectCast(MyNewCustomAnnotation, XYAnnotation).ArrowVisible = False
            DirectCast(MyNewCustomAnnotation, ControlEntity).Tag = "PlotAnn"
            MyNewCustomAnnotation.AutoHide = False
            Scan.ScatterGraph1.Annotations.Add(MyNewCustomAnnotation)

        Next j

        Dim DummyAnnotation As XYPointAnnotation = New XYPointAnnotation
        DummyAnnotation.SetPosition(0, 0)
        Scan.ScatterGraph1.Annotations.Add(DummyAnnotation)
        Scan.ScatterGraph1.Annotations.Remove(DummyAnnotation)

        Scan.ScatterGraph1.Refresh()
        Scan.RefreshNMAxis(CurrentNMAxisColor, False)

    End Sub

    ''' <summary>
    ''' Converts plot 0's x values from Raman shift to wavelength through GetWavelengthScale, only
    ''' when the spectrum is currently Raman; a laser wavelength of 0 is treated as missing and
    ''' aborts with a notice.
    ''' </summary>
    Public Sub ModifyXaxisFromWavenumberToWavelength(Optional LaserWavelenght As Double = 0)  'Used to modify X-axis 

        Dim ydata 'used for input data in current view
        Dim xdata 'used for input data in current view
        Dim i As Integer
        Dim v As Double

        If CurrentSpectrumType <> enumSpectrum.Raman Then Exit Sub

        If LaserWavelenght = 0 Then
            MsgBox("Modifying X-axis is not possible. No laser wavelenght data available.", vbOKOnly, "Notice")
            Exit Sub
        End If

        Scan.Cursor = Cursors.WaitCursor

        ' The data is read, the plot cleared, then each converted point re-appended one at a time
        ' in the original order.
        ydata = Scan.ScatterGraph1.Plots(0).GetYData
        xdata = Scan.ScatterGraph1.Plots(0).GetXData
        Scan.ScatterGraph1.Plots(0).ClearData()

        v = 0

        For i = 0 To UBound(xdata)
            v = GetWavelengthScale(LaserWavelenght, xdata(i))
            Scan.ScatterGraph1.Plots(0).PlotXYAppend(v, ydata(i))
        Next

        ' Switching to the raw graph type, hiding the second x axis and setting the type to
        ' RawSpectrometer leaves the state that the reverse conversion requires.
        Scan.ModifyGraphType("RAW")
        Scan.ScatterGraph1.XAxes(1).Visible = False
        CurrentSpectrumType = enumSpectrum.RawSpectrometer

        Scan.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reverse of the conversion above: runs only on a RawSpectrometer spectrum, maps each x
    ''' through GetRamanScale and marks the spectrum Raman again.
    ''' </summary>
    Public Sub ModifyXaxisFromWavelenghtToWaveNumber(Optional LaserWavelenght As Double = 0)  'Used to modify X-axis 

        Dim ydata 'used for input data in current view
        Dim xdata 'used for input data in current view
        Dim i As Integer
        Dim v As Double

        If CurrentSpectrumType <> enumSpectrum.RawSpectrometer Then Exit Sub

        If LaserWavelenght = 0 Then
            MsgBox("Modifying X-axis is not possible. No laser wavelenght data available.", vbOKOnly, "Notice")
            Exit Sub
        End If

        Scan.Cursor = Cursors.WaitCursor

        ydata = Scan.ScatterGraph1.Plots(0).GetYData
        xdata = Scan.ScatterGraph1.Plots(0).GetXData
        Scan.ScatterGraph1.Plots(0).ClearData()

        v = 0

        For i = 0 To UBound(xdata)
            v = GetRamanScale(LaserWavelenght, xdata(i))
            Scan.ScatterGraph1.Plots(0).PlotXYAppend(v, ydata(i))
        Next

        Scan.ModifyGraphType("RAM")
        ' The second x axis is shown only when CheckBox3 is checked and a current spectrum exists;
        ' otherwise it is hidden.
        If Scan.CheckBox3.Checked = True Then 'Enable x-axis NM scale
            If CurrentSpectrumExists = True Then
                Scan.ScatterGraph1.XAxes(1).Visible = True
            Else
                Scan.ScatterGraph1.XAxes(1).Visible = False
            End If
        Else
            Scan.ScatterGraph1.XAxes(1).Visible = False
        End If
        CurrentSpectrumType = enumSpectrum.Raman

        Scan.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Major and minor grid lines on both XAxis1 and YAxis1 always end up with the same visibility.
    ''' </summary>
    Public Sub AdjustGridVisibility(Visibility As Boolean)

        If Visibility = True Then
            Scan.XAxis1.MajorDivisions.GridVisible = True
            Scan.XAxis1.MinorDivisions.GridVisible = True
            Scan.YAxis1.MajorDivisions.GridVisible = True
            Scan.YAxis1.MinorDivisions.GridVisible = True
        Else
            Scan.XAxis1.MajorDivisions.GridVisible = False
            Scan.XAxis1.MinorDivisions.GridVisible = False
            Scan.YAxis1.MajorDivisions.GridVisible = False
            Scan.YAxis1.MinorDivisions.GridVisible = False
        End If
    End Sub

    ''' <summary>
    ''' TabNumber 1 to 4 picks which tab's controls go back to defaults; any other value changes
    ''' nothing.
    ''' </summary>
    Public Sub ResetOptionsToDefaults(TabNumber As Integer)

        If TabNumber = 1 Then
            Options.NumericUpDown2.Value = 15000
            Options.NumericUpDown1.Value = 12000
            Options.NumericUpDown3.Value = 64000
            Options.NumericUpDown4.Value = 100
            Options.NumericUpDown5.Value = 52000
            ' The generic tab 1 values are written first, then overwritten for either of two
            ' specific connected spectrometers.
            If ConnectedSpectrometer = "MAGIH08996" Then
                Options.NumericUpDown2.Value = 7000
                Options.NumericUpDown1.Value = 7000
                Options.NumericUpDown3.Value = 60000
                Options.NumericUpDown4.Value = 90
                Options.NumericUpDown5.Value = 59000
            End If
            If ConnectedSpectrometer = "MAGIR01107" Then
                Options.NumericUpDown2.Value = 6000
                Options.NumericUpDown1.Value = 6500
                Options.NumericUpDown3.Value = 64000
                Options.NumericUpDown4.Value = 50
                Options.NumericUpDown5.Value = 59000
            End If
        End If

        If TabNumber = 2 Then
            Options.NumericUpDownBoxCar.Value = 0
            Options.CheckBox3.Checked = False
            Options.CheckBoxNIST.Checked = True
            Options.CheckBoxSavGol.Checked = True
            Options.CheckBoxCCD.Checked = True
            Options.CheckBoxSat.Checked = True
        End If

        If TabNumber = 3 Then
            Options.TextBox2.Text = "240"
            ' TextBox2 defaults to "240" except for one specific spectrometer, which gets "200".
            If ConnectedSpectrometer = "MAGIR01107" Then Options.TextBox2.Text = "200"
            Options.TextBox3.Text = "1600"
            Options.RadioButton3.Checked = True
            Options.CheckBoxSearchRaman.Checked = True
        End If

        If TabNumber = 4 Then
            Options.CheckBoxSearchPL.Checked = True
            Options.RadioButton1.Checked = True
        End If

    End Sub

End Module
