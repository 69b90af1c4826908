// Stand-in for Aspose.Words (third-party document library): the document builder (a cursor that writes
// text, paragraphs, tables, fields and pictures into the node tree). Written from the callers in
// 011 TalraLix and 020 MinuteTraq.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Aspose.Words.Drawing;
using Aspose.Words.Fields;
using Aspose.Words.Tables;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Aspose.Words
{
    public class DocumentBuilder
    {
        private readonly Document doc;
        private Paragraph para;               // current paragraph
        private CompositeNode container;      // where inline nodes go (the paragraph or a smart tag in it)
        private Node before;                  // inline nodes go before this node; null = at the end
        private W.RunProperties font = new W.RunProperties();
        private readonly Stack<W.RunProperties> fontStack = new Stack<W.RunProperties>();
        private readonly Stack<Table> tables = new Stack<Table>();
        private Row openRow;
        private Cell currentCell;

        public DocumentBuilder() : this(new Document()) { }

        public DocumentBuilder(Document doc)
        {
            this.doc = doc ?? throw new ArgumentNullException(nameof(doc));
            MoveToDocumentEnd();
        }

        public Document Document => doc;
        public Paragraph CurrentParagraph => para;
        public Section CurrentSection => (Section)para?.GetAncestor(NodeType.Section) ?? doc.LastSection;

        public Font Font => new Font(create => font, () => para?.ParagraphFormat.Style?.Font ?? doc.Styles?.DefaultFont);
        public ParagraphFormat ParagraphFormat => para.ParagraphFormat;
        public CellFormat CellFormat => currentCell != null ? currentCell.CellFormat : new CellFormat(create => new W.TableCellProperties());
        public PageSetup PageSetup => CurrentSection.PageSetup;

        public bool Bold { get => Font.Bold; set => Font.Bold = value; }
        public bool Italic { get => Font.Italic; set => Font.Italic = value; }
        public Underline Underline { get => Font.Underline; set => Font.Underline = value; }

        public void PushFont() => fontStack.Push((W.RunProperties)font.CloneNode(true));
        public void PopFont() { if (fontStack.Count > 0) font = fontStack.Pop(); }

        // ---- moving --------------------------------------------------------------------------

        private void At(Paragraph p, CompositeNode c, Node b)
        {
            para = p; container = c; before = b;
            // The builder writes with the formatting of the text where it stands.
            Run near = (b?.PreviousSibling as Run) ?? (b as Run) ?? c?.children.OfType<Run>().LastOrDefault();
            font = near?.rPr != null ? (W.RunProperties)near.rPr.CloneNode(true) : new W.RunProperties();
        }

        public void MoveTo(Node node)
        {
            if (node == null) throw new ArgumentNullException(nameof(node));
            switch (node)
            {
                case Paragraph p: At(p, p, null); return;
                case Cell c: c.EnsureMinimum(); At(c.FirstParagraph, c.FirstParagraph, null); return;
                case Row r: MoveTo(r.FirstCell); return;
                case Table t: MoveTo(t.FirstRow); return;
                case Section s: s.EnsureMinimum(); MoveTo(s.Body.FirstParagraph); return;
                case Story st: st.EnsureMinimum(); MoveTo(st.FirstParagraph); return;
                case Document d: MoveToDocumentEnd(); return;
            }
            var pp = node.GetAncestor(NodeType.Paragraph) as Paragraph;
            if (pp == null) throw new ArgumentException("The node is not in a paragraph.");
            At(pp, node.parent, node);
        }

        public void MoveToDocumentEnd()
        {
            var s = doc.LastSection;
            if (s == null) { s = new Section(doc) { sectPr = Docx.DefaultSectPr() }; doc.AppendChild(s); }
            s.EnsureMinimum();
            var p = s.Body.LastParagraph;
            At(p, p, null);
        }

        public bool MoveToBookmark(string bookmarkName) => MoveToBookmark(bookmarkName, true, true);

        public bool MoveToBookmark(string bookmarkName, bool isStart, bool isAfter)
        {
            Node mark = isStart
                ? (Node)doc.Descendants().OfType<BookmarkStart>().FirstOrDefault(b => string.Equals(b.Name, bookmarkName, StringComparison.OrdinalIgnoreCase))
                : doc.Descendants().OfType<BookmarkEnd>().FirstOrDefault(b => string.Equals(b.Name, bookmarkName, StringComparison.OrdinalIgnoreCase));
            if (mark == null) return false;
            if (mark.parent is Paragraph || mark.parent is Markup.SmartTag)
            {
                var p = (Paragraph)(mark.parent as Paragraph ?? mark.GetAncestor(NodeType.Paragraph));
                At(p, mark.parent, isAfter ? mark.NextSibling : mark);
            }
            else
            {
                // A bookmark between paragraphs: go to the paragraph that follows it.
                var next = mark.NextPreOrder(doc);
                while (next != null && !(next is Paragraph)) next = next.NextPreOrder(doc);
                if (next == null) return false;
                MoveTo(next);
                At(para, para, para.FirstChild);
            }
            return true;
        }

        // ---- writing -------------------------------------------------------------------------

        private Node Put(Node n)
        {
            if (before != null && before.parent == container) container.InsertBefore(n, before);
            else container.AppendChild(n);
            return n;
        }

        private Run NewRun(string text) => new Run(doc, text) { rPr = font.HasChildren ? (W.RunProperties)font.CloneNode(true) : null };

        public void Write(string text)
        {
            if (string.IsNullOrEmpty(text)) return;
            var lines = text.Replace("\r\n", "\r").Replace('\n', '\r').Split('\r');
            for (int i = 0; i < lines.Length; i++)
            {
                if (i > 0) InsertParagraph();
                if (lines[i].Length > 0) Put(NewRun(lines[i]));
            }
        }

        public void Writeln(string text)
        {
            Write(text);
            InsertParagraph();
        }

        public void Writeln() => InsertParagraph();

        /// <summary>Ends the current paragraph at the cursor; the text after the cursor moves to a new paragraph.</summary>
        public Paragraph InsertParagraph()
        {
            var old = para;
            var np = (Paragraph)old.Clone(false);
            if (old.parent == null) throw new InvalidOperationException("The current paragraph is not in the document.");
            old.parent.InsertAfter(np, old);
            // Everything from the cursor on (at paragraph level) goes to the new paragraph.
            Node from = before;
            while (from != null && from.parent != old) from = from.parent;
            if (from != null)
            {
                var moving = new List<Node>();
                for (var n = from; n != null; n = n.NextSibling) moving.Add(n);
                foreach (var n in moving) np.AppendChild(n);
            }
            At(np, np, np.FirstChild);
            if (before == null) { } // at the end of the new paragraph
            return old;
        }

        public void InsertBreak(BreakType breakType)
        {
            switch (breakType)
            {
                case BreakType.LineBreak: Put(NewRun("\v")); break;
                case BreakType.PageBreak: Put(NewRun("\f")); break;
                case BreakType.ParagraphBreak: InsertParagraph(); break;
                default:
                    {
                        // Section break: the current section ends after this paragraph.
                        var sec = CurrentSection;
                        InsertParagraph();
                        var ns = (Section)sec.Clone(false);
                        ns.AppendChild(new Body(doc));
                        doc.InsertAfter(ns, sec);
                        var moving = new List<Node>();
                        for (Node n = para; n != null; n = n.NextSibling) moving.Add(n);
                        foreach (var n in moving) ns.Body.AppendChild(n);
                        sec.EnsureMinimum();
                        if (breakType == BreakType.SectionBreakContinuous) ns.PageSetup.SectionStart = SectionStart.Continuous;
                        break;
                    }
            }
        }

        public Node InsertNode(Node node)
        {
            if (node is Paragraph || node is Table || node is Section || node is Body)
            {
                if (node is Body || node is Section)
                {
                    var body = node as Body ?? ((Section)node).Body;
                    foreach (var ch in body.children.ToList()) para.parent.InsertBefore(ch, para);
                    return node;
                }
                para.parent.InsertBefore(node, para);
                return node;
            }
            return Put(node);
        }

        public Field InsertField(string fieldCode) => InsertField(fieldCode, null);

        public Field InsertField(string fieldCode, string fieldValue)
        {
            var type = FieldTypes.FromCode(fieldCode);
            var fs = (FieldStart)Put(new FieldStart(doc, type));
            Put(NewRun(" " + fieldCode.Trim() + " "));
            Put(new FieldSeparator(doc, type));
            Put(NewRun(fieldValue ?? (type == FieldType.FieldPage || type == FieldType.FieldNumPages ? "1" : "")));
            Put(new FieldEnd(doc, type));
            return new Field(fs);
        }

        public Field InsertHyperlink(string displayText, string urlOrBookmark, bool isBookmark)
        {
            var code = isBookmark ? $"HYPERLINK \\l \"{urlOrBookmark}\"" : $"HYPERLINK \"{urlOrBookmark}\"";
            return InsertField(code, displayText);
        }

        // ---- pictures ------------------------------------------------------------------------

        public Shape InsertImage(string fileName) => InsertImage(File.ReadAllBytes(fileName), -1, -1);
        public Shape InsertImage(byte[] imageBytes) => InsertImage(imageBytes, -1, -1);
        public Shape InsertImage(Stream stream) => InsertImage(ReadAll(stream), -1, -1);
        public Shape InsertImage(System.Drawing.Image image) => InsertImage(ImageBytes(image), -1, -1);

        public Shape InsertImage(string fileName, double width, double height) => InsertImage(File.ReadAllBytes(fileName), width, height);
        public Shape InsertImage(Stream stream, double width, double height) => InsertImage(ReadAll(stream), width, height);
        public Shape InsertImage(System.Drawing.Image image, double width, double height) => InsertImage(ImageBytes(image), width, height);

        public Shape InsertImage(byte[] imageBytes, double width, double height) =>
            InsertImage(imageBytes, RelativeHorizontalPosition.Margin, 0, RelativeVerticalPosition.Margin, 0, width, height, WrapType.Inline);

        public Shape InsertImage(string fileName, RelativeHorizontalPosition horzPos, double left, RelativeVerticalPosition vertPos,
                                 double top, double width, double height, WrapType wrapType) =>
            InsertImage(File.ReadAllBytes(fileName), horzPos, left, vertPos, top, width, height, wrapType);

        public Shape InsertImage(Stream stream, RelativeHorizontalPosition horzPos, double left, RelativeVerticalPosition vertPos,
                                 double top, double width, double height, WrapType wrapType) =>
            InsertImage(ReadAll(stream), horzPos, left, vertPos, top, width, height, wrapType);

        public Shape InsertImage(System.Drawing.Image image, RelativeHorizontalPosition horzPos, double left, RelativeVerticalPosition vertPos,
                                 double top, double width, double height, WrapType wrapType) =>
            InsertImage(ImageBytes(image), horzPos, left, vertPos, top, width, height, wrapType);

        public Shape InsertImage(byte[] imageBytes, RelativeHorizontalPosition horzPos, double left, RelativeVerticalPosition vertPos,
                                 double top, double width, double height, WrapType wrapType)
        {
            var info = ImageInfo.Read(imageBytes);
            if (width <= 0 && height <= 0) { width = info.WidthPoints; height = info.HeightPoints; }
            else if (width <= 0) width = height * info.WidthPoints / Math.Max(1, info.HeightPoints);
            else if (height <= 0) height = width * info.HeightPoints / Math.Max(1, info.WidthPoints);
            var shape = new Shape(doc, ShapeType.Image)
            {
                imageBytes = imageBytes, contentType = info.ContentType, Width = width, Height = height, Left = left, Top = top,
                RelativeHorizontalPosition = horzPos, RelativeVerticalPosition = vertPos, WrapType = wrapType
            };
            Put(shape);
            return shape;
        }

        private static byte[] ReadAll(Stream s) { var ms = new MemoryStream(); s.CopyTo(ms); return ms.ToArray(); }

        private static byte[] ImageBytes(System.Drawing.Image image)
        {
            var ms = new MemoryStream();
            image.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
            return ms.ToArray();
        }

        // ---- tables --------------------------------------------------------------------------

        public Table StartTable()
        {
            var t = new Table(doc);
            para.parent.InsertBefore(t, para);
            tables.Push(t);
            openRow = null;
            return t;
        }

        public Cell InsertCell()
        {
            if (tables.Count == 0) StartTable();
            var t = tables.Peek();
            if (openRow == null || openRow.parent != t)
            {
                var prevRow = t.LastRow;
                openRow = new Row(doc) { trPr = (W.TableRowProperties)prevRow?.trPr?.CloneNode(true) };
                t.AppendChild(openRow);
            }
            var prevCell = currentCell != null && currentCell.parent != null && currentCell.GetAncestor(NodeType.Table) == t ? currentCell : null;
            var c = new Cell(doc) { tcPr = (W.TableCellProperties)prevCell?.tcPr?.CloneNode(true) };
            openRow.AppendChild(c);
            var p = new Paragraph(doc) { pPr = (W.ParagraphProperties)para?.pPr?.CloneNode(true) };
            if (p.pPr?.SectionProperties != null) p.pPr.SectionProperties = null;
            c.AppendChild(p);
            currentCell = c;
            var keep = (W.RunProperties)font.CloneNode(true);
            At(p, p, null);
            font = keep;
            return c;
        }

        private void AfterTable(Table t)
        {
            var next = t.NextSibling as Paragraph;
            if (next == null) { next = new Paragraph(doc); t.parent.InsertAfter(next, t); }
            var keep = (W.RunProperties)font.CloneNode(true);
            At(next, next, next.FirstChild);
            font = keep;
        }

        public Row EndRow()
        {
            if (tables.Count == 0) throw new InvalidOperationException("No table is being built.");
            var r = openRow ?? tables.Peek().LastRow;
            openRow = null;
            AfterTable(tables.Peek());
            return r;
        }

        public Table EndTable()
        {
            if (tables.Count == 0) throw new InvalidOperationException("No table is being built.");
            var t = tables.Pop();
            openRow = null;
            AfterTable(t);
            return t;
        }
    }

    public enum BreakType { ParagraphBreak, PageBreak, ColumnBreak, SectionBreakContinuous, SectionBreakNewColumn, SectionBreakNewPage, SectionBreakEvenPage, SectionBreakOddPage, LineBreak }

    /// <summary>Size and type of PNG, JPEG, GIF and BMP data, read from their headers.</summary>
    internal struct ImageInfo
    {
        public int Width, Height;
        public double DpiX, DpiY;
        public string ContentType;
        public double WidthPoints => Width * 72.0 / (DpiX > 0 ? DpiX : 96);
        public double HeightPoints => Height * 72.0 / (DpiY > 0 ? DpiY : 96);

        public static ImageInfo Read(byte[] b)
        {
            var i = new ImageInfo { Width = 100, Height = 100, DpiX = 96, DpiY = 96, ContentType = "image/png" };
            if (b == null || b.Length < 24) return i;
            if (b[0] == 0x89 && b[1] == 'P' && b[2] == 'N' && b[3] == 'G')
            {
                i.Width = Be32(b, 16); i.Height = Be32(b, 20);
                return i;
            }
            if (b[0] == 'G' && b[1] == 'I' && b[2] == 'F')
            {
                i.ContentType = "image/gif"; i.Width = b[6] | (b[7] << 8); i.Height = b[8] | (b[9] << 8);
                return i;
            }
            if (b[0] == 'B' && b[1] == 'M')
            {
                i.ContentType = "image/bmp"; i.Width = BitConverter.ToInt32(b, 18); i.Height = Math.Abs(BitConverter.ToInt32(b, 22));
                return i;
            }
            if (b[0] == 0xFF && b[1] == 0xD8)
            {
                i.ContentType = "image/jpeg";
                int p = 2;
                while (p + 9 < b.Length)
                {
                    if (b[p] != 0xFF) { p++; continue; }
                    int marker = b[p + 1];
                    int len = (b[p + 2] << 8) | b[p + 3];
                    if (marker >= 0xC0 && marker <= 0xCF && marker != 0xC4 && marker != 0xC8 && marker != 0xCC)
                    {
                        i.Height = (b[p + 5] << 8) | b[p + 6];
                        i.Width = (b[p + 7] << 8) | b[p + 8];
                        return i;
                    }
                    p += 2 + len;
                }
            }
            return i;
        }

        private static int Be32(byte[] b, int o) => (b[o] << 24) | (b[o + 1] << 16) | (b[o + 2] << 8) | b[o + 3];
    }
}
