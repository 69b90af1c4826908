// Stand-in for Amyuni PDF Creator (IacDocument, IacPage, IacObject): written from the callers in
// 020 MinuteTraq (AmyuniUtil.vb). Opening, page attributes, text objects and saving pages are handed to PDFsharp.
// Positions and sizes of pages and objects are in twips (1/1440 inch), as the callers give them.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;
using PdfSharp.Pdf.IO;

namespace Amyuni.PDFCreator
{
    public enum IacFileSaveOption { acFileSaveDefault = 0, acFileSaveView = 1, acFileSaveDesign = 2 }
    public enum IacObjectType { acObjectTypeText = 1, acObjectTypeFrame = 2, acObjectTypeLine = 3 }

    /// <summary>A named attribute of a page or object.</summary>
    public class IacAttribute
    {
        private readonly Dictionary<string, object> bag;
        private readonly string name;
        internal IacAttribute(Dictionary<string, object> bag, string name) { this.bag = bag; this.name = name; }
        public string Name => name;
        public object Value
        {
            get => bag.TryGetValue(name, out var v) ? v : null;
            set => bag[name] = value;
        }
    }

    public class IacObject
    {
        internal readonly Dictionary<string, object> Values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        internal IacObject(IacObjectType type, string name) { Type = type; Name = name; }
        public IacObjectType Type { get; }
        public string Name { get; }
        public IacAttribute Attribute(string attributeName) => new IacAttribute(Values, attributeName);

        private double Num(string key, double dflt)
        {
            if (!Values.TryGetValue(key, out var v) || v == null) return dflt;
            try { return Convert.ToDouble(v); } catch (Exception) { return dflt; }
        }

        /// <summary>Draws a text object: box (twips), font "Name,size,weight,...", alignment, border and back colour.</summary>
        internal void Draw(XGraphics g)
        {
            double l = Num("Left", 0) / 20, t = Num("Top", 0) / 20, r = Num("Right", 0) / 20, b = Num("Bottom", 0) / 20;
            var rect = new XRect(Math.Min(l, r), Math.Min(t, b), Math.Abs(r - l), Math.Abs(b - t));
            if (Values.TryGetValue("BackColor", out var back) && back != null)
                g.DrawRectangle(new XSolidBrush(XColor.FromArgb(Color.FromArgb(Convert.ToInt32(back)).ToArgb())), rect);
            double bw = Num("BorderWidth", 0);
            if (bw > 0)
            {
                var bc = Values.TryGetValue("BorderColor", out var c) && c != null ? Color.FromArgb(Convert.ToInt32(c)) : Color.Black;
                g.DrawRectangle(new XPen(XColor.FromArgb(bc.ToArgb()), bw), rect);
            }
            if (Type != IacObjectType.acObjectTypeText) return;
            var text = Convert.ToString(Values.TryGetValue("Text", out var tx) ? tx : "") ?? "";
            if (text.Length == 0) return;
            var fontSpec = (Convert.ToString(Values.TryGetValue("TextFont", out var f) ? f : "") ?? "").Split(',');
            string family = fontSpec.Length > 0 && fontSpec[0].Length > 0 ? fontSpec[0] : "Arial";
            double size = fontSpec.Length > 1 && double.TryParse(fontSpec[1], out var s) ? s : 10;
            bool bold = fontSpec.Length > 2 && int.TryParse(fontSpec[2], out var w) && w >= 600;
            var font = new XFont(family, size, bold ? XFontStyleEx.Bold : XFontStyleEx.Regular);
            double gap = Num("TextGap", 0);
            var inner = new XRect(rect.X + gap, rect.Y, Math.Max(0, rect.Width - 2 * gap), rect.Height);
            int h = (int)Num("HorzAlign", 1), v = (int)Num("VertAlign", 1);
            var fmt = new XStringFormat
            {
                Alignment = h == 2 ? XStringAlignment.Center : h == 3 ? XStringAlignment.Far : XStringAlignment.Near,
                LineAlignment = v == 2 ? XLineAlignment.Center : v == 3 ? XLineAlignment.Far : XLineAlignment.Near
            };
            var state = g.Save();
            if (Values.TryGetValue("TextClipping", out var clip) && clip is bool cb && cb) g.IntersectClip(rect);
            g.DrawString(text, font, XBrushes.Black, inner, fmt);
            g.Restore(state);
        }
    }

