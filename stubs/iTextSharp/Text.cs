// Stand-in for the iTextSharp.text namespace of the iTextSharp PDF library: Document, Rectangle, PageSize,
// Font, FontFactory, BaseColor, Element, Paragraph, Image and DocumentException, as far as the app's PDF
// report calls them. Document lays its elements out top to bottom (images, tables) and a page break
// comes when one does not fit; PDFsharp writes the file.
using System;
using System.Collections.Generic;
using System.IO;
using PdfSharp.Drawing;
using PdfSharp.Pdf;

namespace iTextSharp.text
{
    /// <summary>
    /// Lays images and tables out top to bottom on PDFsharp pages, starting a new page when the
    /// next element does not fit, and writes the file to the writer's stream on Close. The other
    /// types only carry the values that this layout reads.
    /// </summary>
    public class DocumentException : Exception
    {
        public DocumentException() { }
        public DocumentException(string message) : base(message) { }
    }

    public class Rectangle
    {
        public Rectangle(float urx, float ury) { Width = urx; Height = ury; }
        public float Width { get; }
        public float Height { get; }
    }

    public class RectangleReadOnly : Rectangle
    {
        public RectangleReadOnly(float urx, float ury) : base(urx, ury) { }
    }

    public static class PageSize
    {
        public static readonly Rectangle A4 = new RectangleReadOnly(595, 842);
    }

    public static class Element
    {
        public const int ALIGN_LEFT = 0;
        public const int ALIGN_CENTER = 1;
        public const int ALIGN_RIGHT = 2;
    }

    public class BaseColor
    {
        public static readonly BaseColor BLACK = new BaseColor(0, 0, 0);
        public static readonly BaseColor DARK_GRAY = new BaseColor(64, 64, 64);

        public BaseColor(int red, int green, int blue) { R = red; G = green; B = blue; }
        public int R { get; }
        public int G { get; }
        public int B { get; }

        internal XColor ToXColor() => XColor.FromArgb(R, G, B);
    }

    public class Font
    {
        public const int NORMAL = 0;

        // The library's default font: Helvetica 12 pt, black.
        public Font() : this("Helvetica", 12, NORMAL, BaseColor.BLACK) { }

        public Font(string family, float size, int style, BaseColor color)
        {
            Family = family;
            Size = size;
            Style = style;
            Color = color ?? BaseColor.BLACK;
        }

        public string Family { get; }
        public float Size { get; }
        public int Style { get; }
        public BaseColor Color { get; }

        /// <summary>
        /// Style is ignored here, so a bold or italic font comes out regular, unlike in the
        /// library.
        /// </summary>
        internal XFont ToXFont() => new XFont(Family, Size, XFontStyleEx.Regular);
    }

    public static class FontFactory
    {
        public static Font GetFont(string fontname, float size, int style, BaseColor color)
        {
            return new Font(fontname, size, style, color);
        }
    }

    public class Paragraph
    {
        public Paragraph(string str) : this(str, new Font()) { }

        public Paragraph(string str, Font font)
        {
            Content = str ?? "";
            Font = font ?? new Font();
        }

        public string Content { get; }
        public Font Font { get; }
    }

    public class Image
    {
        public const int DEFAULT = 0;

        internal byte[] Data;

        private Image(byte[] data, float width, float height)
        {
            Data = data;
            ScaledWidth = width;
            ScaledHeight = height;
        }

        // Reads a PNG, JPEG, BMP or GIF file; its size in points is its size in pixels until it is scaled.
        public static Image GetInstance(string filename)
        {
            byte[] data = File.ReadAllBytes(filename);
            using (XImage probe = XImage.FromStream(new MemoryStream(data)))
            {
                return new Image(data, probe.PixelWidth, probe.PixelHeight);
            }
        }

        public float ScaledWidth { get; private set; }
        public float ScaledHeight { get; private set; }
        public float SpacingBefore { get; set; }
        public float SpacingAfter { get; set; }
        public int Alignment { get; set; }

        public void ScaleAbsolute(float newWidth, float newHeight)
        {
            ScaledWidth = newWidth;
            ScaledHeight = newHeight;
        }
    }

    public class Document
    {
        private readonly Rectangle pageSize;
        private readonly float marginLeft, marginRight, marginTop, marginBottom;
        private PdfDocument pdfDoc;
        private XGraphics gfx;
        private double y;           // top of the free space on the current page
        private bool pageEmpty;
        internal Stream Output;

        public Document(Rectangle pageSize) : this(pageSize, 36, 36, 36, 36) { }

        public Document(Rectangle pageSize, float marginLeft, float marginRight, float marginTop, float marginBottom)
        {
            this.pageSize = pageSize;
            this.marginLeft = marginLeft;
            this.marginRight = marginRight;
            this.marginTop = marginTop;
            this.marginBottom = marginBottom;
        }

        public bool IsOpen => pdfDoc != null;

