' Post-processes spectra shown on Scan.ScatterGraph1. It can export a plot to an external viewer
' program, scale a plot so its mean over a wavelength window becomes 100, patch defective detector
' pixels by averaging their neighbours, or fit one plot's intensity range onto plot 0. The
' reshaping routines copy a plot's X and Y arrays into locals, clear the plot, then redraw it from
' those locals, so each read must come before ClearData. HotPixels, PrimarySpectrum and
' CurrentSpectrumExists are module-level state used here.
Imports NationalInstruments.Analysis.Math
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks
Imports NationalInstruments
Imports SPAM
Imports System.Runtime.InteropServices
Imports System.Math
Imports Thorlabs.PM100D_32.Interop
Imports NATECH
Imports System.Management
Imports OmniDriver
Imports OmniDriverLib

Partial Module Module1

    Public Sub ExportToCrystalSleuth(SpectrumID As Integer)
        Dim MyIni As New IniFile(App_Path() & "\QuavaLia.ini")
        ' The install folder comes from the Settings section of the ini file beside the
        ' application. When the key is absent, the default "(none)" makes the existence check
        ' below fail, so the user sees the message instead.
        Dim CrystalSleuthPath As String = MyIni.GetString("Settings", "CrystalSleuthInstallationFolder", "(none)")
        If Not System.IO.File.Exists(CrystalSleuthPath & "\crystalsleuth.exe") Then
            MsgBox("CrystalSleuth software was not found. Please make sure the software has been installed to the folder " & CrystalSleuthPath & " or change 'CrystalSleuth Path'- setting in QuavaLia software settings. CrystalSleuth software can be downloaded free of charge from http://rruff.info/about/about_software.php", Title:="CrystalSleuth was not found")
            Exit Sub
        End If

        Dim filename
        ' CreateText overwrites this file on each call, so only the most recently exported
        ' spectrum is kept.
        filename = CrystalSleuthPath & "/RazorSoft/new.rruff"

        Dim yd = Scan.ScatterGraph1.Plots(SpectrumID).GetYData
        Dim xd = Scan.ScatterGraph1.Plots(SpectrumID).GetXData
        Dim objWriter As System.IO.TextWriter = System.IO.File.CreateText(filename)


        ' Writes one "x,y" line per point. yd is indexed within the X array's bounds, so both
        ' arrays must have the same length.
        For i As Integer = 0 To UBound(xd)
            objWriter.WriteLine(xd(i) & "," & yd(i))
        Next
        objWriter.Close()
        ' The file name is wrapped in Chr(34) double quotes so that a folder path containing
        ' spaces reaches the program as a single argument.
        Dim process1 As New Process()
        ' CrystalSleuth is started on the file itself, so the export does not rest on a
        ' file-type association for .rruff (there is none outside Windows).
        Dim ps As New ProcessStartInfo(CrystalSleuthPath & "/crystalsleuth.exe", Chr(34) & filename & Chr(34))
        ps.UseShellExecute = True
        ps.WindowStyle = ProcessWindowStyle.Normal
        process1.StartInfo = ps
        process1.Start()
    End Sub

    ''' <summary>
    ''' Scales a plot so the mean intensity of its points lying strictly between StartWavelength and
    ''' EndWavelength becomes 100. For example, a window mean of 40 gives Ratio 2.5, and a point of
    ''' 60 becomes 150. Points exactly on either bound are not counted. If no point lies inside,
    ''' PointCount stays 0 and the Double division gives NaN or infinity, which then spreads to
    ''' every redrawn point.
    ''' </summary>
    Public Sub NormalizeUvVisNirTRA(SpectrumNumber As Integer, StartWavelength As Double, EndWavelength As Double)

        Dim yd = Scan.ScatterGraph1.Plots(SpectrumNumber).GetYData
        Dim xd = Scan.ScatterGraph1.Plots(SpectrumNumber).GetXData
        Dim PointCount As Integer = 0
        Dim Intensity As Double = 0
        Dim AverageIntensity As Double
        Dim Ratio As Double
        Dim CorrectionRatio As Double = 0
        Dim i As Integer

        For i = 0 To UBound(xd) ' Finds the average intensity of given wavelength
            If xd(i) > StartWavelength And xd(i) < EndWavelength Then
                Intensity = Intensity + yd(i)
                PointCount = PointCount + 1
            End If
        Next

        AverageIntensity = Intensity / PointCount
        Ratio = 100.0 / AverageIntensity

        Scan.ScatterGraph1.Plots(SpectrumNumber).ClearData() ' Clears the data of the normalized plot

        For i = 0 To UBound(yd) ' Change every plot of the intensity according to the average intensity of the given wavelength range
            yd(i) *= Ratio
            ' Points are re-added one at a time from the local copies taken before ClearData, and
            ' the X values are unchanged.
            Scan.ScatterGraph1.Plots(SpectrumNumber).PlotXYAppend(xd(i), yd(i))

        Next
    End Sub
    ''' <summary>
    ''' Performs the same window average, ratio and point-by-point redraw as NormalizeUvVisNirTRA.
    ''' </summary>
    Public Sub NormalizeUvVisNirTRA2(SpectrumNumber As Integer, StartWavelength As Double, EndWavelength As Double)

        Dim yd = Scan.ScatterGraph1.Plots(SpectrumNumber).GetYData
        Dim xd = Scan.ScatterGraph1.Plots(SpectrumNumber).GetXData
        Dim PointCount As Integer = 0
        Dim Intensity As Double = 0
        Dim AverageIntensity As Double
        Dim Ratio As Double
        Dim CorrectionRatio As Double = 0
        Dim i As Integer

        For i = 0 To UBound(xd) ' Finds the average intensity of given wavelength
            If xd(i) > StartWavelength And xd(i) < EndWavelength Then
                Intensity = Intensity + yd(i)
                PointCount = PointCount + 1
            End If
        Next

        AverageIntensity = Intensity / PointCount
        Ratio = 100.0 / AverageIntensity

        Scan.ScatterGraph1.Plots(SpectrumNumber).ClearData() ' Clears the data of the normalized plot

        For i = 0 To UBound(yd) ' Change every plot of the intensity according to the average intensity of the given wavelength range
            yd(i) *= Ratio
            Scan.ScatterGraph1.Plots(SpectrumNumber).PlotXYAppend(xd(i), yd(i))

        Next
    End Sub

    Public Function RemoveHotPixels(ByVal Pikselit As Double()) ' Damaged CCD pixels' numbers are in the HotPixels array. CCD pixel responses are averaged with the pixels next to them. 
        ' Any runtime error jumps to Errorcheck, for example a hot pixel at the last index, whose
        ' right neighbour does not exist. The array is then returned with the replacements made so
        ' far.
        On Error GoTo Errorcheck
        Dim i As Integer
        For i = 0 To UBound(HotPixels)
            ' The > 0 test skips index 0, which keeps the left neighbour index from becoming -1.
            ' For example, neighbours 10 and 14 set the hot pixel to 12.
            If HotPixels(i) > 0 Then
                Pikselit(HotPixels(i)) = (Pikselit(HotPixels(i) - 1) + Pikselit(HotPixels(i) + 1)) / 2
            End If

        Next
        ' The edits are made to the passed array's elements, so the caller's array shows the same
        ' changes as the returned value.
        Return Pikselit
