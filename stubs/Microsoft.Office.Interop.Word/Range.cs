// Stand-in for Microsoft.Office.Interop.Word (Word automation): ranges, find and replace, character and
// paragraph formatting. Written from the callers in 020 MinuteTraq; the text lives in the Aspose.Words
// stand-in's node tree (Story.cs keeps the character positions).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using AW = Aspose.Words;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Microsoft.Office.Interop.Word
{
    internal static class Arg
    {
        public static bool Given(object o) => o != null && !(o is Missing) && !(o is DBNull);
        public static T Get<T>(object o, T dflt)
        {
            if (!Given(o)) return dflt;
            try
            {
                if (typeof(T).IsEnum) return (T)Enum.ToObject(typeof(T), Convert.ToInt32(o));
                return (T)Convert.ChangeType(o, typeof(T));
            }
            catch (Exception) { return dflt; }
        }
        public static int Bool(bool b) => b ? -1 : 0;
        public static Color FromWd(WdColor c)
        {
            int v = (int)c;
            if (v < 0) return Color.Empty;
            return Color.FromArgb(v & 255, (v >> 8) & 255, (v >> 16) & 255);
        }
        public static WdColor ToWd(Color c) => c.IsEmpty ? WdColor.wdColorAutomatic : (WdColor)(c.R | (c.G << 8) | (c.B << 16));
    }

    public class Range
    {
        internal readonly Story story;
        internal int start, end;
        private Find find;

        internal Range(Story story, int start, int end)
        {
            this.story = story;
            int len = story.Length;
            this.start = Math.Max(0, Math.Min(start, len));
            this.end = Math.Max(this.start, Math.Min(end, len));
            story.Track(this);
        }

        public int Start
        {
            get => start;
            set { start = Math.Max(0, Math.Min(value, story.Length)); if (end < start) end = start; }
        }

        public int End
        {
            get => end;
            set { end = Math.Max(0, Math.Min(value, story.Length)); if (start > end) start = end; }
        }

        public Document Document => story.Owner;
        public object Parent => story.Owner;
        public Application Application => story.Owner.Application;

        public string Text
        {
            get
            {
                var t = story.Text;
                if (end <= start) return "";
                return t.Substring(start, Math.Min(end, t.Length) - start);
            }
            set
            {
                int s = start;
                story.Delete(start, end, this);
                start = s;
                int n = story.Insert(s, value ?? "", this);
                start = s; end = s + n;
            }
        }

        public Range Duplicate => new Range(story, start, end);

        public void SetRange(int Start, int End) { start = 0; end = story.Length; this.Start = Start; this.End = End; }

        public void Collapse(object Direction = null)
        {
            if (Arg.Get(Direction, WdCollapseDirection.wdCollapseStart) == WdCollapseDirection.wdCollapseEnd) start = end;
            else end = start;
        }

        public void InsertAfter(string Text)
        {
            int n = story.Insert(end, Text, this);
            end += n;
        }

        public void InsertBefore(string Text)
        {
            int n = story.Insert(start, Text, this);
            end += n;
        }

        public void InsertParagraphAfter() => InsertAfter("\r");
        public void InsertParagraph() => Text = "\r";

        public void InsertBreak(object Type = null)
        {
            var t = Arg.Get(Type, WdBreakType.wdPageBreak);
            // Section break types fall through to a form feed here, so no new section is made,
            // unlike Word, which starts a new section for wdSectionBreakNextPage or
            // wdSectionBreakContinuous.
            Text = t == WdBreakType.wdLineBreak ? "\v" : t == WdBreakType.wdColumnBreak ? "\u000e" : "\f";
            Collapse(WdCollapseDirection.wdCollapseEnd);
        }

        /// <summary>
        /// Unit is ignored, so Count always counts characters and the return value is the number of
        /// characters removed, whereas Word counts and returns in the unit given.
        /// </summary>
        public int Delete(object Unit = null, object Count = null)
        {
            if (end == start)
            {
                int c = Arg.Get(Count, 1);
                if (c > 0) end = Math.Min(story.Length, start + c); else start = Math.Max(0, start + c);
            }
            int len = end - start;
            int s = start;
            story.Delete(start, end, this);
            start = end = s;
            return len;
        }

        // ---- moving --------------------------------------------------------------------------

        private int ParagraphBoundary(int pos, int count)
        {
            var marks = story.Segs.Where(x => x.Kind == Story.Kind.ParaMark).Select(x => x.End).ToList();
            if (count > 0)
            {
                foreach (var m in marks) if (m > pos && --count == 0) return m;
                return story.Length;
            }
            var starts = new List<int> { 0 };
            starts.AddRange(marks);
            for (int i = starts.Count - 1; i >= 0; i--) if (starts[i] < pos && ++count == 0) return starts[i];
            return 0;
        }

        private int Moved(int pos, WdUnits unit, int count)
        {
            switch (unit)
            {
                case WdUnits.wdParagraph: return ParagraphBoundary(pos, count);
                case WdUnits.wdStory: return count > 0 ? story.Length : 0;
                case WdUnits.wdWord:
                    {
                        var t = story.Text;
                        int p = pos;
                        for (int i = 0; i < Math.Abs(count); i++)
                        {
                            if (count > 0) { while (p < t.Length && !char.IsWhiteSpace(t[p])) p++; while (p < t.Length && char.IsWhiteSpace(t[p]) && t[p] != '\r') p++; }
                            else { while (p > 0 && char.IsWhiteSpace(t[p - 1])) p--; while (p > 0 && !char.IsWhiteSpace(t[p - 1])) p--; }
                        }
                        return p;
                    }
                // Units other than paragraph, story and word, such as wdSentence, wdLine or
                // wdCell, move by single characters here, unlike Word.
                default: return Math.Max(0, Math.Min(story.Length, pos + count));
            }
        }

        /// <summary>
        /// This returns the requested count even when the move stops early at the story's edge,
        /// whereas Word returns the units actually moved; MoveStart and MoveEnd below do the same.
        /// </summary>
        public int Move(object Unit = null, object Count = null)
        {
            int c = Arg.Get(Count, 1);
            var u = Arg.Get(Unit, WdUnits.wdCharacter);
            int p = Moved(c > 0 ? end : start, u, c);
            start = end = p;
            return c;
        }

        public int MoveStart(object Unit = null, object Count = null)
        {
            int c = Arg.Get(Count, 1);
            Start = Moved(start, Arg.Get(Unit, WdUnits.wdCharacter), c);
            return c;
        }

        public int MoveEnd(object Unit = null, object Count = null)
        {
            int c = Arg.Get(Count, 1);
            End = Moved(end, Arg.Get(Unit, WdUnits.wdCharacter), c);
            return c;
        }

        /// <summary>
        /// Only the sign of Count is used, so the MoveUntil and MoveWhile methods run to a matching
        /// character or to the story's edge, whereas Word also stops after Count characters.
        /// </summary>
        private static bool Backward(object count) => Arg.Given(count) && Convert.ToInt64(count) < 0;

        public int MoveStartUntil(object Cset, object Count = null)
        {
            var set = Arg.Get(Cset, ""); var t = story.Text; int p = start, n = 0;
            if (Backward(Count)) { while (p > 0 && set.IndexOf(t[p - 1]) < 0) { p--; n--; } }
            else { while (p < t.Length && set.IndexOf(t[p]) < 0) { p++; n++; } }
            Start = p; return n;
        }

        public int MoveEndUntil(object Cset, object Count = null)
        {
            var set = Arg.Get(Cset, ""); var t = story.Text; int p = end, n = 0;
            if (Backward(Count)) { while (p > 0 && set.IndexOf(t[p - 1]) < 0) { p--; n--; } }
            else { while (p < t.Length && set.IndexOf(t[p]) < 0) { p++; n++; } }
            End = p; return n;
        }

        public int MoveStartWhile(object Cset, object Count = null)
        {
            var set = Arg.Get(Cset, ""); var t = story.Text; int p = start, n = 0;
            if (Backward(Count)) { while (p > 0 && set.IndexOf(t[p - 1]) >= 0) { p--; n--; } }
            else { while (p < t.Length && set.IndexOf(t[p]) >= 0) { p++; n++; } }
            Start = p; return n;
        }

        public void WholeStory() { start = 0; end = story.Length; }

        public void Select() { story.Owner.selection = Duplicate; }

        // ---- content -------------------------------------------------------------------------

        public Find Find => find ?? (find = new Find(this));
        public Font Font => new Font(this);
        public ParagraphFormat ParagraphFormat => new ParagraphFormat(story, () => story.ParagraphsIn(start, end));
        public Paragraphs Paragraphs => new Paragraphs(story, () => story.ParagraphsIn(start, end));
        public Characters Characters => new Characters(this);
        public Sections Sections => new Sections(story.Owner, () =>
        {
            var secs = story.ParagraphsIn(start, end).Select(p => p.GetAncestor(AW.NodeType.Section) as AW.Section).Where(s => s != null).Distinct().ToList();
            return secs.Count > 0 ? secs : story.Owner.Inner.Sections.ToArray().Take(1).ToList();
        });
        public Tables Tables => new Tables(this);
        public Fields Fields => new Fields(story, () => TopNodesIn().OfType<AW.FieldStart>().ToList());
        public Hyperlinks Hyperlinks => new Hyperlinks(this);
        public InlineShapes InlineShapes => new InlineShapes(this);
        public ShapeRange ShapeRange => new ShapeRange(TopNodesIn().OfType<AW.Drawing.Shape>().Select(s => new Shape(story.Owner, s)).ToList());
        public Bookmarks Bookmarks => new Bookmarks(story.Owner, this);

        internal IEnumerable<AW.Node> TopNodesIn()
        {
            foreach (var p in story.ParagraphsIn(start, end))
                foreach (var n in p.Descendants()) yield return n;
        }

        public int Bold
        {
            get => Font.Bold;
            set => Font.Bold = value;
        }

        public int Italic
        {
            get => Font.Italic;
            set => Font.Italic = value;
        }

        public object Style
        {
            get => story.ParagraphsIn(start, end).Select(p => (object)new Style(story.Owner, p.ParagraphFormat.Style)).FirstOrDefault();
            set
            {
                AW.Style s = value is Style ws ? ws.inner : story.Doc.Styles[Convert.ToString(value)];
                if (s == null) throw new ArgumentException("The style does not exist: " + value);
                foreach (var p in story.ParagraphsIn(start, end)) p.ParagraphFormat.Style = s;
            }
        }

        public object Information(WdInformation Type)
        {
            switch (Type)
            {
                case WdInformation.wdActiveEndPageNumber:
                case WdInformation.wdActiveEndAdjustedPageNumber:
                    {
                        var p = story.ParagraphAt(Math.Max(start, end - 1));
                        return p == null ? 1 : AW.PlainPdf.PageOf(story.Doc, p);
                    }
                case WdInformation.wdNumberOfPagesInDocument: return story.Doc.PageCount;
                case WdInformation.wdWithInTable: return story.ParagraphAt(start)?.GetAncestor(AW.NodeType.Cell) != null;
                // wdActiveEndSectionNumber and every other type not listed give 0 here, whereas
                // Word returns the section number for wdActiveEndSectionNumber.
                default: return 0;
            }
        }

        // ---- copy and paste ------------------------------------------------------------------

        internal static Fragment Clipboard;

        /// <summary>
        /// Copy keeps the content in a static field shared by every range in the process, not on
        /// the system clipboard as Word does, so other programs see nothing of it.
        /// </summary>
        public void Copy() { Clipboard = Fragment.From(this); }

        public void Cut() { Copy(); Delete(); }

        /// <summary>
        /// Type is ignored, so this pastes exactly as Paste does.
        /// </summary>
        public void PasteAndFormat(object Type) => Paste();

        public void Paste()
        {
            if (Clipboard == null) return;
            int s = start;
            story.Delete(start, end, this);
            start = end = s;
            int n = Clipboard.PasteInto(story, s, this);
            start = s; end = s + n;
        }


        public Range FormattedText
        {
            get => Duplicate;
            set { var f = Fragment.From(value); int s = start; story.Delete(start, end, this); int n = f.PasteInto(story, s, this); start = s; end = s + n; }
        }

        /// <summary>
        /// Range, ConfirmConversions, Link and Attachment are ignored and the whole file is
        /// inserted, whereas Word's Range argument can name a bookmark so that only that part is
        /// inserted.
        /// </summary>
        public void InsertFile(string FileName, object Range = null, object ConfirmConversions = null, object Link = null, object Attachment = null)
        {
            var src = Documents.Load(FileName);
            var blocks = src.Sections.ToArray().Where(x => x.Body != null).SelectMany(x => x.Body.children).ToList();
            int s = start;
            story.Delete(start, end, this);
            int n = story.InsertBlocks(s, blocks, this);
            start = s; end = s + n;
        }
    }

    /// <summary>Copied content: whole paragraphs and tables, or the runs of part of one paragraph.</summary>
    internal sealed class Fragment
    {
        private List<AW.Node> blocks = new List<AW.Node>();
        private List<AW.Run> runs;
        private string text;

        internal static Fragment From(Range r)
        {
            var f = new Fragment { text = r.Text };
            var paras = r.story.ParagraphsIn(r.start, r.end);
            if (paras.Count <= 1 && !r.Text.Contains("\r"))
            {
                f.runs = r.story.RunsIn(r.start, r.end).Select(x => (AW.Run)x.Clone(true)).ToList();
                return f;
            }
            // Whole paragraphs (and the tables they are in) are copied with their formatting.
            var seen = new HashSet<AW.Node>();
            foreach (var p in paras)
            {
                AW.Node top = p;
                while (top.parent != null && !(top.parent is AW.Body) && !(top.parent is AW.HeaderFooter)) top = top.parent;
                if (seen.Add(top)) f.blocks.Add(top.Clone(true));
            }
            return f;
        }

        internal int PasteInto(Story story, int pos, Range except)
        {
            if (runs != null)
            {
                int n = story.Insert(pos, string.Concat(runs.Select(x => x.Text)), except);
                // The pasted runs keep their own formatting.
                var target = story.RunsIn(pos, pos + n);
                int i = 0;
                foreach (var t in target)
                {
                    while (i < runs.Count && runs[i].Text.Length == 0) i++;
                    if (i < runs.Count && runs[i].rPr != null) t.rPr = (W.RunProperties)runs[i].rPr.CloneNode(true);
                    i++;
                }
                story.Invalidate();
                return n;
            }
            return story.InsertBlocks(pos, blocks, except);
        }
    }

    public class Find
    {
        private readonly Range range;
        internal Find(Range r) { range = r; }

        public string Text { get; set; } = "";
        public bool Forward { get; set; } = true;
        public bool MatchCase { get; set; }
        public bool MatchWholeWord { get; set; }
        public bool MatchWildcards { get; set; }
        public WdFindWrap Wrap { get; set; } = WdFindWrap.wdFindStop;
        public bool Format { get; set; }
        /// <summary>The style a formatting search looks for (a Style or its name).</summary>
        public object Style { get; set; }
        public Replacement Replacement { get; } = new Replacement();
        public bool Found { get; private set; }
        private int lastStart = -1, lastEnd = -1;

        public void ClearFormatting() { Style = null; }

        public bool Execute(object FindText = null, object MatchCase = null, object MatchWholeWord = null, object MatchWildcards = null,
                            object MatchSoundsLike = null, object MatchAllWordForms = null, object Forward = null, object Wrap = null,
                            object Format = null, object ReplaceWith = null, object Replace = null, object MatchKashida = null,
                            object MatchDiacritics = null, object MatchAlefHamza = null, object MatchControl = null)
        {
            if (Arg.Given(FindText)) Text = Convert.ToString(FindText);
            if (Arg.Given(MatchCase)) this.MatchCase = Convert.ToBoolean(MatchCase);
            if (Arg.Given(MatchWholeWord)) this.MatchWholeWord = Convert.ToBoolean(MatchWholeWord);
            if (Arg.Given(MatchWildcards)) this.MatchWildcards = Convert.ToBoolean(MatchWildcards);
            if (Arg.Given(Forward)) this.Forward = Convert.ToBoolean(Forward);
            if (Arg.Given(Wrap)) this.Wrap = (WdFindWrap)Convert.ToInt32(Wrap);
            if (Arg.Given(ReplaceWith)) Replacement.Text = Convert.ToString(ReplaceWith);
            var mode = WdReplace.wdReplaceNone;
            if (Arg.Given(Replace))
                mode = Replace is bool b ? (b ? WdReplace.wdReplaceOne : WdReplace.wdReplaceNone) : (WdReplace)Convert.ToInt32(Replace);

            // Style narrows only a search that has no text: when Text is given, the style is
            // ignored, unlike Word, which then matches only text in that style.
            if (this.Format && Style != null && string.IsNullOrEmpty(Text) && mode == WdReplace.wdReplaceNone)
            {
                // A search for formatting only: the next paragraph of the style (styles live on paragraphs here).
                string name = Style is Style ws ? ws.NameLocal : Convert.ToString(Style);
                int sFrom = range.start, sTo = range.end;
                if (sFrom == sTo) sTo = range.story.Length;
                else if (sFrom == lastStart && sTo == lastEnd) { sFrom = range.end; sTo = range.story.Length; }
                var hit = range.story.ParagraphsIn(sFrom, sTo).FirstOrDefault(p => (p.ParagraphFormat.Style?.Name ?? "Normal") == name
                    && range.story.ParagraphStart(p) >= sFrom);
                Found = hit != null;
                if (Found) { range.start = range.story.ParagraphStart(hit); range.end = range.story.ParagraphEnd(hit); lastStart = range.start; lastEnd = range.end; }
                return Found;
            }
            var pattern = this.MatchWildcards ? Story.WildcardToRegex(Text ?? "") : Story.PlainToRegex(Text ?? "", this.MatchWholeWord);
            var opts = this.MatchCase || this.MatchWildcards ? RegexOptions.None : RegexOptions.IgnoreCase;
            var rx = new Regex(pattern, opts | RegexOptions.Singleline);
            var story = range.story;

            int from = range.start, to = range.end;
            if (from == to) { if (this.Forward) to = story.Length; else from = 0; }
            else if (from == lastStart && to == lastEnd)
            {
                // The range is what the last search found: the search goes on past it.
                if (this.Forward) { from = range.end; to = story.Length; } else { from = 0; to = range.start; }
            }

            if (mode == WdReplace.wdReplaceNone)
            {
                var m = FindIn(rx, story.Text, from, to, this.Forward);
                // wdFindAsk acts like wdFindStop here, whereas Word asks the user whether to go on
                // searching.
                if (m == null && this.Wrap == WdFindWrap.wdFindContinue)
                    m = FindIn(rx, story.Text, 0, story.Length, this.Forward);
                Found = m != null;
                if (Found) { range.start = m.Index; range.end = m.Index + m.Length; lastStart = range.start; lastEnd = range.end; }
                return Found;
            }

            // Replacing one: the range ends on the replacement; replacing all: it stays on the text searched
            // (WordUtil merges field after field into the same range).
            bool any = false;
            int pos = from, searchedStart = from;
            while (true)
            {
                var m = FindIn(rx, story.Text, pos, to, true);
                if (m == null) break;
                var rep = ExpandReplacement(Replacement.Text ?? "", m);
                story.Delete(m.Index, m.Index + m.Length, range);
                int n = story.Insert(m.Index, rep, range);
                to += n - m.Length;
                range.start = m.Index; range.end = m.Index + n;
                pos = m.Index + n;
                any = true;
                if (mode == WdReplace.wdReplaceOne) break;
                if (m.Length == 0) pos++;
            }
            if (any && mode == WdReplace.wdReplaceAll) { range.start = searchedStart; range.end = to; }
            Found = any;
            return any;
        }

        private static Match FindIn(Regex rx, string text, int from, int to, bool forward)
        {
            to = Math.Min(to, text.Length);
            if (from > to) return null;
            var seg = text.Substring(0, to);
            if (forward)
            {
                var m = rx.Match(seg, from);
                return m.Success && m.Length > 0 ? m : null;
            }
            Match last = null;
            for (var m = rx.Match(seg, from); m.Success; m = m.NextMatch()) if (m.Length > 0) last = m;
            return last;
        }

        private string ExpandReplacement(string rep, Match m)
        {
            var sb = new System.Text.StringBuilder();
            for (int i = 0; i < rep.Length; i++)
            {
                if (rep[i] == '^' && i + 1 < rep.Length)
                {
                    char k = rep[i + 1];
                    if (k == 'p') { sb.Append('\r'); i++; continue; }
                    if (k == 't') { sb.Append('\t'); i++; continue; }
                    if (k == 'l') { sb.Append('\v'); i++; continue; }
                    if (k == '&') { sb.Append(m.Value); i++; continue; }
                }
                if (MatchWildcards && rep[i] == '\\' && i + 1 < rep.Length && char.IsDigit(rep[i + 1]))
                {
                    sb.Append(m.Groups[rep[i + 1] - '0'].Value); i++; continue;
                }
                sb.Append(rep[i]);
            }
            return sb.ToString();
        }
    }

    public class Replacement
    {
        public string Text { get; set; } = "";
        public int Length => (Text ?? "").Length;
        public void ClearFormatting() { }
    }

    public class Characters : IEnumerable
    {
        private readonly Range range;
        internal Characters(Range r) { range = r; }
        public int Count => range.end - range.start;
        public Range First => this[1];
        public Range Last => this[Count];
        /// <summary>
        /// The Range constructor clamps an index outside 1 to Count to the story, so index 0 gives
        /// the character before the range or an empty range, whereas Word raises an error.
        /// </summary>
        public Range this[int Index] => new Range(range.story, range.start + Index - 1, range.start + Index);
        public IEnumerator GetEnumerator()
        {
            for (int i = 1; i <= Count; i++) yield return this[i];
        }
    }

    /// <summary>Character formatting of a range (read from its first run, set on all its runs) or of a style.</summary>
    public class Font
    {
        private readonly Range range;
        private readonly AW.Font single;
        internal Font(Range r) { range = r; }
        internal Font(AW.Font f) { single = f; }

        private List<AW.Run> Runs() => range.story.RunsIn(range.start, Math.Max(range.end, range.start));

        private AW.Font First
        {
            get
            {
                if (range == null) return single;
                var seg = range.story.Segs.FirstOrDefault(s => s.Kind == Story.Kind.Run && s.End > range.start);
                return (seg?.Node as AW.Run)?.Font ?? range.story.Doc.Styles?.DefaultFont;
            }
        }

        private void Each(Action<AW.Font> a)
        {
            if (range == null) { if (single != null) a(single); return; }
            foreach (var r in Runs()) a(r.Font);
            range.story.Invalidate();
        }

        /// <summary>
        /// Each getter reads only the first run, so a range with mixed formatting gives that run's
        /// value, whereas Word returns wdUndefined, or an empty name, for mixed values.
        /// </summary>
        public string Name { get => First?.Name ?? ""; set => Each(f => f.Name = value); }
        public float Size { get => (float)(First?.Size ?? 12); set => Each(f => f.Size = value); }
        public int Bold { get => Arg.Bool(First?.Bold ?? false); set => Each(f => f.Bold = value != 0); }
        public int Italic { get => Arg.Bool(First?.Italic ?? false); set => Each(f => f.Italic = value != 0); }
        public int StrikeThrough { get => Arg.Bool(First?.StrikeThrough ?? false); set => Each(f => f.StrikeThrough = value != 0); }
        public WdUnderline Underline
        {
            get => (WdUnderline)(int)(First?.Underline ?? AW.Underline.None);
            set => Each(f => f.Underline = (AW.Underline)(int)value);
        }
        public WdColor Color { get => Arg.ToWd(First?.Color ?? System.Drawing.Color.Empty); set => Each(f => f.Color = Arg.FromWd(value)); }

        // Effects this stand-in keeps on the object only.
        public int AllCaps { get; set; }
        /// <summary>
        /// Range.Font builds a new Font on every access, so after range.Font.SmallCaps = -1 the
        /// next read of range.Font.SmallCaps gives 0 again.
        /// </summary>
        public int SmallCaps { get; set; }
        public int Hidden { get; set; }
        public int Subscript { get; set; }
        public int Superscript { get; set; }
        public int DoubleStrikeThrough { get; set; }
        public int Emboss { get; set; }
        public int Engrave { get; set; }
        public int Outline { get; set; }
        public int Shadow { get; set; }
        public WdAnimation Animation { get; set; }
        public float Kerning { get; set; }
        public int Position { get; set; }
        public int Scaling { get; set; } = 100;
        public float Spacing { get; set; }
        public WdColor UnderlineColor { get; set; } = WdColor.wdColorAutomatic;

        /// <summary>Takes away the direct character formatting.</summary>
        public void Reset()
        {
            if (range == null) { single?.ClearFormatting(); return; }
            foreach (var r in Runs()) r.rPr = null;
            range.story.Invalidate();
        }
    }

    public class ParagraphFormat
    {
        private readonly Story story;
        private readonly Func<List<AW.Paragraph>> paras;
        private readonly AW.ParagraphFormat single;
        private readonly Document doc;
        internal ParagraphFormat(Story s, Func<List<AW.Paragraph>> p) { story = s; paras = p; doc = s.Owner; }
        internal ParagraphFormat(Document d, AW.ParagraphFormat f) { doc = d; single = f; paras = () => new List<AW.Paragraph>(); }

        private AW.ParagraphFormat First => single ?? paras().FirstOrDefault()?.ParagraphFormat;
        private void Each(Action<AW.ParagraphFormat> a)
        {
            if (single != null) { a(single); return; }
            foreach (var p in paras()) a(p.ParagraphFormat);
        }

        public WdParagraphAlignment Alignment
        {
            get => (WdParagraphAlignment)(int)(First?.Alignment ?? AW.ParagraphAlignment.Left);
            set => Each(f => f.Alignment = value == WdParagraphAlignment.wdAlignParagraphCenter ? AW.ParagraphAlignment.Center
                : value == WdParagraphAlignment.wdAlignParagraphRight ? AW.ParagraphAlignment.Right
                : value == WdParagraphAlignment.wdAlignParagraphJustify ? AW.ParagraphAlignment.Justify : AW.ParagraphAlignment.Left);
        }
        public float LeftIndent { get => (float)(First?.LeftIndent ?? 0); set => Each(f => f.LeftIndent = value); }
        public float RightIndent { get => (float)(First?.RightIndent ?? 0); set => Each(f => f.RightIndent = value); }
        public float SpaceBefore { get => (float)(First?.SpaceBefore ?? 0); set => Each(f => f.SpaceBefore = value); }
        public float SpaceAfter { get => (float)(First?.SpaceAfter ?? 0); set => Each(f => f.SpaceAfter = value); }
        public float LineSpacing { get => (float)(First?.LineSpacing ?? 12); set => Each(f => f.LineSpacing = value); }
        public WdLineSpacing LineSpacingRule
        {
            // Single, 1.5-line and double spacing are all read back and stored as Multiple,
            // whereas Word returns wdLineSpaceSingle, wdLineSpace1pt5 or wdLineSpaceDouble.
            get => First?.LineSpacingRule == AW.LineSpacingRule.Exactly ? WdLineSpacing.wdLineSpaceExactly
                : First?.LineSpacingRule == AW.LineSpacingRule.AtLeast ? WdLineSpacing.wdLineSpaceAtLeast : WdLineSpacing.wdLineSpaceMultiple;
            set => Each(f => f.LineSpacingRule = value == WdLineSpacing.wdLineSpaceExactly ? AW.LineSpacingRule.Exactly
                : value == WdLineSpacing.wdLineSpaceAtLeast ? AW.LineSpacingRule.AtLeast : AW.LineSpacingRule.Multiple);
        }
        public int KeepWithNext { get => Arg.Bool(First?.KeepWithNext ?? false); set => Each(f => f.KeepWithNext = value != 0); }
        public int PageBreakBefore { get => Arg.Bool(First?.PageBreakBefore ?? false); set => Each(f => f.PageBreakBefore = value != 0); }
        public object Style
        {
            get => new Style(doc, First?.Style);
            set
            {
                var s = value is Style ws ? ws.inner : doc.Inner.Styles[Convert.ToString(value)];
                Each(f => f.Style = s);
            }
        }
        private Borders borders;
        private Shading shading;
        public Borders Borders => borders ?? (borders = new Borders((AW.Tables.Table)null));
        public Shading Shading => shading ?? (shading = new Shading(null));

        // Settings this stand-in keeps on the object only.
        public int AddSpaceBetweenFarEastAndAlpha { get; set; }
        public int AddSpaceBetweenFarEastAndDigit { get; set; }
        public int AutoAdjustRightIndent { get; set; }
        public WdBaselineAlignment BaseLineAlignment { get; set; } = WdBaselineAlignment.wdBaselineAlignAuto;
        public float CharacterUnitFirstLineIndent { get; set; }
        public float CharacterUnitLeftIndent { get; set; }
        public float CharacterUnitRightIndent { get; set; }
        public int DisableLineHeightGrid { get; set; }
        public float FirstLineIndent { get; set; }
        public int HalfWidthPunctuationOnTopOfLine { get; set; }
        public int HangingPunctuation { get; set; }
        public int Hyphenation { get; set; } = -1;
        public int KeepTogether { get; set; }
        public float LineUnitAfter { get; set; }
        public float LineUnitBefore { get; set; }
        public int NoLineNumber { get; set; }
        public WdOutlineLevel OutlineLevel { get; set; } = WdOutlineLevel.wdOutlineLevelBodyText;
        public WdReadingOrder ReadingOrder { get; set; } = WdReadingOrder.wdReadingOrderLtr;
        public int SpaceAfterAuto { get; set; }
        public int SpaceBeforeAuto { get; set; }
        public int WidowControl { get; set; } = -1;
        public int WordWrap { get; set; } = -1;
        public TabStops TabStops => new TabStops(paras);
    }

    public class TabStops
    {
        private readonly Func<List<AW.Paragraph>> paras;
        internal TabStops(Func<List<AW.Paragraph>> p) { paras = p; }
        public void Add(float Position, object Alignment = null, object Leader = null)
        {
            var a = Arg.Get(Alignment, WdTabAlignment.wdAlignTabLeft);
            var l = Arg.Get(Leader, WdTabLeader.wdTabLeaderSpaces);
            foreach (var p in paras())
                p.ParagraphFormat.TabStops.Add(Position,
                    a == WdTabAlignment.wdAlignTabRight ? AW.TabAlignment.Right : a == WdTabAlignment.wdAlignTabCenter ? AW.TabAlignment.Center
                    : a == WdTabAlignment.wdAlignTabDecimal ? AW.TabAlignment.Decimal : AW.TabAlignment.Left,
                    l == WdTabLeader.wdTabLeaderDots ? AW.TabLeader.Dots : AW.TabLeader.None);
        }
        public void ClearAll() { foreach (var p in paras()) p.ParagraphFormat.TabStops.Clear(); }
    }
}
