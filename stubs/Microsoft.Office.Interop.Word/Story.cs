// Stand-in for Microsoft.Office.Interop.Word (Word automation): the character-position model that Word
// ranges work on, laid over the node tree of the Aspose.Words stand-in (which reads and writes the .docx).
// Each paragraph's text is followed by a paragraph mark "\r"; the last paragraph of a table cell is
// followed by an end-of-cell mark "\a" as well.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using AW = Aspose.Words;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Microsoft.Office.Interop.Word
{
    internal sealed class Story
    {
        internal enum Kind { Run, ParaMark, CellMark, Object }

        internal sealed class Seg
        {
            public Kind Kind;
            public AW.Node Node;          // the run, the paragraph (for its mark) or the object
            public AW.Paragraph Para;
            public int Start;
            public int Length;
            public int End => Start + Length;
        }

        internal readonly Document Owner;
        internal readonly AW.CompositeNode Root;   // the document (main story) or a header/footer
        private List<Seg> segs;
        private string text;
        private readonly List<WeakReference<Range>> ranges = new List<WeakReference<Range>>();

        internal Story(Document owner, AW.CompositeNode root) { Owner = owner; Root = root; }

        internal AW.Document Doc => Owner.Inner;

        internal void Track(Range r) => ranges.Add(new WeakReference<Range>(r));

        internal void Invalidate() { segs = null; text = null; }

        internal List<Seg> Segs { get { Build(); return segs; } }

        internal string Text { get { Build(); return text; } }

        internal int Length => Text.Length;

        private IEnumerable<AW.Paragraph> Paragraphs()
        {
            IEnumerable<AW.Node> blocks;
            if (Root is AW.Document d) blocks = d.Sections.ToArray().Where(s => s.Body != null).SelectMany(s => s.Body.children);
            else blocks = Root.children;
            foreach (var b in blocks)
            {
                if (b is AW.Paragraph p) yield return p;
                else if (b is AW.CompositeNode c) foreach (var x in c.Descendants().OfType<AW.Paragraph>()) yield return x;
            }
        }

        private void Build()
        {
            if (segs != null) return;
            segs = new List<Seg>();
            var sb = new StringBuilder();
            foreach (var p in Paragraphs())
            {
                foreach (var n in Inline(p))
                {
                    if (n is AW.Run r)
                    {
                        if (r.Text.Length == 0) continue;
                        segs.Add(new Seg { Kind = Kind.Run, Node = r, Para = p, Start = sb.Length, Length = r.Text.Length });
                        sb.Append(r.Text);
                    }
                    else if (n is AW.Drawing.Shape)
                    {
                        segs.Add(new Seg { Kind = Kind.Object, Node = n, Para = p, Start = sb.Length, Length = 1 });
                        sb.Append('/');
                    }
                }
                segs.Add(new Seg { Kind = Kind.ParaMark, Node = p, Para = p, Start = sb.Length, Length = 1 });
                sb.Append('\r');
                if (p.IsEndOfCell)
                {
                    segs.Add(new Seg { Kind = Kind.CellMark, Node = p.parent, Para = p, Start = sb.Length, Length = 1 });
                    sb.Append('\a');
                }
            }
            text = sb.ToString();
        }

        private static IEnumerable<AW.Node> Inline(AW.CompositeNode c)
        {
            foreach (var n in c.children)
            {
                if (n is AW.Markup.SmartTag st) { foreach (var x in Inline(st)) yield return x; }
                else yield return n;
            }
        }

        internal Seg ParaMarkAtOrAfter(int pos) => Segs.FirstOrDefault(s => s.Kind == Kind.ParaMark && s.Start >= pos);

        internal AW.Paragraph ParagraphAt(int pos)
        {
            var s = Segs.FirstOrDefault(x => x.End > pos) ?? Segs.LastOrDefault();
            return s?.Para;
        }

        internal int ParagraphStart(AW.Paragraph p)
        {
            var first = Segs.FirstOrDefault(s => s.Para == p);
            return first?.Start ?? 0;
        }

        internal int ParagraphEnd(AW.Paragraph p)
        {
            var mark = Segs.FirstOrDefault(s => s.Kind == Kind.ParaMark && s.Node == p);
            return mark?.End ?? 0;
        }

        internal List<AW.Paragraph> ParagraphsIn(int start, int end)
        {
            var list = new List<AW.Paragraph>();
            foreach (var s in Segs)
            {
                if (s.Kind != Kind.ParaMark) continue;
                var ps = ParagraphStart((AW.Paragraph)s.Node);
                if (s.End > start && ps < Math.Max(end, start + 1)) list.Add((AW.Paragraph)s.Node);
            }
            if (list.Count == 0) { var p = ParagraphAt(start); if (p != null) list.Add(p); }
            return list;
        }

        // ---- editing ---------------------------------------------------------------------------

        private void Shift(int pos, int removed, int inserted, Range except)
        {
            foreach (var w in ranges.ToList())
            {
                if (!w.TryGetTarget(out var r)) { ranges.Remove(w); continue; }
                if (r == except) continue;
                r.start = Adjust(r.start, pos, removed, inserted);
                r.end = Math.Max(r.start, Adjust(r.end, pos, removed, inserted));
            }
        }

        private static int Adjust(int x, int pos, int removed, int inserted)
        {
            if (x <= pos) return x;
            if (x >= pos + removed) return x - removed + inserted;
            return pos;
        }

        /// <summary>Removes the characters from start to end; paragraph marks in between join paragraphs.</summary>
        internal void Delete(int start, int end, Range except = null)
        {
            if (end <= start) return;
            var hit = Segs.Where(s => s.End > start && s.Start < end).ToList();
            var joins = new List<AW.Paragraph>();
            foreach (var s in hit)
            {
                int a = Math.Max(start, s.Start) - s.Start, b = Math.Min(end, s.End) - s.Start;
                switch (s.Kind)
                {
                    case Kind.Run:
                        var r = (AW.Run)s.Node;
                        r.Text = r.Text.Substring(0, a) + r.Text.Substring(b);
                        if (r.Text.Length == 0) r.Remove();
                        break;
                    case Kind.Object:
                        s.Node.Remove();
                        break;
                    case Kind.ParaMark:
                        joins.Add((AW.Paragraph)s.Node);
                        break;
                }
            }
            foreach (var p in joins)
            {
                // A paragraph mark goes only where the next paragraph is its neighbour; the last mark of
                // a cell or of the document stays.
                var next = p.NextSibling as AW.Paragraph;
                if (next == null || p.parent == null) continue;
                foreach (var ch in next.children.ToList()) p.AppendChild(ch);
                next.Remove();
            }
            Invalidate();
            Shift(start, end - start, 0, except);
        }

        /// <summary>Where text goes at a position: the run and offset, or the paragraph to append to.</summary>
        private (AW.Run run, int offset, AW.Paragraph para, AW.Node before) Locate(int pos)
        {
            var list = Segs;
            var inRun = list.FirstOrDefault(s => s.Kind == Kind.Run && s.Start < pos && s.End > pos);
            if (inRun != null) return ((AW.Run)inRun.Node, pos - inRun.Start, inRun.Para, null);
            var endingRun = list.LastOrDefault(s => s.Kind == Kind.Run && s.End == pos);
            if (endingRun != null) return ((AW.Run)endingRun.Node, endingRun.Length, endingRun.Para, null);
            var at = list.FirstOrDefault(s => s.Start >= pos && s.Kind != Kind.CellMark) ?? list.LastOrDefault(s => s.Kind == Kind.ParaMark);
            if (at == null) return (null, 0, null, null);
            if (at.Kind == Kind.Run) return ((AW.Run)at.Node, 0, at.Para, null);
            if (at.Kind == Kind.Object) return (null, 0, at.Para, at.Node);
            return (null, 0, at.Para, null);
        }

        private static AW.Run NewRunLike(AW.Paragraph p, AW.Run like, string text)
        {
            var src = like ?? p.children.OfType<AW.Run>().LastOrDefault();
            W.RunProperties rPr = (W.RunProperties)src?.rPr?.CloneNode(true);
            if (rPr == null && p.pPr?.ParagraphMarkRunProperties != null)
                rPr = new W.RunProperties(p.pPr.ParagraphMarkRunProperties.ChildElements.Select(c => c.CloneNode(true)));
            return new AW.Run(p.Document, text) { rPr = rPr };
        }

        /// <summary>Puts text in at a position; "\r" starts a new paragraph. Returns the inserted length.</summary>
        internal int Insert(int pos, string s, Range except = null)
        {
            if (string.IsNullOrEmpty(s)) return 0;
            s = s.Replace("\r\n", "\r").Replace('\n', '\r').Replace("\a", "");
            if (s.Length == 0) return 0;
            int total = s.Length;
            int cur = pos;
            var parts = s.Split('\r');
            for (int i = 0; i < parts.Length; i++)
            {
                if (parts[i].Length > 0) InsertPlain(cur, parts[i]);
                cur += parts[i].Length;
                if (i < parts.Length - 1) { SplitParagraph(cur); cur += 1; }
            }
            Invalidate();
            Shift(pos, 0, total, except);
            return total;
        }

        private void InsertPlain(int pos, string s)
        {
            var (run, off, para, before) = Locate(pos);
            if (para == null) return;
            if (run != null)
            {
                run.Text = run.Text.Substring(0, off) + s + run.Text.Substring(off);
            }
            else
            {
                var nr = NewRunLike(para, null, s);
                if (before != null && before.parent != null) before.parent.InsertBefore(nr, before);
                else para.AppendChild(nr);
            }
            Invalidate();
        }

        /// <summary>Ends the paragraph at a position; what follows goes to a new paragraph after it.</summary>
        internal AW.Paragraph SplitParagraph(int pos)
        {
            var (run, off, para, before) = Locate(pos);
            if (para == null) return null;
            var np = (AW.Paragraph)para.Clone(false);
            para.parent.InsertAfter(np, para);
            AW.Node from = null;
            if (run != null)
            {
                if (off <= 0) from = TopLevel(run, para);
                else if (off < run.Text.Length)
                {
                    var tail = (AW.Run)run.Clone(false);
                    tail.Text = run.Text.Substring(off);
                    run.Text = run.Text.Substring(0, off);
                    run.parent.InsertAfter(tail, run);
                    from = TopLevel(tail, para);
                }
                else from = TopLevel(run, para)?.NextSibling;
            }
            else if (before != null) from = TopLevel(before, para);
            if (from != null)
            {
                var moving = new List<AW.Node>();
                for (var n = from; n != null; n = n.NextSibling) moving.Add(n);
                foreach (var n in moving) np.AppendChild(n);
            }
            Invalidate();
            return np;
        }

        private static AW.Node TopLevel(AW.Node n, AW.Paragraph p)
        {
            while (n != null && n.parent != p) n = n.parent;
            return n;
        }

        /// <summary>Cuts runs so that start and end fall on run boundaries; returns the runs in between.</summary>
        internal List<AW.Run> RunsIn(int start, int end)
        {
            Cut(start); Cut(end);
            return Segs.Where(s => s.Kind == Kind.Run && s.Start >= start && s.End <= end && s.Length > 0).Select(s => (AW.Run)s.Node).ToList();
        }

        private void Cut(int pos)
        {
            var s = Segs.FirstOrDefault(x => x.Kind == Kind.Run && x.Start < pos && x.End > pos);
            if (s == null) return;
            var r = (AW.Run)s.Node;
            int off = pos - s.Start;
            var tail = (AW.Run)r.Clone(false);
            tail.Text = r.Text.Substring(off);
            r.Text = r.Text.Substring(0, off);
            r.parent.InsertAfter(tail, r);
            Invalidate();
        }

        /// <summary>Puts whole blocks (paragraphs, tables) of another document in at a position.</summary>
        internal int InsertBlocks(int pos, IList<AW.Node> blocks, Range except = null)
        {
            if (blocks.Count == 0) return 0;
            int before = Length;
            var para = ParagraphAt(pos);
            if (para == null) return 0;
            AW.Paragraph target;
            if (pos <= ParagraphStart(para)) target = para;
            else target = SplitParagraph(pos);
            var importer = new AW.NodeImporter(blocks[0].Document, Doc, AW.ImportFormatMode.UseDestinationStyles);
            foreach (var b in blocks) target.parent.InsertBefore(importer.ImportNode(b, true), target);
            Invalidate();
            int added = Length - before;
            Shift(pos, 0, added, except);
            return added;
        }

        // ---- searching -------------------------------------------------------------------------

        /// <summary>Word's wildcard syntax as a regular expression.</summary>
        internal static string WildcardToRegex(string w)
        {
            var sb = new StringBuilder();
            for (int i = 0; i < w.Length; i++)
            {
                char c = w[i];
                switch (c)
                {
                    case '\\':
                        if (i + 1 < w.Length) sb.Append(Regex.Escape(w[++i].ToString()));
                        break;
                    case '*': sb.Append("[^\\r]*?"); break;
                    case '?': sb.Append('.'); break;
                    case '@': sb.Append('+'); break;
                    case '<': sb.Append(@"\b(?=\w)"); break;
                    case '>': sb.Append(@"\b(?<=\w)"); break;
                    case '[':
                        {
                            int j = w.IndexOf(']', i + 1);
                            if (j < 0) { sb.Append(@"\["); break; }
                            var inner = w.Substring(i + 1, j - i - 1);
                            if (inner.StartsWith("!")) inner = "^" + inner.Substring(1);
                            sb.Append('[').Append(inner.Replace("\\", "\\\\")).Append(']');
                            i = j;
                            break;
                        }
                    case '{':
                        {
                            int j = w.IndexOf('}', i + 1);
                            if (j < 0) { sb.Append(@"\{"); break; }
                            sb.Append('{').Append(w.Substring(i + 1, j - i - 1).Replace(';', ',')).Append('}');
                            i = j;
                            break;
                        }
                    case '(': case ')': case '|': sb.Append(c); break;
                    default: sb.Append(Regex.Escape(c.ToString())); break;
                }
            }
            return sb.ToString();
        }

        /// <summary>Plain find text: ^p is a paragraph mark, ^t a tab, ^l a line break, ^m a page break.</summary>
        internal static string PlainToRegex(string t, bool wholeWord)
        {
            var sb = new StringBuilder();
            for (int i = 0; i < t.Length; i++)
            {
                if (t[i] == '^' && i + 1 < t.Length)
                {
                    char k = t[i + 1];
                    // Only ^p, ^t, ^l, ^m and ^^ become characters here; any other code, such as
                    // ^# or ^?, is searched for literally, whereas Word reads ^# as any digit and
                    // ^? as any character.
                    string rep = k == 'p' ? "\r" : k == 't' ? "\t" : k == 'l' ? "\v" : k == 'm' ? "\f" : k == '^' ? "^" : null;
                    if (rep != null) { sb.Append(Regex.Escape(rep)); i++; continue; }
                }
                sb.Append(Regex.Escape(t[i].ToString()));
            }
            var rx = sb.ToString();
            return wholeWord ? @"(?<!\w)" + rx + @"(?!\w)" : rx;
        }
    }
}
