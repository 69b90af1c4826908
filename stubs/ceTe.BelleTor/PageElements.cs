// Stand-in for ceTe.BelleTor (third-party PDF generator and merger): page elements (labels, rectangles,
// images, notes, transparency groups), colours and fonts, drawn with PDFsharp. Written from the callers in
// 011 TalraLix and 020 MinuteTraq. Coordinates are points from the top left of the page.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using PdfSharp.Drawing;
using PdfSharp.Drawing.Layout;
using PdfSharp.Fonts;
using PdfSharp.Pdf;
using PdfSharp.Pdf.Annotations;

namespace ceTe.BelleTor
{
    /// <summary>
    /// Turns page elements into PDFsharp drawing calls. Each element's Draw gets the XGraphics, the
    /// page and its PdfPage, plus an alpha passed down from the groups that hold it, and a
    /// transparency group scales that alpha before its children see it. Notes become PDF text
    /// annotations, with their y measured up from the page's bottom edge. The image helpers build
    /// pages sized to a picture or to each TIFF frame.
    /// </summary>
    public enum TextAlign { Left, Center, Right, Justify, FullJustify }
    public enum VAlign { Top, Center, Bottom }
    public enum LineStyle { Solid, Dash, Dots, None }
    public enum BlendMode { Normal, Multiply, Screen, Overlay, Darken, Lighten }

    public class RgbColor
    {
        public RgbColor(byte red, byte green, byte blue) { R = red / 255f; G = green / 255f; B = blue / 255f; }
        public RgbColor(float red, float green, float blue) { R = red; G = green; B = blue; }
        public RgbColor(int red, int green, int blue) : this((byte)red, (byte)green, (byte)blue) { }
        /// <summary>Red, green and blue from 0 to 1.</summary>
        public float R { get; }
        public float G { get; }
        public float B { get; }
        internal XColor ToX(double alpha = 1) => XColor.FromArgb((int)Math.Round(alpha * 255), Clamp(R), Clamp(G), Clamp(B));
        private static int Clamp(float v) => (int)Math.Round(Math.Max(0, Math.Min(1, v)) * 255);

        public static RgbColor Black => new RgbColor(0, 0, 0);
        public static RgbColor White => new RgbColor(255, 255, 255);
        public static RgbColor Red => new RgbColor(255, 0, 0);
        public static RgbColor DarkRed => new RgbColor(139, 0, 0);
        public static RgbColor Blue => new RgbColor(0, 0, 255);
        public static RgbColor Yellow => new RgbColor(255, 255, 0);
        public static RgbColor LightGrey => new RgbColor(211, 211, 211);
        public static RgbColor Gray => new RgbColor(128, 128, 128);
    }

    public class Font
    {
        private Font(string family, bool bold, bool italic) { Family = family; Bold = bold; Italic = italic; }
        internal string Family { get; }
        internal bool Bold { get; }
        internal bool Italic { get; }
        public string Name => Family + (Bold ? "-Bold" : "") + (Italic ? "-Oblique" : "");
        public static Font Helvetica => new Font("Helvetica", false, false);
        public static Font HelveticaBold => new Font("Helvetica", true, false);
        public static Font Courier => new Font("Courier New", false, false);
        internal XFont ToX(double size) =>
            new XFont(Family, size <= 0 ? 10 : size, (Bold ? XFontStyleEx.Bold : XFontStyleEx.Regular) | (Italic ? XFontStyleEx.Italic : XFontStyleEx.Regular));
    }

    public abstract class PageElement
    {
        public string ID { get; set; } = "";
        internal abstract void Draw(XGraphics g, Page page, PdfPage pdfPage, double alpha);
    }

    /// <summary>Elements of a page, or of a group.</summary>
    public class Group : PageElement, IEnumerable<PageElement>
    {
        private readonly List<PageElement> list = new List<PageElement>();
        public int Count => list.Count;
        public PageElement this[int index] => list[index];
        public void Add(PageElement element) => list.Add(element);
        public void Remove(PageElement element) => list.Remove(element);
        internal override void Draw(XGraphics g, Page page, PdfPage pdfPage, double alpha)
        {
            foreach (var e in list) e.Draw(g, page, pdfPage, alpha);
        }
        public IEnumerator<PageElement> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }
}

namespace ceTe.BelleTor.PageElements
{
    public enum NoteType { Comment, Help, Insert, Key, NewParagraph, Note, Paragraph }

    internal static class Geometry
    {
        internal static XRect Rect(float x, float y, float w, float h)
        {
            if (w < 0) { x += w; w = -w; }
            if (h < 0) { y += h; h = -h; }
            return new XRect(x, y, w, h);
        }
    }

