// Stand-in for the iTextSharp.text.pdf namespace of the iTextSharp PDF library: PdfWriter, PdfPTable and
// PdfPCell, as far as the app's PDF report calls them. A table is drawn row by row (cells with their text
// wrapped to the column width, padding and border); only complete rows are drawn, as in the library.
using System;
using System.Collections.Generic;
using System.IO;
using iTextSharp.text;
using PdfSharp.Drawing;

namespace iTextSharp.text.pdf
{
    /// <summary>
    /// Collects cells into rows and draws each complete row straight onto the document's PDFsharp
    /// page when the table is added to the document. PdfWriter only hands the output stream to the
    /// document and has no members of its own, unlike the library's writer.
    /// </summary>
    public class PdfWriter
    {
        private PdfWriter() { }

        // The PDF goes to the stream when the document is closed; closing the document closes the stream.
        public static PdfWriter GetInstance(Document document, Stream os)
        {
            document.Output = os;
            return new PdfWriter();
        }
    }

    public class PdfPCell
    {
        public PdfPCell() : this(new Paragraph("")) { }

        public PdfPCell(Paragraph phrase)
        {
            Phrase = phrase ?? new Paragraph("");
        }

        internal PdfPCell(Paragraph phrase, PdfPCell style) : this(phrase)
        {
            PaddingTop = style.PaddingTop;
            PaddingBottom = style.PaddingBottom;
            PaddingLeft = style.PaddingLeft;
            PaddingRight = style.PaddingRight;
            Colspan = style.Colspan;
            HorizontalAlignment = style.HorizontalAlignment;
            BorderColor = style.BorderColor;
            BorderWidth = style.BorderWidth;
        }

        public Paragraph Phrase { get; set; }
        public float PaddingTop { get; set; } = 2;
        public float PaddingBottom { get; set; } = 2;
        public float PaddingLeft { get; set; } = 2;
        public float PaddingRight { get; set; } = 2;
        public int Colspan { get; set; } = 1;
        public int HorizontalAlignment { get; set; } = Element.ALIGN_LEFT;
        public BaseColor BorderColor { get; set; } = BaseColor.BLACK;
        public float BorderWidth { get; set; } = 0.5f;
    }

    public class PdfPTable
    {
        private readonly int columns;
        private float[] relativeWidths;
        private readonly List<List<PdfPCell>> rows = new List<List<PdfPCell>>();
        private List<PdfPCell> openRow = new List<PdfPCell>();
        private int openRowSpan;

        public PdfPTable(int numColumns)
        {
            if (numColumns <= 0) throw new ArgumentException("The number of columns in PdfPTable constructor must be greater than zero.");
            columns = numColumns;
            relativeWidths = new float[numColumns];
            for (int i = 0; i < numColumns; i++) relativeWidths[i] = 1;
        }

        public PdfPCell DefaultCell { get; } = new PdfPCell();
        public float WidthPercentage { get; set; } = 80;
        public int HorizontalAlignment { get; set; } = Element.ALIGN_CENTER;
        public float SpacingBefore { get; set; }
        public float SpacingAfter { get; set; }

        public void SetWidths(float[] relativeWidths)
        {
            if (relativeWidths.Length != columns) throw new DocumentException("Wrong number of columns.");
            this.relativeWidths = (float[])relativeWidths.Clone();
        }

        public void AddCell(PdfPCell cell)
        {
            openRow.Add(cell);
            openRowSpan += Math.Max(1, cell.Colspan);
            if (openRowSpan >= columns)
            {
                rows.Add(openRow);
                openRow = new List<PdfPCell>();
                openRowSpan = 0;
            }
        }

        // A plain string takes the table's default cell (padding, border, alignment) and the default font.
        public void AddCell(string text)
        {
            AddCell(new PdfPCell(new Paragraph(text), DefaultCell));
        }

