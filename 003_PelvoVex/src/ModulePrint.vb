''' <summary>
''' Builds a PDF report of the current spectrum in the program's Tools folder. It renders the chart
''' to a PNG and reads that PNG back into an A4 document. Below the image go a table of sample
''' details and a table of instrument and processing settings, with all values taken from controls
''' on the Scan form. The rows of the second table depend on CurrentSpectrumType.
''' CopyImage.ChangeImage runs before the export and ChangeImageBack after it, and report errors are
''' shown in a message box while the document is still closed.
''' </summary>
Module ModulePrint
    ''' <summary>
    ''' No return type is declared, so the font comes back as Object and is passed to each Paragraph
    ''' through late binding. The font is Arial at 9 points, normal weight, in dark gray, and it is
    ''' requested again for every cell that uses it.
    ''' </summary>
    Public Function fontBasic()
        Return iTextSharp.text.FontFactory.GetFont("Arial", 9, iTextSharp.text.Font.NORMAL, iTextSharp.text.BaseColor.DARK_GRAY)
    End Function

    Public Sub PrintSpectrum()

        'Initialize chart image
        CopyImage.ChangeImage()
        ' The 540x405 assignment is overridden straight away, so the chart is rendered at 800x600.
        ' That has the same 4:3 ratio as the 540x405 points the image is scaled to in the PDF,
        ' because 800/600 = 540/405 ≈ 1.333, so the chart is shrunk without distortion.
        Scan.ScatterGraph1.Width = 540
        Scan.ScatterGraph1.Height = 405
        Scan.ScatterGraph1.Width = 800
        Scan.ScatterGraph1.Height = 600
        Dim bmp As Bitmap = CType(Scan.ScatterGraph1.ToImage(), Bitmap)
        ' Overwrites the same PNG on every call. The path must match filePath below, since the PDF
        ' embeds this file rather than the in-memory bitmap.
        bmp.Save(App_Path() & "/Tools/tpmimg.png", Imaging.ImageFormat.Png)


        'Initialize document
        Dim Doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 20, 20, 22, 22)
        ' FileMode.Create truncates any earlier report. This stream and the PNG save come before
        ' the Try, so their exceptions are not caught by the handlers below and skip
        ' ChangeImageBack.
        Dim DocWriter As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(Doc, New IO.FileStream(App_Path() & "\Tools\tpmpdf.pdf", IO.FileMode.Create))
        Dim cell As iTextSharp.text.pdf.PdfPCell
        ' The document must be opened before any Doc.Add call.
        Doc.Open()

        Try
            'Initialize table 1
            Dim info1table As New iTextSharp.text.pdf.PdfPTable(2)
            info1table.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER
            info1table.DefaultCell.BorderColor = iTextSharp.text.BaseColor.DARK_GRAY
            info1table.WidthPercentage = 92
            Dim info1tblwidth As Single() = {1, 3}
            info1table.SetWidths(info1tblwidth)
            cell = New iTextSharp.text.pdf.PdfPCell()
            cell.Colspan = 3
            cell.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER


            'Populate table 1
            Dim pdfCell As New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("File name:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label59.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Sample #:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.LabelSTag.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Timestamp:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label44.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Gem/Material:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label49.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Color:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label51.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Weight:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label62.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Size:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.LabelSize.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Cut:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.LabelCut.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Owner:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.LabelOwner.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Notes:", fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)
            ' Notes come from a text box and can be long. They wrap inside the wide value column
            ' and make that row taller.
            pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.TextBox3.Text, fontBasic))
            pdfCell.PaddingBottom = 4
            info1table.AddCell(pdfCell)

            'Add things to document
            Dim filePath As String = App_Path() & "/Tools/tpmimg.png"
            ' Reads back the PNG written above, at 800x600 pixels, and fixes its size at 540x405
            ' points. That fits within the 555-point usable width.
            Dim Pic As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(filePath)
            Pic.ScaleAbsolute(540, 405)
            Pic.SpacingBefore = 30.0F
            Pic.SpacingAfter = 1.0F
            Pic.Alignment = iTextSharp.text.Image.DEFAULT
            ' The image is added first, so the chart sits above the sample table, with 30 points
            ' of space before it.
            Doc.Add(Pic)
            Doc.Add(info1table)

            'initialize infotable 2
            Dim info2table As New iTextSharp.text.pdf.PdfPTable(2)
            info2table.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER
            info2table.WidthPercentage = 92
            info2table.SpacingBefore = 20.0F
            Dim info2tblwidth As Single() = {1, 3}
            info2table.SetWidths(info2tblwidth)
            cell = New iTextSharp.text.pdf.PdfPCell()
            cell.Colspan = 3
            cell.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER


            ' Raman and RawSpectrometer share one layout of ten label and value rows. Exactly one
            ' of the two inner Ifs adds the file type value, because the outer condition
            ' guarantees that one of them holds, and this keeps the cells paired.
            If CurrentSpectrumType = enumSpectrum.Raman Or CurrentSpectrumType = enumSpectrum.RawSpectrometer Then
                'Populate info2table
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("File type:", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                If CurrentSpectrumType = enumSpectrum.Raman Then
                    pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("RAM - Raman/PL spectrum", fontBasic))
                    pdfCell.PaddingBottom = 4
                    info2table.AddCell(pdfCell)
                End If
                If CurrentSpectrumType = enumSpectrum.RawSpectrometer Then
                    pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("RAW - Raw spectrum", fontBasic))
                    pdfCell.PaddingBottom = 4
                    info2table.AddCell(pdfCell)
                End If
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Instrument:", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.LabelHW.Text, fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Serial number:", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.LabelSN.Text, fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Software version:", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.LabelSWver.Text, fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Exposure time:", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                ' The exposure label gets " ms" appended, so the label text is expected to hold a
                ' bare number.
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label56.Text & " ms", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Averages", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label52.Text, fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Operator:", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.LabelOperator.Text, fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Unit response correction:", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label64.Text, fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("Savitzky-Golay smoothing:", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label69.Text, fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph("BoxCar smoothing:", fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
                pdfCell = New iTextSharp.text.pdf.PdfPCell(New iTextSharp.text.Paragraph(Scan.Label54.Text, fontBasic))
                pdfCell.PaddingBottom = 4
                info2table.AddCell(pdfCell)
            End If


            ' These rows use AddCell with plain strings. Those cells get iTextSharp's default
            ' phrase font rather than fontBasic and no extra bottom padding, so they look
            ' different from the Raman and raw rows. Only six rows are written, with no exposure
            ' time or smoothing settings.
            If CurrentSpectrumType = enumSpectrum.Absorbance Or CurrentSpectrumType = enumSpectrum.Transmittance Then
                info2table.AddCell("File type:")
                If CurrentSpectrumType = enumSpectrum.Absorbance Then info2table.AddCell("ABS - Absorption spectrum")
                If CurrentSpectrumType = enumSpectrum.Transmittance Then info2table.AddCell("TRA - Transmission spectrum")
                info2table.AddCell("Instrument:")
                info2table.AddCell(Scan.LabelHW.Text)
                info2table.AddCell("Serial number:")
                info2table.AddCell(Scan.LabelSN.Text)
                info2table.AddCell("Software version:")
                info2table.AddCell(Scan.LabelSWver.Text)
                info2table.AddCell("Averages:")
                info2table.AddCell(Scan.Label52.Text)
                info2table.AddCell("Operator:")
                info2table.AddCell(Scan.LabelOperator.Text)
                info2table.AddCell("BoxCar:")
                info2table.AddCell(Scan.Label54.Text)
            End If

            ' The four FTIR types share five rows, with Resolution instead of Instrument and
            ' Serial number. The type checks exclude one another, so only one file type value is
            ' added.
            If CurrentSpectrumType = enumSpectrum.FourierAbsorbance Or CurrentSpectrumType = enumSpectrum.FourierTransmittance Or CurrentSpectrumType = enumSpectrum.FourierRaman Or CurrentSpectrumType = enumSpectrum.FourierTransform Then
                info2table.AddCell("File type:")
                If CurrentSpectrumType = enumSpectrum.FourierAbsorbance Then info2table.AddCell("FTA - FTIR Absorption spectrum")
                If CurrentSpectrumType = enumSpectrum.FourierTransmittance Then info2table.AddCell("FTT - FTIR Transmission spectrum")
                If CurrentSpectrumType = enumSpectrum.FourierRaman Then info2table.AddCell("FTR - FTIR Raw spectrum")
                If CurrentSpectrumType = enumSpectrum.FourierTransform Then info2table.AddCell("FTS - FTIR Specular Reflectance spectrum")
                info2table.AddCell("Software version:")
                info2table.AddCell(Scan.LabelSWver.Text)
                info2table.AddCell("Averages:")
                info2table.AddCell(Scan.Label52.Text)
                info2table.AddCell("Resolution:")
                info2table.AddCell(Scan.LabelFTIRRes.Text)
                info2table.AddCell("Operator:")
                info2table.AddCell(Scan.LabelOperator.Text)
            End If

            ' Any spectrum type not matched above reaches this point with info2table holding no
            ' cells.
            Doc.Add(info2table)

        Catch eDocumentException As iTextSharp.text.DocumentException
            MsgBox("Error creating the report - " & eDocumentException.Message)
        Catch ioException As System.IO.IOException
            MsgBox("Error creating the report - " & ioException.Message)
        Catch ex As System.Exception
            MsgBox("Error creating the report - " & ex.Message)
        Finally
            ' Closing in Finally writes out the PDF and releases the file, even when building the
            ' tables threw an exception, which is then shown to the user.
            Doc.Close()
        End Try
        ' This restores whatever ChangeImage changed. It runs after any report error is caught
        ' inside the Try, but it is skipped if the chart export or opening the file before the Try
        ' throws.
        CopyImage.ChangeImageBack()
    End Sub
End Module