    public class Rectangle : PageElement
    {
        public Rectangle(float x, float y, float width, float height) { X = x; Y = y; Width = width; Height = height; }
        public Rectangle(float x, float y, float width, float height, RgbColor borderColor, RgbColor fillColor) : this(x, y, width, height)
        {
            BorderColor = borderColor; FillColor = fillColor;
        }
        public float X { get; set; }
        public float Y { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public RgbColor BorderColor { get; set; } = RgbColor.Black;
        public RgbColor FillColor { get; set; }
        public LineStyle BorderStyle { get; set; } = LineStyle.Solid;
        public float BorderWidth { get; set; } = 1;
        public float Angle { get; set; }
        public float CornerRadius { get; set; }

        internal override void Draw(XGraphics g, Page page, PdfPage pdfPage, double alpha)
        {
            var r = Geometry.Rect(X, Y, Width, Height);
            var state = g.Save();
            if (Angle != 0) g.RotateAtTransform(Angle, new XPoint(X, Y));
            XPen pen = null;
            if (BorderWidth > 0 && BorderStyle != LineStyle.None && BorderColor != null)
            {
                pen = new XPen(BorderColor.ToX(alpha), BorderWidth);
                if (BorderStyle == LineStyle.Dash) pen.DashStyle = XDashStyle.Dash;
                if (BorderStyle == LineStyle.Dots) pen.DashStyle = XDashStyle.Dot;
            }
            XBrush brush = FillColor != null ? new XSolidBrush(FillColor.ToX(alpha)) : null;
            if (CornerRadius > 0)
            {
                var ell = new XSize(CornerRadius * 2, CornerRadius * 2);
                if (brush != null && pen != null) g.DrawRoundedRectangle(pen, brush, r, ell);
                else if (brush != null) g.DrawRoundedRectangle(brush, r, ell);
                else if (pen != null) g.DrawRoundedRectangle(pen, r, ell);
            }
            else
            {
                if (brush != null && pen != null) g.DrawRectangle(pen, brush, r);
                else if (brush != null) g.DrawRectangle(brush, r);
                else if (pen != null) g.DrawRectangle(pen, r);
            }
            g.Restore(state);
        }
    }

    public class Label : PageElement
    {
        public Label(string text, float x, float y, float width, float height) { Text = text; X = x; Y = y; Width = width; Height = height; }
        public Label(string text, float x, float y, float width, float height, Font font, float fontSize)
            : this(text, x, y, width, height) { Font = font; FontSize = fontSize; }
        public Label(string text, float x, float y, float width, float height, Font font, float fontSize, TextAlign align)
            : this(text, x, y, width, height, font, fontSize) { Align = align; }
        public string Text { get; set; }
        public float X { get; set; }
        public float Y { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public TextAlign Align { get; set; } = TextAlign.Left;
        public VAlign VAlign { get; set; } = VAlign.Top;
        public Font Font { get; set; } = Font.Helvetica;
        public float FontSize { get; set; } = 12;
        public RgbColor TextColor { get; set; } = RgbColor.Black;
        public float Angle { get; set; }

        internal override void Draw(XGraphics g, Page page, PdfPage pdfPage, double alpha)
        {
            if (string.IsNullOrEmpty(Text)) return;
            var font = (Font ?? Font.Helvetica).ToX(FontSize);
            var r = Geometry.Rect(X, Y, Width, Height);
            var state = g.Save();
            if (Angle != 0) g.RotateAtTransform(Angle, new XPoint(X, Y));
            var brush = new XSolidBrush((TextColor ?? RgbColor.Black).ToX(alpha));
            var size = g.MeasureString(Text, font);
            double x = Align == TextAlign.Center ? r.X + (r.Width - size.Width) / 2
                : Align == TextAlign.Right ? r.Right - size.Width : r.X;
            double lineH = font.GetHeight();
            double y = VAlign == VAlign.Center ? r.Y + (r.Height - lineH) / 2
                : VAlign == VAlign.Bottom ? r.Bottom - lineH : r.Y;
            if (size.Width <= r.Width || r.Width <= 0)
            {
                g.DrawString(Text, font, brush, new XPoint(x, y), XStringFormats.TopLeft);
            }
            else
            {
                // Longer text wraps inside the label's box.
                var tf = new XTextFormatter(g)
                {
                    Alignment = Align == TextAlign.Center ? XParagraphAlignment.Center : Align == TextAlign.Right ? XParagraphAlignment.Right
                        : Align == TextAlign.Justify || Align == TextAlign.FullJustify ? XParagraphAlignment.Justify : XParagraphAlignment.Left
                };
                tf.DrawString(Text, font, brush, r, XStringFormats.TopLeft);
            }
            g.Restore(state);
        }
    }

    public class Image : PageElement
    {
        private readonly byte[] data;

        public Image(string filePath, float x, float y) : this(File.ReadAllBytes(filePath), x, y) { }
        public Image(byte[] data, float x, float y) { this.data = data; X = x; Y = y; }
        public Image(Stream stream, float x, float y) { var ms = new MemoryStream(); stream.CopyTo(ms); data = ms.ToArray(); X = x; Y = y; }
        public Image(System.Drawing.Image image, float x, float y)
        {
            var ms = new MemoryStream();
            image.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
            data = ms.ToArray(); X = x; Y = y;
        }
        public Image(Imaging.ImageData imageData, float x, float y) { data = imageData.Data; X = x; Y = y; }

