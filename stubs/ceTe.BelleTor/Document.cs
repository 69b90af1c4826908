// Stand-in for ceTe.BelleTor (third-party PDF generator and merger): documents, pages, outlines, merging.
// Written from the callers in 011 TalraLix and 020 MinuteTraq. The PDF work (reading, merging pages,
// drawing stamps and labels, outlines, page counts) is handed to PDFsharp.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using PdfSharp.Drawing;
using PdfSharp.Pdf;
using PdfSharp.Pdf.IO;
using SPdf = PdfSharp.Pdf.PdfDocument;

namespace ceTe.BelleTor
{
    public enum PageMode { UseNone, UseOutlines, UseThumbs, FullScreen }
    public enum PageZoom { Default, InheritZoom, FitPage, FitWidth, FitHeight }
    public enum PageOrientation { Portrait, Landscape }
    public enum PageSize { Letter, Legal, A4 }

    /// <summary>A PDF being made: pages (blank or taken from other PDFs) with elements drawn on them.</summary>
    public class Document
    {
        private readonly PageList pages = new PageList();
        private readonly OutlineList outlines = new OutlineList();

        /// <summary>Stand-in licence: makes no key and checks none.</summary>
        public static void AddLicense(string licenseKey) { }

        public PageList Pages => pages;
        public OutlineList Outlines => outlines;
        public string Title { get; set; } = "";
        public string Author { get; set; } = "";
        public string Creator { get; set; } = "";
        public string Subject { get; set; } = "";
        public string Keywords { get; set; } = "";
        public string Producer { get; set; } = "";
        public PageMode InitialPageMode { get; set; } = PageMode.UseNone;
        public int InitialPage { get; set; } = 1;

        public void Draw(string filePath)
        {
            var bytes = Draw();
            File.WriteAllBytes(filePath, bytes);
        }

        public void Draw(Stream stream)
        {
            var bytes = Draw();
            stream.Write(bytes, 0, bytes.Length);
        }

        public byte[] Draw()
        {
            PdfFonts.Fonts.Ensure();
            var output = new SPdf();
            output.Info.Title = Title ?? "";
            output.Info.Author = Author ?? "";
            output.Info.Creator = Creator ?? "";
            output.Info.Subject = Subject ?? "";
            output.Info.Keywords = Keywords ?? "";
            if (InitialPageMode == PageMode.UseOutlines) output.PageMode = PdfPageMode.UseOutlines;
            else if (InitialPageMode == PageMode.UseThumbs) output.PageMode = PdfPageMode.UseThumbs;
            else if (InitialPageMode == PageMode.FullScreen) output.PageMode = PdfPageMode.FullScreen;

            var made = new List<PdfPage>();
            foreach (var p in pages)
            {
                PdfPage page;
                if (p.Source != null)
                {
                    page = output.AddPage(p.Source);
                }
                else
                {
                    page = output.AddPage();
                    page.Width = XUnit.FromPoint(p.Dimensions.Width);
                    page.Height = XUnit.FromPoint(p.Dimensions.Height);
                }
                made.Add(page);
                if (p.Source == null || p.Rotate != p.Source.Rotate) page.Rotate = p.Rotate;
                if (p.Elements.Count > 0)
                {
                    using (var g = XGraphics.FromPdfPage(page, XGraphicsPdfPageOptions.Append))
                        p.Elements.Draw(g, p, page, 1);
                }
            }
            if (made.Count == 0) made.Add(output.AddPage());
            AddOutlines(output.Outlines, outlines, made);
            var ms = new MemoryStream();
            output.Save(ms, false);
            return ms.ToArray();
        }

