' Fits the graph to a sample FTIR spectrum and a ruby reference spectrum, then labels the
' reference's known bands. The method clears old snapshots and peak finds, reads plot 5 to get the
' Y range inside the 1900–4400 band and the overall highest point, and opens the reference scaled
' by that height. The reference's band values then widen the same min/max before the zoom. Labels
' are placed from the reference plot's own points.
#Region "Imports"

Imports System
Imports System.IO.Ports
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading.Thread
Imports NationalInstruments
Imports NationalInstruments.DAQmx
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D
Imports Microsoft.Office.Interop
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.ComponentModel.Design
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml
Imports System.Net.Sockets

#End Region

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

#Region "Specimen Database"

    Public Sub FTIR_Ruby_Calcite()
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()
        SPAMSPline_to_FTIRInteger(0, 5, False)

        Dim textstring As String
        Dim tempref As String
        Dim tempindex As Integer
        Dim tempY As Object
        Dim tempX As Object
        Dim tempmaxY, tempminY, temppeakheightY As Double
        Dim tempi As Integer

        Dim pstartX, pendX As Integer

        ' This read comes after the call above, which is passed 5 as its second argument, so plot
        ' 5 holds data from that call.
        tempY = ScatterGraph1.Plots(5).GetYData
        tempX = ScatterGraph1.Plots(5).GetXData

        ' tempmaxY collects the largest Y in the band and tempminY the smallest. Both start at
        ' sentinels, so if no point falls in 1900–4400 the zoom gets origin 1e11 and a negative
        ' height.
        tempmaxY = 0
        tempminY = 100000000000
        temppeakheightY = 0
        pstartX = 1900
        pendX = 4400

        ' Only points inside the band change the zoom range, but temppeakheightY takes the maximum
        ' over every point of plot 5.
        For tempi = 0 To UBound(tempX)
            ' finds the ymax and ymin for the entire range of pstartX and pendX
            If tempX(tempi) <= pendX And tempX(tempi) >= pstartX Then
                If tempmaxY < tempY(tempi) Then tempmaxY = tempY(tempi)
                If tempY(tempi) < tempminY Then tempminY = tempY(tempi)
            End If
            ' finds the highest y value for auto-scaling of the peakvaltextbox
            If temppeakheightY < tempY(tempi) Then temppeakheightY = tempY(tempi)
        Next tempi

        tempref = "Ref: Ruby, unheated (Mogok, Myanmar)"
        ' temppeakheightY is passed to size the reference to the sample. The returned index picks
        ' the plot whose data the rest of the method reads.
        tempindex = FTIR_OpenRef(832, tempref, "#ffa500", 0, temppeakheightY, 0, 15000)

        tempY = ScatterGraph1.Plots(tempindex).GetYData
        tempX = ScatterGraph1.Plots(tempindex).GetXData
        ' tempmaxY and tempminY are not reset here, so the zoom range covers both the sample and
        ' the reference within the band.
        For tempi = 0 To UBound(tempX)
            ' finds the ymax and ymin for the entire range of pstartX and pendX
            If tempX(tempi) <= pendX And tempX(tempi) >= pstartX Then
                If tempmaxY < tempY(tempi) Then tempmaxY = tempY(tempi)
                If tempY(tempi) < tempminY Then tempminY = tempY(tempi)
            End If
        Next tempi

        ' Animation is on only for this one zoom and is turned off right after, so later zooms are
        ' not animated.
        ScatterGraph1.ZoomAnimation = True
        ' The zoom starts at tempminY and gets 20% extra height. For example, with min 0.1 and max
        ' 0.6 the height is 0.5 × 1.2 = 0.6, so the view spans 0.1–0.7 across the 2500-wide band.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(0), pstartX, tempminY, (pendX - pstartX), (tempmaxY - tempminY) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' The annotation text is two lines of spaces. The marker drawn at 4290 therefore shows no
        ' readable text and is placed by its own offsets.
        textstring = " " & vbCrLf
        textstring = textstring + " " & vbCrLf

        ' tempX and tempY now hold the reference plot, not plot 5. Each test needs an exact match,
        ' so a point at 4289.5 gets no label.
        For tempi = 0 To UBound(tempX)
            '4290
            If tempX(tempi) = 4290 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), textstring, FTIRAnnotationColor, 1, 30, -450, False)

            ' Main bands get a numeric label and also a location line from FTIR_LocLine.
            If tempX(tempi) = 1959 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "1959", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 2134 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "2134", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 2512 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "2512", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 2588 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "2588", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 2799 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "2799", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 2873 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "2873", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 2982 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "2982", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 3173 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "3173", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 3216 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "3216", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 3585 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "3585", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 3940 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "3940", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 4024 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "4024", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))
            If tempX(tempi) = 4272 Then FTIR_DrawAnnotation(tempX(tempi), tempY(tempi), "4272", FTIRAnnotationColor, 1, 0, 0, True) : FTIR_LocLine(tempX(tempi))

            ' These three bands get only a minor "skin oil" label and no location line.
            If tempX(tempi) = 2849 Then FTIR_DrawAnnotationMinor(tempX(tempi), tempY(tempi), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
            If tempX(tempi) = 2918 Then FTIR_DrawAnnotationMinor(tempX(tempi), tempY(tempi), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
            If tempX(tempi) = 2960 Then FTIR_DrawAnnotationMinor(tempX(tempi), tempY(tempi), "skin oil", FTIRAnnotationColor, 1, 0, 0, True)
        Next tempi


    End Sub

#End Region

End Class
