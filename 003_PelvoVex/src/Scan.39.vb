' Redraws plot 5 from its original data after clearing snapshots and peak finds. It then zooms the
' graph to the 3800–4600 X window, scaled to the Y range found in that window. Finally it labels
' the points at four fixed X positions as AC1 to AC4.
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.PrinterHelper
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    Sub FTIR_Dia_Ambercenters()

        Const AC1 = 4168
        Const AC2 = 4067
        Const AC3 = 4098
        Const AC4 = 4111

        Call ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        Call ClearPeakFinds()

        'Graph back to original
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim MyYArray

        ' Y values are indexed by the X array's bounds, so the Y array must be at least as long as
        ' the X array.
        MyYArray = ScatterGraph1.Plots(5).GetYData
        Dim xArray
        xArray = ScatterGraph1.Plots(5).GetXData

        'first find the highest peak ----------------------------------------
        Dim maxvalue As Double = 0
        ' Min starts very high so the first Y inside the window replaces it, while max starts at
        ' zero and only rises for positive Y values.
        Dim minvalue As Double = 100000000000
        Dim smallerLimit = 3800
        Dim GreaterLimit = 4600

        For i = 0 To UBound(xArray)
            If xArray(i) <= GreaterLimit And xArray(i) >= smallerLimit Then
                If maxvalue < MyYArray(i) Then
                    maxvalue = MyYArray(i)
                End If
                If MyYArray(i) < minvalue Then
                    minvalue = MyYArray(i)
                End If
            End If
        Next i

        ScatterGraph1.ZoomAnimation = True

        ' If the window's Y runs from 0.2 to 1.2, the view starts at 0.2 with height 1.2, so its
        ' top at 1.4 leaves 20% headroom above the peak.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), smallerLimit, minvalue, GreaterLimit - smallerLimit, (maxvalue - minvalue) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' A label is drawn only where an X value exactly equals one of the four constants.
        For i = 0 To UBound(xArray)

            If xArray(i) = AC1 Then
                FTIR_DrawAnnotation(xArray(i), MyYArray(i), "AC1", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArray(i) = AC2 Then
                FTIR_DrawAnnotation(xArray(i), MyYArray(i), "AC2", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArray(i) = AC3 Then
                FTIR_DrawAnnotation(xArray(i), MyYArray(i), "AC3", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If
            If xArray(i) = AC4 Then
                FTIR_DrawAnnotation(xArray(i), MyYArray(i), "AC4", Module1.FTIRAnnotationColor, 1, 0, 0, True)
            End If
        Next i
    End Sub
End Class