        private static void AddOutlines(PdfOutlineCollection into, OutlineList list, List<PdfPage> made)
        {
            foreach (var o in list)
            {
                PdfOutline po;
                if (o.Action is ZoomDestination z)
                {
                    var page = made[Math.Max(0, Math.Min(made.Count - 1, z.PageNumber - 1))];
                    po = into.Add(o.Text, page, o.Expanded);
                }
                else
                {
                    po = into.Add(o.Text, made[0], o.Expanded);
                    if (o.Action is UrlAction u)
                    {
                        // The entry opens the address instead of a page of the document.
                        po.Elements.Remove("/Dest");
                        var a = new PdfDictionary();
                        a.Elements["/S"] = new PdfName("/URI");
                        a.Elements["/URI"] = new PdfString(u.Url ?? "");
                        po.Elements["/A"] = a;
                    }
                }
                AddOutlines(po.Outlines, o.ChildOutlines, made);
            }
        }
    }

    public class PageDimensions
    {
        public PageDimensions(float width, float height) { Width = width; Height = height; }
        public PageDimensions(PageSize size, PageOrientation orientation)
        {
            float w = 612, h = 792;
            if (size == PageSize.Legal) h = 1008;
            if (size == PageSize.A4) { w = 595.28f; h = 841.89f; }
            if (orientation == PageOrientation.Landscape) { var t = w; w = h; h = t; }
            Width = w; Height = h;
        }
        public float Width { get; set; }
        public float Height { get; set; }
        public float LeftMargin { get; set; }
        public float RightMargin { get; set; }
        public float TopMargin { get; set; }
        public float BottomMargin { get; set; }
    }

    /// <summary>A box of a PDF page (points, PDF coordinates).</summary>
    public class Dimensions
    {
        internal Dimensions(float left, float top, float right, float bottom) { Left = left; Top = top; Right = right; Bottom = bottom; }
        public float Left { get; }
        public float Top { get; }
        public float Right { get; }
        public float Bottom { get; }
        public float Width => Math.Abs(Right - Left);
        public float Height => Math.Abs(Top - Bottom);
    }

    /// <summary>Dimensions of a page taken from an existing PDF, with its page boxes.</summary>
    public class ExtendedPageDimensions : PageDimensions
    {
        internal ExtendedPageDimensions(PdfPage p) : base((float)p.Width.Point, (float)p.Height.Point)
        {
            MediaBox = Box(p.MediaBox);
            CropBox = p.Elements.ContainsKey("/CropBox") ? Box(p.CropBox) : MediaBox;
            BleedBox = p.Elements.ContainsKey("/BleedBox") ? Box(p.BleedBox) : CropBox;
            TrimBox = p.Elements.ContainsKey("/TrimBox") ? Box(p.TrimBox) : CropBox;
            ArtBox = p.Elements.ContainsKey("/ArtBox") ? Box(p.ArtBox) : CropBox;
            Body = CropBox;
        }
        private static Dimensions Box(PdfRectangle r) => new Dimensions((float)r.X1, (float)r.Y2, (float)r.X2, (float)r.Y1);
        public Dimensions MediaBox { get; }
        public Dimensions CropBox { get; }
        public Dimensions BleedBox { get; }
        public Dimensions TrimBox { get; }
        public Dimensions ArtBox { get; }
        public Dimensions Body { get; }
    }

    public class Page
    {
        internal PdfPage Source;   // page of an imported PDF, or null for a blank page

        public Page() : this(PageSize.Letter, PageOrientation.Portrait) { }
        public Page(PageSize size, PageOrientation orientation) { Dimensions = new PageDimensions(size, orientation); }
        public Page(PageSize size, PageOrientation orientation, float margin) : this(size, orientation)
        {
            Dimensions.LeftMargin = Dimensions.RightMargin = Dimensions.TopMargin = Dimensions.BottomMargin = margin;
        }
        public Page(float width, float height, float margin)
        {
            Dimensions = new PageDimensions(width, height);
            Dimensions.LeftMargin = Dimensions.RightMargin = Dimensions.TopMargin = Dimensions.BottomMargin = margin;
        }
        public Page(PageDimensions dimensions) { Dimensions = dimensions; }

        internal Page(PdfPage source)
        {
            Source = source;
            Dimensions = new ExtendedPageDimensions(source);
            Rotate = source.Rotate;
        }

        public PageDimensions Dimensions { get; }
        public Group Elements { get; } = new Group();
        public int Rotate { get; set; }
    }

