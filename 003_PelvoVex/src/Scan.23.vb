' Runs spectrum tools for the Scan form. The noise and ASH commands write the primary spectrum to
' tempA.txt, run a helper routine on a worker thread, wait for it, and load its result from
' tempB.txt into plot 5, which then replaces the trim-cursor view. The fourth-derivative command
' and the ASH result are rescaled so their peak matches CurrentSpectrumMax. RefreshNMAxis builds a
' secondary X axis whose tick labels come from GetWavelengthScale and GetRamanScale over the
' primary axis range. It reruns after each command and whenever the graph is panned or its zoom is
' reset.
Imports System.IO, System.Threading.Thread, System.Math, System.Text.RegularExpressions
Imports PelvoVex.Module1
Imports NationalInstruments

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The UI thread is blocked for the whole run, because the worker is joined straight after
    ''' Start. The files shared with the helper are fixed paths under Tools and are removed at the
    ''' end whether or not a result appeared.
    ''' </summary>
    Public Sub NoiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoiseToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim Thread As System.Threading.Thread

        Dim I As Integer
        Dim FILELOC As String
        Dim AAVG As Double

        Dim SpecY As Object = Me.ScatterGraph1.Plots(PrimarySpectrum).GetYData()
        Dim SpecX As Object = Me.ScatterGraph1.Plots(PrimarySpectrum).GetXData()
        Using SW As IO.TextWriter = IO.File.CreateText(App_Path() & "\Tools\tempA.txt")
        ' The header line holds the first X and the spacing between the first two X values, e.g. X
        ' of 400, 401.5, ... gives "400,1.5", so the spectrum needs at least two points. After the
        ' header, the file holds one Y value per line.
        SW.WriteLine(SpecX(0) & "," & (SpecX(1) - SpecX(0)))
        For I = 0 To UBound(SpecY)
            SW.WriteLine(SpecY(I))
        Next
        End Using

        Thread = New Threading.Thread(AddressOf GETNOI)
        Thread.Start()
        ' The helper's output is read once the thread finishes. If tempB.txt is not there,
        ' plot 5 keeps its previous data.
        Thread.Join()

        If File.Exists(App_Path() & "\Tools\tempB.txt") Then
            Me.ScatterGraph1.Plots(5).ClearData()
            Dim Bspec() As String = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            I = 0

            GetMax()

            For Each line As String In Bspec
                ' The first line of tempB.txt is treated as a header and skipped, and line k is
                ' plotted against SpecX(k-1). The result therefore must not have more data lines
                ' than the primary spectrum has X values.
                If I > 0 Then
                    Me.ScatterGraph1.Plots(5).PlotXYAppend(SpecX(I - 1), line)
                End If
                I += 1
            Next
        End If

        Dim TYData As Object = Me.ScatterGraph1.Plots(5).GetYData()
        Dim AVG As Double

        AAVG = 0
        I = 0
        ' Computes the root mean square of plot 5's Y values, e.g. values 3 and 4 give sqrt((9 +
        ' 16) / 2) ≈ 3.54. If the helper wrote nothing, plot 5 still holds its earlier data and
        ' that is what gets measured.
        For T = 0 To UBound(TYData)
            AAVG = AAVG + (TYData(T) ^ 2)
            I += 1
        Next
        AVG = Math.Sqrt(AAVG / (I))

        FILELOC = App_Path() & "\Tools\tempB.txt"
        ' Both temporary files are deleted so a later run cannot pick up this run's result. The
        ' File.Exists checks keep this step quiet when the helper produced no output.
        If File.Exists(FILELOC) Then File.Delete(FILELOC)

        FILELOC = App_Path() & "\Tools\tempA.txt"
        If File.Exists(FILELOC) Then File.Delete(FILELOC)

        ' Hiding the cursor and disabling the trim items stops cursor-based trimming on the
        ' displayed result. Edit-range interaction, with zoom-around-point as the default, takes
        ' over.
        Me.ScatterGraph1.Cursors.Item(0).Visible = False
        CursorLabel.Visible = False
        Me.ScatterGraph1.Plots.Item(5).Visible = True

        Me.ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.EditRange
        Me.ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomAroundPoint

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        ' GetMax runs again after plot 5 has changed and before the secondary axis is rebuilt.
        GetMax()
        Me.RefreshNMAxis(CurrentNMAxisColor)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Follows the same file and thread round trip as the noise command, but through GETASH. It
    ''' waits half a second before the worker starts and rescales the result before showing it.
    ''' </summary>
    Private Sub ASHToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ASHToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim Thread As System.Threading.Thread

        Dim I As Integer
        Dim FILELOC As String
        Dim AAVG As Double

        Dim SpecY As Object = Me.ScatterGraph1.Plots(PrimarySpectrum).GetYData()
        Dim SpecX As Object = Me.ScatterGraph1.Plots(PrimarySpectrum).GetXData()

        Dim SW As IO.TextWriter = IO.File.CreateText(App_Path() & "\Tools\tempA.txt")
        SW.WriteLine(SpecX(0) & "," & (SpecX(1) - SpecX(0)))
        For I = 0 To UBound(SpecY)
            SW.WriteLine(SpecY(I))
        Next
        SW.Close()

        System.Threading.Thread.Sleep(500)
        Thread = New Threading.Thread(AddressOf GETASH)
        Thread.Start()
        Thread.Join()

        If File.Exists(App_Path() & "\Tools\tempB.txt") Then
            Me.ScatterGraph1.Plots(5).ClearData()
            Dim Bspec() As String = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            I = 0

            GetMax()

            For Each line As String In Bspec
                If I > 0 Then
                    Me.ScatterGraph1.Plots(5).PlotXYAppend(SpecX(I - 1), line)
                End If
                I += 1
            Next

            SpecY = Me.ScatterGraph1.Plots(5).GetYData()
            SpecX = Me.ScatterGraph1.Plots(5).GetXData()

            ' MAX starts at zero, so only positive values raise it, and a result with no positive
            ' value keeps a scale of 1 instead of dividing by zero. Example: a result peak of 2
            ' with CurrentSpectrumMax 1000 gives Scale2 = 500, and every point is multiplied by
            ' 500.
            Dim MAX As Double = 0
            For T = 0 To UBound(SpecY)
                If SpecY(T) > MAX Then MAX = SpecY(T)
            Next

            Dim Scale2 As Double = If(MAX > 0, CurrentSpectrumMax / MAX, 1)
            ' Plot 5 is cleared and refilled point by point because the scaled values exist only
            ' in the local arrays returned by GetYData and GetXData.
            Me.ScatterGraph1.Plots(5).ClearData()
            For T = 0 To UBound(SpecY)
                SpecY(T) = SpecY(T) * Scale2
                Me.ScatterGraph1.Plots(5).PlotXYAppend(SpecX(T), SpecY(T))
            Next

        End If

        FILELOC = App_Path() & "\Tools\tempB.txt"
        If File.Exists(FILELOC) Then File.Delete(FILELOC)

        FILELOC = App_Path() & "\Tools\tempA.txt"
        If File.Exists(FILELOC) Then File.Delete(FILELOC)

        Me.ScatterGraph1.Cursors.Item(0).Visible = False
        CursorLabel.Visible = False
        Me.ScatterGraph1.Plots.Item(5).Visible = True

        Me.ScatterGraph1.InteractionMode = NationalInstruments.UI.GraphInteractionModes.EditRange
        Me.ScatterGraph1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomAroundPoint

        TrimLeftOfCursorToolStripMenuItem.Enabled = False
        TrimRightOfCursorToolStripMenuItem.Enabled = False
        TrimToolStripMenuItem.Enabled = False
        GetMax()
        Me.RefreshNMAxis(CurrentNMAxisColor)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LUCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LUCToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Rescales what plot 5 holds after Calculate4thDerivative so its largest value equals
    ''' CurrentSpectrumMax, e.g. a peak of 0.02 against a maximum of 4000 gives Scale 200000. The
    ''' secondary axis is then rebuilt.
    ''' </summary>
    Private Sub Show4thDerivativeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Show4thDerivativeToolStripMenuItem.Click

        Calculate4thDerivative()
        Dim Scale As Double

        Dim SpecY As Object = Me.ScatterGraph1.Plots(5).GetYData()
        Dim SpecX As Object = Me.ScatterGraph1.Plots(5).GetXData()

        Dim MAX As Double = 0
        For T = 0 To UBound(SpecY)
            If SpecY(T) > MAX Then MAX = SpecY(T)
        Next

        Scale = CurrentSpectrumMax / MAX
        Me.ScatterGraph1.Plots(5).ClearData()
        For T = 0 To UBound(SpecY)
            SpecY(T) = SpecY(T) * Scale
            Me.ScatterGraph1.Plots(5).PlotXYAppend(SpecX(T), SpecY(T))
        Next

        Me.RefreshNMAxis(CurrentNMAxisColor)

    End Sub
    ''' <summary>
    ''' Rebuilds the secondary X axis as custom divisions laid over the primary axis range. Passing
    ''' Forced as True skips the check that the visible range has changed since the last rebuild.
    ''' </summary>
    Public Sub RefreshNMAxis(ByVal LColor As Color, Optional ByVal Forced As Boolean = False)

        If RefreshNMAxisLocked = True Then Exit Sub
        ' The secondary axis is hidden and left unchanged in UVN and FTIR modes. In Ram mode the
        ' same happens unless the spectrum is Raman with a nonzero laser wavelength.
        If SoftwareMode = "UVN" Then
            Me.ScatterGraph1.XAxes(1).Visible = False
            Exit Sub
        ElseIf SoftwareMode = "FTIR" Then
            Me.ScatterGraph1.XAxes(1).Visible = False
            Exit Sub
        ElseIf SoftwareMode = "Ram" Then
            If CurrentSpectrumType <> enumSpectrum.Raman Then
                Me.ScatterGraph1.XAxes(1).Visible = False
                Exit Sub
            ElseIf CurrentSpectrumLaserWavelength = 0.0 Then
                Me.ScatterGraph1.XAxes(1).Visible = False
                Exit Sub
            End If
        End If
        ' CheckBox3 only sets visibility, so the divisions are still rebuilt while the box is
        ' cleared.
        If Me.CheckBox3.Checked = True Then
            Me.ScatterGraph1.XAxes(1).Visible = True
        Else
            Me.ScatterGraph1.XAxes(1).Visible = False
        End If
        ' Axis 1 gets a clone of axis 0's range, so a division whose Value is an axis-0 coordinate
        ' lands at the matching place on the plot.
        Dim Range1 As NationalInstruments.UI.Range = CType(Me.ScatterGraph1.XAxes(0).Range.Clone, NationalInstruments.UI.Range)
        Me.ScatterGraph1.XAxes(1).Range = Range1

        Dim LowerWavelength As Double = Me.ScatterGraph1.XAxes(0).Range.Minimum
        Dim UpperWavelength As Double = Me.ScatterGraph1.XAxes(0).Range.Maximum

        Dim LowerWavelength2 As Double = Me.ScatterGraph1.XAxes(0).Range.Minimum
        Dim UpperWavelength2 As Double = Me.ScatterGraph1.XAxes(0).Range.Maximum

        If LowerWavelength2 < LowerWavelength Then LowerWavelength = LowerWavelength2
        If UpperWavelength2 > UpperWavelength Then UpperWavelength = UpperWavelength2

        ' Builds a key for the last drawn range from the min and max texts joined, e.g. 400 and
        ' 900 give "400900". An unchanged key exits early and clears RefreshNMAxisLocked.
        Dim LWindow As String = CStr(LowerWavelength) & CStr(UpperWavelength)
        If Forced = False Then
            If RefreshNMAxisLatestWavelenghtWindow = LWindow Then
                RefreshNMAxisLocked = False
                Exit Sub
            Else
                RefreshNMAxisLatestWavelenghtWindow = LWindow
            End If

        End If
        ' The width of the visible range picks the density below. Under 1000 there is one labelled
        ' division per whole converted value. Under 2000 there is one per value with every fifth
        ' labelled. Otherwise there is one every 5 values with every second one labelled.
        Dim Window As Double = UpperWavelength - LowerWavelength

        Dim CD As NationalInstruments.UI.AxisCustomDivision
        Dim StartNM As Double

        Me.ScatterGraph1.XAxes(1).CustomDivisions.Clear()

        ' The first label value is the converted lower edge rounded up to a whole number, e.g.
        ' 531.2 becomes 532, so every label is a whole number.
        StartNM = System.Math.Ceiling(GetWavelengthScale(CurrentSpectrumLaserWavelength, LowerWavelength))
        Dim I As Integer

        Dim RamanScale As Double
        I = 0
        If Window < 1000 Then

            ' DO NM
            For RamanScale = StartNM To StartNM + 50

                ' Creates 51 divisions, one for each whole value from StartNM to StartNM + 50.
                ' CD.Text shows the converted value, while CD.Value from GetRamanScale places it
                ' on axis 0.
                CD = New NationalInstruments.UI.AxisCustomDivision
                CD.Value = GetRamanScale(CurrentSpectrumLaserWavelength, RamanScale)
                CD.Text = RamanScale

                CD.LabelForeColor = LColor
                CD.LabelVisible = True
                CD.TickColor = LColor
                CD.TickVisible = True
                CD.LabelFont = Me.ScatterGraph1.XAxes(1).MajorDivisions.LabelFont

                Me.ScatterGraph1.XAxes(1).CustomDivisions.Add(CD)
                I += 1
            Next
        ElseIf Window < 2000 Then

            Dim LCount As Integer = 0
            Dim Mod2 As Integer
            ' Moves StartNM up to the next multiple of 5, e.g. 532 becomes 535, so the labelled
            ' divisions fall on multiples of 5. The labelled ones are one in every five, starting
            ' with the first. In total, 201 divisions span StartNM to StartNM + 200.
            For Mod2 = 0 To (10)
                If (StartNM + Mod2) Mod 5 = 0.0 Then
                    StartNM = StartNM + Mod2
                    Exit For
                End If
            Next

            ' DO2 NM
            For RamanScale = StartNM To StartNM + 200
                CD = New NationalInstruments.UI.AxisCustomDivision
                CD.Value = GetRamanScale(CurrentSpectrumLaserWavelength, RamanScale)
                CD.Text = RamanScale
                CD.LabelForeColor = LColor
                CD.TickColor = LColor
                CD.TickVisible = True

                If LCount = 0 Then
                    CD.LabelVisible = True
                    CD.TickLength = 5
                Else
                    CD.LabelVisible = False
                    CD.TickLength = 1
                End If
                CD.LabelFont = Me.ScatterGraph1.XAxes(1).MajorDivisions.LabelFont
                LCount += 1
                If LCount = 5 Then LCount = 0

                Me.ScatterGraph1.XAxes(1).CustomDivisions.Add(CD)
                I += 1
            Next
        Else

            Dim LCount As Integer = 0
            Dim Mod2 As Integer
            ' Applies the same alignment to a multiple of 10, e.g. 532 becomes 540. Divisions then
            ' step by 5 up to StartNM + 400, 81 in all, and LCount alternates so labels land every
            ' 10 units.
            For Mod2 = 0 To (10)
                If (StartNM + Mod2) Mod 10 = 0.0 Then
                    StartNM = StartNM + Mod2
                    Exit For
                End If
            Next


            ' DO2 NM
            Dim MM As Integer = 40
            Dim MJump As Integer = 10
            Dim MJump2 As Integer = 5
            For RamanScale = StartNM To StartNM + (MM * MJump) Step MJump2
                CD = New NationalInstruments.UI.AxisCustomDivision
                If SoftwareMode = "Ram" Then
                    CD.Value = GetRamanScale(CurrentSpectrumLaserWavelength, RamanScale)
                End If
                CD.Text = RamanScale

                CD.LabelForeColor = LColor
                CD.TickColor = LColor
                CD.TickVisible = True
                CD.LabelFont = Me.ScatterGraph1.XAxes(1).MajorDivisions.LabelFont
                If LCount = 0 Then
                    CD.LabelVisible = True
                    CD.TickLength = 5
                Else
                    CD.LabelVisible = False
                    CD.TickLength = 1
                End If

                LCount += 1
                If LCount = 2 Then LCount = 0
                Me.ScatterGraph1.XAxes(1).CustomDivisions.Add(CD)
                I += 1
            Next


        End If

    End Sub

    ''' <summary>
    ''' Rebuilding after a pan or zoom reset keeps the secondary labels in step with the new primary
    ''' range. An unchanged range is skipped by the key check in RefreshNMAxis.
    ''' </summary>
    Private Sub ScatterGraph1_ZoomPanReset(ByVal sender As System.Object, ByVal e As NationalInstruments.UI.ActionEventArgs) Handles ScatterGraph1.ZoomPanReset
        Me.RefreshNMAxis(CurrentNMAxisColor)
    End Sub

    Private Sub ScatterGraph1_Pan(ByVal sender As System.Object, ByVal e As NationalInstruments.UI.ActionEventArgs) Handles ScatterGraph1.Pan
        Me.RefreshNMAxis(CurrentNMAxisColor)
    End Sub
End Class
