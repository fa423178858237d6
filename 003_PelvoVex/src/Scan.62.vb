' Adds two reference-comparison routines and a set of menu handlers to the Scan form. Each
' comparison routine calls SPAMSPline_to_FTIRInteger(0, 5, False) and then reads plot 5. It finds
' the lowest and highest Y values between X 360 and 1000, first in plot 5 and then in the
' reference plot that ABS_Openref returns. It zooms to that box and labels points on the reference
' curve at listed X positions. Most handlers forward to other menu items or routines, and the mode
' switches do nothing when SoftwareMode already names the requested mode.
Imports System, System.IO, System.IO.Ports, System.Xml, System.Collections, System.Collections.Generic, System.ComponentModel, System.Diagnostics
Imports System.Data, System.Data.SqlClient, System.Threading, System.Drawing, System.Drawing.Imaging, System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.Analysis.SignalAnalysis.Filter
Imports NationalInstruments.Analysis.Math
Imports NationalInstruments.Analysis.Monitoring
Imports NationalInstruments.Analysis.Conversion
Imports NationalInstruments.Analysis.Dsp
Imports NationalInstruments.Analysis.Dsp.Filters
Imports NationalInstruments
Imports System.Math
Imports OceanOptics.OmniDriver_NET.OOI_NET
Imports NETSPAM544
Imports System.Threading.Thread
Imports System.Net.Mail
Imports System.Net.FtpWebRequest, System.Net.HttpWebRequest, System.Net.HttpWebResponse, System.Net.FtpWebResponse, System.Net.WebRequestMethods
Imports System.IO.Ports.SerialPort
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.Windows.Forms.DataVisualization.Charting.Chart
Imports System.Drawing.Drawing2D
Imports System.Net
Imports Microsoft.VisualBasic
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Partial Public Class Scan
    Inherits System.Windows.Forms.Form


    Public Sub ABS_ColombianEmerald()

        ' Snapshots and peak finds are cleared before the reference plot and annotations are
        ' added.
        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()


        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim LL, LH As Double
        Dim L1 As Integer
        Dim x As Object, y As Object

        ' The names are crossed: x receives the plot's Y values and y its X positions. Every loop
        ' below relies on that pairing.
        x = ScatterGraph1.Plots(5).GetYData
        y = ScatterGraph1.Plots(5).GetXData


        ' LL tracks the maximum and LH the minimum. Starting LH at 1E11 lets the first in-window
        ' value replace it. LL stays 0 if no point falls in the window or all values are negative.
        LL = 0
        LH = 100000000000
        Dim XH As Integer
        Dim XL As Integer
        XL = 360
        XH = 1000


        ' The window is inclusive at both ends, so points at exactly 360 or 1000 count.
        For i = 0 To UBound(y)

            If y(i) <= XH And y(i) >= XL Then


                If LL < x(i) Then LL = x(i)


                If x(i) < LH Then LH = x(i)
            End If

        Next

        ' ABS_Openref receives plot 5's window maximum LL along with the window bounds. It returns
        ' the plot index L1, whose data replaces x and y.
        L1 = ABS_Openref(290, "Ref: Natural emerald, Colombia", "#008000", 0, LL, XL, XH)


        x = ScatterGraph1.Plots(L1).GetYData
        y = ScatterGraph1.Plots(L1).GetXData

        Dim i1 As Integer
        ' LL and LH are not reset, so this pass widens the same extremes. The zoom box then covers
        ' both curves.
        For i1 = 0 To UBound(y)

            If y(i1) <= XH And y(i1) >= XL Then

                If LL < x(i1) Then LL = x(i1)

                If x(i1) < LH Then LH = x(i1)
            End If
        Next

        ScatterGraph1.ZoomAnimation = True
        ' The box starts at X 360 with a width of XH - XL = 640. Vertically it starts at LH and
        ' spans 1.2 times the range. For example, LH = 0.2 and LL = 1.2 give a span of 1.2,
        ' reaching 1.4 and leaving 20% headroom. Animation is enabled only around this zoom.
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), XL, LH, XH - XL, (LL - LH) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        ' The arrays now hold the reference plot, so labels sit on the reference curve. Each test
        ' is an exact Double equality, so a label appears only when the reference contains that
        ' exact X value. Red marks absent features, and FTIRAnnotationColor marks assigned ones.
        For k = 0 To UBound(y)
            If y(k) = 372.230923165013 Then
                FTIR_DrawAnnotation(y(k), x(k), "No Fe³⁺ peak", Color.Red, 1, 0, 0, True)
            End If

            If y(k) = 390.011645620606 Then FTIR_DrawAnnotation(y(k), x(k), "V³⁺" + vbCrLf + "(weak shoulder)", FTIRAnnotationColor, 1, 0, 0, True)
            If y(k) = 426.031858405878 Then FTIR_DrawAnnotation(y(k), x(k), "Cr³⁺ and/or V³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            If y(k) = 475.994739090347 Then FTIR_DrawAnnotation(y(k), x(k), "Cr³⁺" + vbCrLf + "(weak shoulder)", FTIRAnnotationColor, 1, 0, 0, True)
            If y(k) = 614.896671363109 Then FTIR_DrawAnnotation(y(k), x(k), "Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            If y(k) = 636.074964129189 Then FTIR_DrawAnnotation(y(k), x(k), "Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            If y(k) = 679.909836153539 Then FTIR_DrawAnnotation(y(k), x(k), "Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)
            If y(k) = 682.960757431267 Then FTIR_DrawAnnotation(y(k), x(k), "Cr³⁺", FTIRAnnotationColor, 1, 0, 0, True)

            If y(k) = 841.066128491513 Then FTIR_DrawAnnotation(y(k), x(k), "No broad Fe²⁺ band", Color.Red, 1, 0, 0, True)

        Next

    End Sub
    ''' <summary>
    ''' Follows the same sequence as ABS_ColombianEmerald, with a different reference plot and
    ''' different labels.
    ''' </summary>
    Public Sub ABS_Diamond_PinkNat()

        ClearAllSnapshotsToolStripMenuItem1.PerformClick()
        ClearPeakFinds()

        SPAMSPline_to_FTIRInteger(0, 5, False)
        Dim LL, LH As Double
        Dim L1 As Integer
        Dim x As Object, y As Object

        x = ScatterGraph1.Plots(5).GetYData
        y = ScatterGraph1.Plots(5).GetXData


        LL = 0
        LH = 100000000000
        Dim XH As Integer
        Dim XL As Integer
        XL = 360
        XH = 1000


        For i = 0 To UBound(y)

            If y(i) <= XH And y(i) >= XL Then


                If LL < x(i) Then LL = x(i)


                If x(i) < LH Then LH = x(i)
            End If

        Next

        L1 = ABS_Openref(266, "Ref: Natural diamond, pink, natural origin of color", "#008000", 0, LL, XL, XH)


        x = ScatterGraph1.Plots(L1).GetYData
        y = ScatterGraph1.Plots(L1).GetXData

        Dim i1 As Integer
        For i1 = 0 To UBound(y)

            If y(i1) <= XH And y(i1) >= XL Then

                If LL < x(i1) Then LL = x(i1)

                If x(i1) < LH Then LH = x(i1)
            End If
        Next

        ScatterGraph1.ZoomAnimation = True
        ScatterGraph1.ZoomXY(ScatterGraph1.Plots(5), XL, LH, XH - XL, (LL - LH) * 1.2)
        ScatterGraph1.ZoomAnimation = False

        For k = 0 To UBound(y)
            ' The two long labels pass -80 and -200 (or -180) where the other calls pass 0.
            If y(k) = 415.193265634115 Then FTIR_DrawAnnotation(y(k), x(k), "N3-peak at 415 nm is typical for" + vbCrLf + "type Ia pink diamonds having" + vbCrLf + "natural origin of color", FTIRAnnotationColor, 1, -80, -200, True)

            If y(k) = 549.914556681492 Then FTIR_DrawAnnotation(y(k), x(k), "550 nm 'pink band' of pink diamonds " + vbCrLf + "having natural origin of color", FTIRAnnotationColor, 1, -80, -180, True)

            ' The two red notes use FTIR_DrawAnnotationMinor instead of FTIR_DrawAnnotation.
            If y(k) = 575.182714791296 Then FTIR_DrawAnnotationMinor(y(k), x(k), "575 nm (abs or luminescence) peak is very " + vbCrLf + "rare in nat. color pink diamonds", Color.Red, 1, 0, 0, True)
            If y(k) = 637.111757847279 Then FTIR_DrawAnnotationMinor(y(k), x(k), "637 nm (abs or luminescence)peak is very " + vbCrLf + "rare in nat. color pink diamonds", Color.Red, 1, 0, 0, True)


        Next

    End Sub

    ''' <summary>
    ''' When Raman is already the mode, nothing happens; otherwise the switch is delegated to the
    ''' main Raman menu item. The FTIR and UVN handlers below follow the same pattern.
    ''' </summary>
    Private Sub RamanToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles RamanToolStripMenuItem1.Click
        If SoftwareMode = "Ram" Then Exit Sub
        RamanToolStripMenuItem.PerformClick()
    End Sub

    Private Sub FTIRToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles FTIRToolStripMenuItem2.Click
        If SoftwareMode = "FTIR" Then Exit Sub
        FTIRToolStripMenuItem1.PerformClick()
    End Sub

    Private Sub UVVisNIRToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles UVVisNIRToolStripMenuItem2.Click
        If SoftwareMode = "UVN" Then Exit Sub
        UVVisNIRToolStripMenuItem1.PerformClick()
    End Sub

    Private Sub KubelkaMunkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles KubelkaMunkToolStripMenuItem.Click
        KubelkaMunk(0, 0, True)
    End Sub

    ''' <summary>
    ''' Differs from the Kubelka-Munk handler above only by calling StoreTmp first.
    ''' </summary>
    Private Sub ProcessToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ProcessToolStripMenuItem4.Click

        StoreTmp()
        KubelkaMunk(0, 0, True)
    End Sub

    Private Sub CreateShortcutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles CreateShortcutToolStripMenuItem.Click
        CreateFTIRShortcut()
    End Sub

    Private Sub CheckForSoftwareUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckForSoftwareUpdatesToolStripMenuItem.Click
        ' Setting Owner before Show makes the update form owned by this form, so it stays above it
        ' and minimizes with it.
        UpgradeSoftware.Owner = Me
        UpgradeSoftware.Show()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButton9.Click
        CopyGraphImageToClipboardToolStripMenuItem.PerformClick()
    End Sub

    Private Sub FTIRNormalizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles FTIRNormalizeToolStripMenuItem.Click

        ' The wait cursor covers only the Normalize call.
        Cursor = Cursors.WaitCursor
        Normalize(0, 0, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub USBEnumerationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles USBEnumerationToolStripMenuItem.Click
        ' Each removable drive is checked on its own, so several matching drives each produce a
        ' message, and no matching drive produces none.
        For Each UsbStick As System.IO.DriveInfo In My.Computer.FileSystem.Drives

            If UsbStick.DriveType = IO.DriveType.Removable Then

                ' IsReady is tested before VolumeLabel, since reading the label of a drive that is
                ' not ready throws an IOException.
                If UsbStick.IsReady Then

                    If UsbStick.VolumeLabel = "MAGI" Then


                        ' The file name is built from ConnectedSpectrometer plus ".ini" at the
                        ' drive root.
                        Dim exists As Boolean = My.Computer.FileSystem.FileExists(UsbStick.Name & "\" & ConnectedSpectrometer & ".ini")
                        If exists = True Then MsgBox(".ini-file of connected spectrometer was found on USB flash drive", MsgBoxStyle.OkOnly, "Found") Else MsgBox(".ini-file of connected spectrometer was NOT found on USB flash drive", MsgBoxStyle.Critical, "NOT Found")
                    End If
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Shows the ManagLibRaman form without setting an owner, unlike the update form above.
    ''' </summary>
    Private Sub MagagLibRamToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles MagagLibRamToolStripMenuItem.Click
        ManagLibRaman.Show()
    End Sub


End Class