    public class PageList : IEnumerable<Page>
    {
        private readonly List<Page> list = new List<Page>();
        public int Count => list.Count;
        public Page this[int index] => list[index];
        public void Add(Page page) => list.Add(page);
        public void Insert(int index, Page page) => list.Insert(index, page);
        public void RemoveAt(int index) => list.RemoveAt(index);
        internal void AddRange(IEnumerable<Page> pages) => list.AddRange(pages);
        public IEnumerator<Page> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public abstract class Action { }

    public class UrlAction : Action
    {
        public UrlAction(string url) { Url = url; }
        public string Url { get; set; }
    }

    public class ZoomDestination : Action
    {
        public ZoomDestination(int pageNumber, PageZoom pageZoom) { PageNumber = pageNumber; PageZoom = pageZoom; }
        public int PageNumber { get; set; }
        public PageZoom PageZoom { get; set; }
    }

    public class Outline
    {
        internal Outline(string text, Action action) { Text = text; Action = action; }
        public string Text { get; set; }
        public Action Action { get; set; }
        public bool Expanded { get; set; } = true;
        public OutlineList ChildOutlines { get; } = new OutlineList();
    }

    public class OutlineList : IEnumerable<Outline>
    {
        private readonly List<Outline> list = new List<Outline>();
        public int Count => list.Count;
        public Outline this[int index] => list[index];
        public Outline Add(string text, Action action)
        {
            var o = new Outline(text, action);
            list.Add(o);
            return o;
        }
        public Outline Add(string text) => Add(text, null);
        public IEnumerator<Outline> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }
}

namespace ceTe.BelleTor.Merger
{
    public class MergeOptions
    {
        public MergeOptions() { }
        public MergeOptions(bool all) { PageAnnotations = Outlines = FormFields = DocumentProperties = all; }
        public bool PageAnnotations { get; set; } = true;
        public bool Outlines { get; set; } = true;
        public bool FormFields { get; set; } = true;
        public bool DocumentProperties { get; set; } = true;
        public static MergeOptions All => new MergeOptions(true);
        public static MergeOptions None => new MergeOptions(false);
        public static MergeOptions Append => new MergeOptions(true) { DocumentProperties = false };
    }

    /// <summary>A PDF read from a file or bytes (PDFsharp, import mode).</summary>
    public class PdfDocument
    {
        internal readonly SPdf Doc;

        public PdfDocument(string filePath) : this(filePath, null) { }

        public PdfDocument(string filePath, string ownerPassword)
        {
            Doc = Open(() => ownerPassword == null ? PdfReader.Open(filePath, PdfDocumentOpenMode.Import)
                                                   : PdfReader.Open(filePath, ownerPassword, PdfDocumentOpenMode.Import));
        }

        public PdfDocument(byte[] data) : this(data, null) { }

        public PdfDocument(byte[] data, string ownerPassword)
        {
            Doc = Open(() => ownerPassword == null ? PdfReader.Open(new MemoryStream(data), PdfDocumentOpenMode.Import)
                                                   : PdfReader.Open(new MemoryStream(data), ownerPassword, PdfDocumentOpenMode.Import));
        }

        public PdfDocument(Stream stream)
        {
            var ms = new MemoryStream();
            stream.CopyTo(ms);
            Doc = Open(() => PdfReader.Open(new MemoryStream(ms.ToArray()), PdfDocumentOpenMode.Import));
        }

        private static SPdf Open(Func<SPdf> open)
        {
            try { return open(); }
            catch (Exception ex) when (ex.Message.IndexOf("password", StringComparison.OrdinalIgnoreCase) >= 0)
            {
                throw new InvalidOperationException("Invalid owner password. " + ex.Message, ex);
            }
        }

        public PdfPages Pages => new PdfPages(Doc);
        public string Title => Doc.Info.Title ?? "";
        public string Author => Doc.Info.Author ?? "";
    }

    public class PdfPages
    {
        private readonly SPdf doc;
        internal PdfPages(SPdf d) { doc = d; }
        public int Count => doc.PageCount;
    }