Errorcheck:
        Return Pikselit
    End Function

    ''' <summary>
    ''' Fits plot PlotNumber onto plot 0 by scaling it so its intensity span equals plot 0's span,
    ''' then shifting it so its minimum equals plot 0's minimum. For example, plot 0 spanning 2 to
    ''' 10 and a target spanning 2 to 6 give FittingRatio 2, which turns 2..6 into 4..12; a shift of
    ''' -2 then yields 2..10. A flat target plot makes the ratio divide by zero.
    ''' </summary>
    Public Sub SuperImposeUVVISNIR(ByVal PlotNumber As Integer)

        ' Nothing is changed unless a current spectrum exists.
        If CurrentSpectrumExists = False Then Exit Sub

        Dim MathObject As New SPAM.NETNumericalMethods ' Declare math function object
        ' Declare other variables used in the function
        Dim UVVISNIRPlotWavelength
        Dim UVVISNIRPlotIntensity
        Dim NIRPlotWavelength
        Dim VISNIRPlotWavelength
        Dim VISNIRPlotIntensity
        Dim NIRPlotIntensity
        Dim UVVISNIRMinWavelength As Double
        Dim VISNIRMinWavelength As Double
        Dim UVVISMaxWavelength As Double
        Dim VISNIRMaxWavelength As Double
        Dim VISNIRMaxIntensity As Double
        Dim VISNIRMinIntensity As Double
        Dim UVVISNIRMinIntensity As Double
        Dim VisNIRWavelengthDifference As Double
        Dim UVVisNIRIntensityDifference As Double
        Dim NIRIntensityDifference As Double
        Dim FittingRatio As Double
        Dim i As Integer

        UVVISNIRPlotIntensity = Scan.ScatterGraph1.Plots(0).GetYData
        UVVISNIRMinIntensity = UVVISNIRPlotIntensity(MathObject.findSmallestElement(UVVISNIRPlotIntensity))
        NIRPlotWavelength = Scan.ScatterGraph1.Plots(PlotNumber).GetXData
        NIRPlotIntensity = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        ' The first alignment uses the target's minimum minus plot 0's minimum. Both branches
        ' below subtract this difference; for example, minima of 5 and 2 give 3, which lowers
        ' every point by 3.
        NIRIntensityDifference = NIRPlotIntensity(MathObject.findSmallestElement(NIRPlotIntensity))
        NIRIntensityDifference -= UVVISNIRMinIntensity
        Scan.ScatterGraph1.Plots(PlotNumber).ClearData()

        For i = 0 To UBound(NIRPlotIntensity)
            If NIRIntensityDifference > 0 Then
                Scan.ScatterGraph1.Plots(PlotNumber).PlotXYAppend(NIRPlotWavelength(i), (NIRPlotIntensity(i) - NIRIntensityDifference))
            Else
                Scan.ScatterGraph1.Plots(PlotNumber).PlotXYAppend(NIRPlotWavelength(i), (NIRPlotIntensity(i) + Math.Abs(NIRIntensityDifference)))
            End If
        Next

        UVVISNIRPlotWavelength = Scan.ScatterGraph1.Plots(PrimarySpectrum).GetXData
        UVVISNIRMinWavelength = (UVVISNIRPlotWavelength(MathObject.findSmallestElement(UVVISNIRPlotWavelength)))
        UVVISMaxWavelength = (UVVISNIRPlotWavelength(MathObject.findLargestElement(UVVISNIRPlotWavelength)))

        Dim UVVISPlotIntensity = Scan.ScatterGraph1.Plots(0).GetYData

        Dim UVVISTempMin As Double = UVVISPlotIntensity(MathObject.findSmallestElement(UVVISPlotIntensity))
        Dim UVVISTempMax As Double = UVVISPlotIntensity(MathObject.findLargestElement(UVVISPlotIntensity))

        VisNIRWavelengthDifference = UVVISMaxWavelength - UVVISNIRMinWavelength
        UVVisNIRIntensityDifference = UVVISTempMax - UVVISTempMin

        ' The target is read again here, so these arrays already include the shift just drawn.
        VISNIRPlotWavelength = Scan.ScatterGraph1.Plots(PlotNumber).GetXData
        VISNIRMinWavelength = VISNIRPlotWavelength(MathObject.findSmallestElement(VISNIRPlotWavelength))
        VISNIRMaxWavelength = VISNIRPlotWavelength(MathObject.findLargestElement(VISNIRPlotWavelength))

        VISNIRPlotIntensity = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        VISNIRMinIntensity = VISNIRPlotIntensity(MathObject.findSmallestElement(VISNIRPlotIntensity))
        VISNIRMaxIntensity = VISNIRPlotIntensity(MathObject.findLargestElement(VISNIRPlotIntensity))

        FittingRatio = (UVVISTempMax - UVVISTempMin) / (VISNIRMaxIntensity - VISNIRMinIntensity)

        ' Plot 1 is mirrored into plot 2: when the target is plot 1, both plots are cleared here
        ' and both receive the fitted curve below.
        If PlotNumber = 1 Then
            Scan.ScatterGraph1.Plots(1).ClearData()
            Scan.ScatterGraph1.Plots(2).ClearData()
        Else
            Scan.ScatterGraph1.Plots(PlotNumber).ClearData()
        End If
        For i = 0 To UBound(VISNIRPlotWavelength)
            VISNIRPlotIntensity(i) = FittingRatio * VISNIRPlotIntensity(i)
        Next

        ' The minimum is recomputed after scaling because the shift below must align the scaled
        ' curve, not the original one.
        VISNIRMinIntensity = VISNIRPlotIntensity(MathObject.findSmallestElement(VISNIRPlotIntensity))

        For i = 0 To UBound(VISNIRPlotWavelength)
            ' Both branches add UVVISTempMin minus the scaled minimum, which moves the curve's
            ' lowest point onto plot 0's lowest point.
            If VISNIRMinIntensity < UVVISTempMin Then
                VISNIRPlotIntensity(i) = (UVVISTempMin - VISNIRMinIntensity) + VISNIRPlotIntensity(i)
            Else
                VISNIRPlotIntensity(i) -= (VISNIRMinIntensity - UVVISTempMin)
            End If
        Next

        If PlotNumber = 1 Then
            Scan.ScatterGraph1.Plots(1).PlotXY(VISNIRPlotWavelength, VISNIRPlotIntensity)
            Scan.ScatterGraph1.Plots(2).PlotXY(VISNIRPlotWavelength, VISNIRPlotIntensity)
        Else
            Scan.ScatterGraph1.Plots(PlotNumber).PlotXY(VISNIRPlotWavelength, VISNIRPlotIntensity)
        End If

        ClearPeakFindsOfPlot(PlotNumber)

    End Sub

End Module
