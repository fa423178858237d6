Imports System.IO
Partial Module Module1

    ''' <summary>
    ''' Spectrum kinds, with the values CurrentSpectrumType holds elsewhere (Scan.28.vb: RAM=1, RAW=2,
    ''' ABS=3, TRA=4, FTA=5, FTT=6, FTR=7, FTS=8).
    ''' </summary>
    Public Enum enumSpectrum
        Raman = 1
        RawSpectrometer = 2
        Absorbance = 3
        Transmittance = 4
        FourierAbsorbance = 5
        FourierTransmittance = 6
        FourierRaman = 7
        FourierTransform = 8
    End Enum

    ''' <summary>
    ''' PreScanWizard scan types, as AutoScanType: 1 = Raman (Full trims the fingerprint zone
    ''' afterwards), 2 = PL (Full runs the broad-scan search afterwards).
    ''' </summary>
    Public Const PreScanTypeRaman As Integer = 1
    Public Const PreScanTypePL As Integer = 2

    ''' <summary>
    ''' Removes the background of one graph plot in place. The plot goes to Tools\tempA.txt ("x0,step"
    ''' then one y a line), handle32.exe takes the background off (EDG with BkgProfile.txt) and saves
    ''' the result to tempB.txt (a header line, then one y a line), which replaces the plot's y
    ''' values. If tempB.txt is not there after BackgroundCorrectionDelay, the plot stays as it was.
    ''' In an auto scan this is the step after the fingerprint trim, and the Raman search follows.
    ''' </summary>
    Public Sub BkgCorr(ByVal PlotNumber As Integer)

        Dim YData As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetYData
        Dim XData As Object = Scan.ScatterGraph1.Plots(PlotNumber).GetXData
        If UBound(XData) < 1 Then Exit Sub

        Scan.Cursor = Cursors.WaitCursor

        Dim TempA As TextWriter = File.CreateText(App_Path() & "\Tools\tempA.txt")
        TempA.WriteLine(XData(0) & "," & (XData(1) - XData(0)))
        For i As Integer = 0 To UBound(YData)
            TempA.WriteLine(YData(i))
        Next
        TempA.Close()

        ' Scan.GETCMD answers the tool's prompts: EDG on tempA.txt with the background profile, then SAV
        ' to tempB.txt.
        Scan.GETCMD()

        If File.Exists(App_Path() & "\Tools\tempB.txt") Then
            Dim Lines() As String = File.ReadAllLines(App_Path() & "\Tools\tempB.txt")
            ' The first line of tempB.txt is a header, so line k pairs with XData(k - 1).
            Dim Count As Integer = Math.Min(Lines.Length - 1, UBound(XData) + 1)
            If Count > 0 Then
                Dim NewX(Count - 1) As Double
                Dim NewY(Count - 1) As Double
                For k As Integer = 1 To Count
                    NewX(k - 1) = XData(k - 1)
                    NewY(k - 1) = Val(Lines(k))
                Next
                Scan.ScatterGraph1.Plots(PlotNumber).ClearData()
                Scan.ScatterGraph1.Plots(PlotNumber).PlotXYAppend(NewX, NewY)
            End If
            File.Delete(App_Path() & "\Tools\tempB.txt")
        End If
        If File.Exists(App_Path() & "\Tools\tempA.txt") Then File.Delete(App_Path() & "\Tools\tempA.txt")

        GetMax()
        If PlotNumber = PrimarySpectrum Then
            Scan.UndoSpectrumModificationsToolStripMenuItem.Enabled = True
            If AutoScanIsInitiated = True Then
                Scan.TextBoxPost.Text = Scan.TextBoxPost.Text + "BkgCorr "
            Else
                PostProcessingLog = PostProcessingLog + "BkgCorr "
            End If
        End If
        Scan.ScatterGraph1.Refresh()
        Scan.Cursor = Cursors.Default

        ' The Raman auto scan goes Full -> fingerprint trim -> background removal; the search comes
        ' last, as Full does it for PL.
        If AutoScanIsInitiated = True And PlotNumber = PrimarySpectrum Then
            If RunSearchAfterRamanAutoScan Then
                Scan.SearchAgainstFingerprintLibraryToolStripMenuItem.PerformClick()
            Else
                AutoScanIsInitiated = False
            End If
        End If

    End Sub

End Module
