' Exports the graph on the Scan form to the clipboard, to a PNG, JPG, GIF or TIFF file, or to a
' one-page PDF. Button3, Button4 and Button5 work the same way: ChangeImage records the graph's
' size and applies the chosen size, line width, caption and theme, the graph is captured with
' ToClipboard or ToImage, and ChangeImageBack puts the size, theme, line widths and axis back.
' ChangeImage also writes the chosen size, line width and theme to shared variables. Button1
' instead saves each colour it changes into locals, applies a white palette directly, copies to
' the clipboard and restores the saved values.
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.UI
Imports System.Drawing.Imaging
Imports System.IO

Public Class CopyImage

    ''' <summary>
    ''' Graph size captured by ChangeImage before it resizes, read back by ChangeImageBack, so
    ''' ChangeImage must run first on this instance or the graph is resized to the default 0 by 0.
    ''' </summary>
    Private OriginalGraphWidth As Integer
    Private OriginalGraphHeight As Integer

    ''' <summary>
    ''' Closes the form without exporting anything, leaving the graph untouched.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the graph using only colour changes, with no resize or line width change. It needs at
    ''' least two X axes, two plots and three annotations on the graph, because it indexes XAxes(1),
    ''' Plots(1) and Annotations(2).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim OldCaption As String
        ' The caption is swapped for the text box contents only for the copy and is restored from
        ' OldCaption afterwards.
        OldCaption = Scan.ScatterGraph1.Caption
        Scan.ScatterGraph1.Caption = TextBox1.Text

        ' Every colour the white palette below overwrites is saved here so the graph can be
        ' returned to its on-screen look after the copy.
        Dim OldBackColor, OldCaptionForeColor, OldAxisYCaptionForeColor, OldAxisYCaptionBackColor, OldAxisXCaptionForeColor, OldAxisXCaptionBackColor, OldAxisX2CaptionForeColor, OldAxisX2CaptionBackColor, OldLabelingYBackColor, OldLabelingYForeColor, OldLabelingXBackColor, OldLabelingXForeColor, OldLabeling2XBackColor, OldLabeling2XForeColor, OldPlotAreaColor, OldPlotColor0, OldPlotColor1, OldMajorGridColorX, OldMajorGridColorY, OldMinorGridColorX, OldMinorGridColorY, OldAnnotAColor, OldAnnotBColor As Color

        OldBackColor = Scan.ScatterGraph1.BackColor
        OldCaptionForeColor = Scan.ScatterGraph1.CaptionForeColor

        OldAxisYCaptionForeColor = Scan.ScatterGraph1.YAxes.Item(0).CaptionForeColor
        OldAxisYCaptionBackColor = Scan.ScatterGraph1.YAxes.Item(0).CaptionBackColor
        OldAxisXCaptionForeColor = Scan.ScatterGraph1.XAxes.Item(0).CaptionForeColor
        OldAxisXCaptionBackColor = Scan.ScatterGraph1.XAxes.Item(0).CaptionBackColor
        OldAxisX2CaptionForeColor = Scan.ScatterGraph1.XAxes.Item(1).CaptionForeColor
        OldAxisX2CaptionBackColor = Scan.ScatterGraph1.XAxes.Item(1).CaptionBackColor
        OldLabelingYBackColor = Scan.ScatterGraph1.YAxes.Item(0).MajorDivisions.LabelBackColor
        OldLabelingYForeColor = Scan.ScatterGraph1.YAxes.Item(0).MajorDivisions.LabelForeColor
        OldLabelingXBackColor = Scan.ScatterGraph1.XAxes.Item(0).MajorDivisions.LabelBackColor
        OldLabelingXForeColor = Scan.ScatterGraph1.XAxes.Item(0).MajorDivisions.LabelForeColor
        OldLabeling2XBackColor = Scan.ScatterGraph1.XAxes.Item(1).MajorDivisions.LabelBackColor
        OldLabeling2XForeColor = Scan.ScatterGraph1.XAxes.Item(1).MajorDivisions.LabelForeColor
        OldPlotAreaColor = Scan.ScatterGraph1.PlotAreaColor

        OldPlotColor0 = Scan.ScatterGraph1.Plots(0).LineColor
        OldPlotColor1 = Scan.ScatterGraph1.Plots(1).LineColor

        OldMajorGridColorX = Scan.ScatterGraph1.XAxes.Item(0).MajorDivisions.GridColor
        OldMajorGridColorY = Scan.ScatterGraph1.YAxes.Item(0).MajorDivisions.GridColor
        OldMinorGridColorX = Scan.ScatterGraph1.XAxes.Item(0).MinorDivisions.GridColor
        OldMinorGridColorY = Scan.ScatterGraph1.YAxes.Item(0).MinorDivisions.GridColor

        ' Annotations 1 and 2 are saved, not 0; these are the two whose colours the white palette
        ' sets to match the two plot lines.
        OldAnnotAColor = Scan.ScatterGraph1.Annotations.Item(1).CaptionForeColor
        OldAnnotBColor = Scan.ScatterGraph1.Annotations.Item(2).CaptionForeColor

        If RadioButtonWhite.Checked = True Then
            Scan.ScatterGraph1.BackColor = Color.White

            Scan.ScatterGraph1.CaptionForeColor = Color.Black
            ' Grid lines are set to the same white as the plot area, so they vanish from the
            ' copied image.
            Scan.ScatterGraph1.YAxes.Item(0).MajorDivisions.GridColor = Color.White
            Scan.ScatterGraph1.YAxes.Item(0).MinorDivisions.GridColor = Color.White
            Scan.ScatterGraph1.YAxes.Item(0).CaptionForeColor = Color.Black
            Scan.ScatterGraph1.YAxes.Item(0).MajorDivisions.LabelForeColor = Color.Black
            Scan.ScatterGraph1.YAxes.Item(0).CaptionBackColor = Color.White
            Scan.ScatterGraph1.YAxes.Item(0).MajorDivisions.LabelBackColor = Color.White
            Scan.ScatterGraph1.XAxes.Item(0).MajorDivisions.GridColor = Color.White
            Scan.ScatterGraph1.XAxes.Item(0).MinorDivisions.GridColor = Color.White
            Scan.ScatterGraph1.XAxes.Item(0).CaptionForeColor = Color.Black
            Scan.ScatterGraph1.XAxes.Item(1).CaptionForeColor = Color.Black
            Scan.ScatterGraph1.XAxes.Item(0).MajorDivisions.LabelForeColor = Color.Black
            Scan.ScatterGraph1.XAxes.Item(1).MajorDivisions.LabelForeColor = Color.Black
            Scan.ScatterGraph1.XAxes.Item(0).CaptionBackColor = Color.White
            Scan.ScatterGraph1.XAxes.Item(1).CaptionBackColor = Color.White
            Scan.ScatterGraph1.XAxes.Item(0).MajorDivisions.LabelBackColor = Color.White
            Scan.ScatterGraph1.XAxes.Item(1).MajorDivisions.LabelBackColor = Color.White
            Scan.ScatterGraph1.PlotAreaColor = Color.White

            ' Plot 0 is drawn black and plot 1 blue, and annotations 1 and 2 below get the same
            ' two colours so each label matches its trace.
            Scan.ScatterGraph1.Plots(0).LineColor = Color.Black
            Scan.ScatterGraph1.Plots(1).LineColor = Color.Blue

            Scan.ScatterGraph1.Annotations.Item(1).CaptionForeColor = Color.Black
            Scan.ScatterGraph1.Annotations.Item(2).CaptionForeColor = Color.Blue

            ' Annotations are refreshed after their colours change, before the copy, so the
            ' clipboard image shows the new colours.
            Module1.RefreshSnapShotAnnotations()

            Scan.RefreshNMAxis(Color.Black, False)
        End If
        If RadioButtonBlack.Checked = True Then
        End If

        ' The capture happens here, between the palette change above and the restore below; moving
        ' it after the restore would copy the on-screen colours.
        Scan.ScatterGraph1.ToClipboard()


        ' Restoring starts with the annotations and axis, then the caption and colours; the
        ' annotations are refreshed again after Refresh so they are redrawn over the restored
        ' graph.
        Scan.ScatterGraph1.Annotations.Item(1).CaptionForeColor = OldAnnotAColor
        Scan.ScatterGraph1.Annotations.Item(2).CaptionForeColor = OldAnnotBColor

        Scan.RefreshNMAxis(CurrentNMAxisColor, False)
        RefreshSnapShotAnnotations()

        Scan.ScatterGraph1.Caption = OldCaption

        Scan.ScatterGraph1.BackColor = OldBackColor
        Scan.ScatterGraph1.CaptionForeColor = OldCaptionForeColor
        Scan.ScatterGraph1.YAxes.Item(0).CaptionForeColor = OldAxisYCaptionForeColor
        Scan.ScatterGraph1.YAxes.Item(0).CaptionBackColor = OldAxisYCaptionBackColor
        Scan.ScatterGraph1.XAxes.Item(0).CaptionForeColor = OldAxisXCaptionForeColor
        Scan.ScatterGraph1.XAxes.Item(0).CaptionBackColor = OldAxisXCaptionBackColor
        Scan.ScatterGraph1.XAxes.Item(1).CaptionForeColor = OldAxisX2CaptionForeColor
        Scan.ScatterGraph1.XAxes.Item(1).CaptionBackColor = OldAxisX2CaptionBackColor
        Scan.ScatterGraph1.YAxes.Item(0).MajorDivisions.LabelBackColor = OldLabelingYBackColor
        Scan.ScatterGraph1.YAxes.Item(0).MajorDivisions.LabelForeColor = OldLabelingYForeColor
        Scan.ScatterGraph1.XAxes.Item(0).MajorDivisions.LabelBackColor = OldLabelingXBackColor
        Scan.ScatterGraph1.XAxes.Item(0).MajorDivisions.LabelForeColor = OldLabelingXForeColor
        Scan.ScatterGraph1.XAxes.Item(1).MajorDivisions.LabelBackColor = OldLabeling2XBackColor
        Scan.ScatterGraph1.XAxes.Item(1).MajorDivisions.LabelForeColor = OldLabeling2XForeColor
        Scan.ScatterGraph1.PlotAreaColor = OldPlotAreaColor

        Scan.ScatterGraph1.Plots(0).LineColor = OldPlotColor0
        Scan.ScatterGraph1.Plots(1).LineColor = OldPlotColor1
        Scan.ScatterGraph1.XAxes.Item(0).MajorDivisions.GridColor = OldMajorGridColorX
        Scan.ScatterGraph1.YAxes.Item(0).MajorDivisions.GridColor = OldMajorGridColorY
        Scan.ScatterGraph1.XAxes.Item(0).MinorDivisions.GridColor = OldMinorGridColorX
        Scan.ScatterGraph1.YAxes.Item(0).MinorDivisions.GridColor = OldMinorGridColorY

        Scan.ScatterGraph1.Refresh()

        RefreshSnapShotAnnotations()

        Close()

    End Sub

    ''' <summary>
    ''' The Finally ensures the graph is restored even if the clipboard copy throws; the form is
    ''' then closed.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ChangeImage()
            Scan.ScatterGraph1.ToClipboard()
        Finally
            ChangeImageBack()
        End Try
        Close()
    End Sub

    ''' <summary>
    ''' Saves the resized and rethemed graph as an image file. If capturing the bitmap fails, the
    ''' graph is restored before the exception is rethrown. Otherwise the restore waits until after
    ''' the dialog, because the bitmap is already taken.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim bm As System.Drawing.Bitmap = Nothing
        Try
            ChangeImage()
            bm = Scan.ScatterGraph1.ToImage
        Catch
            ChangeImageBack()
            Throw
        End Try

        Dim ActionSoftwareMode, LastImagePath As String

        ' With no folder remembered from an earlier save, the start folder comes from the
        ' application's ini file, using a key chosen by SoftwareMode: Ram uses ImageFolder, UVN
        ' uses ImageFolderUVVisNIR and FTIR uses ImageFolderFTIR. Any other mode leaves an empty
        ' start folder, and a missing key gives "(none)". Forward slashes are turned into
        ' backslashes.
        If LatestUsedImagePath = "" Then
            Dim ConfigFile As New IniFile(App_Path() & "\QuavaLia.ini")
            ActionSoftwareMode = ""
            If SoftwareMode = "Ram" Then ActionSoftwareMode = ConfigFile.GetString("Settings", "ImageFolder", "(none)")
            If SoftwareMode = "UVN" Then ActionSoftwareMode = ConfigFile.GetString("Settings", "ImageFolderUVVisNIR", "(none)")
            If SoftwareMode = "FTIR" Then ActionSoftwareMode = ConfigFile.GetString("Settings", "ImageFolderFTIR", "(none)")
            ActionSoftwareMode = Replace(ActionSoftwareMode, "/", "\")
            SaveFileDialog1.InitialDirectory = ActionSoftwareMode
        Else
            SaveFileDialog1.InitialDirectory = LatestUsedImagePath
        End If

        ' Filter entries are numbered from 1 in the order PNG, JPG, GIF, TIFF. For example,
        ' DefaultExtensionofImage "jpg" preselects index 2, and saving with index 2 writes
        ' ImageFormat.Jpeg. An unrecognised extension leaves FilterIndex as it was.
        SaveFileDialog1.Filter = "PNG (*.png)|*.png|JPG (*.jpg)|*.jpg|GIF (*.gif)|*.gif|TIFF (*.tiff)|*.tiff"
        If DefaultExtensionofImage = "png" Then SaveFileDialog1.FilterIndex = 1
        If DefaultExtensionofImage = "jpg" Then SaveFileDialog1.FilterIndex = 2
        If DefaultExtensionofImage = "gif" Then SaveFileDialog1.FilterIndex = 3
        If DefaultExtensionofImage = "tiff" Then SaveFileDialog1.FilterIndex = 4

        Try

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If SaveFileDialog1.FilterIndex = 1 Then bm.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
                If SaveFileDialog1.FilterIndex = 2 Then bm.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                If SaveFileDialog1.FilterIndex = 3 Then bm.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Gif)
                If SaveFileDialog1.FilterIndex = 4 Then bm.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Tiff)
                ' The filter the user ended with becomes the default for the next save.
                If SaveFileDialog1.FilterIndex = 1 Then DefaultExtensionofImage = "png"
                If SaveFileDialog1.FilterIndex = 2 Then DefaultExtensionofImage = "jpg"
                If SaveFileDialog1.FilterIndex = 3 Then DefaultExtensionofImage = "gif"
                If SaveFileDialog1.FilterIndex = 4 Then DefaultExtensionofImage = "tiff"
                Dim FileNameOnly As String = Path.GetFileName(SaveFileDialog1.FileName)
                Dim FullName As String = Path.GetFullPath(SaveFileDialog1.FileName)
                ' Strips the file name from the full path to keep the folder, so "C:\img\plot.png"
                ' minus "plot.png" gives "C:\img\". The next save dialog opens there.
                LastImagePath = Replace(FullName, FileNameOnly, "")
                LastImagePath = Replace(LastImagePath, "/", "\")
                LatestUsedImagePath = LastImagePath
            Else
            End If
        Catch exc As Exception
            ' A failed save is only reported. Execution continues, so the bitmap is still disposed
            ' and the graph restored.
            MsgBox(exc.Message)
        End Try
        bm.Dispose()

        ChangeImageBack()

        Close()
    End Sub

    ''' <summary>
    ''' Prepares the graph for capture. The current size is recorded first, then the size is set
    ''' from the selected option: Mini 400x300, Small 800x600, Medium 1024x768, Large 1280x1024,
    ''' ExtraLarge 1600x1200, or Custom from the two number boxes. With Current selected, the size
    ''' is left alone.
    ''' </summary>
    Sub ChangeImage()
        OriginalGraphWidth = Scan.ScatterGraph1.Width
        OriginalGraphHeight = Scan.ScatterGraph1.Height

        SizeOfOfClipboardImage = "Current"
        ' The size checks run in sequence, so if more than one option were checked the last
        ' matching block would set the size and the recorded name.
        If RadioButtonSizeCurrent.Checked = False Then
            If RadioButtonSizeMini.Checked = True Then
                SizeOfOfClipboardImage = "Mini"
                Scan.ScatterGraph1.Width = 400
                Scan.ScatterGraph1.Height = 300
            End If
            If RadioButtonSizeSmall.Checked = True Then
                SizeOfOfClipboardImage = "Small"
                Scan.ScatterGraph1.Width = 800
                Scan.ScatterGraph1.Height = 600
            End If
            If RadioButtonSizeMedium.Checked = True Then
                SizeOfOfClipboardImage = "Medium"
                Scan.ScatterGraph1.Width = 1024
                Scan.ScatterGraph1.Height = 768
            End If
            If RadioButtonSizeLarge.Checked = True Then
                SizeOfOfClipboardImage = "Large"
                Scan.ScatterGraph1.Width = 1280
                Scan.ScatterGraph1.Height = 1024
            End If
            If RadioButtonExtraLarge.Checked = True Then
                SizeOfOfClipboardImage = "ExtraLarge"
                Scan.ScatterGraph1.Width = 1600
                Scan.ScatterGraph1.Height = 1200
            End If
            If RadioButtonSizeCustom.Checked = True Then
                SizeOfOfClipboardImage = "Custom"
                CustomSizeOfClipboardImage1 = NumericUpDownCustomSize1.Value
                CustomSizeOfClipboardImage2 = NumericUpDownCustomSize2.Value
                Scan.ScatterGraph1.Width = NumericUpDownCustomSize1.Value
                Scan.ScatterGraph1.Height = NumericUpDownCustomSize2.Value
            End If

        End If

        LineWidthOfClipboardImage = NumericUpDownLineWidth.Value

        If RadioButtonWhite.Checked = True Then
            ' Recorded as 0 when White is chosen and 1 for anything else.
            ColorThemeOfClipboardImage = 0
        Else
            ColorThemeOfClipboardImage = 1
        End If

        ' The caption from the text box is applied only when CheckBox4 on Scan is ticked.
        If Scan.CheckBox4.Checked = True Then Scan.ScatterGraph1.Caption = TextBox1.Text
        ' Every plot gets the chosen width; ChangeImageBack resets every plot to the shared
        ' LineWidth.
        For x As Integer = 0 To Scan.ScatterGraph1.Plots.Count - 1
            Scan.ScatterGraph1.Plots(x).LineWidth = NumericUpDownLineWidth.Value
        Next

        If RadioButtonWhite.Checked = True Then
            ChangeTheme("White")
            Scan.RefreshNMAxis(CurrentNMAxisColor, True)
        End If
        ' Runs after any theme change, so the graph's background always ends up as Scan's own
        ' BackColor, with Scan's background image removed.
        Scan.BackgroundImage = Nothing
        Scan.ScatterGraph1.BackColor = Scan.BackColor
    End Sub

    ''' <summary>
    ''' Undoes ChangeImage: the recorded size, the theme named by CurrentColorTheme, the shared
    ''' LineWidth on every plot and the axis refresh. The caption set by ChangeImage is not touched
    ''' here.
    ''' </summary>
    Sub ChangeImageBack()
        Scan.ScatterGraph1.Width = OriginalGraphWidth
        Scan.ScatterGraph1.Height = OriginalGraphHeight
        Scan.ScatterGraph1.Refresh()
        ChangeTheme(CurrentColorTheme)
        For x As Integer = 0 To Scan.ScatterGraph1.Plots.Count - 1
            Scan.ScatterGraph1.Plots(x).LineWidth = LineWidth
        Next
        Scan.RefreshNMAxis(CurrentNMAxisColor, True)
    End Sub

    Private Sub CopyImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Editing either custom dimension selects the Custom size option, so the typed size is what
    ''' ChangeImage uses.
    ''' </summary>
    Private Sub NumericUpDownCustomSize1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownCustomSize1.ValueChanged
        RadioButtonSizeCustom.Checked = True
    End Sub

    Private Sub NumericUpDownCustomSize2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownCustomSize2.ValueChanged
        RadioButtonSizeCustom.Checked = True
    End Sub

    ''' <summary>
    ''' Exports a one-page PDF. ChangeImage applies the theme and line width, then the size is
    ''' forced to 800x500, overriding the size option. ChangeImage has already recorded the original
    ''' size, so ChangeImageBack still restores it.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ChangeImage()
        Scan.ScatterGraph1.Width = 800
        Scan.ScatterGraph1.Height = 500
        Dim bm As System.Drawing.Bitmap = Scan.ScatterGraph1.ToImage
        Dim ActionSoftwareMode, LastImagePath As String

        If LatestUsedImagePath = "" Then
            Dim ConfigFile As New IniFile(App_Path() & "\QuavaLia.ini")
            ActionSoftwareMode = ""
            If SoftwareMode = "Ram" Then ActionSoftwareMode = ConfigFile.GetString("Settings", "ImageFolder", "(none)")
            If SoftwareMode = "UVN" Then ActionSoftwareMode = ConfigFile.GetString("Settings", "ImageFolderUVVisNIR", "(none)")
            If SoftwareMode = "FTIR" Then ActionSoftwareMode = ConfigFile.GetString("Settings", "ImageFolderFTIR", "(none)")
            ActionSoftwareMode = Replace(ActionSoftwareMode, "/", "\")
            SaveFileDialog1.InitialDirectory = ActionSoftwareMode
        Else
            SaveFileDialog1.InitialDirectory = LatestUsedImagePath
        End If

        ' Only the PDF filter is offered, so index 1 is the only choice.
        SaveFileDialog1.Filter = "PDF (*.pdf)|*.pdf"
        SaveFileDialog1.FilterIndex = 1
        Try
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The bitmap is written as a PNG under the Tools folder in App_Path() and then
                ' read back by path, because iTextSharp's Image.GetInstance is given a file
                ' location here.
                bm.Save(App_Path() & "/Tools/tpmimg.png", System.Drawing.Imaging.ImageFormat.Png)
                ' The page is 842 by 595 units, wider than tall, with margins of 20 left, 20
                ' right, 42 top and 35 bottom, in iTextSharp's Document constructor order.
                Dim Doc As iTextSharp.text.Document = New iTextSharp.text.Document(New iTextSharp.text.RectangleReadOnly(842, 595), 20, 20, 42, 35)
                Dim pdfwriter As iTextSharp.text.pdf.PdfWriter
                Try
                    Dim fs As String = SaveFileDialog1.FileName
                    ' FileMode.Create replaces any existing file at the chosen path.
                    pdfwriter = iTextSharp.text.pdf.PdfWriter.GetInstance(Doc, New FileStream(fs, FileMode.Create))
                    Doc.Open()
                    Dim imageURL As String = App_Path() & "/Tools/tpmimg.png"
                    Dim jpg As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(imageURL)
                    jpg.SpacingBefore = 30.0F
                    jpg.SpacingAfter = 1.0F
                    jpg.Alignment = iTextSharp.text.Element.ALIGN_LEFT
                    Doc.Add(jpg)

                    Dim FileNameOnly As String = Path.GetFileName(SaveFileDialog1.FileName)
                    Dim FullName As String = Path.GetFullPath(SaveFileDialog1.FileName)
                    LastImagePath = Replace(FullName, FileNameOnly, "")
                    LastImagePath = Replace(LastImagePath, "/", "\")
                    LatestUsedImagePath = LastImagePath
                Catch de As iTextSharp.text.DocumentException
                    MsgBox(de.Message)
                Catch ioe As IOException
                    MsgBox(ioe.Message)
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    ' Closing the document finishes the PDF and runs even when adding the image
                    ' failed, so the error is shown and the file is still closed.
                    Doc.Close()
                End Try
                SaveFileDialog1.RestoreDirectory = True
            Else
            End If
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
        ' Disposal, restore and closing the form all happen whether the PDF was written, cancelled
        ' or failed.
        bm.Dispose()
        ChangeImageBack()
        Close()
    End Sub

End Class
