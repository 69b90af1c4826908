// Stand-in for Microsoft.Office.Interop.Word (Word automation): paragraphs, tables, rows, cells, borders,
// shading and pictures. Written from the callers in 020 MinuteTraq; the tables are the Aspose.Words
// stand-in's tables, saved as .docx by it.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using AW = Aspose.Words;
using AT = Aspose.Words.Tables;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Microsoft.Office.Interop.Word
{
    public class Paragraphs : IEnumerable
    {
        private readonly Story story;
        private readonly Func<List<AW.Paragraph>> list;
        internal Paragraphs(Story s, Func<List<AW.Paragraph>> l) { story = s; list = l; }
        public int Count => list().Count;
        public Paragraph First => Count > 0 ? this[1] : null;
        public Paragraph Last => Count > 0 ? this[Count] : null;
        public Paragraph this[int Index] => new Paragraph(story, list()[Index - 1]);

        public WdParagraphAlignment Alignment
        {
            get => First?.Alignment ?? WdParagraphAlignment.wdAlignParagraphLeft;
            set { foreach (var p in list()) new Paragraph(story, p).Alignment = value; }
        }

        /// <summary>A new paragraph after the last one (or before the range's start).</summary>
        public Paragraph Add(object Range = null)
        {
            var r = Range as Range;
            int pos = r != null ? r.start : story.ParagraphEnd(list().LastOrDefault() ?? story.ParagraphAt(story.Length)) - 1;
            story.Insert(Math.Max(0, pos), "\r");
            return new Paragraph(story, story.ParagraphAt(Math.Max(0, pos) + 1));
        }

        public IEnumerator GetEnumerator() => list().Select(p => new Paragraph(story, p)).ToList().GetEnumerator();
    }

    public class Paragraph
    {
        private readonly Story story;
        internal readonly AW.Paragraph inner;
        internal Paragraph(Story s, AW.Paragraph p) { story = s; inner = p; }

        public Range Range => new Range(story, story.ParagraphStart(inner), story.ParagraphEnd(inner));
        public ParagraphFormat Format => new ParagraphFormat(story, () => new List<AW.Paragraph> { inner });
        public WdParagraphAlignment Alignment
        {
            get => (WdParagraphAlignment)(int)inner.ParagraphFormat.Alignment;
            set => Format.Alignment = value;
        }
        public object Style { get => Format.Style; set => Format.Style = value; }
        public TabStops TabStops => new TabStops(() => new List<AW.Paragraph> { inner });
        /// <summary>
        /// Borders set through this object only change its own fields and never reach the document,
        /// unlike Word, where they draw borders around the paragraph.
        /// </summary>
        public Borders Borders => new Borders((AW.Tables.Table)null);
        /// <summary>
        /// With no cells behind it, shading set here is only stored on the object; Word shades the
        /// paragraph.
        /// </summary>
        public Shading Shading => new Shading(null);
        public float LeftIndent { get => Format.LeftIndent; set => Format.LeftIndent = value; }
        /// <summary>
        /// Count is ignored and the paragraph right after is returned; in Word, Count moves that
        /// many paragraphs on.
        /// </summary>
        public Paragraph Next(object Count = null)
        {
            var n = story.Segs.FirstOrDefault(s => s.Kind == Story.Kind.ParaMark && s.Start > story.ParagraphEnd(inner) - 1);
            return n == null ? null : new Paragraph(story, (AW.Paragraph)n.Node);
        }
        /// <summary>
        /// Count is ignored here too, unlike Word.
        /// </summary>
        public Paragraph Previous(object Count = null)
        {
            int st = story.ParagraphStart(inner);
            if (st == 0) return null;
            return new Paragraph(story, story.ParagraphAt(st - 1));
        }
    }

    public class Tables : IEnumerable
    {
        private readonly Range range;
        internal Tables(Range r) { range = r; }

        private List<AT.Table> List()
        {
            var list = new List<AT.Table>();
            foreach (var p in range.story.ParagraphsIn(range.start, range.end))
            {
                AW.Node n = p;
                AT.Table top = null;
                while (n != null) { if (n is AT.Table t) top = t; n = n.parent; }
                if (top != null && !list.Contains(top)) list.Add(top);
            }
            return list;
        }

        public int Count => List().Count;
        public Table this[int Index] => new Table(range.story, List()[Index - 1]);

        /// <summary>A table of empty cells in place of the range's text, before the paragraph the range is in.</summary>
        public Table Add(Range Range, int NumRows, int NumColumns, object DefaultTableBehavior = null, object AutoFitBehavior = null)
        {
            var story = Range.story;
            var doc = story.Doc;
            int s = Range.start;
            story.Delete(Range.start, Range.end, Range);
            var para = story.ParagraphAt(s);
            AW.Paragraph target = s <= story.ParagraphStart(para) ? para : story.SplitParagraph(s);
            var t = new AT.Table(doc);
            for (int r = 0; r < NumRows; r++)
            {
                var row = new AT.Row(doc);
                t.AppendChild(row);
                for (int c = 0; c < NumColumns; c++)
                {
                    var cell = new AT.Cell(doc);
                    row.AppendChild(cell);
                    var p = new AW.Paragraph(doc) { pPr = (W.ParagraphProperties)target.pPr?.CloneNode(true) };
                    if (p.pPr?.SectionProperties != null) p.pPr.SectionProperties = null;
                    cell.AppendChild(p);
                }
            }
            target.parent.InsertBefore(t, target);
            story.Invalidate();
            var table = new Table(story, t);
            if (Arg.Given(AutoFitBehavior)) table.AutoFitBehavior(Arg.Get(AutoFitBehavior, WdAutoFitBehavior.wdAutoFitContent));
            return table;
        }

        public IEnumerator GetEnumerator() => List().Select(t => new Table(range.story, t)).ToList().GetEnumerator();
    }

    public class Table
    {
        internal readonly Story story;
        internal readonly AT.Table inner;
        internal Table(Story s, AT.Table t) { story = s; inner = t; }

        public Cell Cell(int Row, int Column)
        {
            var r = inner.Rows[Row - 1] ?? throw new System.Runtime.InteropServices.COMException("The requested member of the collection does not exist.");
            var c = r.Cells[Column - 1] ?? throw new System.Runtime.InteropServices.COMException("The requested member of the collection does not exist.");
            return new Cell(story, c);
        }

        public Rows Rows => new Rows(this);
        public Columns Columns => new Columns(this);
        public Borders Borders => new Borders(inner);
        /// <summary>
        /// Table shading is only stored on this object and never written to the table, unlike Word.
        /// </summary>
        public Shading Shading => new Shading(null);
        public Range Range
        {
            get
            {
                var paras = inner.Descendants().OfType<AW.Paragraph>().ToList();
                if (paras.Count == 0) return new Range(story, 0, 0);
                return new Range(story, story.ParagraphStart(paras[0]), story.Segs.Where(x => paras.Contains(x.Para)).Max(x => x.End));
            }
        }

        public void AutoFitBehavior(WdAutoFitBehavior Behavior) =>
            inner.AutoFit(Behavior == WdAutoFitBehavior.wdAutoFitWindow ? AT.AutoFitBehavior.AutoFitToWindow
                : Behavior == WdAutoFitBehavior.wdAutoFitContent ? AT.AutoFitBehavior.AutoFitToContents : AT.AutoFitBehavior.FixedColumnWidths);

        /// <summary>
        /// Width type and width live on this wrapper, and each lookup such as Tables[1] makes a new
        /// one, so a fresh wrapper reads auto and 0 whatever the table holds; Word reads the
        /// table's own setting.
        /// </summary>
        private WdPreferredWidthType widthType = WdPreferredWidthType.wdPreferredWidthAuto;
        private float width;

        public WdPreferredWidthType PreferredWidthType
        {
            get => widthType;
            set { widthType = value; ApplyWidth(); }
        }

        public float PreferredWidth
        {
            get => width;
            set { width = value; ApplyWidth(); }
        }

        private void ApplyWidth()
        {
            inner.PreferredWidth = widthType == WdPreferredWidthType.wdPreferredWidthPercent ? AT.PreferredWidth.FromPercent(width)
                : widthType == WdPreferredWidthType.wdPreferredWidthPoints ? AT.PreferredWidth.FromPoints(width) : AT.PreferredWidth.Auto;
        }

        private void Pad(Action<AT.CellFormat> a) { foreach (var c in inner.Descendants().OfType<AT.Cell>()) a(c.CellFormat); }
        /// <summary>
        /// The padding getters likewise give only what was set through this wrapper (0 on a new
        /// one), not the cells' margins as in Word.
        /// </summary>
        private float pl, pr, pt, pb;
        public float LeftPadding { get => pl; set { pl = value; Pad(f => f.LeftPadding = value); } }
        public float RightPadding { get => pr; set { pr = value; Pad(f => f.RightPadding = value); } }
        public float TopPadding { get => pt; set { pt = value; Pad(f => f.TopPadding = value); } }
        public float BottomPadding { get => pb; set { pb = value; Pad(f => f.BottomPadding = value); } }

        public void Delete() { inner.Remove(); story.Invalidate(); }
        /// <summary>
        /// A style set here is only stored and not applied to the table, unlike Word.
        /// </summary>
        public object Style { get; set; }
    }

    public class Rows : IEnumerable
    {
        private readonly Table table;
        internal Rows(Table t) { table = t; }
        public int Count => table.inner.Rows.Count;
        public Row First => this[1];
        public Row Last => this[Count];
        public Row this[int Index] => new Row(table, table.inner.Rows[Index - 1]);

        public Row Add(object BeforeRow = null)
        {
            var template = (BeforeRow as Row)?.inner ?? table.inner.LastRow;
            var nr = (AT.Row)template.Clone(false);
            foreach (var c in template.Cells.ToArray())
            {
                var nc = (AT.Cell)c.Clone(false);
                var p = new AW.Paragraph(table.inner.Document) { pPr = (W.ParagraphProperties)c.FirstParagraph?.pPr?.CloneNode(true) };
                nc.AppendChild(p);
                nr.AppendChild(nc);
            }
            if (BeforeRow is Row b) table.inner.InsertBefore(nr, b.inner); else table.inner.AppendChild(nr);
            table.story.Invalidate();
            return new Row(table, nr);
        }

        /// <summary>
        /// Table.Rows builds a new Rows object on each access, so after Rows.Alignment is set to
        /// center a later read gives the default left; Word reads the table's alignment.
        /// </summary>
        private WdRowAlignment alignment;
        public WdRowAlignment Alignment
        {
            get => alignment;
            set
            {
                alignment = value;
                table.inner.Alignment = value == WdRowAlignment.wdAlignRowCenter ? AT.TableAlignment.Center
                    : value == WdRowAlignment.wdAlignRowRight ? AT.TableAlignment.Right : AT.TableAlignment.Left;
            }
        }

        /// <summary>
        /// Each new Rows object reads -1 whatever the rows hold, unlike Word, which reports the
        /// rows' state.
        /// </summary>
        private int allowBreak = -1;
        public int AllowBreakAcrossPages
        {
            get => allowBreak;
            set
            {
                allowBreak = value;
                foreach (var r in table.inner.Rows.ToArray())
                {
                    if (r.trPr == null) r.trPr = new W.TableRowProperties();
                    r.trPr.RemoveAllChildren<W.CantSplit>();
                    if (value == 0) r.trPr.Append(new W.CantSplit());
                }
            }
        }

        public Borders Borders => new Borders(table.inner);
        public Shading Shading => new Shading(() => table.inner.Descendants().OfType<AT.Cell>().ToList());
        public IEnumerator GetEnumerator() => table.inner.Rows.ToArray().Select(r => new Row(table, r)).ToList().GetEnumerator();
    }

    public class Row
    {
        private readonly Table table;
        internal readonly AT.Row inner;
        internal Row(Table t, AT.Row r) { table = t; inner = r; }
        public Cells Cells => new Cells(table.story, inner);
        public int Index => table.inner.Rows.IndexOf(inner) + 1;
        public Row Next => inner.NextSibling is AT.Row r ? new Row(table, r) : null;
        public Row Previous => inner.PreviousSibling is AT.Row r ? new Row(table, r) : null;
        public Shading Shading => new Shading(() => inner.Cells.ToArray().ToList());
        public Borders Borders => new Borders(inner.Cells.ToArray().ToList());
        public int HeadingFormat
        {
            get => inner.trPr?.GetFirstChild<W.TableHeader>() != null ? -1 : 0;
            set
            {
                if (inner.trPr == null) inner.trPr = new W.TableRowProperties();
                inner.trPr.RemoveAllChildren<W.TableHeader>();
                if (value != 0) inner.trPr.Append(new W.TableHeader());
            }
        }
        public Range Range
        {
            get
            {
                var story = table.story;
                var paras = inner.Descendants().OfType<AW.Paragraph>().ToList();
                if (paras.Count == 0) return new Range(story, 0, 0);
                return new Range(story, story.ParagraphStart(paras[0]), story.Segs.Where(x => paras.Contains(x.Para)).Max(x => x.End));
            }
        }
        public void Delete() { inner.Remove(); table.story.Invalidate(); }
    }

    public class Cells : IEnumerable
    {
        private readonly Story story;
        private readonly AT.Row row;
        internal Cells(Story s, AT.Row r) { story = s; row = r; }
        public int Count => row.Cells.Count;
        public Cell this[int Index] => new Cell(story, row.Cells[Index - 1]);
        public Shading Shading => new Shading(() => row.Cells.ToArray().ToList());
        /// <summary>Joins the row's cells into one.</summary>
        public void Merge()
        {
            var cells = row.Cells.ToArray();
            if (cells.Length > 1) new Cell(story, cells[0]).Merge(new Cell(story, cells[cells.Length - 1]));
        }
        public WdCellVerticalAlignment VerticalAlignment
        {
            // The getter always gives top, whatever the cells hold; Word reports their alignment.
            get => WdCellVerticalAlignment.wdCellAlignVerticalTop;
            set { foreach (var c in row.Cells.ToArray()) new Cell(story, c).VerticalAlignment = value; }
        }
        public IEnumerator GetEnumerator() => row.Cells.ToArray().Select(c => new Cell(story, c)).ToList().GetEnumerator();
    }

    public class Cell
    {
        private readonly Story story;
        internal readonly AT.Cell inner;
        internal Cell(Story s, AT.Cell c) { story = s; inner = c; }

        /// <summary>The cell's text, up to its last paragraph mark (the end-of-cell mark follows).</summary>
        public Range Range
        {
            get
            {
                inner.EnsureMinimum();
                story.Invalidate();
                var paras = inner.Descendants().OfType<AW.Paragraph>().ToList();
                int s = story.ParagraphStart(paras[0]);
                // Ending one before the last paragraph mark leaves out both that mark and the
                // end-of-cell mark, whereas Word's cell range takes in both, so its text ends with
                // "\r\a".
                int e = story.ParagraphEnd(paras[paras.Count - 1]) - 1;
                return new Range(story, s, Math.Max(s, e));
            }
        }

        public Shading Shading => new Shading(() => new List<AT.Cell> { inner });
        public Borders Borders => new Borders(new List<AT.Cell> { inner });
        public Cell Next
        {
            get
            {
                if (inner.NextSibling is AT.Cell c) return new Cell(story, c);
                return (inner.parent?.NextSibling as AT.Row)?.FirstCell is AT.Cell f ? new Cell(story, f) : null;
            }
        }
        public int RowIndex => (inner.ParentRow?.ParentTable?.Rows.IndexOf(inner.ParentRow) ?? -1) + 1;
        public int ColumnIndex => (inner.ParentRow?.Cells.IndexOf(inner) ?? -1) + 1;
        public float Width { get => (float)inner.CellFormat.Width; set => inner.CellFormat.Width = value; }
        private WdPreferredWidthType widthType = WdPreferredWidthType.wdPreferredWidthPoints;
        public WdPreferredWidthType PreferredWidthType
        {
            get => inner.CellFormat.PreferredWidth.Type == AT.PreferredWidthType.Percent ? WdPreferredWidthType.wdPreferredWidthPercent : widthType;
            set { widthType = value; PreferredWidth = PreferredWidth; }
        }
        public float PreferredWidth
        {
            get => (float)inner.CellFormat.PreferredWidth.Value;
            set => inner.CellFormat.PreferredWidth = widthType == WdPreferredWidthType.wdPreferredWidthPercent ? AT.PreferredWidth.FromPercent(value)
                : widthType == WdPreferredWidthType.wdPreferredWidthAuto ? AT.PreferredWidth.Auto : AT.PreferredWidth.FromPoints(value);
        }
        public WdCellVerticalAlignment VerticalAlignment
        {
            get => inner.CellFormat.VerticalAlignment == AT.CellVerticalAlignment.Center ? WdCellVerticalAlignment.wdCellAlignVerticalCenter
                : inner.CellFormat.VerticalAlignment == AT.CellVerticalAlignment.Bottom ? WdCellVerticalAlignment.wdCellAlignVerticalBottom : WdCellVerticalAlignment.wdCellAlignVerticalTop;
            set => inner.CellFormat.VerticalAlignment = value == WdCellVerticalAlignment.wdCellAlignVerticalCenter ? AT.CellVerticalAlignment.Center
                : value == WdCellVerticalAlignment.wdCellAlignVerticalBottom ? AT.CellVerticalAlignment.Bottom : AT.CellVerticalAlignment.Top;
        }
        /// <summary>
        /// Only cells to the right in this row are marked; if MergeTo is in another row it is never
        /// met and the rest of the row is merged, whereas Word merges the block of cells between
        /// the two.
        /// </summary>
        public void Merge(Cell MergeTo)
        {
            inner.CellFormat.HorizontalMerge = AT.CellMerge.First;
            for (var c = inner.NextSibling as AT.Cell; c != null; c = c.NextSibling as AT.Cell)
            {
                c.CellFormat.HorizontalMerge = AT.CellMerge.Previous;
                if (c == MergeTo.inner) break;
            }
            story.Invalidate();
        }
    }

    public class Columns : IEnumerable
    {
        private readonly Table table;
        internal Columns(Table t) { table = t; }
        public int Count => table.inner.FirstRow?.Cells.Count ?? 0;
        public Column First => this[1];
        public Column Last => this[Count];
        public Column this[int Index] => new Column(table, Index);
        public IEnumerator GetEnumerator()
        {
            for (int i = 1; i <= Count; i++) yield return this[i];
        }
    }

    public class Column
    {
        private readonly Table table;
        private readonly int index;
        internal Column(Table t, int i) { table = t; index = i; }
        private IEnumerable<AT.Cell> CellsOf() => table.inner.Rows.ToArray().Select(r => r.Cells[index - 1]).Where(c => c != null);
        public float Width
        {
            get => (float)(CellsOf().FirstOrDefault()?.CellFormat.Width ?? 0);
            set { foreach (var c in CellsOf()) c.CellFormat.Width = value; }
        }
        public float PreferredWidth
        {
            get => (float)(CellsOf().FirstOrDefault()?.CellFormat.PreferredWidth.Value ?? 0);
            // Widths always go in as points, whatever PreferredWidthType says; in Word a percent
            // type makes the value a percentage.
            set { foreach (var c in CellsOf()) c.CellFormat.PreferredWidth = AT.PreferredWidth.FromPoints(value); }
        }
        public WdPreferredWidthType PreferredWidthType { get; set; } = WdPreferredWidthType.wdPreferredWidthPoints;
        public Shading Shading => new Shading(() => CellsOf().ToList());
        public int Index => index;
        /// <summary>The column's cells take the width their content needs.</summary>
        public void AutoFit()
        {
            foreach (var c in CellsOf()) c.CellFormat.PreferredWidth = AT.PreferredWidth.Auto;
        }
    }

    /// <summary>Borders of a table, of some cells, or (for paragraphs) kept on the object.</summary>
    public class Borders : IEnumerable
    {
        private readonly AT.Table table;
        private readonly List<AT.Cell> cells;

        internal Borders(AT.Table t) { table = t; }
        internal Borders(AT.Row r) { table = r?.ParentTable; cells = r?.Cells.ToArray().ToList(); }
        internal Borders(List<AT.Cell> c) { cells = c; }

        private WdLineStyle inside = WdLineStyle.wdLineStyleSingle, outside = WdLineStyle.wdLineStyleSingle;
        private WdLineWidth insideWidth = WdLineWidth.wdLineWidth050pt, outsideWidth = WdLineWidth.wdLineWidth050pt;
        private WdColor insideColor = WdColor.wdColorAutomatic, outsideColor = WdColor.wdColorAutomatic;

        private static AW.LineStyle Ls(WdLineStyle s) =>
            s == WdLineStyle.wdLineStyleNone ? AW.LineStyle.None : s == WdLineStyle.wdLineStyleDouble ? AW.LineStyle.Double
            : s == WdLineStyle.wdLineStyleDot ? AW.LineStyle.Dot : AW.LineStyle.Single;

        private static double Pt(WdLineWidth w) => (int)w / 8.0;

        private void Apply()
        {
            var oc = Arg.FromWd(outsideColor); if (oc.IsEmpty) oc = System.Drawing.Color.Black;
            var ic = Arg.FromWd(insideColor); if (ic.IsEmpty) ic = System.Drawing.Color.Black;
            if (table != null && cells == null)
            {
                table.SetBorder(AW.BorderType.Top, Ls(outside), Pt(outsideWidth), oc, false);
                table.SetBorder(AW.BorderType.Left, Ls(outside), Pt(outsideWidth), oc, false);
                table.SetBorder(AW.BorderType.Bottom, Ls(outside), Pt(outsideWidth), oc, false);
                table.SetBorder(AW.BorderType.Right, Ls(outside), Pt(outsideWidth), oc, false);
                table.SetBorder(AW.BorderType.Horizontal, Ls(inside), Pt(insideWidth), ic, false);
                table.SetBorder(AW.BorderType.Vertical, Ls(inside), Pt(insideWidth), ic, false);
            }
            else if (cells != null)
            {
                // For cells, the outside style and colour go to every side of each cell, and the
                // inside settings and the widths are not used; Word keeps inside and outside
                // borders apart and applies the line width.
                foreach (var c in cells) { c.CellFormat.Borders.LineStyle = Ls(outside); c.CellFormat.Borders.Color = oc; }
            }
        }

        public WdLineStyle InsideLineStyle { get => inside; set { inside = value; Apply(); } }
        public WdLineStyle OutsideLineStyle { get => outside; set { outside = value; Apply(); } }
        public WdLineWidth InsideLineWidth { get => insideWidth; set { insideWidth = value; Apply(); } }
        public WdLineWidth OutsideLineWidth { get => outsideWidth; set { outsideWidth = value; Apply(); } }
        public WdColor InsideColor { get => insideColor; set { insideColor = value; Apply(); } }
        public WdColor OutsideColor { get => outsideColor; set { outsideColor = value; Apply(); } }
        /// <summary>
        /// Colour indexes are only stored and never drawn, unlike Word.
        /// </summary>
        public WdColorIndex OutsideColorIndex { get; set; }
        public WdColorIndex InsideColorIndex { get; set; }
        public int Enable { get => outside != WdLineStyle.wdLineStyleNone ? -1 : 0; set { outside = inside = value != 0 ? WdLineStyle.wdLineStyleSingle : WdLineStyle.wdLineStyleNone; Apply(); } }

        // Paragraph border settings kept on the object only.
        public int Shadow { get; set; }
        public int SurroundHeader { get; set; }
        public int SurroundFooter { get; set; }
        public int JoinBorders { get; set; }
        public int AlwaysInFront { get; set; }
        public int DistanceFromTop { get; set; }
        public int DistanceFromBottom { get; set; }
        public int DistanceFromLeft { get; set; }
        public int DistanceFromRight { get; set; }
        public WdBorderDistanceFrom DistanceFrom { get; set; }
        public bool EnableFirstPageInSection { get; set; } = true;
        public bool EnableOtherPagesInSection { get; set; } = true;

        public Border this[WdBorderType Index] => new Border(this, Index);
        public int Count => 4;
        public IEnumerator GetEnumerator()
        {
            yield return this[WdBorderType.wdBorderTop]; yield return this[WdBorderType.wdBorderLeft];
            yield return this[WdBorderType.wdBorderBottom]; yield return this[WdBorderType.wdBorderRight];
        }

        internal void SetOne(WdBorderType t, WdLineStyle s, WdLineWidth w, WdColor c)
        {
            var col = Arg.FromWd(c); if (col.IsEmpty) col = System.Drawing.Color.Black;
            var bt = t == WdBorderType.wdBorderTop ? AW.BorderType.Top : t == WdBorderType.wdBorderLeft ? AW.BorderType.Left
                : t == WdBorderType.wdBorderBottom ? AW.BorderType.Bottom : t == WdBorderType.wdBorderRight ? AW.BorderType.Right
                : t == WdBorderType.wdBorderHorizontal ? AW.BorderType.Horizontal : AW.BorderType.Vertical;
            if (table != null && cells == null) table.SetBorder(bt, Ls(s), Pt(w), col, false);
            else if (cells != null) foreach (var c2 in cells) { c2.CellFormat.Borders.LineStyle = Ls(s); c2.CellFormat.Borders.Color = col; }
        }
    }

    public class Border
    {
        private readonly Borders owner;
        private readonly WdBorderType type;
        private WdLineStyle style = WdLineStyle.wdLineStyleSingle;
        private WdLineWidth width = WdLineWidth.wdLineWidth050pt;
        private WdColor color = WdColor.wdColorAutomatic;
        internal Border(Borders o, WdBorderType t) { owner = o; type = t; }
        public WdLineStyle LineStyle { get => style; set { style = value; owner.SetOne(type, style, width, color); } }
        public WdLineWidth LineWidth { get => width; set { width = value; owner.SetOne(type, style, width, color); } }
        public WdColor Color { get => color; set { color = value; owner.SetOne(type, style, width, color); } }
        public bool Visible { get => style != WdLineStyle.wdLineStyleNone; set => LineStyle = value ? WdLineStyle.wdLineStyleSingle : WdLineStyle.wdLineStyleNone; }
    }

    public class Shading
    {
        private readonly Func<List<AT.Cell>> cells;
        internal Shading(Func<List<AT.Cell>> c) { cells = c; }
        private WdColor back = WdColor.wdColorAutomatic;
        public WdColor BackgroundPatternColor
        {
            get
            {
                var c = cells?.Invoke().FirstOrDefault();
                return c != null ? Arg.ToWd(c.CellFormat.Shading.BackgroundPatternColor) : back;
            }
            set
            {
                back = value;
                if (cells == null) return;
                foreach (var c in cells()) c.CellFormat.Shading.BackgroundPatternColor = Arg.FromWd(value);
            }
        }
        /// <summary>
        /// These shading settings are only stored and not written to the document, unlike Word.
        /// </summary>
        public WdColorIndex BackgroundPatternColorIndex { get; set; }
        public WdColor ForegroundPatternColor { get; set; } = WdColor.wdColorAutomatic;
        public WdColorIndex ForegroundPatternColorIndex { get; set; }
        public WdTextureIndex Texture { get; set; }
    }

    // ---- pictures ------------------------------------------------------------------------------

    public class InlineShapes : IEnumerable
    {
        private readonly Range range;
        internal InlineShapes(Range r) { range = r; }
        private List<AW.Drawing.Shape> List() => range.TopNodesIn().OfType<AW.Drawing.Shape>().Where(s => s.WrapType == AW.Drawing.WrapType.Inline).ToList();
        public int Count => List().Count;
        public InlineShape this[int Index] => new InlineShape(range.story, List()[Index - 1]);

        public InlineShape AddPicture(string FileName, object LinkToFile = null, object SaveWithDocument = null, object Range = null)
        {
            // LinkToFile and SaveWithDocument are ignored, so the picture is always embedded; a
            // range that is not collapsed keeps its text, whereas Word replaces it with the
            // picture.
            var r = Range as Range ?? range;
            var story = r.story;
            var b = new AW.DocumentBuilder(story.Doc);
            story.RunsIn(r.start, r.start);
            var seg = story.Segs.FirstOrDefault(x => x.Start >= r.start);
            if (seg?.Kind == Story.Kind.Run || seg?.Kind == Story.Kind.Object) b.MoveTo(seg.Node); else b.MoveTo(seg?.Para ?? story.ParagraphAt(r.start));
            var shape = b.InsertImage(File.ReadAllBytes(FileName), -1, -1);
            story.Invalidate();
            return new InlineShape(story, shape);
        }

        public IEnumerator GetEnumerator() => List().Select(s => new InlineShape(range.story, s)).ToList().GetEnumerator();
    }

    public class InlineShape
    {
        private readonly Story story;
        internal readonly AW.Drawing.Shape inner;
        internal InlineShape(Story s, AW.Drawing.Shape sh) { story = s; inner = sh; }
        public float Width { get => (float)inner.Width; set => inner.Width = value; }
        public float Height { get => (float)inner.Height; set => inner.Height = value; }
        public string AlternativeText { get => inner.AlternativeText; set => inner.AlternativeText = value; }
        /// <summary>
        /// Always reports a picture, unlike Word, which gives each inline shape's own type.
        /// </summary>
        public WdInlineShapeType Type => WdInlineShapeType.wdInlineShapePicture;
        public Range Range
        {
            get { var seg = story.Segs.FirstOrDefault(x => x.Node == inner); return seg == null ? new Range(story, 0, 0) : new Range(story, seg.Start, seg.End); }
        }
        public void Delete() { inner.Remove(); story.Invalidate(); }
    }

    public class Shapes : IEnumerable
    {
        private readonly Document doc;
        internal Shapes(Document d) { doc = d; }
        private List<AW.Drawing.Shape> List() => doc.Inner.Descendants().OfType<AW.Drawing.Shape>().Where(s => s.WrapType != AW.Drawing.WrapType.Inline).ToList();
        public int Count => List().Count;
        public Shape this[object Index] =>
            Index is string n ? new Shape(doc, List().First(s => s.Name == n)) : new Shape(doc, List()[Convert.ToInt32(Index) - 1]);

        /// <summary>A picture placed in front of the text at a position on the page (points).</summary>
        public Shape AddPicture(string FileName, object LinkToFile = null, object SaveWithDocument = null, object Left = null,
                                object Top = null, object Width = null, object Height = null, object Anchor = null)
        {
            // LinkToFile and SaveWithDocument are ignored here too, so the picture is always
            // embedded.
            var anchor = Anchor as Range ?? doc.Range(0, 0);
            var story = anchor.story;
            var b = new AW.DocumentBuilder(story.Doc);
            b.MoveTo(story.ParagraphAt(anchor.start));
            var shape = b.InsertImage(File.ReadAllBytes(FileName), AW.Drawing.RelativeHorizontalPosition.Column, Arg.Get(Left, 0.0),
                AW.Drawing.RelativeVerticalPosition.Paragraph, Arg.Get(Top, 0.0), Arg.Get(Width, -1.0), Arg.Get(Height, -1.0), AW.Drawing.WrapType.None);
            story.Invalidate();
            return new Shape(doc, shape);
        }

        public IEnumerator GetEnumerator() => List().Select(s => new Shape(doc, s)).ToList().GetEnumerator();
    }

    public class Shape
    {
        private readonly Document doc;
        internal readonly AW.Drawing.Shape inner;
        internal Shape(Document d, AW.Drawing.Shape s) { doc = d; inner = s; }
        public float Left { get => (float)inner.Left; set => inner.Left = value; }
        public float Top { get => (float)inner.Top; set => inner.Top = value; }
        public float Width { get => (float)inner.Width; set => inner.Width = value; }
        public float Height { get => (float)inner.Height; set => inner.Height = value; }
        public string AlternativeText { get => inner.AlternativeText; set => inner.AlternativeText = value; }
        public string Name { get => inner.Name; set => inner.Name = value; }
        /// <summary>
        /// A text box reports msoTextEffect here; Word gives msoTextBox for it and keeps
        /// msoTextEffect for WordArt.
        /// </summary>
        public Microsoft.Office.Core.MsoShapeType Type => inner.ShapeType == AW.Drawing.ShapeType.TextBox ? Microsoft.Office.Core.MsoShapeType.msoTextEffect : Microsoft.Office.Core.MsoShapeType.msoPicture;
        public Range Anchor
        {
            get
            {
                var p = inner.GetAncestor(AW.NodeType.Paragraph) as AW.Paragraph;
                if (p == null) return doc.Range(0, 0);
                int s = doc.main.ParagraphStart(p);
                return new Range(doc.main, s, doc.main.ParagraphEnd(p));
            }
        }
        public TextEffectFormat TextEffect => new TextEffectFormat(inner);
        public TextFrame TextFrame => new TextFrame(inner);
        public void Delete() { inner.Remove(); doc.main.Invalidate(); }

        /// <summary>
        /// Only width and height carry over, and the picked shape is held in one static field for
        /// all shapes; Word's PickUp and Apply carry formatting such as fill and line.
        /// </summary>
        private static Shape picked;
        public void PickUp() { picked = this; }
        /// <summary>Applies the size of the shape picked up last.</summary>
        public void Apply()
        {
            if (picked == null) return;
            inner.Width = picked.inner.Width; inner.Height = picked.inner.Height;
        }
    }

    public class TextEffectFormat
    {
        private readonly AW.Drawing.Shape shape;
        internal TextEffectFormat(AW.Drawing.Shape s) { shape = s; }
        /// <summary>
        /// The text here is the shape's alternative text, and font name and size are only stored,
        /// starting from fixed defaults; Word reads and sets the WordArt itself.
        /// </summary>
        public string Text { get => shape.AlternativeText; set => shape.AlternativeText = value; }
        public string FontName { get; set; } = "Arial";
        public float FontSize { get; set; } = 36;
    }

    public class TextFrame
    {
        private readonly AW.Drawing.Shape shape;
        internal TextFrame(AW.Drawing.Shape s) { shape = s; }
        /// <summary>
        /// HasText and Text use the shape's alternative text, unlike Word, where the frame's text
        /// is the content inside the shape and alternative text is separate.
        /// </summary>
        public bool HasText => !string.IsNullOrEmpty(shape.AlternativeText);
        public string Text { get => shape.AlternativeText; set => shape.AlternativeText = value; }

        /// <summary>The frame's text as a range of a document of its own (the shape keeps its text, not its formatting).</summary>
        public Range TextRange
        {
            get
            {
                // Each read builds a new document from the text, so edits to the returned range
                // never reach the shape, unlike Word's TextRange.
                var d = new AW.Document();
                new AW.DocumentBuilder(d).Write(shape.AlternativeText ?? "");
                var owner = new Document(new ApplicationClass(), d, null);
                var r = owner.Content;
                return new Range(owner.main, 0, Math.Max(0, owner.main.Length - 1));
            }
        }
    }

    public class ShapeRange : IEnumerable
    {
        private readonly List<Shape> list;
        internal ShapeRange(List<Shape> l) { list = l; }
        public int Count => list.Count;
        public Shape this[object Index] => list[Convert.ToInt32(Index) - 1];
        public void Delete() { foreach (var s in list) s.Delete(); }
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }
}
