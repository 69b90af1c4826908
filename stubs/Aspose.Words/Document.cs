// Stand-in for Aspose.Words (third-party document library): the document, loading and saving, licence,
// properties, node import. Written from the callers in 011 TalraLix and 020 MinuteTraq. .docx goes through
// DocumentFormat.OpenXml (Docx.cs); PDF output is a plain text layout handed to PDFsharp (PlainPdf.cs).
using System;
using System.IO;
using System.Linq;
using System.Text;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Aspose.Words
{
    public enum LoadFormat { Auto, Doc, Dot, Docx, Docm, Dotx, Rtf, Text, Html, Unknown }
    public enum SaveFormat { Unknown, Doc, Dot, Docx, Docm, Dotx, Rtf, Html, Text, Pdf }
    public enum ImportFormatMode { UseDestinationStyles, KeepSourceFormatting, KeepDifferentStyles }

    /// <summary>Stand-in licence: makes no key and checks none; the calls stay callable.</summary>
    public class License
    {
        public void SetLicense(string licenseName) { }
        public void SetLicense(Stream stream) { }
    }

    public class LoadOptions
    {
        public LoadOptions() { }
        public LoadOptions(string password) { Password = password; }
        public LoadOptions(LoadFormat loadFormat, string password, string baseUri) { LoadFormat = loadFormat; Password = password; BaseUri = baseUri; }
        public LoadFormat LoadFormat { get; set; } = LoadFormat.Auto;
        public string Password { get; set; }
        public string BaseUri { get; set; }
    }

    public class FileFormatInfo
    {
        internal FileFormatInfo(LoadFormat f) { LoadFormat = f; }
        public LoadFormat LoadFormat { get; }
    }

    public static class FileFormatUtil
    {
        public static FileFormatInfo DetectFileFormat(string fileName)
        {
            using (var f = File.OpenRead(fileName)) return DetectFileFormat(f);
        }

        public static FileFormatInfo DetectFileFormat(Stream stream)
        {
            var head = new byte[8];
            long pos = stream.CanSeek ? stream.Position : 0;
            int n = stream.Read(head, 0, head.Length);
            if (stream.CanSeek) stream.Position = pos;
            return new FileFormatInfo(Detect(head, n));
        }

        internal static LoadFormat Detect(byte[] head, int n)
        {
            if (n >= 2 && head[0] == 'P' && head[1] == 'K') return LoadFormat.Docx;
            if (n >= 4 && head[0] == 0xD0 && head[1] == 0xCF && head[2] == 0x11 && head[3] == 0xE0) return LoadFormat.Doc;
            var s = Encoding.ASCII.GetString(head, 0, n).TrimStart('\uFEFF', ' ', '\r', '\n', '\t');
            if (s.StartsWith("{\\rtf")) return LoadFormat.Rtf;
            if (s.StartsWith("<")) return LoadFormat.Html;
            if (n == 0) return LoadFormat.Unknown;
            return LoadFormat.Text;
        }

        public static SaveFormat ExtensionToSaveFormat(string extension)
        {
            switch ((extension ?? "").Trim('.').ToLowerInvariant())
            {
                case "doc": return SaveFormat.Doc;
                case "dot": return SaveFormat.Dot;
                case "docx": return SaveFormat.Docx;
                case "docm": return SaveFormat.Docm;
                case "dotx": return SaveFormat.Dotx;
                case "rtf": return SaveFormat.Rtf;
                case "htm": case "html": return SaveFormat.Html;
                case "txt": return SaveFormat.Text;
                case "pdf": return SaveFormat.Pdf;
                default: return SaveFormat.Unknown;
            }
        }
    }

    public class BuiltInDocumentProperties
    {
        public string Title { get; set; } = "";
        public string Subject { get; set; } = "";
        public string Author { get; set; } = "";
        public string Comments { get; set; } = "";
        public string Keywords { get; set; } = "";
        public string Category { get; set; } = "";
        public string Company { get; set; } = "";
        public string Manager { get; set; } = "";
        public string LastSavedBy { get; set; } = "";
        internal BuiltInDocumentProperties Copy() => (BuiltInDocumentProperties)MemberwiseClone();
    }

    public class Document : DocumentBase
    {
        internal byte[] package;          // the .docx package it was read from, kept for its other parts
        private BuiltInDocumentProperties props = new BuiltInDocumentProperties();

        public Document()
        {
            styles = new StyleCollection(Docx.DefaultStyles(), this);
            var s = new Section(this) { sectPr = Docx.DefaultSectPr() };
            AppendChild(s);
            s.EnsureMinimum();
        }

        public Document(string fileName) : this(fileName, null) { }

        public Document(string fileName, LoadOptions loadOptions)
        {
            using (var f = File.OpenRead(fileName)) Load(f, loadOptions);
        }

        public Document(Stream stream) : this(stream, null) { }

        public Document(Stream stream, LoadOptions loadOptions) { Load(stream, loadOptions); }

        private void Load(Stream stream, LoadOptions options)
        {
            var ms = new MemoryStream();
            stream.CopyTo(ms);
            var bytes = ms.ToArray();
            var fmt = FileFormatUtil.Detect(bytes, Math.Min(bytes.Length, 8));
            if (fmt == LoadFormat.Docx)
            {
                Docx.Load(this, bytes);
                return;
            }
            if (fmt == LoadFormat.Doc)
                throw new NotSupportedException("Binary Word 97-2003 (.doc) files cannot be read by this Aspose.Words stand-in; save the file as .docx.");
            styles = new StyleCollection(Docx.DefaultStyles(), this);
            var s = new Section(this) { sectPr = Docx.DefaultSectPr() };
            AppendChild(s);
            s.EnsureMinimum();
            var text = TextFormats.Decode(bytes);
            if (fmt == LoadFormat.Rtf) text = TextFormats.RtfToText(text);
            else if (fmt == LoadFormat.Html) text = TextFormats.HtmlToText(text);
            var b = new DocumentBuilder(this);
            b.Write(text);
        }

        public override NodeType NodeType => NodeType.Document;

        internal override Node CloneSelf()
        {
            var d = new Document(true);
            d.package = package;
            d.styles = new StyleCollection((W.Styles)styles.root.CloneNode(true), d);
            d.props = props.Copy();
            return d;
        }

        private Document(bool empty) { }

        public Document Clone() => (Document)Clone(true);

        public SectionCollection Sections => new SectionCollection(this);
        public Section FirstSection => (Section)GetChild(NodeType.Section, 0, false);
        public Section LastSection => (Section)GetChild(NodeType.Section, -1, false);
        public BuiltInDocumentProperties BuiltInDocumentProperties => props;
        public bool TrackRevisions { get; set; }

        public int PageCount => PlainPdf.CountPages(this);

        public void UpdatePageLayout() { }
        public void UpdateFields() { }

        public override bool Accept(DocumentVisitor visitor)
        {
            if (visitor.VisitDocumentStart(this) == VisitorAction.Stop) return false;
            if (!AcceptChildren(visitor)) return false;
            return visitor.VisitDocumentEnd(this) != VisitorAction.Stop;
        }

        public override string GetText() => base.GetText();

        public void Save(string fileName)
        {
            var f = FileFormatUtil.ExtensionToSaveFormat(Path.GetExtension(fileName));
            Save(fileName, f == SaveFormat.Unknown ? SaveFormat.Docx : f);
        }

        public void Save(string fileName, SaveFormat saveFormat)
        {
            using (var ms = new MemoryStream())
            {
                Save(ms, saveFormat);
                File.WriteAllBytes(fileName, ms.ToArray());
            }
        }

        public void Save(Stream stream, SaveFormat saveFormat)
        {
            switch (saveFormat)
            {
                case SaveFormat.Pdf: PlainPdf.Save(this, stream); break;
                case SaveFormat.Text: TextFormats.WriteText(this, stream); break;
                case SaveFormat.Rtf: TextFormats.WriteRtf(this, stream); break;
                case SaveFormat.Html: TextFormats.WriteHtml(this, stream); break;
                // .doc and the other Word formats are written as an Open XML package, which Word and this stand-in read.
                default: Docx.Save(this, stream); break;
            }
        }
    }

    /// <summary>Copies nodes of one document into another, bringing the styles they use.</summary>
    public class NodeImporter
    {
        private readonly DocumentBase src, dst;
        private readonly ImportFormatMode mode;

        public NodeImporter(DocumentBase srcDoc, DocumentBase dstDoc, ImportFormatMode importFormatMode)
        {
            src = srcDoc; dst = dstDoc; mode = importFormatMode;
        }

        public Node ImportNode(Node srcNode, bool isImportChildren)
        {
            var n = srcNode.Clone(isImportChildren);
            CompositeNode.Rehome(n, dst);
            var from = srcNode.Document?.Styles ?? src?.Styles;
            if (from != null && dst?.Styles != null && from != dst.Styles)
            {
                var paras = n is Paragraph ? new[] { (Paragraph)n } : new Paragraph[0];
                if (n is CompositeNode c) paras = paras.Concat(c.Descendants().OfType<Paragraph>()).ToArray();
                foreach (var p in paras)
                {
                    var id = p.pPr?.ParagraphStyleId?.Val?.Value;
                    if (id == null) continue;
                    var st = from.ById(id);
                    if (st == null) { p.pPr.ParagraphStyleId = null; continue; }
                    var mine = dst.Styles.Import(st);
                    p.pPr.ParagraphStyleId = new W.ParagraphStyleId { Val = mine.StyleId };
                }
                // Character and table styles come along too.
                var all = n is CompositeNode cn ? cn.Descendants().Prepend(n) : new[] { n };
                foreach (var r in all.OfType<Run>())
                {
                    var id = r.rPr?.RunStyle?.Val?.Value;
                    if (id == null) continue;
                    var st = from.ById(id);
                    if (st == null) { r.rPr.RunStyle = null; continue; }
                    r.rPr.RunStyle = new W.RunStyle { Val = dst.Styles.Import(st).StyleId };
                }
                foreach (var t in all.OfType<Tables.Table>())
                {
                    var id = t.tblPr?.TableStyle?.Val?.Value;
                    if (id == null) continue;
                    var st = from.ById(id);
                    if (st == null) { t.tblPr.TableStyle = null; continue; }
                    t.tblPr.TableStyle = new W.TableStyle { Val = dst.Styles.Import(st).StyleId };
                }
            }
            return n;
        }
    }
}
