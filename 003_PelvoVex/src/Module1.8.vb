' Restyles the Scan form and its ScatterGraph1 chart for one of six named themes, then redraws
' snapshot annotations and the NM axis. "MAGI Black" takes nearly every color from
' Tools/Themes.ini. "Gray & White" reads only its background image file from there. The other four
' themes use fixed colors. Background images go through ReplaceScanBackgroundImage so the image
' being replaced is disposed. Each branch stores its axis color in the shared CurrentNMAxisColor,
' which is read after the Select by Scan.RefreshNMAxis, so that field carries the theme's result
' out of the Select.
Imports Microsoft.VisualBasic.CompilerServices
Imports System
Imports System.Drawing
Imports System.Reflection
Imports System.Xml.XPath
Imports System.Text
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.DateTime
Imports NationalInstruments
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports Thorlabs.PM100D_32.Interop
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Data
Partial Module Module1
    ''' <summary>
    ''' Theme is compared against six literal names. A name matching none of them changes no colors,
    ''' but the two calls after the Select still run, using whatever CurrentNMAxisColor was left by
    ''' the previous theme.
    ''' </summary>
    Public Sub ChangeThemeTo(ByVal Theme As String)
        Dim ThemeName As String
        ' The INI reader is built on every call, even for themes that never read it.
        Dim IniTheme As New IniFile(App_Path() + "/Tools/Themes.ini")
        ' ThemeName is the INI section name and is only assigned in the two branches that read the
        ' file. It stays empty for the others.
        ThemeName = ""
        Select Case Theme
            Case "MAGI Black"
                ThemeName = "MAGI Black"
                ' GetInteger's third argument is the ARGB value used when the key gives none.
                ' Color.FromArgb(Int32) turns that packed integer into a color, alpha included.
                Scan.BackColor = System.Drawing.Color.FromArgb(IniTheme.GetInteger(ThemeName, "MainBackColor", -12434878))
                ' A transparent chart background lets the form's background image show around the
                ' plot area.
                Scan.ScatterGraph1.BackColor = Color.Transparent
                Try
                    ' The image file name comes from the MainBkgImg key. If FromFile throws, for
                    ' example because the key is absent or the file cannot be loaded, the
                    ' exception is swallowed. The previous background image then stays on the form
                    ' and is not disposed.
                    ReplaceScanBackgroundImage(Image.FromFile(App_Path() + "/tools/img/" + IniTheme.GetString(ThemeName, "MainBkgImg", "")))
                Catch ex As Exception
                End Try
                ' Every remaining chart color in this branch reads its own key from the theme
                ' section, each with its own built-in ARGB fallback.
                Scan.ScatterGraph1.PlotAreaColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphPlotAreaColor", -16777216))
                Scan.ScatterGraph1.CaptionForeColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphCaptionForeColor", -1))
                ' Grid colors are set on YAxes(0) and XAxes(0) only. XAxes(1) receives caption,
                ' label and tick colors further down, but no grid colors.
                Scan.ScatterGraph1.YAxes(0).MajorDivisions.GridColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphYAxesMajorDivisionsGridColor", -16751616))
                Scan.ScatterGraph1.YAxes(0).MinorDivisions.GridColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphYAxesMinorDivisionsGridColor", -16764416))
                Scan.ScatterGraph1.XAxes(0).MajorDivisions.GridColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesMajorDivisionsGridColor", -16751616))
                Scan.ScatterGraph1.XAxes(0).MinorDivisions.GridColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesMinorDivisionsGridColor", -16764416))
                ' Plot line colors must be assigned before the two annotation lines below, because
                ' those copy the plot colors rather than reading the INI again.
                Scan.ScatterGraph1.Plots(0).LineColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphPlot0LineColor", -8388864))
                Scan.ScatterGraph1.Plots(1).LineColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphPlot1LineColor", -1))
                ' Annotations 1 and 2 take the caption colors of plots 0 and 1, so each annotation
                ' matches its plot's line color.
                Scan.ScatterGraph1.Annotations(1).CaptionForeColor = Scan.ScatterGraph1.Plots(0).LineColor
                Scan.ScatterGraph1.Annotations(2).CaptionForeColor = Scan.ScatterGraph1.Plots(1).LineColor
                Scan.ScatterGraph1.YAxes(0).CaptionForeColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphYAxesCaptionForeColor", -1))
                ' MajorDivisions is cast to ScaleLabeledDivisions to reach LabelForeColor, and to
                ' ScaleDivisions for TickColor. If the runtime object is not of the cast type,
                ' CType throws InvalidCastException and the remaining theme steps are skipped.
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphYAxesMajorDivisionsLabelForeColor", -1))
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleDivisions).TickColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphYAxesMajorDivisionsTickColor", -1))
                Scan.ScatterGraph1.XAxes(0).CaptionForeColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesCaptionForeColor", -1))
                ' Both X axes read the same keys, so in this theme their captions, labels and
                ' ticks always share one color.
                Scan.ScatterGraph1.XAxes(1).CaptionForeColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesCaptionForeColor", -1))
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesMajorDivisionsLabelForeColor", -1))
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesMajorDivisionsLabelForeColor", -1))
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleDivisions).TickColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesMajorDivisionsTickColor", -1))
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleDivisions).TickColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesMajorDivisionsTickColor", -1))
                CType(Scan.ScatterGraph1.XAxes(0).MinorDivisions, ScaleDivisions).TickColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesMinorDivisionsTickColor", -1))
                CType(Scan.ScatterGraph1.XAxes(1).MinorDivisions, ScaleDivisions).TickColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "GraphXAxesMinorDivisionsTickColor", -1))

                'Cursors color
                Scan.ScatterGraph1.Cursors(0).Color = Color.FromArgb(IniTheme.GetInteger(ThemeName, "Cursor0Color", -65536))
                ' Read by Scan.RefreshNMAxis after the Select, not applied here.
                CurrentNMAxisColor = Color.FromArgb(IniTheme.GetInteger(ThemeName, "NMAxisColor", -1))
                ' A label set is applied only when LabelSetType equals exactly "LightLabelSet".
                ' Any other value, or a missing key, calls no label-set routine, so labels keep
                ' the colors from the theme applied before.
                If IniTheme.GetString(ThemeName, "LabelSetType", "") = "LightLabelSet" Then
                    LightLabelSet()
                End If
                ' Refresh repaints the form now that its colors and background have changed.
                Scan.Refresh()
            ' Unlike "MAGI Black", this branch and the other fixed-color ones also set TextBox1
            ' and TextBox2 backgrounds. Switching from one of them to "MAGI Black" therefore
            ' leaves the text boxes in the earlier theme's color.
            Case "Blue Sky"
                Scan.BackColor = System.Drawing.Color.FromArgb(0, 148, 255)
                Scan.ScatterGraph1.BackColor = System.Drawing.Color.FromArgb(0, 148, 255)
                ' Passing Nothing removes the background image and disposes the one that was
                ' shown, if any.
                ReplaceScanBackgroundImage(Nothing)
                Scan.TextBox1.BackColor = System.Drawing.Color.FromArgb(0, 148, 255)
                Scan.TextBox2.BackColor = System.Drawing.Color.FromArgb(0, 148, 255)

                ' A black plot area with green grids and white axis text suits the saturated blue
                ' form color above.
                Scan.ScatterGraph1.PlotAreaColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.CaptionForeColor = System.Drawing.Color.White
                Scan.ScatterGraph1.YAxes(0).MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
                Scan.ScatterGraph1.YAxes(0).MinorDivisions.GridColor = System.Drawing.Color.FromArgb(0, 50, 0)
                Scan.ScatterGraph1.XAxes(0).MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
                Scan.ScatterGraph1.XAxes(0).MinorDivisions.GridColor = System.Drawing.Color.FromArgb(0, 50, 0)
                Scan.ScatterGraph1.Plots(0).LineColor = System.Drawing.Color.Chartreuse
                Scan.ScatterGraph1.Plots(1).LineColor = System.Drawing.Color.White
                ' Annotation colors are written as literals here, not copied from the plots. If a
                ' plot line color in this branch changes, the matching annotation line must be
                ' changed with it.
                Scan.ScatterGraph1.Annotations(1).CaptionForeColor = System.Drawing.Color.Chartreuse
                Scan.ScatterGraph1.Annotations(2).CaptionForeColor = System.Drawing.Color.White
                Scan.ScatterGraph1.YAxes(0).CaptionForeColor = System.Drawing.Color.White
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.White
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.White
                Scan.ScatterGraph1.XAxes(0).CaptionForeColor = System.Drawing.Color.White
                Scan.ScatterGraph1.XAxes(1).CaptionForeColor = System.Drawing.Color.White
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.White
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.White
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.White
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.White
                CType(Scan.ScatterGraph1.XAxes(0).MinorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.White
                CType(Scan.ScatterGraph1.XAxes(1).MinorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.White
                'cursors color
                Scan.ScatterGraph1.Cursors(0).Color = System.Drawing.Color.Red
                ' White matches the axis captions and labels set above for this theme.
                CurrentNMAxisColor = System.Drawing.Color.White
                ' VeryDarkLabelSet is the label-set routine used by this theme only. The other
                ' themes choose among LightLabelSet, DarkLabelSet and ChartreuseLabelSet.
                VeryDarkLabelSet()
                Scan.Refresh()
            Case "Steel Blue"
                ' Same layout as "Blue Sky", but with black axis text on a light steel blue form.
                ' Plot, grid and cursor colors are identical to "Blue Sky".
                Scan.BackColor = System.Drawing.Color.LightSteelBlue
                ReplaceScanBackgroundImage(Nothing)
                Scan.ScatterGraph1.BackColor = System.Drawing.Color.LightSteelBlue
                Scan.TextBox1.BackColor = System.Drawing.Color.LightSteelBlue
                Scan.TextBox2.BackColor = System.Drawing.Color.LightSteelBlue

                Scan.ScatterGraph1.PlotAreaColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.CaptionForeColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.YAxes(0).MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
                Scan.ScatterGraph1.YAxes(0).MinorDivisions.GridColor = System.Drawing.Color.FromArgb(0, 50, 0)
                Scan.ScatterGraph1.XAxes(0).MajorDivisions.GridColor = System.Drawing.Color.DarkGreen
                Scan.ScatterGraph1.XAxes(0).MinorDivisions.GridColor = System.Drawing.Color.FromArgb(0, 50, 0)
                Scan.ScatterGraph1.Plots(0).LineColor = System.Drawing.Color.Chartreuse
                Scan.ScatterGraph1.Plots(1).LineColor = System.Drawing.Color.White
                Scan.ScatterGraph1.Annotations(1).CaptionForeColor = System.Drawing.Color.Chartreuse
                Scan.ScatterGraph1.Annotations(2).CaptionForeColor = System.Drawing.Color.White
                Scan.ScatterGraph1.YAxes(0).CaptionForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.XAxes(0).CaptionForeColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.XAxes(1).CaptionForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(0).MinorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(1).MinorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                'cursors color
                Scan.ScatterGraph1.Cursors(0).Color = System.Drawing.Color.Red
                ' The dark label set fits the black axis text used in this theme.
                DarkLabelSet()
                CurrentNMAxisColor = System.Drawing.Color.Black
                Scan.Refresh()
            ' Only the background image comes from the INI file here. Every color below is fixed
            ' in code, so editing color keys in the Gray&White section has no effect.
            Case "Gray & White"
                ' The section name drops the spaces around the ampersand, so the case label and
                ' the INI section name differ.
                ThemeName = "Gray&White"
                Scan.BackColor = System.Drawing.Color.DimGray
                Scan.ScatterGraph1.BackColor = Color.Transparent
                Try
                    ' Same swallowed-failure behavior as the "MAGI Black" branch: if loading
                    ' fails, the earlier background image remains.
                    ReplaceScanBackgroundImage(Image.FromFile(App_Path() + "/tools/img/" + IniTheme.GetString(ThemeName, "MainBkgImg", "")))
                Catch ex As Exception
                End Try
                Scan.TextBox1.BackColor = Color.FromArgb(105, 105, 105)
                Scan.TextBox2.BackColor = Color.FromArgb(105, 105, 105)

                ' A white plot area with light gray grids needs the dark plot lines chosen below
                ' to stay visible.
                Scan.ScatterGraph1.PlotAreaColor = Color.White
                Scan.ScatterGraph1.CaptionForeColor = Color.White
                Scan.ScatterGraph1.YAxes(0).MajorDivisions.GridColor = Color.LightGray
                Scan.ScatterGraph1.YAxes(0).MinorDivisions.GridColor = Color.Gainsboro
                Scan.ScatterGraph1.XAxes(0).MajorDivisions.GridColor = Color.LightGray
                Scan.ScatterGraph1.XAxes(0).MinorDivisions.GridColor = Color.Gainsboro
                Scan.ScatterGraph1.Plots(0).LineColor = Color.Red
                Scan.ScatterGraph1.Plots(1).LineColor = Color.Black
                Scan.ScatterGraph1.Annotations(1).CaptionForeColor = Color.Red
                Scan.ScatterGraph1.Annotations(2).CaptionForeColor = Color.Black
                Scan.ScatterGraph1.YAxes(0).CaptionForeColor = Color.White
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = Color.White
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleDivisions).TickColor = Color.White
                Scan.ScatterGraph1.XAxes(0).CaptionForeColor = Color.White
                Scan.ScatterGraph1.XAxes(1).CaptionForeColor = Color.White
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = Color.White
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = Color.White
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleDivisions).TickColor = Color.White
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleDivisions).TickColor = Color.White
                CType(Scan.ScatterGraph1.XAxes(0).MinorDivisions, ScaleDivisions).TickColor = Color.White
                CType(Scan.ScatterGraph1.XAxes(1).MinorDivisions, ScaleDivisions).TickColor = Color.White

                'cursors color
                Scan.ScatterGraph1.Cursors(0).Color = Color.Black
                CurrentNMAxisColor = Color.White
                LightLabelSet()
                Scan.Refresh()
            ' This theme pairs a black form with a white plot area. All surrounding text and ticks
            ' use Chartreuse, while the plot lines use blue and red.
            Case "Green laser"
                Scan.BackColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.BackColor = System.Drawing.Color.Black
                ReplaceScanBackgroundImage(Nothing)
                Scan.TextBox1.BackColor = System.Drawing.Color.FromArgb(0, 0, 0)
                Scan.TextBox2.BackColor = System.Drawing.Color.FromArgb(0, 0, 0)

                Scan.ScatterGraph1.PlotAreaColor = System.Drawing.Color.White
                Scan.ScatterGraph1.CaptionForeColor = System.Drawing.Color.Chartreuse
                Scan.ScatterGraph1.YAxes(0).MajorDivisions.GridColor = System.Drawing.Color.LightGray
                Scan.ScatterGraph1.YAxes(0).MinorDivisions.GridColor = System.Drawing.Color.Gainsboro
                Scan.ScatterGraph1.XAxes(0).MajorDivisions.GridColor = System.Drawing.Color.LightGray
                Scan.ScatterGraph1.XAxes(0).MinorDivisions.GridColor = System.Drawing.Color.Gainsboro
                Scan.ScatterGraph1.Plots(0).LineColor = System.Drawing.Color.Blue
                Scan.ScatterGraph1.Plots(1).LineColor = System.Drawing.Color.Red
                Scan.ScatterGraph1.Annotations(1).CaptionForeColor = System.Drawing.Color.Blue
                Scan.ScatterGraph1.Annotations(2).CaptionForeColor = System.Drawing.Color.Red
                Scan.ScatterGraph1.YAxes(0).CaptionForeColor = System.Drawing.Color.Chartreuse
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.Chartreuse
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Chartreuse
                Scan.ScatterGraph1.XAxes(0).CaptionForeColor = System.Drawing.Color.Chartreuse
                Scan.ScatterGraph1.XAxes(1).CaptionForeColor = System.Drawing.Color.Chartreuse
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.Chartreuse
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.Chartreuse
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Chartreuse
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Chartreuse
                CType(Scan.ScatterGraph1.XAxes(0).MinorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Chartreuse
                CType(Scan.ScatterGraph1.XAxes(1).MinorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Chartreuse
                'cursors color
                Scan.ScatterGraph1.Cursors(0).Color = System.Drawing.Color.Black
                ' Chartreuse keeps the NM axis in the same color as the other axis text in this
                ' theme.
                CurrentNMAxisColor = System.Drawing.Color.Chartreuse
                ' ChartreuseLabelSet pairs with the Chartreuse axis text used throughout this
                ' theme.
                ChartreuseLabelSet()
                Scan.Refresh()
            Case "White"
                ' Every surface is white and all text is black. Red and black plot lines keep the
                ' two traces apart.
                Scan.BackColor = System.Drawing.Color.White
                ReplaceScanBackgroundImage(Nothing)
                Scan.ScatterGraph1.BackColor = System.Drawing.Color.White
                Scan.TextBox1.BackColor = System.Drawing.Color.White
                Scan.TextBox2.BackColor = System.Drawing.Color.White

                Scan.ScatterGraph1.PlotAreaColor = System.Drawing.Color.White
                Scan.ScatterGraph1.CaptionForeColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.YAxes(0).MajorDivisions.GridColor = System.Drawing.Color.LightGray
                Scan.ScatterGraph1.YAxes(0).MinorDivisions.GridColor = System.Drawing.Color.Gainsboro
                Scan.ScatterGraph1.XAxes(0).MajorDivisions.GridColor = System.Drawing.Color.LightGray
                Scan.ScatterGraph1.XAxes(0).MinorDivisions.GridColor = System.Drawing.Color.Gainsboro
                Scan.ScatterGraph1.Plots(0).LineColor = System.Drawing.Color.Red
                Scan.ScatterGraph1.Plots(1).LineColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.Annotations(1).CaptionForeColor = System.Drawing.Color.Red
                Scan.ScatterGraph1.Annotations(2).CaptionForeColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.YAxes(0).CaptionForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.YAxes(0).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.XAxes(0).CaptionForeColor = System.Drawing.Color.Black
                Scan.ScatterGraph1.XAxes(1).CaptionForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleLabeledDivisions).LabelForeColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(0).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(1).MajorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(0).MinorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                CType(Scan.ScatterGraph1.XAxes(1).MinorDivisions, ScaleDivisions).TickColor = System.Drawing.Color.Black
                'cursors color
                Scan.ScatterGraph1.Cursors(0).Color = System.Drawing.Color.DarkViolet
                CurrentNMAxisColor = System.Drawing.Color.Black
                DarkLabelSet()
                Scan.Refresh()
        End Select
        ' Runs for every Theme value, matched or not, after the form has already been repainted
        ' inside the branch.
        RefreshSnapShotAnnotations()
        ' Passes the color chosen by the branch. For an unmatched name this is the value left by
        ' the previous theme.
        Scan.RefreshNMAxis(CurrentNMAxisColor, True)
    End Sub

    ''' <summary>
    ''' Swaps the form's background image and releases the previous one. Assigning first and
    ''' disposing second means the form never holds an image that has already been disposed.
    ''' </summary>
    Private Sub ReplaceScanBackgroundImage(ByVal NewImage As Image)
        Dim OldImage As Image = Scan.BackgroundImage
        Scan.BackgroundImage = NewImage
        ' The identity check matters when the same Image instance is passed again: without it, the
        ' image just assigned would be disposed while the form still displays it. A Nothing old
        ' image is skipped because there is nothing to release.
        If OldImage IsNot Nothing AndAlso OldImage IsNot NewImage Then
            OldImage.Dispose()
        End If
    End Sub

End Module