        internal double Left => marginLeft;
        internal double ContentWidth => pageSize.Width - marginLeft - marginRight;
        internal double Bottom => pageSize.Height - marginBottom;
        internal XGraphics Graphics => gfx;

        public void Open()
        {
            if (pdfDoc != null) return;
            if (Output == null) throw new DocumentException("The document has no PdfWriter.");
            FontResolver.Install();
            pdfDoc = new PdfDocument();
            NewPage();
        }

        public bool Add(object element)
        {
            if (pdfDoc == null) throw new DocumentException("The document is not open. You can only add elements to an open document.");
            if (element is Image image) { AddImage(image); return true; }
            if (element is iTextSharp.text.pdf.PdfPTable table) { table.Layout(this); return true; }
            // Only images and tables are accepted here: a Paragraph or any other element throws,
            // whereas the library's Document.Add also takes text elements.
            throw new DocumentException("Element type not supported: " + element?.GetType().Name);
        }

        public void Close()
        {
            if (pdfDoc != null)
            {
                gfx?.Dispose();
                gfx = null;
                pdfDoc.Save(Output, false);
                pdfDoc.Dispose();
                pdfDoc = null;
            }
            Output?.Dispose();
            Output = null;
        }

        internal void NewPage()
        {
            gfx?.Dispose();
            PdfPage page = pdfDoc.AddPage();
            page.Width = XUnit.FromPoint(pageSize.Width);
            page.Height = XUnit.FromPoint(pageSize.Height);
            gfx = XGraphics.FromPdfPage(page);
            y = marginTop;
            pageEmpty = true;
        }

        // Space before an element is dropped at the top of a page. Returns the top of the element,
        // starting a new page when the element's height does not fit in what is left of this one.
        internal double Place(double spacingBefore, double height)
        {
            double top = pageEmpty ? y : y + spacingBefore;
            if (!pageEmpty && top + height > Bottom)
            {
                NewPage();
                top = y;
            }
            return top;
        }

        internal void Advance(double newY)
        {
            y = newY;
            pageEmpty = false;
        }

        private void AddImage(Image image)
        {
            double w = image.ScaledWidth, h = image.ScaledHeight;
            double maxH = Bottom - marginTop;
            double shrink = Math.Min(1.0, Math.Min(ContentWidth / w, maxH / h));
            w *= shrink;
            h *= shrink;
            double top = Place(image.SpacingBefore, h);
            double x = Left;
            if (image.Alignment == Element.ALIGN_CENTER) x = Left + (ContentWidth - w) / 2;
            else if (image.Alignment == Element.ALIGN_RIGHT) x = Left + ContentWidth - w;
            using (XImage ximg = XImage.FromStream(new MemoryStream(image.Data)))
            {
                gfx.DrawImage(ximg, x, top, w, h);
            }
            Advance(top + h + image.SpacingAfter);
        }
    }

    // PDFsharp needs TrueType files for its fonts: every family the app asks for (Arial) is drawn with the
    // first regular sans-serif font found on the machine (Arial on Windows; Liberation Sans, DejaVu Sans or
    // FreeSans on Linux). The text goes into the PDF as an embedded subset with its Unicode map.
    internal sealed class FontResolver : PdfSharp.Fonts.IFontResolver
    {
        private static readonly string[] Names = { "arial.ttf", "LiberationSans-Regular.ttf", "DejaVuSans.ttf", "FreeSans.ttf" };
        private static byte[] face;

        internal static void Install()
        {
            if (PdfSharp.Fonts.GlobalFontSettings.FontResolver == null)
                PdfSharp.Fonts.GlobalFontSettings.FontResolver = new FontResolver();
        }

        public PdfSharp.Fonts.FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
        {
            // Family, bold and italic are all ignored, so a Helvetica font is drawn with the same
            // embedded TrueType face as Arial, while the library draws Helvetica as a built-in
            // font without embedding it.
            return new PdfSharp.Fonts.FontResolverInfo("sans");
        }

        public byte[] GetFont(string faceName)
        {
            if (face != null) return face;
            var dirs = new List<string>();
            string windir = Environment.GetEnvironmentVariable("WINDIR");
            if (!string.IsNullOrEmpty(windir)) dirs.Add(Path.Combine(windir, "Fonts"));
            dirs.Add("/usr/share/fonts");
            dirs.Add("/usr/local/share/fonts");
            dirs.Add(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts"));
            foreach (string name in Names)
                foreach (string dir in dirs)
                {
                    if (!Directory.Exists(dir)) continue;
                    foreach (string file in Directory.EnumerateFiles(dir, "*.ttf", SearchOption.AllDirectories))
                        if (string.Equals(Path.GetFileName(file), name, StringComparison.OrdinalIgnoreCase))
                            return face = File.ReadAllBytes(file);
                }
            throw new DocumentException("No TrueType font (Arial, Liberation Sans, DejaVu Sans, FreeSans) was found.");
        }
    }
}
