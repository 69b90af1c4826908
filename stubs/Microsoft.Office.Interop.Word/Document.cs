// Stand-in for Microsoft.Office.Interop.Word (Word automation): the application (made by
// CreateObject("Word.Application") through its ProgId), documents, sections, headers and footers,
// page setup, styles, fields, bookmarks, windows. Written from the callers in 020 MinuteTraq; documents
// are opened, edited and saved through the Aspose.Words stand-in's .docx code.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using AW = Aspose.Words;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Microsoft.Office.Interop.Word
{
    /// <summary>
    /// Imitates Word automation: an application object keeps a list of open documents, each
    /// wrapping an in-memory document that is loaded from a file, built from a template or started
    /// blank, and saved back through a chosen format. Most wrappers (sections, headers and footers,
    /// page setup, styles, fields, bookmarks, hyperlinks) are built afresh on each access from the
    /// wrapped document. Edits call Invalidate on the story they touch.
    /// </summary>
    public delegate void ApplicationEvents4_DocumentBeforeCloseEventHandler(Document Doc, ref bool Cancel);

    public interface Application
    {
        Documents Documents { get; }
        bool Visible { get; set; }
        WdWindowState WindowState { get; set; }
        Options Options { get; }
        Window ActiveWindow { get; }
        Selection Selection { get; }
        Template NormalTemplate { get; }
        string Version { get; }
        string Name { get; }
        void Quit(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null);
        event ApplicationEvents4_DocumentBeforeCloseEventHandler DocumentBeforeClose;
    }

    /// <summary>The Word application. CreateObject("Word.Application") makes one of these through its ProgId.</summary>
    [ComVisible(true)]
    [ProgId("Word.Application")]
    public class ApplicationClass : Application
    {
        private readonly Documents documents;
        internal Document active;

        public ApplicationClass() { documents = new Documents(this); }

        public Documents Documents => documents;
        public bool Visible { get; set; }
        public WdWindowState WindowState { get; set; } = WdWindowState.wdWindowStateNormal;
        public Options Options { get; } = new Options();
        /// <summary>
        /// With no document open this gives a window over no document, with an empty selection,
        /// unlike Word, which raises an error when no document is open.
        /// </summary>
        public Window ActiveWindow => (active ?? documents.Items.LastOrDefault())?.ActiveWindow ?? new Window(null);
        public Selection Selection => ActiveWindow.Selection;
        public Template NormalTemplate { get; } = new Template();
        /// <summary>
        /// A fixed version string in this stub; Word reports the version that is installed.
        /// </summary>
        public string Version => "16.0";
        public string Name => "Microsoft Word";
        public string Caption { get; set; } = "Microsoft Word";
        public bool DisplayAlerts { get; set; }
        public bool ScreenUpdating { get; set; } = true;

        public event ApplicationEvents4_DocumentBeforeCloseEventHandler DocumentBeforeClose;

        internal bool BeforeClose(Document d)
        {
            bool cancel = false;
            DocumentBeforeClose?.Invoke(d, ref cancel);
            return cancel;
        }

        public void Quit(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null)
        {
            // Only closes the documents, passing SaveChanges on; when it is left out each document
            // closes unsaved, where Word prompts the user.
            foreach (var d in documents.Items.ToList()) d.Close(SaveChanges);
        }

        public void Quit() => Quit(null, null, null);

        /// <summary>
        /// Empty body in this stub; Word brings its window to the front.
        /// </summary>
        public void Activate() { }
    }

    public class Options
    {
        public bool CheckSpellingAsYouType { get; set; } = true;
        public bool CheckGrammarAsYouType { get; set; } = true;
        public bool SaveNormalPrompt { get; set; }
    }

    public class Template
    {
        public bool Saved { get; set; } = true;
        public string Name => "Normal.dotm";
    }

    public class Documents : IEnumerable
    {
        private readonly ApplicationClass app;
        internal readonly List<Document> Items = new List<Document>();
        internal Documents(ApplicationClass app) { this.app = app; }

        public int Count => Items.Count;
        public Document this[object Index]
        {
            get
            {
                if (Index is string name) return Items.FirstOrDefault(d => string.Equals(d.Name, name, StringComparison.OrdinalIgnoreCase) || string.Equals(d.FullName, name, StringComparison.OrdinalIgnoreCase));
                return Items[System.Convert.ToInt32(Index) - 1];
            }
        }
        public IEnumerator GetEnumerator() => Items.ToList().GetEnumerator();

        internal static AW.Document Load(string path)
        {
            try { return new AW.Document(path); }
            catch (NotSupportedException) { throw; }
            catch (Exception) when (!path.EndsWith(".docx", StringComparison.OrdinalIgnoreCase))
            {
                // A file Word would open as text.
                var d = new AW.Document();
                new AW.DocumentBuilder(d).Write(File.ReadAllText(path));
                return d;
            }
        }

        public Document Open(object FileName, object ConfirmConversions = null, object ReadOnly = null, object AddToRecentFiles = null,
                             object PasswordDocument = null, object PasswordTemplate = null, object Revert = null,
                             object WritePasswordDocument = null, object WritePasswordTemplate = null, object Format = null,
                             object Encoding = null, object Visible = null, object OpenAndRepair = null, object DocumentDirection = null,
                             object NoEncodingDialog = null)
        {
            var path = Path.GetFullPath(System.Convert.ToString(FileName));
            var d = new Document(app, Load(path), path) { ReadOnly = Arg.Get(ReadOnly, false) };
            Items.Add(d);
            app.active = d;
            return d;
        }

        public Document Add(object Template = null, object NewTemplate = null, object DocumentType = null, object Visible = null)
        {
            // A Template path that names no file gives a blank document here, where Word raises an
            // error.
            var d = Arg.Given(Template) && File.Exists(System.Convert.ToString(Template))
                ? new Document(app, Load(System.Convert.ToString(Template)), null)
                : new Document(app, new AW.Document(), null);
            Items.Add(d);
            app.active = d;
            return d;
        }

        internal void Closed(Document d) { Items.Remove(d); if (app.active == d) app.active = null; }
    }

    public interface _Document
    {
        void Close(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null);
    }

    public class Document : _Document
    {
        internal readonly AW.Document Inner;
        internal readonly ApplicationClass app;
        internal Story main;
        internal Range selection;
        private string fullName;
        private readonly Window window;
        private readonly Dictionary<AW.HeaderFooter, Story> hfStories = new Dictionary<AW.HeaderFooter, Story>();

        internal Document(ApplicationClass app, AW.Document inner, string path)
        {
            this.app = app; Inner = inner; fullName = path;
            main = new Story(this, inner);
            window = new Window(this);
        }

        internal Story StoryOf(AW.HeaderFooter hf)
        {
            if (!hfStories.TryGetValue(hf, out var s)) hfStories[hf] = s = new Story(this, hf);
            return s;
        }

        public Application Application => app;
        public string FullName => fullName ?? Name;
        /// <summary>
        /// Unsaved documents are named from their place in the list, so Document2 becomes Document1
        /// once the earlier document closes; Word keeps the name it gave at creation.
        /// </summary>
        public string Name => fullName != null ? System.IO.Path.GetFileName(fullName) : "Document" + (app.Documents.Items.IndexOf(this) + 1);
        public string Path => fullName != null ? System.IO.Path.GetDirectoryName(fullName) : "";
        public bool ReadOnly { get; internal set; }
        public bool Saved { get; set; } = true;
        public bool TrackRevisions { get; set; }

        public Range Content => new Range(main, 0, main.Length);

        public Range Range(object Start = null, object End = null) =>
            new Range(main, Arg.Get(Start, 0), Arg.Given(End) ? System.Convert.ToInt32(End) : main.Length);

        public Sections Sections => new Sections(this, () => Inner.Sections.ToArray().ToList());
        public Paragraphs Paragraphs => new Paragraphs(main, () => main.ParagraphsIn(0, main.Length));
        public Tables Tables => Content.Tables;
        public Fields Fields => Content.Fields;
        public Styles Styles => new Styles(this);
        public Bookmarks Bookmarks => new Bookmarks(this, Content);
        public Shapes Shapes => new Shapes(this);
        public InlineShapes InlineShapes => Content.InlineShapes;
        public Hyperlinks Hyperlinks => Content.Hyperlinks;
        public PageSetup PageSetup => new PageSetup(Inner.FirstSection);
        public Window ActiveWindow => window;
        public Windows Windows => new Windows(window);

        public void Activate() { app.active = this; }

        public void Save()
        {
            // Word shows a Save As prompt for a document that was never saved; this stub throws
            // instead.
            if (fullName == null) throw new InvalidOperationException("The document has not been saved yet; use SaveAs.");
            SaveAs(fullName);
        }

        public void SaveAs(object FileName = null, object FileFormat = null, object LockComments = null, object Password = null,
                           object AddToRecentFiles = null, object WritePassword = null, object ReadOnlyRecommended = null,
                           object EmbedTrueTypeFonts = null, object SaveNativePictureFormat = null, object SaveFormsData = null,
                           object SaveAsAOCELetter = null, object Encoding = null, object InsertLineBreaks = null,
                           object AllowSubstitutions = null, object LineEnding = null, object AddBiDiMarks = null)
        {
            var path = Arg.Given(FileName) ? System.IO.Path.GetFullPath(System.Convert.ToString(FileName)) : fullName;
            var fmt = Arg.Get(FileFormat, WdSaveFormat.wdFormatDocumentDefault);
            AW.SaveFormat sf;
            switch (fmt)
            {
                case WdSaveFormat.wdFormatText: sf = AW.SaveFormat.Text; break;
                case WdSaveFormat.wdFormatRTF: sf = AW.SaveFormat.Rtf; break;
                case WdSaveFormat.wdFormatHTML: sf = AW.SaveFormat.Html; break;
                case WdSaveFormat.wdFormatPDF: sf = AW.SaveFormat.Pdf; break;
                case WdSaveFormat.wdFormatDocument: sf = AW.SaveFormat.Doc; break;
                default: sf = AW.SaveFormat.Docx; break;
            }
            Inner.Save(path, sf);
            if (sf != AW.SaveFormat.Pdf) fullName = path;
            Saved = true;
        }

        /// <summary>
        /// Only FileName and FileFormat are passed on; passwords, encoding, compatibility mode and
        /// the other arguments are ignored in this stub, while Word applies them.
        /// </summary>
        public void SaveAs2(object FileName = null, object FileFormat = null, object LockComments = null, object Password = null,
                            object AddToRecentFiles = null, object WritePassword = null, object ReadOnlyRecommended = null,
                            object EmbedTrueTypeFonts = null, object SaveNativePictureFormat = null, object SaveFormsData = null,
                            object SaveAsAOCELetter = null, object Encoding = null, object InsertLineBreaks = null,
                            object AllowSubstitutions = null, object LineEnding = null, object AddBiDiMarks = null, object CompatibilityMode = null)
            => SaveAs(FileName, FileFormat);

        public void SaveAs2(object FileName, object FileFormat) => SaveAs(FileName, FileFormat);

        /// <summary>Brings a document in an older format up to the current one; documents here are always current.</summary>
        public void Convert() { }

        public void Close() => Close(null, null, null);

        public void Close(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null)
        {
            if (app.BeforeClose(this)) return;
            // Leaving SaveChanges out closes without saving here, where Word prompts the user;
            // wdPromptToSaveChanges also ends in no save, as does a read-only or never-saved
            // document, which Word would offer to save under a new name.
            var sc = SaveChanges is bool b ? (b ? WdSaveOptions.wdSaveChanges : WdSaveOptions.wdDoNotSaveChanges)
                : Arg.Get(SaveChanges, WdSaveOptions.wdDoNotSaveChanges);
            if (sc == WdSaveOptions.wdSaveChanges && fullName != null && !ReadOnly) Save();
            app.Documents.Closed(this);
        }

        /// <summary>Printing has no printer here: the document is laid out as a PDF beside the temporary files.</summary>
        public void PrintOut(object Background = null, object Append = null, object Range = null, object OutputFileName = null,
                             object From = null, object To = null, object Item = null, object Copies = null, object Pages = null,
                             object PageType = null, object PrintToFile = null, object Collate = null, object FileName = null)
        {
            var target = Arg.Given(OutputFileName) ? System.Convert.ToString(OutputFileName)
                : System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetFileNameWithoutExtension(Name) + ".print.pdf");
            Inner.Save(target, AW.SaveFormat.Pdf);
        }

        /// <summary>A new document listing the paragraphs that differ from the other file's.</summary>
        public void Compare(string Name, object AuthorName = null, object CompareTarget = null, object DetectFormatChanges = null,
                            object IgnoreAllComparisonWarnings = null, object AddToRecentFiles = null, object RemovePersonalInformation = null,
                            object RemoveDateAndTime = null)
        {
            // Word marks the differences as tracked revisions; this stub writes paragraphs found
            // only in the other file with a plus and those only here with a minus, set-wise, so
            // moved or repeated paragraphs show no difference.
            var other = Documents.Load(Name);
            var mine = main.ParagraphsIn(0, main.Length).Select(p => p.GetText().TrimEnd('\r', '\a')).ToList();
            var theirs = other.Descendants().OfType<AW.Paragraph>().Select(p => p.GetText().TrimEnd('\r', '\a')).ToList();
            var result = app.Documents.Add();
            var b = new AW.DocumentBuilder(result.Inner);
            foreach (var t in theirs.Except(mine)) b.Writeln("+ " + t);
            foreach (var t in mine.Except(theirs)) b.Writeln("- " + t);
            result.main.Invalidate();
        }

        public void Select() => selection = Content;
        /// <summary>
        /// Empty body in this stub; Word reverses the given number of actions.
        /// </summary>
        public void Undo(object Times = null) { }
    }

    public class Window
    {
        private readonly Document doc;
        internal Window(Document d) { doc = d; }
        public string Caption { get; set; } = "";
        public View View { get; } = new View();
        public bool Visible { get; set; } = true;
        public WdWindowState WindowState { get; set; }
        public Selection Selection => new Selection(doc);
        public void Activate() { if (doc != null) doc.app.active = doc; }
    }

    public class Windows : IEnumerable
    {
        private readonly Window w;
        internal Windows(Window w) { this.w = w; }
        public int Count => 1;
        /// <summary>
        /// Any index gives the one window here; Word raises an error for an index past its window
        /// count.
        /// </summary>
        public Window this[object Index] => w;
        public IEnumerator GetEnumerator() { yield return w; }
    }

    public class View
    {
        public WdViewType Type { get; set; } = WdViewType.wdPrintView;
    }

    public class Selection
    {
        private readonly Document doc;
        internal Selection(Document d) { doc = d; }
        /// <summary>
        /// When no range has been selected this covers the whole main text, so Text reads and
        /// replaces everything; in Word a newly opened document's selection is an insertion point
        /// at its start.
        /// </summary>
        public Range Range => doc?.selection ?? doc?.Content;
        public string Text { get => Range?.Text ?? ""; set { if (Range != null) Range.Text = value; } }
        public int Start { get => Range?.Start ?? 0; set { if (Range != null) Range.Start = value; } }
        public int End { get => Range?.End ?? 0; set { if (Range != null) Range.End = value; } }
        public void Collapse(object Direction = null) => Range?.Collapse(Direction);
    }

    // ---- sections, headers and footers, page setup ------------------------------------------

    public class Sections : IEnumerable
    {
        private readonly Document doc;
        private readonly Func<List<AW.Section>> list;
        internal Sections(Document d, Func<List<AW.Section>> l) { doc = d; list = l; }
        public int Count => list().Count;
        public Section First => this[1];
        public Section Last => this[Count];
        public Section this[int Index] => new Section(doc, list()[Index - 1]);
        /// <summary>A section break at the range (or at the end): what follows it forms the new section.</summary>
        public Section Add(object Range = null, object Start = null)
        {
            var r = Range as Range;
            AW.Section cur; AW.Node from = null;
            if (r != null)
            {
                var story = r.story;
                var para = story.ParagraphAt(r.start);
                if (r.start > story.ParagraphStart(para)) para = story.SplitParagraph(r.start);
                AW.Node top = para;
                while (top.parent != null && !(top.parent is AW.Body)) top = top.parent;
                cur = (AW.Section)top.GetAncestor(AW.NodeType.Section) ?? doc.Inner.LastSection;
                from = top;
            }
            else cur = doc.Inner.LastSection;
            var s = (AW.Section)cur.Clone(false);
            s.AppendChild(new AW.Body(doc.Inner));
            doc.Inner.InsertAfter(s, cur);
            if (from != null)
            {
                var moving = new List<AW.Node>();
                for (var n = from; n != null; n = n.NextSibling) moving.Add(n);
                foreach (var n in moving) s.Body.AppendChild(n);
            }
            cur.EnsureMinimum();
            s.EnsureMinimum();
            var st = Arg.Get(Start, WdSectionStart.wdSectionNewPage);
            var ns = new Section(doc, s);
            ns.PageSetup.SectionStart = st;
            doc.main.Invalidate();
            return ns;
        }
        public IEnumerator GetEnumerator() => list().Select(s => new Section(doc, s)).ToList().GetEnumerator();
    }

    public class Section
    {
        private readonly Document doc;
        internal readonly AW.Section inner;
        internal Section(Document d, AW.Section s) { doc = d; inner = s; }

        public PageSetup PageSetup => new PageSetup(inner);
        public HeadersFooters Headers => new HeadersFooters(doc, inner, true);
        public HeadersFooters Footers => new HeadersFooters(doc, inner, false);
        public int Index => doc.Inner.Sections.IndexOf(inner) + 1;

        public Range Range
        {
            get
            {
                var paras = inner.Body?.Descendants().OfType<AW.Paragraph>().ToList() ?? new List<AW.Paragraph>();
                if (paras.Count == 0) return new Range(doc.main, 0, 0);
                return new Range(doc.main, doc.main.ParagraphStart(paras[0]), doc.main.ParagraphEnd(paras[paras.Count - 1]));
            }
        }
    }

    public class HeadersFooters : IEnumerable
    {
        private readonly Document doc;
        private readonly AW.Section section;
        private readonly bool header;
        internal HeadersFooters(Document d, AW.Section s, bool h) { doc = d; section = s; header = h; }
        public HeaderFooter this[WdHeaderFooterIndex Index] => new HeaderFooter(doc, section, header, Index);
        public int Count => 3;
        public IEnumerator GetEnumerator()
        {
            yield return this[WdHeaderFooterIndex.wdHeaderFooterPrimary];
            yield return this[WdHeaderFooterIndex.wdHeaderFooterFirstPage];
            yield return this[WdHeaderFooterIndex.wdHeaderFooterEvenPages];
        }
    }

    public class HeaderFooter
    {
        private readonly Document doc;
        private readonly AW.Section section;
        private readonly AW.HeaderFooterType type;

        internal HeaderFooter(Document d, AW.Section s, bool header, WdHeaderFooterIndex index)
        {
            doc = d; section = s;
            type = header
                ? (index == WdHeaderFooterIndex.wdHeaderFooterFirstPage ? AW.HeaderFooterType.HeaderFirst : index == WdHeaderFooterIndex.wdHeaderFooterEvenPages ? AW.HeaderFooterType.HeaderEven : AW.HeaderFooterType.HeaderPrimary)
                : (index == WdHeaderFooterIndex.wdHeaderFooterFirstPage ? AW.HeaderFooterType.FooterFirst : index == WdHeaderFooterIndex.wdHeaderFooterEvenPages ? AW.HeaderFooterType.FooterEven : AW.HeaderFooterType.FooterPrimary);
        }

        private AW.HeaderFooter Node(bool create)
        {
            var hf = section.children.OfType<AW.HeaderFooter>().FirstOrDefault(h => h.HeaderFooterType == type);
            if (hf == null && create)
            {
                hf = new AW.HeaderFooter(doc.Inner, type);
                hf.EnsureMinimum();
                section.AppendChild(hf);
            }
            return hf;
        }

        public bool Exists
        {
            get => Node(false) != null;
            set { if (value) Node(true); else Node(false)?.Remove(); }
        }

        /// <summary>A section without its own header or footer shows the previous section's.</summary>
        public bool LinkToPrevious
        {
            get => Node(false) == null && section.PreviousSibling != null;
            set
            {
                if (value) Node(false)?.Remove();
                else if (Node(false) == null)
                {
                    var prev = (section.PreviousSibling as AW.Section)?.children.OfType<AW.HeaderFooter>().FirstOrDefault(h => h.HeaderFooterType == type);
                    if (prev != null) section.AppendChild(prev.Clone(true)); else Node(true);
                }
            }
        }

        public Range Range
        {
            get
            {
                var story = doc.StoryOf(Node(true));
                return new Range(story, 0, Math.Max(0, story.Length - 1));
            }
        }

        public Shapes Shapes => new Shapes(doc);
        public int Index => (int)type;
        public PageNumbers PageNumbers => new PageNumbers(section);
    }

    public class PageNumbers
    {
        private readonly AW.Section section;
        internal PageNumbers(AW.Section s) { section = s; }
        public bool RestartNumberingAtSection
        {
            get => section.PageSetup.RestartPageNumbering;
            set => section.PageSetup.RestartPageNumbering = value;
        }
        /// <summary>
        /// Only restart or not is kept: a StartingNumber of 5 turns restarting on and reads back as
        /// 1, where Word keeps the number itself.
        /// </summary>
        public int StartingNumber { get => RestartNumberingAtSection ? 1 : 0; set => RestartNumberingAtSection = value > 0; }
    }

    public class PageSetup
    {
        private readonly AW.Section section;
        internal PageSetup(AW.Section s) { section = s; }
        private AW.PageSetup P => section.PageSetup;

        public float LeftMargin { get => (float)P.LeftMargin; set => P.LeftMargin = value; }
        public float RightMargin { get => (float)P.RightMargin; set => P.RightMargin = value; }
        public float TopMargin { get => (float)P.TopMargin; set => P.TopMargin = value; }
        public float BottomMargin { get => (float)P.BottomMargin; set => P.BottomMargin = value; }
        public float PageWidth { get => (float)P.PageWidth; set => P.PageWidth = value; }
        public float PageHeight { get => (float)P.PageHeight; set => P.PageHeight = value; }
        public int DifferentFirstPageHeaderFooter { get => Arg.Bool(P.DifferentFirstPageHeaderFooter); set => P.DifferentFirstPageHeaderFooter = value != 0; }
        public int OddAndEvenPagesHeaderFooter { get => Arg.Bool(P.OddAndEvenPagesHeaderFooter); set => P.OddAndEvenPagesHeaderFooter = value != 0; }
        public int SuppressEndnotes { get => Arg.Bool(P.SuppressEndnotes); set => P.SuppressEndnotes = value != 0; }
        public WdSectionStart SectionStart
        {
            get => P.SectionStart == AW.SectionStart.Continuous ? WdSectionStart.wdSectionContinuous
                : P.SectionStart == AW.SectionStart.EvenPage ? WdSectionStart.wdSectionEvenPage
                : P.SectionStart == AW.SectionStart.OddPage ? WdSectionStart.wdSectionOddPage
                : P.SectionStart == AW.SectionStart.NewColumn ? WdSectionStart.wdSectionNewColumn : WdSectionStart.wdSectionNewPage;
            set => P.SectionStart = value == WdSectionStart.wdSectionContinuous ? AW.SectionStart.Continuous
                : value == WdSectionStart.wdSectionEvenPage ? AW.SectionStart.EvenPage
                : value == WdSectionStart.wdSectionOddPage ? AW.SectionStart.OddPage
                : value == WdSectionStart.wdSectionNewColumn ? AW.SectionStart.NewColumn : AW.SectionStart.NewPage;
        }
        public WdOrientation Orientation
        {
            get => P.PageWidth > P.PageHeight ? WdOrientation.wdOrientLandscape : WdOrientation.wdOrientPortrait;
            set
            {
                bool landscape = P.PageWidth > P.PageHeight;
                if ((value == WdOrientation.wdOrientLandscape) != landscape) { var w = P.PageWidth; P.PageWidth = P.PageHeight; P.PageHeight = w; }
            }
        }
        public WdPaperSize PaperSize
        {
            get
            {
                double w = Math.Min(P.PageWidth, P.PageHeight), h = Math.Max(P.PageWidth, P.PageHeight);
                // Only Letter, Legal and A4 are recognised, within two points; any other size,
                // such as A5, reads as custom, and setting custom changes nothing, where Word
                // knows many more sizes.
                if (Math.Abs(w - 612) < 2 && Math.Abs(h - 792) < 2) return WdPaperSize.wdPaperLetter;
                if (Math.Abs(w - 612) < 2 && Math.Abs(h - 1008) < 2) return WdPaperSize.wdPaperLegal;
                if (Math.Abs(w - 595.3) < 2 && Math.Abs(h - 841.9) < 2) return WdPaperSize.wdPaperA4;
                return WdPaperSize.wdPaperCustom;
            }
            set
            {
                bool landscape = P.PageWidth > P.PageHeight;
                double w = 612, h = 792;
                if (value == WdPaperSize.wdPaperLegal) h = 1008;
                else if (value == WdPaperSize.wdPaperA4) { w = 595.3; h = 841.9; }
                else if (value == WdPaperSize.wdPaperCustom) return;
                P.PageWidth = landscape ? h : w; P.PageHeight = landscape ? w : h;
            }
        }

        // Settings this stand-in keeps on the object only.
        public float HeaderDistance { get; set; } = 36;
        /// <summary>
        /// PageSetup is built afresh on each access, so values set on these properties are lost by
        /// the next access; Word stores them in the section.
        /// </summary>
        public float FooterDistance { get; set; } = 36;
        public float Gutter { get; set; }
        public int GutterPos { get; set; }
        public int GutterStyle { get; set; }
        public int MirrorMargins { get; set; }
        public WdPaperTray FirstPageTray { get; set; }
        public WdPaperTray OtherPagesTray { get; set; }
    }

    // ---- styles, fields, bookmarks, links ---------------------------------------------------

    public class Styles : IEnumerable
    {
        private readonly Document doc;
        internal Styles(Document d) { doc = d; }
        public int Count => doc.Inner.Styles.Count;
        public Style this[object Index]
        {
            get
            {
                AW.Style s = Index is string n ? doc.Inner.Styles[n] : doc.Inner.Styles[System.Convert.ToInt32(Index) - 1];
                if (s == null) throw new COMException("The requested member of the collection does not exist.");
                return new Style(doc, s);
            }
        }
        public Style Add(string Name, object Type = null)
        {
            var t = Arg.Get(Type, WdStyleType.wdStyleTypeParagraph);
            return new Style(doc, doc.Inner.Styles.Add(t == WdStyleType.wdStyleTypeCharacter ? AW.StyleType.Character : AW.StyleType.Paragraph, Name));
        }
        public IEnumerator GetEnumerator() => doc.Inner.Styles.Select(s => new Style(doc, s)).ToList().GetEnumerator();
    }

    public class Style
    {
        private readonly Document doc;
        internal readonly AW.Style inner;
        internal Style(Document d, AW.Style s) { doc = d; inner = s; }
        public string NameLocal { get => inner?.Name ?? "Normal"; set { if (inner != null) inner.Name = value; } }
        public WdStyleType Type => inner?.Type == AW.StyleType.Character ? WdStyleType.wdStyleTypeCharacter
            : inner?.Type == AW.StyleType.Table ? WdStyleType.wdStyleTypeTable : WdStyleType.wdStyleTypeParagraph;
        public bool BuiltIn => inner == null || inner.BuiltIn;
        /// <summary>A style is in use when a paragraph of the document has it.</summary>
        public bool InUse => inner != null && doc.Inner.Descendants().OfType<AW.Paragraph>().Any(p => p.ParagraphFormat.Style?.Name == inner.Name);
        public Font Font => new Font(inner?.Font);
        public ParagraphFormat ParagraphFormat => new ParagraphFormat(doc, inner?.ParagraphFormat);
        public object BaseStyle
        {
            get => inner?.BaseStyleName ?? "";
            set { if (inner != null) inner.BaseStyleName = value is Style s ? s.NameLocal : System.Convert.ToString(value); }
        }
        public override string ToString() => NameLocal;
    }

    public class Fields : IEnumerable
    {
        private readonly Story story;
        private readonly Func<List<AW.FieldStart>> list;
        internal Fields(Story s, Func<List<AW.FieldStart>> l) { story = s; list = l; }
        public int Count => list().Count;
        public Field this[int Index] => new Field(story, list()[Index - 1]);
        /// <summary>Updates page numbers; returns 0 (no field failed).</summary>
        public int Update()
        {
            foreach (var f in list()) f.GetField()?.Update();
            story.Invalidate();
            return 0;
        }
        public IEnumerator GetEnumerator() => list().Select(f => new Field(story, f)).ToList().GetEnumerator();
    }

    public class Field
    {
        private readonly Story story;
        private readonly AW.FieldStart start;
        internal Field(Story s, AW.FieldStart f) { story = s; start = f; }

        public WdFieldType Type
        {
            get
            {
                switch (start.FieldType)
                {
                    case AW.Fields.FieldType.FieldPage: return WdFieldType.wdFieldPage;
                    case AW.Fields.FieldType.FieldNumPages: return WdFieldType.wdFieldNumPages;
                    case AW.Fields.FieldType.FieldMergeField: return WdFieldType.wdFieldMergeField;
                    case AW.Fields.FieldType.FieldHyperlink: return WdFieldType.wdFieldHyperlink;
                    case AW.Fields.FieldType.FieldBarcode: return WdFieldType.wdFieldBarCode;
                    default: return WdFieldType.wdFieldEmpty;
                }
            }
        }

        /// <summary>The field's code: the runs between its start and its separator.</summary>
        public Range Code
        {
            get
            {
                var runs = new List<AW.Run>();
                for (var n = start.NextSibling; n != null && !(n is AW.FieldSeparator) && !(n is AW.FieldEnd); n = n.NextSibling)
                    if (n is AW.Run r && r.Text.Length > 0) runs.Add(r);
                var segs = story.Segs.Where(s => runs.Contains(s.Node)).ToList();
                if (segs.Count == 0) return new Range(story, 0, 0);
                return new Range(story, segs.First().Start, segs.Last().End);
            }
        }

        public Range Result
        {
            get
            {
                var runs = new List<AW.Run>();
                bool on = false;
                for (var n = start.NextSibling; n != null && !(n is AW.FieldEnd); n = n.NextSibling)
                {
                    if (n is AW.FieldSeparator) { on = true; continue; }
                    if (on && n is AW.Run r && r.Text.Length > 0) runs.Add(r);
                }
                var segs = story.Segs.Where(s => runs.Contains(s.Node)).ToList();
                if (segs.Count == 0) return new Range(story, 0, 0);
                return new Range(story, segs.First().Start, segs.Last().End);
            }
        }

        public bool Update() { start.GetField()?.Update(); story.Invalidate(); return true; }
        public void Delete() { start.GetField()?.Remove(); story.Invalidate(); }
        public void Unlink()
        {
            // The field's result stays as plain text.
            var f = start.GetField();
            if (f == null) return;
            var end = f.End;
            var codeNodes = new List<AW.Node>();
            bool inCode = true;
            for (var n = start.NextSibling; n != null && n != end; n = n.NextSibling)
            {
                if (n is AW.FieldSeparator) { inCode = false; codeNodes.Add(n); continue; }
                if (inCode) codeNodes.Add(n);
            }
            foreach (var n in codeNodes) n.Remove();
            start.Remove(); end?.Remove();
            story.Invalidate();
        }
    }

    public class Bookmarks : IEnumerable
    {
        private readonly Document doc;
        private readonly Range within;
        internal Bookmarks(Document d, Range r) { doc = d; within = r; }
        private List<AW.BookmarkStart> Starts() => doc.Inner.Descendants().OfType<AW.BookmarkStart>().ToList();
        public int Count => Starts().Count;
        public bool Exists(string Name) => Starts().Any(b => string.Equals(b.Name, Name, StringComparison.OrdinalIgnoreCase));
        public Bookmark this[object Index]
        {
            get
            {
                var s = Index is string n ? Starts().FirstOrDefault(b => string.Equals(b.Name, n, StringComparison.OrdinalIgnoreCase)) : Starts()[System.Convert.ToInt32(Index) - 1];
                if (s == null) throw new COMException("The requested member of the collection does not exist.");
                return new Bookmark(doc, s);
            }
        }
        public Bookmark Add(string Name, object Range = null)
        {
            var r = Range as Range ?? doc.Content;
            var story = r.story;
            // The marks go in at the range's ends, inside its paragraphs.
            story.RunsIn(r.start, r.end);
            var startPara = story.ParagraphAt(r.start);
            var endPara = story.ParagraphAt(Math.Max(r.start, r.end - 1));
            var bs = new AW.BookmarkStart(doc.Inner, Name);
            var be = new AW.BookmarkEnd(doc.Inner, Name);
            var first = story.Segs.FirstOrDefault(s => s.Kind == Story.Kind.Run && s.Start >= r.start && s.Para == startPara);
            if (first != null) first.Node.parent.InsertBefore(bs, first.Node); else startPara.PrependChild(bs);
            var last = story.Segs.LastOrDefault(s => s.Kind == Story.Kind.Run && s.End <= r.end && s.Para == endPara);
            if (last != null && r.end > r.start) last.Node.parent.InsertAfter(be, last.Node); else bs.parent.InsertAfter(be, bs);
            story.Invalidate();
            return new Bookmark(doc, bs);
        }
        public IEnumerator GetEnumerator() => Starts().Select(b => new Bookmark(doc, b)).ToList().GetEnumerator();
    }

    public class Bookmark
    {
        private readonly Document doc;
        private readonly AW.BookmarkStart start;
        internal Bookmark(Document d, AW.BookmarkStart s) { doc = d; start = s; }
        public string Name => start.Name;
        public Range Range
        {
            get
            {
                var story = doc.main;
                int s = PosOf(story, start), e = PosOf(story, start.Bookmark.BookmarkEnd);
                return new Range(story, s, Math.Max(s, e));
            }
        }
        private static int PosOf(Story story, AW.Node mark)
        {
            if (mark == null) return 0;
            // The position of the first text after the mark.
            for (var n = mark.NextPreOrder(story.Root); n != null; n = n.NextPreOrder(story.Root))
            {
                var seg = story.Segs.FirstOrDefault(x => x.Node == n);
                if (seg != null) return seg.Start;
            }
            return story.Length;
        }
        public void Delete() { start.Bookmark.Remove(); doc.main.Invalidate(); }
    }

    public class Hyperlinks : IEnumerable
    {
        private readonly Range range;
        internal Hyperlinks(Range r) { range = r; }
        private List<AW.FieldStart> Starts() => range.TopNodesIn().OfType<AW.FieldStart>().Where(f => f.FieldType == AW.Fields.FieldType.FieldHyperlink).ToList();
        public int Count => Starts().Count;
        public Hyperlink this[int Index] => new Hyperlink(range.story, Starts()[Index - 1]);

        public Hyperlink Add(object Anchor, object Address = null, object SubAddress = null, object ScreenTip = null,
                             object TextToDisplay = null, object Target = null)
        {
            var r = Anchor as Range ?? range;
            var story = r.story;
            var text = Arg.Given(TextToDisplay) ? System.Convert.ToString(TextToDisplay) : (r.Text.Length > 0 ? r.Text : System.Convert.ToString(Address));
            var url = Arg.Get(Address, "");
            var sub = Arg.Get(SubAddress, "");
            int s = r.start;
            story.Delete(r.start, r.end, r);
            var para = story.ParagraphAt(s);
            story.RunsIn(s, s);
            var after = story.Segs.FirstOrDefault(x => x.Kind == Story.Kind.Run && x.Start >= s && x.Para == para)?.Node;
            var nodes = new List<AW.Node>
            {
                new AW.FieldStart(story.Doc, AW.Fields.FieldType.FieldHyperlink),
                new AW.Run(story.Doc, sub.Length > 0 && url.Length == 0 ? $" HYPERLINK \\l \"{sub}\" " : $" HYPERLINK \"{url}\" "),
                new AW.FieldSeparator(story.Doc, AW.Fields.FieldType.FieldHyperlink),
                new AW.Run(story.Doc, text),
                new AW.FieldEnd(story.Doc, AW.Fields.FieldType.FieldHyperlink)
            };
            foreach (var n in nodes)
            {
                if (after != null && after.parent != null) after.parent.InsertBefore(n, after); else para.AppendChild(n);
            }
            story.Invalidate();
            r.start = s; r.end = s + text.Length;
            return new Hyperlink(story, (AW.FieldStart)nodes[0]);
        }

        public IEnumerator GetEnumerator() => Starts().Select(f => new Hyperlink(range.story, f)).ToList().GetEnumerator();
    }

    public class Hyperlink
    {
        private readonly Story story;
        private readonly AW.FieldStart start;
        internal Hyperlink(Story s, AW.FieldStart f) { story = s; start = f; }
        public Range Range => new Field(story, start).Result;
        public string Address
        {
            get
            {
                var code = start.GetField()?.GetFieldCode() ?? "";
                var m = System.Text.RegularExpressions.Regex.Match(code, "HYPERLINK\\s+\"([^\"]*)\"");
                return m.Success ? m.Groups[1].Value : "";
            }
        }
        public string TextToDisplay => Range.Text;
    }
}
