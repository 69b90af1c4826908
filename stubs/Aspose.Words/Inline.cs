// Stand-in for Aspose.Words (third-party document library): fields, drawing shapes and smart tags.
// Written from the callers in 011 TalraLix and 020 MinuteTraq.
using System;
using System.Linq;
using System.Text;

namespace Aspose.Words.Fields
{
    public enum FieldType
    {
        FieldNone, FieldMergeField, FieldPage, FieldNumPages, FieldHyperlink, FieldBarcode, FieldDisplayBarcode,
        FieldDate, FieldTOC, FieldRef, FieldIf, FieldSectionPages, FieldUnknown
    }

    public class Field
    {
        internal readonly FieldStart start;
        internal Field(FieldStart start) { this.start = start; }
        public FieldStart Start => start;
        public FieldType Type => start.FieldType;
        /// <summary>
        /// Collects only sibling nodes and stops at the first separator or end it meets, even one
        /// that belongs to a field nested in the code, so a nested field's code and result are cut
        /// off here; Aspose.Words includes both in the code.
        /// </summary>
        public string GetFieldCode()
        {
            var sb = new StringBuilder();
            for (Node n = start.NextSibling; n != null && !(n is FieldSeparator) && !(n is FieldEnd); n = n.NextSibling)
                sb.Append(n.GetText());
            return sb.ToString();
        }
        public string Result
        {
            set
            {
                Node sep = null;
                for (Node n = start.NextSibling; n != null && !(n is FieldEnd); n = n.NextSibling)
                    if (n is FieldSeparator) { sep = n; break; }
                var end = End;
                if (end == null) return;
                if (sep == null) { sep = new FieldSeparator(start.Document, start.fieldType); end.parent.InsertBefore(sep, end); }
                var old = new System.Collections.Generic.List<Node>();
                for (Node n = sep.NextSibling; n != null && n != end; n = n.NextSibling) old.Add(n);
                Run first = old.OfType<Run>().FirstOrDefault();
                foreach (var n in old) if (n != first) n.Remove();
                if (first == null) { first = new Run(start.Document); end.parent.InsertBefore(first, end); }
                first.Text = value ?? "";
            }
            get
            {
                var sb = new StringBuilder();
                bool on = false;
                for (Node n = start.NextSibling; n != null && !(n is FieldEnd); n = n.NextSibling)
                {
                    if (n is FieldSeparator) { on = true; continue; }
                    if (on) sb.Append(n.GetText());
                }
                return sb.ToString();
            }
        }
        public FieldEnd End
        {
            get
            {
                int depth = 0;
                for (Node n = start.NextSibling; n != null; n = n.NextSibling)
                {
                    if (n is FieldStart) depth++;
                    else if (n is FieldEnd fe) { if (depth == 0) return fe; depth--; }
                }
                return null;
            }
        }

        /// <summary>PAGE and NUMPAGES get their numbers from the stand-in's page layout; other fields keep their result.</summary>
        public void Update()
        {
            var t = Type;
            // Aspose.Words also computes results for other field types, such as DATE, IF and REF,
            // which in this stub leave at this check with their result unchanged.
            if (t != FieldType.FieldPage && t != FieldType.FieldNumPages) return;
            var d = start.Document as Document;
            if (d == null) return;
            int value = t == FieldType.FieldPage ? PlainPdf.PageOf(d, start) : d.PageCount;
            Result = value.ToString(System.Globalization.CultureInfo.InvariantCulture);
        }

        /// <summary>Removes the field (start, code, result and end) from its paragraph.</summary>
        public Node Remove()
        {
            var end = End;
            var nodes = new System.Collections.Generic.List<Node>();
            for (Node n = start; n != null; n = n.NextSibling)
            {
                nodes.Add(n);
                if (n == end) break;
            }
            foreach (var n in nodes) n.Remove();
            // Always null in this stub; Aspose.Words returns the node right after the field, or
            // the parent paragraph when the field end was the paragraph's last child.
            return null;
        }
    }