    public class IacPage : IDisposable
    {
        internal readonly PdfPage Source;
        internal readonly List<IacObject> Objects = new List<IacObject>();
        private readonly Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        internal IacPage(PdfPage source, int number)
        {
            Source = source;
            Number = number;
            values["Width"] = (long)Math.Round(source.Width.Point * 20);
            values["Length"] = (long)Math.Round(source.Height.Point * 20);
            values["Landscape"] = source.Width.Point > source.Height.Point;
            values["Rotate"] = source.Rotate;
        }

        public int Number { get; }
        public IacAttribute Attribute(string attributeName) => new IacAttribute(values, attributeName);

        public IacObject CreateObject(IacObjectType objectType, string name)
        {
            var o = new IacObject(objectType, name);
            Objects.Add(o);
            return o;
        }

        /// <summary>Takes away the objects made on the page.</summary>
        public void Clear() => Objects.Clear();

        public void Dispose() { }
    }

    public class IacDocument : IDisposable
    {
        private PdfDocument source;
        private PdfDocument output;
        private Stream outputStream;
        private readonly Dictionary<int, IacPage> pages = new Dictionary<int, IacPage>();

        /// <summary>The argument is the licence holder's object; the stand-in makes no key and checks none.</summary>
        public IacDocument(object licenseOwner) { }

        public bool Open(Stream stream, string password)
        {
            PdfFonts.Fonts.Ensure();
            var ms = new MemoryStream();
            stream.CopyTo(ms);
            ms.Position = 0;
            source = string.IsNullOrEmpty(password) ? PdfReader.Open(ms, PdfDocumentOpenMode.Import) : PdfReader.Open(ms, password, PdfDocumentOpenMode.Import);
            pages.Clear();
            return true;
        }

        public int PageCount => source?.PageCount ?? 0;

        public IacPage GetPage(int pageNumber)
        {
            if (source == null || pageNumber < 1 || pageNumber > source.PageCount) return null;
            if (!pages.TryGetValue(pageNumber, out var p)) pages[pageNumber] = p = new IacPage(source.Pages[pageNumber - 1], pageNumber);
            return p;
        }

        /// <summary>
        /// The save option is ignored here: pages are always written as ordinary PDF content,
        /// whereas Amyuni uses it to choose between a view-only file and one that keeps its design
        /// data.
        /// </summary>
        public bool StartSave(Stream stream, IacFileSaveOption option)
        {
            outputStream = stream;
            output = new PdfDocument();
            if (source != null)
            {
                output.Info.Title = source.Info.Title ?? "";
                output.Info.Author = source.Info.Author ?? "";
            }
            return true;
        }

        /// <summary>Writes the page (with the objects made on it) to the file being saved.</summary>
        public bool SavePage(IacPage page)
        {
            if (output == null || page == null) return false;
            var np = output.AddPage(page.Source);
            if (page.Objects.Count > 0)
                using (var g = XGraphics.FromPdfPage(np, XGraphicsPdfPageOptions.Append))
                    foreach (var o in page.Objects) o.Draw(g);
            return true;
        }

        public bool SavePageNumber(int pageNumber) => SavePage(GetPage(pageNumber));

        public bool EndSave()
        {
            if (output == null) return false;
            if (output.PageCount == 0) output.AddPage();
            output.Save(outputStream, false);
            output = null;
            return true;
        }

        public void Dispose()
        {
            source?.Dispose();
            source = null;
        }
    }
}
