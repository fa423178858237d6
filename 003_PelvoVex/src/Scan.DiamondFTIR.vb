' Classifies the FTIR spectrum on the form's scatter graph as diamond or not, gives a diamond its
' type and nitrogen level, labels known absorption bands and reports the outcome, normally in a
' message box. A single click handler does all of it. It reads the x/y arrays of plot 0 and runs a
' chain of comparisons at fixed wavenumbers, any of which can jump straight to the reporting
' block. If the chain passes, it baseline-corrects and rescales the spectrum and picks a category
' from the 1000–1400 cm-1 maximum. Plot 5 serves as a scratch trace for trimmed sub-regions, and
' the class field C_Abs carries the 2688 cm-1 value read from it.
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every lookup in this handler matches x(i) with exact equality. A wavenumber therefore counts
    ''' only if the spectrum has a sample at exactly that value, and a missing one leaves its
    ''' variable at the previous or default value.
    ''' </summary>
    Public Sub DiamondFTIRAnalysisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiamondFTIRAnalysisToolStripMenuItem.Click
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 0, True)
        Dim Porcelain As Double
        Dim Porcelain2 As Double
        Dim IsIIa As Boolean = False
        Dim IsDiamond As Boolean = True
        Dim HasNoCarbonates As Boolean
        Dim CarbIVMAX As Double
        Dim x As Object
        Dim y As Object
        Dim y2 As Object
        Dim x2 As Object
        Dim y3 As Object
        Dim i As Integer
        Dim CA As Double
        Dim PN As String
        Dim s1 As String

        ' x and y are late-bound arrays taken from plot 0. y is changed in place by the baseline
        ' subtraction and scaling further down.
        y = ScatterGraph1.Plots(0).GetYData()
        x = ScatterGraph1.Plots(0).GetXData()

        'Look for Spinel: 1750 cm-1
        For i = 0 To UBound(x)
            ' Porcelain is the running reference for the comparison chain below. If several points
            ' equal 1750, the last one wins; with none, it stays 0.
            If x(i) = 1750 Then
                Porcelain = y(i)
            End If
        Next

        'Look for Carbonate
        For i = 0 To UBound(x)
            ' Each step compares the value at its wavenumber with the current reference and either
            ' ends the test through NotDiamond or makes that value the new reference. The spectrum
            ' must not drop at 1845, 1905, 2490 and 3204, and must not rise at 2300, 2600, 2652
            ' and 3794. Example: 1750 = 0.20 and 1845 = 0.25 passes, and the reference becomes
            ' 0.25.
            If x(i) = 1845 Then
                If y(i) < Porcelain Then
                    IsDiamond = False
                    GoTo NotDiamond
                Else
                    Porcelain = y(i)
                    GoTo ENDCO3
                End If
            End If
        Next
ENDCO3:
        For i = 0 To UBound(x)
            If x(i) = 1905 Then
                If y(i) < Porcelain Then
                    IsDiamond = False
                    GoTo NotDiamond
                Else
                    Porcelain = y(i)
                    GoTo ENDCO3B
                End If
            End If
        Next
ENDCO3B:

        ' When a wavenumber is absent from x, its loop finishes without jumping, so that step is
        ' skipped and the reference stays unchanged.
        For i = 0 To UBound(x)
            If x(i) = 2300 Then
                If y(i) > Porcelain Then
                    IsDiamond = False
                    GoTo NotDiamond
                Else
                    Porcelain = y(i)
                    GoTo ENDQUARTZ1
                End If
            End If
        Next
ENDQUARTZ1:

        For i = 0 To UBound(x)
            If x(i) = 2300 Then
                If y(i) < Porcelain Then
                    IsDiamond = False
                    GoTo NotDiamond
                Else
                    Porcelain = y(i)
                    GoTo ENDQUARTZ3
                End If
            End If
        Next
ENDQUARTZ3:

        For i = 0 To UBound(x)
            If x(i) = 2490 Then
                If y(i) < Porcelain Then
                    IsDiamond = False
                    GoTo NotDiamond
                Else
                    Porcelain = y(i)
                    GoTo ENDSIO2B
                End If
            End If
        Next
ENDSIO2B:

        For i = 0 To UBound(x)
            If x(i) = 2600 Then
                If y(i) > Porcelain Then
                    IsDiamond = False
                    GoTo NotDiamond
                Else
                    Porcelain = y(i)
                    GoTo ENDSIO2C
                End If
            End If
        Next
ENDSIO2C:

        For i = 0 To UBound(x)
            If x(i) = 2652 Then
                If y(i) > Porcelain Then
                    IsDiamond = False
                    GoTo NotDiamond
                Else
                    Porcelain = y(i)
                    GoTo ENDSIO2D
                End If
            End If
        Next
ENDSIO2D:

        For i = 0 To UBound(x)
            If x(i) = 3204 Then
                If y(i) < Porcelain Then
                    IsDiamond = False
                    GoTo NotDiamond
                Else
                    Porcelain = y(i)
                    GoTo END3000
                End If
            End If
        Next
END3000:

        For i = 0 To UBound(x)
            ' This last step does not update the reference, because nothing after it reads
            ' Porcelain.
            If x(i) = 3794 Then
                If y(i) > Porcelain Then
                    IsDiamond = False
                    GoTo NotDiamond
                Else
                    GoTo END4000
                End If
            End If
        Next
END4000:

        PN = ""
        Dim A, B, C, D1, D2 As Double

        A = 0
        B = 0
        C = 0
        D1 = 0
        D2 = 0

        'WE NEED A Tc = Ia+Ib+Ic
        For i = 0 To UBound(x)
            ' Reads the band values for the peak-shape test; each stays 0 if its wavenumber is
            ' absent.
            If x(i) = 2455 Then
                A = y(i)
            End If
            If x(i) = 2441 Then
                B = y(i)
            End If
            If x(i) = 2479 Then
                C = y(i)
            End If
            If x(i) = 2800 Then
                D1 = y(i)
            End If
            If x(i) = 2620 Then
                D2 = y(i)
            End If
        Next

        'OK, it's a Type IIa or IIb
        HasNoCarbonates = False

        'Test for Ia
        If A > B And A > C Then
            ' The sample is flagged HasNoCarbonates only when 2455 exceeds both 2441 and 2479, and
            ' 2800 also exceeds 2620. The flag later selects the IIb report and the Boron labels.
            ' Example: A = 0.5, B = 0.3, C = 0.4, D1 = 0.2, D2 = 0.1 gives True.
            If D1 > D2 Then
                HasNoCarbonates = True
                PN = ""
            End If
        End If

        'nope, not a lopsided Tc peak. So No Type Ia
        'Now we try to see if there is an IaB buried in there....

        If HasNoCarbonates = False Then
            ' The baseline comes from the 3995 cm-1 value, but the 6000 cm-1 value replaces it
            ' when that point exists and comes later in the array.
            For i = 0 To UBound(x)
                If x(i) = 3995 Then
                    CarbIVMAX = y(i)
                End If
                If x(i) = 6000 Then
                    CarbIVMAX = y(i)
                End If
            Next
            'Get the bkg value right there at the peak and subtract it...
            For i = 0 To UBound(x)
                ' Subtracting the baseline from every point brings the chosen baseline wavenumber
                ' to zero.
                y(i) = y(i) - CarbIVMAX
            Next
        End If

        ' Porcelain2 is the baseline-corrected value at 1995 cm-1 and sets the scale for the whole
        ' spectrum.
        For i = 0 To UBound(x)
            If x(i) = 1995 Then
                Porcelain2 = y(i)
                GoTo ExitPorcelain
            End If
        Next
ExitPorcelain:
        Dim icmCF As Double
        ' Multiplying by 12.3/Porcelain2 makes the 1995 cm-1 point equal 12.3. Example: Porcelain2
        ' = 0.41 gives a factor of 30, so a value of 0.1 becomes 3.0.
        icmCF = 12.3 / Porcelain2


        'CONVERT TO CM-1 from ABSORBANCE
        ScatterGraph1.Plots(0).ClearData()
        For i = 0 To UBound(x)
            y(i) = y(i) * icmCF
        Next
        ' The scaled arrays replace plot 0's data, which is read back again further down.
        ScatterGraph1.Plots(0).PlotXY(x, y)

        'FIND W1 PEAK
        Dim W1 As Double
        W1 = 0

        Dim I1, I2 As Double
        I1 = 0
        I2 = 0

        ' W1 is the largest value between 1000 and 1400 cm-1, and I1 is its wavenumber. Because W1
        ' starts at 0, a window holding only negative values leaves it at 0. I2 holds the 2450
        ' cm-1 value.
        For i = 0 To UBound(x)
            If x(i) >= 1000 And x(i) <= 1400 Then
                If y(i) > W1 Then
                    W1 = y(i)
                    I1 = x(i)
                End If
            End If
            'to get I2
            If x(i) = 2450 Then
                I2 = y(i)
            End If
        Next

        '----------------------------------------------------------------------------------IA ONLY---------------------------------------------------------

        PN = "Type I - Very high nitrogen"
        ' Each lower threshold overwrites the label, so the smallest threshold that W1 is still
        ' below decides the result. Example: W1 = 4.0 is below 13.25, 9.4 and 5.6 but not below
        ' 2.85, which gives low-moderate nitrogen.
        If W1 < 13.25 Then PN = "Type I - high nitrogen"
        If W1 < 9.4 Then PN = "Type I - moderate nitrogen"
        If W1 < 5.6 Then PN = "Type I - low-moderate nitrogen"
        If W1 < 2.85 Then PN = "Type I - low nitrogen"
        If W1 < 0.9 Then PN = "Borderline case: Type I/IIa  - very low nitrogen/nitrogen free"
        If W1 < 0.35 Then PN = "Type IIa - nitrogen free"

        'End of Ia Classification.
        'Now go attempt to see if there is an IaB peak mostly hidden within a type IIb diamonds Carbonate peak.
        '----------------------------------------------------------------------------------IA ONLY---------------------------------------------------------

        y = ScatterGraph1.Plots(0).GetYData()
        ' Reloads the arrays from plot 0 after the rescaled data was plotted, then copies them
        ' point by point into plot 5 as a working trace.
        x = ScatterGraph1.Plots(0).GetXData()

        'erase the graph
        ScatterGraph1.Plots(5).ClearData()

        For i = 0 To UBound(x)
            ScatterGraph1.Plots(5).PlotXYAppend(x(i), y(i))
        Next


        'Trim our array down to the 2681 - 2695 cm-1 region
        TrimX(2681, 2695, 5)
        BkgCorr(5)

        'remember the absolute displacement/shift at 2688 cm-1

        C_Abs = 0
        ' C_Abs is a class field. It is reset to 0 first so that, if no 2688 cm-1 point is
        ' present, no value from an earlier run remains.
        y2 = ScatterGraph1.Plots(5).GetYData()
        x2 = ScatterGraph1.Plots(5).GetXData()
        For i = 0 To UBound(x2)
            If x2(i) = 2688 Then C_Abs = y2(i)

        Next
        ScatterGraph1.Plots(5).Visible = False
        'GET THE DISPLACMENT OF THE CARBONATE PEAKS FOR MODELING LATER
        'C_Abs is used as the flag later in IIB determination
        Dim IIaBKGFound As Boolean
        IIaBKGFound = False
        ' A value of at least 0.005 at 2688 cm-1, after trimming and background correction, sets
        ' IIaBKGFound. That makes the FisherExcel call pass 2 instead of 1 as its first argument.
        If C_Abs >= 0.005 Then IIaBKGFound = True

        ' Plot 5 is refilled with the full spectrum so it can be trimmed again, this time to
        ' 1001–1400 cm-1.
        ScatterGraph1.Plots(5).ClearData()
        ScatterGraph1.Plots(5).PlotXY(x, y)

        TrimX(1001, 1400, 5)
        ScatterGraph1.Plots(5).Visible = True
        y3 = ScatterGraph1.Plots(5).GetYData()

        FillRefIIa()
        ' Subtracts refIIa from the trimmed values by matching index, so refIIa must hold at least
        ' as many entries as y3.
        For i = 0 To UBound(y3)
            y3(i) = y3(i) - refIIa(i)
        Next

        If IsIIa = True Then
            Dim s As String
            s = ""
            ' The loop stops at UBound(y3) - 1, so the last trimmed value is left out of the
            ' clipboard text.
            For i = 0 To UBound(y3) - 1
                s = s & y3(i) & vbCrLf
            Next
            Clipboard.SetText(s)
        End If

        ' Clears every plot and redraws x and y on PrimarySpectrum, so the scaled spectrum becomes
        ' the base for the annotations.
        ScatterGraph1.ClearData()
        ScatterGraph1.Plots(PrimarySpectrum).PlotXY(x, y)

        CA = 0
        For i = 0 To UBound(x)
            ' HasNoCarbonates does not change inside the loop, so exactly one of the two label
            ' sets is drawn. Each label is placed at the scaled y of its exact wavenumber.
            If HasNoCarbonates = False Then
                If x(i) = 481 Then
                    DrawAnnotation(x(i), y(i), "IaA")
                End If
                If x(i) = 775 Then
                    DrawAnnotation(x(i), y(i), "IaB")
                End If
                If x(i) = 1282 Then
                    DrawAnnotation(x(i), y(i), "IaA")
                End If
                If x(i) = 1096 Then
                    DrawAnnotation(x(i), y(i), "IaA")
                End If
                If x(i) = 1175 Then
                    DrawAnnotation(x(i), y(i), "IaB")
                End If
                If x(i) = 1010 Then
                    DrawAnnotation(x(i), y(i), "IaB")
                End If
                If x(i) = 1100 Then
                    DrawAnnotation(x(i), y(i), "IaB")
                End If
                If x(i) = 1344 Then
                    DrawAnnotation(x(i), y(i), "Ib")
                End If
                If x(i) = 2688 Then
                    DrawAnnotation(x(i), y(i), "Ib")
                End If
                If x(i) = 1130 Then
                    DrawAnnotation(x(i), y(i), "Ib")
                End If
                If x(i) = 950 Then
                    DrawAnnotation(x(i), y(i), "N+")
                End If
                If x(i) = 1046 Then
                    DrawAnnotation(x(i), y(i), "N+")
                End If
                If x(i) = 1145 Then
                    DrawAnnotation(x(i), y(i), "Y")
                End If
                If x(i) = 1450 Then
                    DrawAnnotation(x(i), y(i), "H1a (IRR)")
                End If
                If x(i) = 1430 Then
                    DrawAnnotation(x(i), y(i), "H")
                End If
                If x(i) = 1405 Then
                    DrawAnnotation(x(i), y(i), "H")
                End If
                If x(i) = 1360 Then
                    DrawAnnotation(x(i), y(i), "B´")
                End If
                If x(i) = 1332 Then
                    DrawAnnotation(x(i), y(i), "B/N+")
                End If
                If x(i) = 1570 Then
                    DrawAnnotation(x(i), y(i), "IRR")
                End If
                If x(i) = 2676 Then
                    DrawAnnotation(x(i), y(i), "IRR")
                End If
                If x(i) = 2850 Then
                    DrawAnnotation(x(i), y(i), "oil")
                End If
                If x(i) = 2922 Then
                    DrawAnnotation(x(i), y(i), "oil")
                End If
                If x(i) = 3107 Then
                    DrawAnnotation(x(i), y(i), "H")
                End If
                If x(i) = 3123 Then
                    DrawAnnotation(x(i), y(i), "H (CVD)")
                End If
                If x(i) = 3236 Then
                    DrawAnnotation(x(i), y(i), "H")
                End If
                If x(i) = 4930 Then
                    DrawAnnotation(x(i), y(i), "H1b (IRR)")
                End If
                If x(i) = 5166 Then
                    DrawAnnotation(x(i), y(i), "H1c (IRR)")
                End If
                If x(i) = 4168 Then
                    DrawAnnotation(x(i), y(i), "AC1 (or H)")
                End If
                If x(i) = 4067 Then
                    DrawAnnotation(x(i), y(i), "AC2")
                End If
                If x(i) = 4098 Then
                    DrawAnnotation(x(i), y(i), "AC2")
                End If
                If x(i) = 4111 Then
                    DrawAnnotation(x(i), y(i), "AC4")
                End If
                If x(i) = 6170 Then
                    DrawAnnotation(x(i), y(i), "H (HPHT)")
                End If
                If x(i) = 6165 Then
                    DrawAnnotation(x(i), y(i), "IRR (e)")
                End If
                If x(i) = 6214 Then
                    DrawAnnotation(x(i), y(i), "(no HPHT)")
                End If
                If x(i) = 4494 Then
                    DrawAnnotation(x(i), y(i), "H (IaB, no HPHT)")
                End If
                '-------------------------------------------------------IIa,IIb peaks only

                If x(i) = 2487 Then CA = y(i)
            End If
            ' Boron labels appear only for samples that passed the peak-shape test above.
            If HasNoCarbonates = True Then
                If x(i) = 1290 Then
                    DrawAnnotation(x(i), y(i), "Boron")
                End If
                If x(i) = 2456 Then
                    DrawAnnotation(x(i), y(i), "Boron")
                End If
                If x(i) = 2802 Then
                    DrawAnnotation(x(i), y(i), "Boron")
                End If
                If x(i) = 2930 Then
                    DrawAnnotation(x(i), y(i), "Boron")
                End If
                If x(i) = 3725 Then
                    DrawAnnotation(x(i), y(i), "Boron")
                End If
                If x(i) = 4090 Then
                    DrawAnnotation(x(i), y(i), "Boron")
                End If
                If x(i) = 5000 Then
                    DrawAnnotation(x(i), y(i), "Boron")
                End If
                If x(i) = 5365 Then
                    DrawAnnotation(x(i), y(i), "Boron")
                End If
            End If
        Next

NotDiamond:
        ' Reached either after the annotations or directly from a failed step of the chain. In the
        ' jump case, W1, PN, HasNoCarbonates and IIaBKGFound still hold their initial values. When
        ' IsIIa is True, a diamond opens FisherExcel with W1 and HasNoCarbonates.
        If IsIIa = True Then
            If IsDiamond = True Then
                FisherExcel.Show()
                If IIaBKGFound = False Then
                    FisherExcel.CalculateNitrogen(1, W1, HasNoCarbonates, False)
                Else
                    FisherExcel.CalculateNitrogen(2, W1, HasNoCarbonates, False)
                End If
            Else
                s1 = "Identity: Not identified as a diamond." & vbCrLf & "Type: " & "-"
                MsgBox(s1, , "Diamond analysis")
            End If
        End If
        ' The message box reports "not a diamond", Type IIb when HasNoCarbonates is set, or
        ' otherwise the nitrogen category held in PN.
        If IsIIa = False Then
            If IsDiamond = False Then
                s1 = "Identity: Not identified as a diamond."
            Else
                If HasNoCarbonates = True Then
                    s1 = "Identity: Diamond" & vbCrLf & "Type: IIb"
                Else
                    s1 = "Identity: Diamond" & vbCrLf & PN
                End If
            End If
            MsgBox(s1, , "Diamond analysis")
        End If
    End Sub

End Class