    internal static class FieldTypes
    {
        public static FieldType FromCode(string code)
        {
            var word = (code ?? "").Trim().Split(' ', '\t').FirstOrDefault() ?? "";
            switch (word.ToUpperInvariant())
            {
                case "MERGEFIELD": return FieldType.FieldMergeField;
                case "PAGE": return FieldType.FieldPage;
                case "NUMPAGES": return FieldType.FieldNumPages;
                case "SECTIONPAGES": return FieldType.FieldSectionPages;
                case "HYPERLINK": return FieldType.FieldHyperlink;
                case "BARCODE": return FieldType.FieldBarcode;
                case "DISPLAYBARCODE": return FieldType.FieldDisplayBarcode;
                case "DATE": return FieldType.FieldDate;
                case "TOC": return FieldType.FieldTOC;
                case "REF": return FieldType.FieldRef;
                case "IF": return FieldType.FieldIf;
                case "": return FieldType.FieldNone;
                // Any other field word, such as SEQ or QUOTE, gives FieldUnknown here, while
                // Aspose.Words has its own FieldType value for each of them.
                default: return FieldType.FieldUnknown;
            }
        }
    }
}

namespace Aspose.Words
{
    using Aspose.Words.Fields;

    /// <summary>
    /// Field start, separator and end nodes give an empty string from GetText in this stub, unlike
    /// Aspose.Words, which gives the field characters U+0013, U+0014 and U+0015, so paragraph text
    /// built here shows no field marks.
    /// </summary>
    public abstract class FieldChar : Node
    {
        internal FieldType fieldType;
        protected FieldChar(DocumentBase doc, FieldType type) : base(doc) { fieldType = type; }
        public FieldType FieldType
        {
            get
            {
                // The type follows the field code where it can be read.
                var start = this as FieldStart ?? FindStart();
                if (start != null)
                {
                    var code = new Field(start).GetFieldCode();
                    if (!string.IsNullOrWhiteSpace(code)) return FieldTypes.FromCode(code);
                }
                return fieldType;
            }
        }
        private FieldStart FindStart()
        {
            int depth = 0;
            for (Node n = PreviousSibling; n != null; n = n.PreviousSibling)
            {
                if (n is FieldEnd) depth++;
                else if (n is FieldStart fs) { if (depth == 0) return fs; depth--; }
            }
            return null;
        }
        public Field GetField() { var s = this as FieldStart ?? FindStart(); return s == null ? null : new Field(s); }
    }

    public class FieldStart : FieldChar
    {
        public FieldStart(DocumentBase doc, FieldType type) : base(doc, type) { }
        internal FieldStart(DocumentBase doc) : base(doc, FieldType.FieldNone) { }
        public override NodeType NodeType => NodeType.FieldStart;
        internal override Node CloneSelf() => new FieldStart(doc, fieldType);
        public override bool Accept(DocumentVisitor v) => v.VisitFieldStart(this) != VisitorAction.Stop;
    }

    public class FieldSeparator : FieldChar
    {
        public FieldSeparator(DocumentBase doc, FieldType type) : base(doc, type) { }
        public override NodeType NodeType => NodeType.FieldSeparator;
        internal override Node CloneSelf() => new FieldSeparator(doc, fieldType);
        public override bool Accept(DocumentVisitor v) => v.VisitFieldSeparator(this) != VisitorAction.Stop;
    }

    public class FieldEnd : FieldChar
    {
        public FieldEnd(DocumentBase doc, FieldType type) : base(doc, type) { }
        public override NodeType NodeType => NodeType.FieldEnd;
        internal override Node CloneSelf() => new FieldEnd(doc, fieldType);
        public override bool Accept(DocumentVisitor v) => v.VisitFieldEnd(this) != VisitorAction.Stop;
    }