    /// <summary>A document made from pages of other PDFs; elements can be drawn on its pages.</summary>
    public class MergeDocument : Document
    {
        // The source documents stay open: their pages are copied when the document is drawn.
        private readonly List<PdfDocument> sources = new List<PdfDocument>();

        public MergeDocument() { }

        public MergeDocument(string filePath) : this(filePath, new MergeOptions()) { }

        public MergeDocument(string filePath, MergeOptions options) { Take(new PdfDocument(filePath), 1, -1, options, true); }

        public MergeDocument(string filePath, int startPage, int pageCount) { Take(new PdfDocument(filePath), startPage, pageCount, new MergeOptions(), true); }

        public MergeDocument(PdfDocument pdfDocument) : this(pdfDocument, new MergeOptions()) { }

        public MergeDocument(PdfDocument pdfDocument, MergeOptions options) { Take(pdfDocument, 1, -1, options, true); }

        public MergeDocument(PdfDocument pdfDocument, int startPage, int pageCount, MergeOptions options) { Take(pdfDocument, startPage, pageCount, options, true); }

        public MergeDocument(byte[] data) { Take(new PdfDocument(data), 1, -1, new MergeOptions(), true); }

        public AppendedDocument Append(string filePath) => Append(filePath, new MergeOptions());
        public AppendedDocument Append(string filePath, MergeOptions options) => Take(new PdfDocument(filePath), 1, -1, options, false);
        public AppendedDocument Append(string filePath, int startPage, int pageCount) => Take(new PdfDocument(filePath), startPage, pageCount, new MergeOptions(), false);
        public AppendedDocument Append(string filePath, int startPage, int pageCount, MergeOptions options) => Take(new PdfDocument(filePath), startPage, pageCount, options, false);
        public AppendedDocument Append(PdfDocument pdfDocument) => Take(pdfDocument, 1, -1, new MergeOptions(), false);
        public AppendedDocument Append(PdfDocument pdfDocument, MergeOptions options) => Take(pdfDocument, 1, -1, options, false);
        public AppendedDocument Append(PdfDocument pdfDocument, int startPage, int pageCount, MergeOptions options) => Take(pdfDocument, startPage, pageCount, options, false);

        private AppendedDocument Take(PdfDocument pdf, int startPage, int pageCount, MergeOptions options, bool first)
        {
            sources.Add(pdf);
            var src = pdf.Doc;
            int from = Math.Max(1, startPage);
            int to = pageCount < 0 ? src.PageCount : Math.Min(src.PageCount, from + pageCount - 1);
            int firstNew = Pages.Count + 1;
            for (int i = from; i <= to; i++) Pages.Add(new Page(src.Pages[i - 1]));
            if (first && (options?.DocumentProperties ?? true))
            {
                Title = src.Info.Title ?? ""; Author = src.Info.Author ?? ""; Creator = src.Info.Creator ?? "";
                Subject = src.Info.Subject ?? ""; Keywords = src.Info.Keywords ?? "";
            }
            if (options?.Outlines ?? true) CopyOutlines(src.Outlines, Outlines, firstNew - from, src);
            return new AppendedDocument(firstNew, to - from + 1);
        }

        private static void CopyOutlines(PdfOutlineCollection from, OutlineList into, int shift, SPdf src)
        {
            foreach (var o in from)
            {
                int page = 1;
                if (o.DestinationPage != null)
                {
                    for (int i = 0; i < src.PageCount; i++) if (src.Pages[i] == o.DestinationPage) { page = i + 1; break; }
                }
                var n = into.Add(o.Title, new ZoomDestination(page + shift, PageZoom.InheritZoom));
                n.Expanded = o.Opened;
                if (o.HasChildren) CopyOutlines(o.Outlines, n.ChildOutlines, shift, src);
            }
        }
    }

    public class AppendedDocument
    {
        internal AppendedDocument(int startPage, int pageCount) { StartPage = startPage; PageCount = pageCount; }
        public int StartPage { get; }
        public int PageCount { get; }
    }
}