        public float X { get; set; }
        public float Y { get; set; }
        /// <summary>Width and height in points; 0 keeps the picture's own size.</summary>
        public float Width { get; set; }
        public float Height { get; set; }
        public float Angle { get; set; }

        internal override void Draw(XGraphics g, Page page, PdfPage pdfPage, double alpha)
        {
            using (var img = XImage.FromStream(new MemoryStream(data)))
            {
                double w = Width > 0 ? Width : img.PointWidth, h = Height > 0 ? Height : img.PointHeight;
                var state = g.Save();
                if (Angle != 0) g.RotateAtTransform(Angle, new XPoint(X, Y));
                g.DrawImage(img, X, Y, w, h);
                g.Restore(state);
            }
        }
    }

    /// <summary>A note (text annotation) at a place of the page.</summary>
    public class Note : PageElement
    {
        public Note(string text, float x, float y, float width, float height) { Text = text; X = x; Y = y; Width = width; Height = height; }
        public string Text { get; set; }
        public float X { get; set; }
        public float Y { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public NoteType NoteType { get; set; } = NoteType.Comment;
        public string Author { get; set; } = "";
        public RgbColor Color { get; set; } = RgbColor.Yellow;

        internal override void Draw(XGraphics g, Page page, PdfPage pdfPage, double alpha)
        {
            var r = Geometry.Rect(X, Y, Math.Max(Width, 16), Math.Max(Height, 16));
            double pageH = pdfPage.Height.Point;
            var a = new PdfTextAnnotation
            {
                Contents = Text ?? "", Title = Author ?? "",
                Icon = NoteType == NoteType.Help ? PdfTextAnnotationIcon.Help : NoteType == NoteType.Insert ? PdfTextAnnotationIcon.Insert
                    : NoteType == NoteType.Key ? PdfTextAnnotationIcon.Key : NoteType == NoteType.NewParagraph ? PdfTextAnnotationIcon.NewParagraph
                    : NoteType == NoteType.Paragraph ? PdfTextAnnotationIcon.Paragraph : NoteType == NoteType.Note ? PdfTextAnnotationIcon.Note
                    : PdfTextAnnotationIcon.Comment,
                Rectangle = new PdfRectangle(new XPoint(r.X, pageH - r.Bottom), new XPoint(r.Right, pageH - r.Y)),
                Color = (Color ?? RgbColor.Yellow).ToX()
            };
            pdfPage.Annotations.Add(a);
        }
    }

    /// <summary>Elements drawn see-through: a blend other than Normal lets what is under them show.</summary>
    public class TransparencyGroup : Group
    {
        public TransparencyGroup(float alpha) : this(alpha, BlendMode.Normal) { }
        public TransparencyGroup(float alpha, BlendMode blendMode) { Alpha = alpha; BlendMode = blendMode; }
        public float Alpha { get; set; }
        public BlendMode BlendMode { get; set; }
        internal override void Draw(XGraphics g, Page page, PdfPage pdfPage, double alpha)
        {
            double a = Math.Max(0, Math.Min(1, Alpha)) * alpha;
            if (BlendMode != BlendMode.Normal) a *= 0.4;
            base.Draw(g, page, pdfPage, a);
        }
    }
}

namespace ceTe.BelleTor.Imaging
{
    using PdfSharp.Pdf;

    public class ImageData
    {
        internal readonly byte[] Data;
        private ImageData(byte[] d) { Data = d; }
        public static ImageData GetImage(string filePath) => new ImageData(File.ReadAllBytes(filePath));
        public static ImageData GetImage(byte[] data) => new ImageData(data);

        /// <summary>A page the size of the picture (at its resolution), holding it.</summary>
        public Page GetPage()
        {
            PdfFonts.Fonts.Ensure();
            double w, h;
            using (var img = XImage.FromStream(new MemoryStream(Data))) { w = img.PointWidth; h = img.PointHeight; }
            var page = new Page((float)w, (float)h, 0);
            page.Elements.Add(new PageElements.Image(Data, 0, 0) { Width = (float)w, Height = (float)h });
            return page;
        }
    }

    /// <summary>A TIFF file: each of its frames becomes a page.</summary>
    public class TiffFile
    {
        private readonly string path;
        public TiffFile(string filePath) { path = filePath; }

        public Document GetDocument()
        {
            var doc = new Document();
            using (var bmp = System.Drawing.Image.FromFile(path))
            {
                int frames = 1;
                try { frames = bmp.GetFrameCount(System.Drawing.Imaging.FrameDimension.Page); } catch (Exception) { }
                for (int i = 0; i < frames; i++)
                {
                    try { bmp.SelectActiveFrame(System.Drawing.Imaging.FrameDimension.Page, i); } catch (Exception) { }
                    var ms = new MemoryStream();
                    bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
                    doc.Pages.Add(ImageData.GetImage(ms.ToArray()).GetPage());
                }
            }
            return doc;
        }
    }
}
