// Stand-in for Aspose.Words (third-party document library): ranges, find and replace with callbacks.
// Written from the callers in 011 TalraLix and 020 MinuteTraq: a match is looked for in the text of each
// paragraph (across its runs); the callback sees the run where the match starts and says whether to
// replace, skip or stop.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace Aspose.Words
{
    public enum ReplaceAction { Replace, Skip, Stop }

    public interface IReplacingCallback
    {
        ReplaceAction Replacing(ReplacingArgs args);
    }

    public class ReplacingArgs
    {
        internal ReplacingArgs(Match match, Node matchNode, int matchOffset, string replacement)
        {
            Match = match; MatchNode = matchNode; MatchOffset = matchOffset; Replacement = replacement;
        }
        public Match Match { get; }
        public Node MatchNode { get; }
        public int MatchOffset { get; }
        public string Replacement { get; set; }
        public int GroupIndex { get; set; }
        public string GroupName { get; set; }
    }

    public class Range
    {
        private readonly Node node;
        internal Range(Node node) { this.node = node; }

        public string Text => node.GetText();

        public BookmarkCollection Bookmarks => new BookmarkCollection(node);

        public Fields.FieldCollection Fields => new Fields.FieldCollection(node);

        public void Delete()
        {
            if (node is CompositeNode c && !(node is Document)) c.RemoveAllChildren();
            else if (node is Run r) r.Text = "";
        }

        /// <summary>Fields keep their last result; PAGE and NUMPAGES are filled in when the document is laid out.</summary>
        public void UpdateFields() { }


        public int Replace(string pattern, string replacement, bool isMatchCase, bool isMatchWholeWord)
        {
            if (string.IsNullOrEmpty(pattern)) return 0;
            var rx = Regex.Escape(pattern);
            if (isMatchWholeWord) rx = @"\b" + rx + @"\b";
            return Run(new Regex(rx, isMatchCase ? RegexOptions.None : RegexOptions.IgnoreCase), replacement, null, true);
        }

        public int Replace(Regex pattern, string replacement) => Run(pattern, replacement, null, true);

        public int Replace(Regex pattern, IReplacingCallback handler, bool isForward) => Run(pattern, "", handler, isForward);

        /// <summary>One piece of paragraph text: a run, with where its text starts in the paragraph string.</summary>
        private sealed class Piece
        {
            public Run Run;
            public int Start;
        }

        private IEnumerable<Paragraph> Paragraphs()
        {
            if (node is Paragraph p) return new[] { p };
            if (node is CompositeNode c) return c.Descendants().OfType<Paragraph>().Where(x => !(x.parent is Comment)).ToList();
            if (node.parent is Paragraph pp) return new[] { pp };
            var anc = node.GetAncestor(NodeType.Paragraph) as Paragraph;
            return anc == null ? new Paragraph[0] : new[] { anc };
        }

        private List<Piece> Pieces(Paragraph p, out string text)
        {
            var list = new List<Piece>();
            var sb = new StringBuilder();
            foreach (var r in Runs(p))
            {
                if (!(node is CompositeNode) && r != node) continue;
                list.Add(new Piece { Run = r, Start = sb.Length });
                sb.Append(r.Text);
            }
            text = sb.ToString();
            return list;
        }

        private static IEnumerable<Run> Runs(CompositeNode c)
        {
            foreach (var ch in c.children.ToList())
            {
                if (ch is Run r) yield return r;
                else if (ch is Markup.SmartTag st) foreach (var x in Runs(st)) yield return x;
            }
        }

        private bool Attached(Paragraph p)
        {
            var root = node is CompositeNode ? node : node.parent;
            return root != null && p.IsUnder(root);
        }

        private int Run(Regex rx, string replacement, IReplacingCallback handler, bool forward)
        {
            int count = 0;
            var paras = Paragraphs().ToList();
            if (!forward) paras.Reverse();
            foreach (var p in paras)
            {
                if (!Attached(p)) continue;
                if (forward)
                {
                    int pos = 0;
                    while (true)
                    {
                        if (!Attached(p)) break;
                        var pieces = Pieces(p, out var text);
                        if (pos > text.Length) break;
                        var m = rx.Match(text, pos);
                        if (!m.Success) break;
                        if (m.Length == 0) { pos = m.Index + 1; continue; }
                        var act = Handle(p, pieces, text, m, replacement, handler, out int newPos);
                        if (act == ReplaceAction.Stop) return count;
                        if (act == ReplaceAction.Replace) count++;
                        pos = newPos;
                    }
                }
                else
                {
                    Pieces(p, out var text0);
                    var matches = rx.Matches(text0).Cast<Match>().Where(x => x.Length > 0).Reverse().ToList();
                    foreach (var m0 in matches)
                    {
                        if (!Attached(p)) break;
                        var pieces = Pieces(p, out var text);
                        if (m0.Index + m0.Length > text.Length || text.Substring(m0.Index, m0.Length) != m0.Value) continue;
                        var m = rx.Match(text, m0.Index);
                        if (!m.Success || m.Index != m0.Index) continue;
                        var act = Handle(p, pieces, text, m, replacement, handler, out _);
                        if (act == ReplaceAction.Stop) return count;
                        if (act == ReplaceAction.Replace) count++;
                    }
                }
            }
            return count;
        }

        private ReplaceAction Handle(Paragraph p, List<Piece> pieces, string text, Match m, string replacement,
                                     IReplacingCallback handler, out int nextPos)
        {
            var first = pieces.Last(x => x.Start <= m.Index && (x.Start < m.Index + 1));
            first = pieces.LastOrDefault(x => x.Start <= m.Index && x.Start + x.Run.Text.Length > m.Index) ?? first;
            var args = new ReplacingArgs(m, first.Run, m.Index - first.Start, replacement);
            var act = ReplaceAction.Replace;
            if (handler != null) act = handler.Replacing(args);
            if (act != ReplaceAction.Replace)
            {
                // The callback may have changed the paragraph: go on after the match, shifted by the change.
                int delta = 0;
                if (Attached(p)) { Pieces(p, out var now); delta = now.Length - text.Length; }
                nextPos = Math.Max(m.Index + 1, m.Index + m.Length + delta);
                return act;
            }
            // The callback may have changed the paragraph around the match: find the runs again.
            var cur = Pieces(p, out var curText);
            if (m.Index + m.Length > curText.Length || curText.Substring(m.Index, m.Length) != m.Value)
            {
                nextPos = m.Index + 1;
                return ReplaceAction.Skip;
            }
            var rep = args.Replacement ?? "";
            int start = m.Index, end = m.Index + m.Length;
            bool placed = false;
            foreach (var pc in cur)
            {
                int ps = pc.Start, pe = pc.Start + pc.Run.Text.Length;
                if (pe <= start || ps >= end) { if (pe == ps && ps == start && !placed) { } continue; }
                int a = Math.Max(start, ps) - ps, b = Math.Min(end, pe) - ps;
                var t = pc.Run.Text;
                if (!placed)
                {
                    pc.Run.Text = t.Substring(0, a) + rep + t.Substring(b);
                    placed = true;
                }
                else
                {
                    pc.Run.Text = t.Substring(0, a) + t.Substring(b);
                    if (pc.Run.Text.Length == 0) pc.Run.Remove();
                }
            }
            nextPos = start + rep.Length;
            return ReplaceAction.Replace;
        }
    }
}

namespace Aspose.Words.Fields
{
    public class FieldCollection : IEnumerable<Field>
    {
        private readonly Node node;
        internal FieldCollection(Node node) { this.node = node; }
        private List<Field> Items() =>
            node is CompositeNode c ? c.Descendants().OfType<FieldStart>().Select(s => new Field(s)).ToList() : new List<Field>();
        public int Count => Items().Count;
        public Field this[int index] => Items()[index];
        public IEnumerator<Field> GetEnumerator() => Items().GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }
}