    /// <summary>
    /// Only document, section, body, paragraph, run and field nodes have visit methods here;
    /// Aspose.Words also has them for tables, shapes, comments, bookmarks, smart tags and more,
    /// while in this stub a shape, smart tag or comment only passes the visitor to its children.
    /// </summary>
    public abstract class DocumentVisitor
    {
        public virtual VisitorAction VisitDocumentStart(Document doc) => VisitorAction.Continue;
        public virtual VisitorAction VisitDocumentEnd(Document doc) => VisitorAction.Continue;
        public virtual VisitorAction VisitSectionStart(Section section) => VisitorAction.Continue;
        public virtual VisitorAction VisitSectionEnd(Section section) => VisitorAction.Continue;
        public virtual VisitorAction VisitBodyStart(Body body) => VisitorAction.Continue;
        public virtual VisitorAction VisitBodyEnd(Body body) => VisitorAction.Continue;
        public virtual VisitorAction VisitParagraphStart(Paragraph paragraph) => VisitorAction.Continue;
        public virtual VisitorAction VisitParagraphEnd(Paragraph paragraph) => VisitorAction.Continue;
        public virtual VisitorAction VisitRun(Run run) => VisitorAction.Continue;
        public virtual VisitorAction VisitFieldStart(FieldStart fieldStart) => VisitorAction.Continue;
        public virtual VisitorAction VisitFieldSeparator(FieldSeparator fieldSeparator) => VisitorAction.Continue;
        public virtual VisitorAction VisitFieldEnd(FieldEnd fieldEnd) => VisitorAction.Continue;
    }
}

namespace Aspose.Words.Drawing
{
    public enum RelativeHorizontalPosition { Margin, Page, Column, Default = Column, Character, LeftMargin, RightMargin, InsideMargin, OutsideMargin }
    public enum RelativeVerticalPosition { Margin, Page, Paragraph, Line, TopMargin, BottomMargin, InsideMargin, OutsideMargin, TableDefault = Margin, TextFrameDefault = Paragraph }
    public enum WrapType { None, Inline, TopBottom, Square, Tight, Through }
    public enum ShapeType { Image, TextBox, Rectangle, Unknown }

    /// <summary>A picture in the text: its image data, size and place (points).</summary>
    public class Shape : CompositeNode
    {
        internal byte[] imageBytes;
        internal string contentType = "image/png";
        internal DocumentFormat.OpenXml.OpenXmlElement rawXml;   // drawing as read, when it is not a plain picture
        internal System.Collections.Generic.Dictionary<string, Docx.ImagePartData> rawImages;

        public Shape(DocumentBase doc, ShapeType type) : base(doc) { ShapeType = type; }
        public override NodeType NodeType => NodeType.Shape;
        public ShapeType ShapeType { get; }
        public double Width { get; set; }
        public double Height { get; set; }
        public double Left { get; set; }
        public double Top { get; set; }
        public RelativeHorizontalPosition RelativeHorizontalPosition { get; set; } = RelativeHorizontalPosition.Column;
        public RelativeVerticalPosition RelativeVerticalPosition { get; set; } = RelativeVerticalPosition.Paragraph;
        public WrapType WrapType { get; set; } = WrapType.Inline;
        public string AlternativeText { get; set; } = "";
        public string Name { get; set; } = "";
        public bool HasImage => imageBytes != null || (rawImages != null && rawImages.Count > 0);
        public ImageData ImageData => new ImageData(this);

        internal override Node CloneSelf() => new Shape(doc, ShapeType)
        {
            imageBytes = imageBytes, contentType = contentType, rawXml = rawXml?.CloneNode(true), rawImages = rawImages,
            Width = Width, Height = Height, Left = Left, Top = Top, RelativeHorizontalPosition = RelativeHorizontalPosition,
            RelativeVerticalPosition = RelativeVerticalPosition, WrapType = WrapType, AlternativeText = AlternativeText, Name = Name
        };
    }

    public class ImageData
    {
        private readonly Shape shape;
        internal ImageData(Shape s) { shape = s; }
        public bool HasImage => shape.HasImage;
        public byte[] ImageBytes
        {
            get => shape.imageBytes ?? shape.rawImages?.Values.FirstOrDefault()?.Bytes;
            set { shape.imageBytes = value; shape.rawXml = null; shape.rawImages = null; }
        }
    }
}

namespace Aspose.Words.Markup
{
    /// <summary>A smart tag: an inline wrapper around runs.</summary>
    public class SmartTag : CompositeNode
    {
        public SmartTag(DocumentBase doc) : base(doc) { }
        public override NodeType NodeType => NodeType.SmartTag;
        public string Element { get; set; } = "";
        public string Uri { get; set; } = "";
        internal override Node CloneSelf() => new SmartTag(doc) { Element = Element, Uri = Uri };
    }
}
