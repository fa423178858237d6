' Helpers for the Scan form's spectrum graph: they find the intensity range of the primary plot,
' remove peak annotations and cursors, convert between Raman shift, wavelength and wavenumber
' scales, load a stored spectrum from an Access database as a reference overlay, mark saturated
' pixels, derive a saturation level from spectrometer nonlinearity coefficients, and clamp values
' below a UV cutoff wavelength. The routines share module-level state: GetMax writes
' CurrentSpectrumMax and CurrentSpectrumMin, and the reference loaders read CurrentSpectrumMax to
' scale the reference to the displayed spectrum. TrimUVCutout calls GetMax again after it rewrites
' a plot, so the stored range matches the new data. The reference spectrum goes into plots 1 and
' 2, and plots 6 to 8 hold saturation data.
Imports System.IO
Imports System.Net.Mail
Imports System.Net.Dns
Imports System.Net.NetworkInformation
Imports System.Windows.Forms
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Security.Permissions
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices.Marshal
Imports OmniDriver
Imports System.Drawing
Imports System.Environment
Imports ADODB
Imports Thorlabs.PM100D_32.Interop
Partial Module Module1

    Public Sub GetMax()
        Dim XData As Object
        Dim YData As Object
        Dim MaxY As Double = 0
        ' MinY starts very high so that the first point replaces it. MaxY starts at 0, so an
        ' all-negative spectrum reports a maximum of 0, and an empty plot leaves max 0 and min
        ' 1E14.
        Dim MinY As Double = 1 * 10 ^ 14
        Dim Counter As Integer

        MaxY = 0

        ' Only the PrimarySpectrum plot is measured, whichever plot was changed last.
        YData = Scan.ScatterGraph1.Plots(PrimarySpectrum).GetYData 'maxy bestimmen
        For Counter = 0 To UBound(YData)
            If YData(Counter) > MaxY Then
                MaxY = YData(Counter)
            End If
            If YData(Counter) < MinY Then
                MinY = YData(Counter)
            End If
        Next
        CurrentSpectrumMax = MaxY
        CurrentSpectrumMin = MinY
    End Sub

    Public Sub ClearPeakFinds()
        ' The loop runs backwards so that earlier indexes stay valid as items are disposed, and it
        ' stops at 1, so index 0 is never checked. InStr returns a position, so "Or" combines two
        ' integers, and any nonzero result counts as a match.
        For Counter = Scan.ScatterGraph1.Annotations.Count - 1 To 1 Step -1
            If InStr(Scan.ScatterGraph1.Annotations(Counter).Tag, "PeakFind") Or InStr(Scan.ScatterGraph1.Annotations(Counter).Tag, "FTIRApplication") Then
                Scan.ScatterGraph1.Annotations(Counter).Dispose()
            End If
        Next
        For Counter = Scan.ScatterGraph1.Cursors.Count - 1 To 1 Step -1
            If InStr(Scan.ScatterGraph1.Cursors(Counter).Tag, "LocationCursor") Then
                Scan.ScatterGraph1.Cursors(Counter).Dispose()
            End If
        Next
    End Sub
    Public Sub ClearPeakFindsOfPlot(ByVal PlotNumber As Integer)
        For Counter = Scan.ScatterGraph1.Annotations.Count - 1 To 1 Step -1
            If InStr(Scan.ScatterGraph1.Annotations(Counter).Tag, "PeakFind") Then
                ' The tag must be "PeakFind" followed only by the plot number: for example
                ' "PeakFind3" becomes "3", which is compared with PlotNumber. Any other text left
                ' after the replace makes CInt throw.
                If CInt(Replace(Scan.ScatterGraph1.Annotations(Counter).Tag, "PeakFind", "")) = PlotNumber Then
                    Scan.ScatterGraph1.Annotations(Counter).Dispose()
                End If
            End If
        Next
    End Sub

    Public Sub AdjustScaleVisibility(ByVal Visibility As Boolean)
        Dim GridColor As Color
    End Sub

    ''' <summary>
    ''' 1E7 divided by a wavelength in nm gives wavenumbers in cm⁻¹. For example, with laser 785 and
    ''' wavelength 850 this gives 12738.85 − 11764.71 = 974.14.
    ''' </summary>
    Public Function GetRamanScale(ByVal Laserline As Double, ByVal Wavelength As Double) As Double
        Dim LaserlineinWavenumbers As Double
        Dim WavelengthinWaveNubers As Double
        LaserlineinWavenumbers = 10 ^ 7 / Laserline
        WavelengthinWaveNubers = 10 ^ 7 / Wavelength
        GetRamanScale = LaserlineinWavenumbers - WavelengthinWaveNubers
    End Function
    ''' <summary>
    ''' This is the inverse of GetRamanScale. With laser 785, the laser is 12738.85 cm⁻¹, minus a
    ''' shift of 974.14 gives 11764.71, and the reciprocal times 1E7 returns 850.
    ''' </summary>
    Public Function GetWavelengthScale(ByVal Laserline As Double, ByVal RamanShift As Double) As Object
        Dim Laserlineincm As Double
        Dim Wavelengthincm As Double
        Laserlineincm = (Laserline / 10 ^ 7)
        Wavelengthincm = 1 / ((1 / Laserlineincm) - RamanShift)
        GetWavelengthScale = Wavelengthincm * 10 ^ 7
    End Function
    Public Function GetWavelenghtScaleFTIR(ByVal WaveNumber As Double) As Object
        ' Wavenumber 2000 gives 1/2000 × 1E7 = 5000.
        GetWavelenghtScaleFTIR = (1 / WaveNumber) * 10 ^ 3 * 10 ^ 4
    End Function
    Public Function GetMicronsScaleFTIR(ByVal WaveNumber As Double) As Object
        ' The result is 1/10^4 of GetWavelenghtScaleFTIR's: wavenumber 2000 gives 0.5.
        GetMicronsScaleFTIR = (1 / WaveNumber) * 10 ^ 3
    End Function

    Public Function CelsiusToFahrenheit(ByVal CelsiusDegrees As Double) As Double
        CelsiusToFahrenheit = (CelsiusDegrees * 9 / 5) + 32
    End Function

    Public Function App_Path() As String
        ' Returns the folder of the running executable, without a trailing separator.
        App_Path = New FileInfo(Application.ExecutablePath).DirectoryName
    End Function

    ''' <summary>
    ''' Reads the spectrum selected in DataGridView2 from table RamanDataBS, sorted by WaveNumber,
    ''' and draws it into plots 1 and 2. The handling depends on SoftwareMode: "Ram", "UVN" or
    ''' "FTIR".
    ''' </summary>
    Public Sub OpenSelectedDatabaseSpectrumBSForReference()
        Dim ModifiedCommand As Recordset
        Dim Cnn As ADODB.Connection
        Dim cmd As ADODB.Command
        Dim LaserLine As Double
        Dim XCal As Double
        Dim YCal As Double
        Dim Answer As VariantType
        Dim row1 As Integer
        Dim StrSourceX As String
        Dim Counter As Integer
        Cnn = New ADODB.Connection
        Cnn.ConnectionString = ("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;")
        Cnn.Open()
        cmd = New ADODB.Command
        cmd.ActiveConnection = Cnn
        row1 = Scan.DataGridView2.CurrentRow.Index
        ModifiedCommand = New ADODB.Recordset
        ' A client-side cursor makes RecordCount an exact count, which the arrays below are sized
        ' from; with a server cursor ADO can report −1.
        ModifiedCommand.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        ModifiedCommand.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        ModifiedCommand.LockType = ADODB.LockTypeEnum.adLockReadOnly
        ' Column 0 of the current grid row holds the SpectrumID. CLng makes it numeric before it
        ' is concatenated into the SQL.
        StrSourceX = "SELECT * FROM RamanDataBS WHERE SpectrumID=" & CLng(Scan.DataGridView2.Item(0, row1).Value) & " ORDER BY WaveNumber"
        ModifiedCommand.Open(StrSourceX, Cnn)

        ' With zero rows, the arrays have an upper bound of −1 and the loops below do not run.
        Dim XRange(ModifiedCommand.RecordCount - 1) As Double
        Dim YRange(ModifiedCommand.RecordCount - 1) As Double
        Counter = 0

        Do While ModifiedCommand.EOF <> True
            XRange(Counter) = ModifiedCommand.Fields.Item("WaveNumber").Value
            YRange(Counter) = ModifiedCommand.Fields.Item("Count").Value
            Counter = Counter + 1

            ModifiedCommand.MoveNext()
        Loop

        ModifiedCommand.Close()

        ' Scales the reference so that its peak matches the current spectrum's peak. For example,
        ' with CurrentSpectrumMax 40000 and a reference peak of 8000, a point of 2000 becomes
        ' 40000 × 2000/8000 = 10000.
        If SoftwareMode = "Ram" Then
            Dim ScaledReference(UBound(YRange)) As Double
            Dim ReferenceMax As Double
            ReferenceMax = 0
            Dim Counter2 As Integer
            For Counter = 0 To UBound(YRange)
                If YRange(Counter) > ReferenceMax Then ReferenceMax = YRange(Counter)
            Next
            For Counter2 = 0 To UBound(YRange)
                If CurrentSpectrumMax > 0 Then
                    ScaledReference(Counter2) = CurrentSpectrumMax * (YRange(Counter2) / ReferenceMax)
                Else
                    ScaledReference(Counter2) = YRange(Counter2)
                End If
                ' An unchecked AutoScale box overrides the scaling, and raw values are plotted.
                If Scan.CheckBoxAutoScale.Checked = False Then ScaledReference(Counter2) = YRange(Counter2)
            Next

            Scan.ScatterGraph1.Plots(1).ClearData()
            Scan.ScatterGraph1.Plots(2).ClearData()
            Scan.ScatterGraph1.Plots(1).PlotXYAppend(XRange, ScaledReference)
            Scan.ScatterGraph1.Plots(2).PlotXYAppend(XRange, ScaledReference)
        End If

        If SoftwareMode = "UVN" Then

            Scan.ScatterGraph1.Plots(1).ClearData()
            Scan.ScatterGraph1.Plots(2).ClearData()

            ' 10^(2 − A) turns absorbance into percent transmittance: A = 1 gives 10, and A = 0
            ' gives 100.
            If CurrentSpectrumExists And CurrentSpectrumType = enumSpectrum.Transmittance Then 'Information will be converted into transmission and superimposed
                For Counter = 0 To UBound(YRange)
                    YRange(Counter) = 10 ^ (2 - YRange(Counter))
                Next
            End If


            Scan.ScatterGraph1.Plots(1).PlotXYAppend(XRange, YRange)
            Scan.ScatterGraph1.Plots(2).PlotXYAppend(XRange, YRange)
            ' Superimposing runs only if a current spectrum exists and AutoScale is checked.
            ' Otherwise the reference stays as loaded.
            If CurrentSpectrumExists = True Then If Scan.CheckBoxAutoScale.Checked = True Then SuperImposeUVVISNIR(1)
        End If


        If SoftwareMode = "FTIR" Then


            Scan.ScatterGraph1.Plots(1).ClearData()
            Scan.ScatterGraph1.Plots(2).ClearData()

            ' This is the same conversion as the UVN branch, triggered here by the
            ' FourierTransmittance type. The branch reuses the UV-VIS-NIR superimpose routine.
            If CurrentSpectrumExists And CurrentSpectrumType = enumSpectrum.FourierTransmittance Then 'Information will be converted into transmission and superimposed
                For Counter = 0 To UBound(YRange)
                    YRange(Counter) = 10 ^ (2 - YRange(Counter))
                Next
            End If

            Scan.ScatterGraph1.Plots(1).PlotXYAppend(XRange, YRange)
            Scan.ScatterGraph1.Plots(2).PlotXYAppend(XRange, YRange)
            If CurrentSpectrumExists = True Then If Scan.CheckBoxAutoScale.Checked = True Then SuperImposeUVVISNIR(1)
        End If

        ' The connection stays open through plotting and is closed only here.
        Cnn.Close()
        Scan.ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomXY
        Scan.ScatterGraph1.Refresh()
    End Sub

    ''' <summary>
    ''' Loads the selected DataGridView1 row from table RamanData. It always applies the Raman-style
    ''' peak scaling, whatever the value of SoftwareMode.
    ''' </summary>
    Public Sub OpenSelectedDatabaseSpectrumForReference()
        Dim XRange() As Double
        Dim YRange() As Double
        Dim IntegrationTime As Object
        Dim ModifiedCommand As Recordset
        Dim Cnn As ADODB.Connection
        Dim cmd As ADODB.Command
        Dim LaserLine As Double
        Dim XCal As Double
        Dim YCal As Double
        Dim Answer As VariantType
        Dim row1 As Integer
        Dim StrSourceX As String
        Dim Counter As Integer
        Cnn = New ADODB.Connection
        Cnn.ConnectionString = ("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Databaselocation & ";OLE DB Services=-1;Persist Security Info=False;")
        Cnn.Open()
        cmd = New ADODB.Command
        cmd.ActiveConnection = Cnn
        row1 = Scan.DataGridView1.CurrentRow.Index
        ModifiedCommand = New ADODB.Recordset
        ModifiedCommand.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        ModifiedCommand.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        ModifiedCommand.LockType = ADODB.LockTypeEnum.adLockReadOnly
        StrSourceX = "SELECT * FROM RamanData WHERE SpectrumID=" & CLng(Scan.DataGridView1.Item(0, row1).Value) & " ORDER BY WaveNumber"
        ModifiedCommand.Open(StrSourceX, Cnn)

        ReDim XRange(ModifiedCommand.RecordCount - 1)
        ReDim YRange(ModifiedCommand.RecordCount - 1)
        Counter = 0

        Do While ModifiedCommand.EOF <> True
            XRange(Counter) = ModifiedCommand.Fields.Item("WaveNumber").Value
            YRange(Counter) = ModifiedCommand.Fields.Item("Count").Value
            Counter = Counter + 1

            ModifiedCommand.MoveNext()
        Loop

        ModifiedCommand.Close()

        Dim ScaledReference(UBound(YRange)) As Double
        Dim ReferenceMax As Double
        ReferenceMax = 0
        Dim Counter2 As Integer
        For Counter = 0 To UBound(YRange)
            If YRange(Counter) > ReferenceMax Then ReferenceMax = YRange(Counter)
        Next
        For Counter2 = 0 To UBound(YRange)
            If CurrentSpectrumMax > 0 Then
                ScaledReference(Counter2) = CurrentSpectrumMax * (YRange(Counter2) / ReferenceMax)
            Else
                ScaledReference(Counter2) = YRange(Counter2)
            End If
            If Scan.CheckBoxAutoScale.Checked = False Then ScaledReference(Counter2) = YRange(Counter2)
        Next

        Scan.ScatterGraph1.Plots(1).ClearData()
        Scan.ScatterGraph1.Plots(2).ClearData()
        Scan.ScatterGraph1.Plots(1).PlotXYAppend(XRange, ScaledReference)
        Scan.ScatterGraph1.Plots(2).PlotXYAppend(XRange, ScaledReference)

        Cnn.Close()
        Scan.ScatterGraph1.InteractionMode = GraphInteractionModes.ZoomXY
        Scan.ScatterGraph1.Refresh()
    End Sub

    ''' <summary>
    ''' Only runs in Raman mode. When display is off, plots 6 to 8 are cleared and plot 7 is hidden.
    ''' </summary>
    Public Sub RefreshSaturationWarning()
        If Not SoftwareMode = "Ram" Then Exit Sub
        If DisplaySaturatedPixels = False Then
            Scan.ScatterGraph1.Plots(6).ClearData()
            Scan.ScatterGraph1.Plots(7).ClearData()
            Scan.ScatterGraph1.Plots(8).ClearData()
            Scan.ScatterGraph1.Plots(7).Visible = False

        Else
            ' Plot 8's Y values act as per-pixel flags, where any value of 1 or more marks a
            ' saturated pixel. They are indexed in step with plot 0's points.
            Dim SaturatedPixels As Object = Scan.ScatterGraph1.Plots(8).GetYData
            Dim XData As Object
            Dim YData As Object
            Scan.ScatterGraph1.Plots(7).ClearData()

            YData = Scan.ScatterGraph1.Plots(0).GetYData
            XData = Scan.ScatterGraph1.Plots(0).GetXData

            ' At least two flag entries are required. The scan stops five points before the end of
            ' plot 0 and reads plot 8 at the same index, so plot 8 must be at least that long.
            If UBound(SaturatedPixels) > 0 Then
                For Counter = 0 To UBound(YData) - 5
                    If SaturatedPixels(Counter) >= 1 Then
                        ' Each flagged pixel is redrawn at plot 0's X and Y position in plot 7,
                        ' which overlays the spectrum.
                        Scan.ScatterGraph1.Plots(7).PlotXYAppend(XData(Counter), YData(Counter))
                    End If
                Next
            End If
            Scan.ScatterGraph1.Plots(7).Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the eight nonlinearity coefficients from the spectrometer EEPROM and evaluates the
    ''' polynomial at the detector's maximum raw intensity. The result sets
    ''' LinearityCorrectedSaturationLevel.
    ''' </summary>
    Public Sub CalculateSaturationTreshold()
        Dim AmCorrectionProvider As OmniDriver.NETNonlinearityCorrectionProvider
        AmCorrectionProvider = Scan.wrapper.getFeatureControllerNonlinearityCorrectionProvider(spectrometerIndex)
        Dim Coefficients As OmniDriver.NETCoefficients
        Coefficients = Scan.wrapper.getCalibrationCoefficientsFromEEProm(spectrometerIndex)
        Dim nlCoef0 As Double
        Dim nlCoef1 As Double
        Dim nlCoef2 As Double
        Dim nlCoef3 As Double
        Dim nlCoef4 As Double
        Dim nlCoef5 As Double
        Dim nlCoef6 As Double
        Dim nlCoef7 As Double

        nlCoef0 = Coefficients.getNlCoef0()
        nlCoef1 = Coefficients.getNlCoef1()
        nlCoef2 = Coefficients.getNlCoef2()
        nlCoef3 = Coefficients.getNlCoef3()
        nlCoef4 = Coefficients.getNlCoef4()
        nlCoef5 = Coefficients.getNlCoef5()
        nlCoef6 = Coefficients.getNlCoef6()
        nlCoef7 = Coefficients.getNlCoef7()

        Dim maximumIntensity As Integer
        Dim maximumIntensityLinearized As Double
        maximumIntensity = Scan.wrapper.getMaximumIntensity(spectrometerIndex)
        maximumIntensityLinearized = nlCoef0 + nlCoef1 * maximumIntensity + nlCoef2 * maximumIntensity ^ 2 + nlCoef3 * maximumIntensity ^ 3 + nlCoef4 * maximumIntensity ^ 4 + nlCoef5 * maximumIntensity ^ 5 + nlCoef6 * maximumIntensity ^ 6 + nlCoef7 * maximumIntensity ^ 7
        Dim AdditionVariable As Integer
        AdditionVariable = 1000

        ' The raw maximum is divided by its polynomial value, and 1000 is subtracted. For example,
        ' with a maximum of 65535 and a polynomial value of 1.0, the level is 64535.
        LinearityCorrectedSaturationLevel = (maximumIntensity / maximumIntensityLinearized) - AdditionVariable
        ' Without nonlinearity correction, the polynomial result is discarded and the level is the
        ' raw maximum minus 100. For example, 65535 gives 65435.
        If UseCCDNonlinearityCorrection = False Then LinearityCorrectedSaturationLevel = Scan.wrapper.getMaximumIntensity(spectrometerIndex) - 100
    End Sub

    ''' <summary>
    ''' Clamps the plot's points that lie below UVCutoutWavelenght, then replots them, recomputes
    ''' the range with GetMax and appends a note to PostProcessingLog.
    ''' </summary>
    Public Sub TrimUVCutout(ByVal PlotNumber As Integer)
        Dim XData As Object
        Dim YData As Object
        Dim NeedsUpdating As Boolean
        YData = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        XData = Scan.ScatterGraph1.Plots(PlotNumber).GetXData
        Dim LaserlineLocations As Object = Scan.ScatterGraph1.Plots(6).GetYData
        Dim LaserLine As Integer = 0
        Dim LaserLineBoxFound As Integer = 0
        For Counter = 0 To UBound(XData)
            If UVNWiz.RadioButtonABS.Checked = True Then
                ' In absorbance mode, values above UVCutout are capped at UVCutout.
                If XData(Counter) < UVCutoutWavelenght And YData(Counter) > UVCutout Then
                    YData(Counter) = UVCutout
                End If
            End If
            If UVNWiz.RadioButtonTRA.Checked = True Then
                ' In transmittance mode, the cap is the equivalent percent transmittance floor.
                ' For example, UVCutout 3 gives 10^(2 − 3) = 0.1, so lower values are raised to
                ' 0.1.
                If XData(Counter) < UVCutoutWavelenght And YData(Counter) < 10 ^ (2 - UVCutout) Then
                    YData(Counter) = 10 ^ (2 - UVCutout)
                End If
            End If

        Next
        ' The plot is rebuilt from the modified arrays, because changing the copies alone leaves
        ' the graph unchanged.
        Scan.ScatterGraph1.Plots(PlotNumber).ClearData()
        Scan.ScatterGraph1.Plots(PlotNumber).PlotXYAppend(XData, YData)
        GetMax()
        ' The log grows with each call. For example, UVCutout 3 appends "UV-Cutout: 3A ".
        PostProcessingLog = PostProcessingLog + "UV-Cutout: " + CStr(UVCutout) + "A "
    End Sub
End Module