        internal void Layout(Document doc)
        {
            double total = 0;
            foreach (float w in relativeWidths) total += w;
            double tableWidth = doc.ContentWidth * WidthPercentage / 100.0;
            double x0 = doc.Left;
            if (HorizontalAlignment == Element.ALIGN_CENTER) x0 += (doc.ContentWidth - tableWidth) / 2;
            else if (HorizontalAlignment == Element.ALIGN_RIGHT) x0 += doc.ContentWidth - tableWidth;
            double[] colX = new double[columns + 1];
            colX[0] = x0;
            for (int c = 0; c < columns; c++) colX[c + 1] = colX[c] + tableWidth * relativeWidths[c] / total;

            double bottom = 0;
            bool first = true;
            foreach (List<PdfPCell> row in rows)
            {
                // Wrap every cell of the row to its width first: the tallest cell sets the row height.
                var wrapped = new List<List<string>>();
                double rowHeight = 0;
                int col = 0;
                foreach (PdfPCell cell in row)
                {
                    int span = Math.Min(Math.Max(1, cell.Colspan), columns - col);
                    double inner = colX[col + span] - colX[col] - cell.PaddingLeft - cell.PaddingRight;
                    Font font = cell.Phrase.Font;
                    List<string> lines = Wrap(doc.Graphics, cell.Phrase.Content, font.ToXFont(), inner);
                    wrapped.Add(lines);
                    rowHeight = Math.Max(rowHeight, cell.PaddingTop + lines.Count * 1.5 * font.Size + cell.PaddingBottom);
                    col += span;
                }

                // A row that does not fit starts a new page, and a row taller than a whole page is
                // drawn past the bottom margin, whereas the library splits such a row across pages
                // by default.
                double top = doc.Place(first ? SpacingBefore : 0, rowHeight);
                first = false;
                XGraphics g = doc.Graphics;
                col = 0;
                for (int i = 0; i < row.Count; i++)
                {
                    PdfPCell cell = row[i];
                    int span = Math.Min(Math.Max(1, cell.Colspan), columns - col);
                    double left = colX[col], right = colX[col + span];
                    if (cell.BorderWidth > 0)
                        g.DrawRectangle(new XPen(cell.BorderColor.ToXColor(), cell.BorderWidth), left, top, right - left, rowHeight);
                    Font font = cell.Phrase.Font;
                    XFont xfont = font.ToXFont();
                    var brush = new XSolidBrush(font.Color.ToXColor());
                    double lineY = top + cell.PaddingTop + 0.25 * font.Size;
                    foreach (string line in wrapped[i])
                    {
                        double lx = left + cell.PaddingLeft;
                        double room = right - left - cell.PaddingLeft - cell.PaddingRight;
                        double w = g.MeasureString(line, xfont).Width;
                        if (cell.HorizontalAlignment == Element.ALIGN_CENTER) lx += (room - w) / 2;
                        else if (cell.HorizontalAlignment == Element.ALIGN_RIGHT) lx += room - w;
                        if (line.Length > 0) g.DrawString(line, xfont, brush, lx, lineY, XStringFormats.TopLeft);
                        lineY += 1.5 * font.Size;
                    }
                    col += span;
                }
                bottom = top + rowHeight;
                doc.Advance(bottom);
            }
            if (rows.Count > 0) doc.Advance(bottom + SpacingAfter);
        }

        // Breaks the text at its own line ends, then between words so each line fits the width; a word
        // wider than the width is broken between characters.
        private static List<string> Wrap(XGraphics g, string text, XFont font, double width)
        {
            var lines = new List<string>();
            foreach (string para in text.Replace("\r\n", "\n").Replace('\r', '\n').Split('\n'))
            {
                string line = "";
                foreach (string word in para.Split(' '))
                {
                    string candidate = line.Length == 0 ? word : line + " " + word;
                    if (g.MeasureString(candidate, font).Width <= width) { line = candidate; continue; }
                    if (line.Length > 0) lines.Add(line);
                    line = word;
                    while (line.Length > 1 && g.MeasureString(line, font).Width > width)
                    {
                        int n = line.Length - 1;
                        while (n > 1 && g.MeasureString(line.Substring(0, n), font).Width > width) n--;
                        lines.Add(line.Substring(0, n));
                        line = line.Substring(n);
                    }
                }
                lines.Add(line);
            }
            return lines;
        }
    }
}
