// Stand-in for Aspose.Words (third-party document library): tables, rows, cells and their formatting.
// Written from the callers in 011 TalraLix and 020 MinuteTraq; properties are WordprocessingML (DocumentFormat.OpenXml).
using System;
using System.Drawing;
using System.Globalization;
using System.Linq;
using DocumentFormat.OpenXml;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Aspose.Words.Tables
{
    public enum PreferredWidthType { Auto, Percent, Points }
    public enum CellMerge { None, First, Previous }
    public enum AutoFitBehavior { AutoFitToContents, AutoFitToWindow, FixedColumnWidths }
    public enum TableAlignment { Left, Center, Right }
    public enum CellVerticalAlignment { Top, Center, Bottom }

    public sealed class PreferredWidth
    {
        private PreferredWidth(PreferredWidthType type, double value) { Type = type; Value = value; }
        public PreferredWidthType Type { get; }
        public double Value { get; }
        public static readonly PreferredWidth Auto = new PreferredWidth(PreferredWidthType.Auto, 0);
        public static PreferredWidth FromPercent(double percent) => new PreferredWidth(PreferredWidthType.Percent, percent);
        public static PreferredWidth FromPoints(double points) => new PreferredWidth(PreferredWidthType.Points, points);

        internal T To<T>() where T : W.TableWidthType, new()
        {
            var w = new T();
            if (Type == PreferredWidthType.Percent)
            {
                w.Type = W.TableWidthUnitValues.Pct; w.Width = ((int)Math.Round(Value * 50)).ToString(CultureInfo.InvariantCulture);
            }
            else if (Type == PreferredWidthType.Points && Value > 0)
            {
                w.Type = W.TableWidthUnitValues.Dxa; w.Width = Conv.Twips(Value).ToString(CultureInfo.InvariantCulture);
            }
            else { w.Type = W.TableWidthUnitValues.Auto; w.Width = "0"; }
            return w;
        }

        internal static PreferredWidth From(W.TableWidthType w)
        {
            if (w == null || w.Type == null) return Auto;
            double.TryParse(w.Width?.Value ?? "0", NumberStyles.Any, CultureInfo.InvariantCulture, out var v);
            if (w.Type.Value == W.TableWidthUnitValues.Pct) return FromPercent(v / 50.0);
            if (w.Type.Value == W.TableWidthUnitValues.Dxa) return FromPoints(v / 20.0);
            return Auto;
        }
    }

    public class TableCollection : TypedNodeCollection<Table>
    {
        internal TableCollection(CompositeNode owner) : base(owner, NodeType.Table, false) { }
    }

    public class RowCollection : TypedNodeCollection<Row>
    {
        internal RowCollection(CompositeNode owner) : base(owner, NodeType.Row, false) { }
    }

    public class CellCollection : TypedNodeCollection<Cell>
    {
        internal CellCollection(CompositeNode owner) : base(owner, NodeType.Cell, false) { }
    }

    public class Table : CompositeNode
    {
        internal W.TableProperties tblPr;
        internal W.TableGrid tblGrid;

        public Table(DocumentBase doc) : base(doc) { }
        public override NodeType NodeType => NodeType.Table;

        public RowCollection Rows => new RowCollection(this);
        public Row FirstRow => (Row)GetChild(NodeType.Row, 0, false);
        public Row LastRow => (Row)GetChild(NodeType.Row, -1, false);

        internal W.TableProperties P => tblPr ?? (tblPr = new W.TableProperties());

        internal override Node CloneSelf() => new Table(doc)
        {
            tblPr = (W.TableProperties)tblPr?.CloneNode(true), tblGrid = (W.TableGrid)tblGrid?.CloneNode(true)
        };

        public PreferredWidth PreferredWidth
        {
            get => PreferredWidth.From(tblPr?.TableWidth);
            set => P.TableWidth = (value ?? PreferredWidth.Auto).To<W.TableWidth>();
        }

        public TableAlignment Alignment
        {
            get
            {
                var j = tblPr?.TableJustification?.Val?.Value;
                return j == W.TableRowAlignmentValues.Center ? TableAlignment.Center
                    : j == W.TableRowAlignmentValues.Right ? TableAlignment.Right : TableAlignment.Left;
            }
            set
            {
                P.TableJustification = new W.TableJustification
                {
                    Val = value == TableAlignment.Center ? W.TableRowAlignmentValues.Center
                        : value == TableAlignment.Right ? W.TableRowAlignmentValues.Right : W.TableRowAlignmentValues.Left
                };
            }
        }

        public void AutoFit(AutoFitBehavior behavior)
        {
            P.TableLayout = new W.TableLayout
            {
                Type = behavior == AutoFitBehavior.FixedColumnWidths ? W.TableLayoutValues.Fixed : W.TableLayoutValues.Autofit
            };
            if (behavior == AutoFitBehavior.AutoFitToWindow) PreferredWidth = PreferredWidth.FromPercent(100);
        }

        public void SetBorders(LineStyle lineStyle, double lineWidth, Color color)
        {
            var b = new W.TableBorders(
                Border<W.TopBorder>(lineStyle, lineWidth, color), Border<W.LeftBorder>(lineStyle, lineWidth, color),
                Border<W.BottomBorder>(lineStyle, lineWidth, color), Border<W.RightBorder>(lineStyle, lineWidth, color),
                Border<W.InsideHorizontalBorder>(lineStyle, lineWidth, color), Border<W.InsideVerticalBorder>(lineStyle, lineWidth, color));
            P.TableBorders = b;
        }

        public void SetBorder(BorderType borderType, LineStyle lineStyle, double lineWidth, Color color, bool isOverrideCellBorders)
        {
            var b = P.TableBorders ?? (P.TableBorders = new W.TableBorders());
            switch (borderType)
            {
                case BorderType.Top: b.TopBorder = Border<W.TopBorder>(lineStyle, lineWidth, color); break;
                case BorderType.Left: b.LeftBorder = Border<W.LeftBorder>(lineStyle, lineWidth, color); break;
                case BorderType.Bottom: b.BottomBorder = Border<W.BottomBorder>(lineStyle, lineWidth, color); break;
                case BorderType.Right: b.RightBorder = Border<W.RightBorder>(lineStyle, lineWidth, color); break;
                case BorderType.Horizontal: b.InsideHorizontalBorder = Border<W.InsideHorizontalBorder>(lineStyle, lineWidth, color); break;
                case BorderType.Vertical: b.InsideVerticalBorder = Border<W.InsideVerticalBorder>(lineStyle, lineWidth, color); break;
            }
            if (isOverrideCellBorders)
                foreach (var c in Descendants().OfType<Cell>()) c.tcPr?.TableCellBorders?.Remove();
        }

        internal static T Border<T>(LineStyle style, double width, Color color) where T : W.BorderType, new()
        {
            var t = new T();
            t.Val = style == LineStyle.None ? W.BorderValues.None
                : style == LineStyle.Double ? W.BorderValues.Double
                : style == LineStyle.Dot ? W.BorderValues.Dotted
                : style == LineStyle.Dash ? W.BorderValues.Dashed
                : style == LineStyle.Thick ? W.BorderValues.Thick : W.BorderValues.Single;
            t.Size = (uint)Math.Max(2, Math.Round(width * 8));
            t.Space = 0;
            t.Color = Conv.Hex(color);
            return t;
        }

        public override string GetText() => base.GetText();
    }

    public class Row : CompositeNode
    {
        internal W.TableRowProperties trPr;
        internal W.TablePropertyExceptions tblPrEx;

        public Row(DocumentBase doc) : base(doc) { }
        public override NodeType NodeType => NodeType.Row;
        public CellCollection Cells => new CellCollection(this);
        public Cell FirstCell => (Cell)GetChild(NodeType.Cell, 0, false);
        public Cell LastCell => (Cell)GetChild(NodeType.Cell, -1, false);
        public Table ParentTable => parent as Table;
        internal override Node CloneSelf() => new Row(doc)
        {
            trPr = (W.TableRowProperties)trPr?.CloneNode(true), tblPrEx = (W.TablePropertyExceptions)tblPrEx?.CloneNode(true)
        };
        public override string GetText() => base.GetText() + "\a";
    }

    public class Cell : CompositeNode
    {
        internal W.TableCellProperties tcPr;

        public Cell(DocumentBase doc) : base(doc) { }
        public override NodeType NodeType => NodeType.Cell;
        public ParagraphCollection Paragraphs => new ParagraphCollection(this);
        public TableCollection Tables => new TableCollection(this);
        public Paragraph FirstParagraph => (Paragraph)GetChild(NodeType.Paragraph, 0, false);
        public Paragraph LastParagraph => (Paragraph)GetChild(NodeType.Paragraph, -1, false);
        public Row ParentRow => parent as Row;
        public bool IsFirstCell => parent != null && parent.FirstChild == this;
        public CellFormat CellFormat => new CellFormat(create => create ? (tcPr ?? (tcPr = new W.TableCellProperties())) : tcPr);
        internal override Node CloneSelf() => new Cell(doc) { tcPr = (W.TableCellProperties)tcPr?.CloneNode(true) };

        public void EnsureMinimum()
        {
            if (LastChild == null || LastChild.NodeType != NodeType.Paragraph) AppendChild(new Paragraph(Document));
        }
    }

    public class CellFormat
    {
        private readonly Func<bool, W.TableCellProperties> props;
        internal CellFormat(Func<bool, W.TableCellProperties> props) { this.props = props; }
        private W.TableCellProperties P => props(true);
        private W.TableCellProperties G => props(false);

        private W.TableCellMargin Mar => P.TableCellMargin ?? (P.TableCellMargin = new W.TableCellMargin());

        private static double Pts(W.TableWidthType w) =>
            w?.Width?.Value != null && double.TryParse(w.Width.Value, NumberStyles.Any, CultureInfo.InvariantCulture, out var v) ? v / 20.0 : 0;

        public double LeftPadding
        {
            get => Pts(G?.TableCellMargin?.LeftMargin);
            set => Mar.LeftMargin = new W.LeftMargin { Width = Conv.Twips(value).ToString(CultureInfo.InvariantCulture), Type = W.TableWidthUnitValues.Dxa };
        }
        public double RightPadding
        {
            get => Pts(G?.TableCellMargin?.RightMargin);
            set => Mar.RightMargin = new W.RightMargin { Width = Conv.Twips(value).ToString(CultureInfo.InvariantCulture), Type = W.TableWidthUnitValues.Dxa };
        }
        public double TopPadding
        {
            get => Pts(G?.TableCellMargin?.TopMargin);
            set => Mar.TopMargin = new W.TopMargin { Width = Conv.Twips(value).ToString(CultureInfo.InvariantCulture), Type = W.TableWidthUnitValues.Dxa };
        }
        public double BottomPadding
        {
            get => Pts(G?.TableCellMargin?.BottomMargin);
            set => Mar.BottomMargin = new W.BottomMargin { Width = Conv.Twips(value).ToString(CultureInfo.InvariantCulture), Type = W.TableWidthUnitValues.Dxa };
        }

        public double Width
        {
            get => G?.TableCellWidth?.Type?.Value == W.TableWidthUnitValues.Dxa ? Pts(G.TableCellWidth) : 0;
            set => P.TableCellWidth = new W.TableCellWidth { Width = Conv.Twips(value).ToString(CultureInfo.InvariantCulture), Type = W.TableWidthUnitValues.Dxa };
        }

        public PreferredWidth PreferredWidth
        {
            get => PreferredWidth.From(G?.TableCellWidth);
            set => P.TableCellWidth = (value ?? PreferredWidth.Auto).To<W.TableCellWidth>();
        }

        public CellVerticalAlignment VerticalAlignment
        {
            get
            {
                var v = G?.TableCellVerticalAlignment?.Val?.Value;
                return v == W.TableVerticalAlignmentValues.Center ? CellVerticalAlignment.Center
                    : v == W.TableVerticalAlignmentValues.Bottom ? CellVerticalAlignment.Bottom : CellVerticalAlignment.Top;
            }
            set => P.TableCellVerticalAlignment = new W.TableCellVerticalAlignment
            {
                Val = value == CellVerticalAlignment.Center ? W.TableVerticalAlignmentValues.Center
                    : value == CellVerticalAlignment.Bottom ? W.TableVerticalAlignmentValues.Bottom : W.TableVerticalAlignmentValues.Top
            };
        }

        public CellMerge HorizontalMerge
        {
            get
            {
                var m = G?.HorizontalMerge;
                if (m == null) return CellMerge.None;
                return m.Val?.Value == W.MergedCellValues.Restart ? CellMerge.First : CellMerge.Previous;
            }
            set
            {
                if (value == CellMerge.None) { if (G != null) G.HorizontalMerge = null; return; }
                P.HorizontalMerge = new W.HorizontalMerge { Val = value == CellMerge.First ? W.MergedCellValues.Restart : W.MergedCellValues.Continue };
            }
        }

        public bool FitText
        {
            get => G?.TableCellFitText != null;
            set { if (value) P.TableCellFitText = new W.TableCellFitText(); else if (G != null) G.TableCellFitText = null; }
        }

        public BorderCollection Borders => new BorderCollection(this, props);
        public Shading Shading => new Shading(create => create ? (OpenXmlCompositeElement)P : G);

        public void ClearFormatting() => G?.RemoveAllChildren();
    }

    public class BorderCollection
    {
        private readonly Func<bool, W.TableCellProperties> props;
        internal BorderCollection(CellFormat owner, Func<bool, W.TableCellProperties> props) { this.props = props; }
        private LineStyle style = LineStyle.Single;
        private Color color = Color.Black;

        private W.TableCellBorders B
        {
            get
            {
                var p = props(true);
                return p.TableCellBorders ?? (p.TableCellBorders = new W.TableCellBorders());
            }
        }

        private void Apply(LineStyle s, Color c)
        {
            var b = B;
            b.TopBorder = Table.Border<W.TopBorder>(s, 0.5, c);
            b.LeftBorder = Table.Border<W.LeftBorder>(s, 0.5, c);
            b.BottomBorder = Table.Border<W.BottomBorder>(s, 0.5, c);
            b.RightBorder = Table.Border<W.RightBorder>(s, 0.5, c);
        }

        public LineStyle LineStyle
        {
            get
            {
                var v = props(false)?.TableCellBorders?.TopBorder?.Val?.Value;
                if (v == null) return LineStyle.None;
                return v == W.BorderValues.None || v == W.BorderValues.Nil ? LineStyle.None
                    : v == W.BorderValues.Double ? LineStyle.Double : LineStyle.Single;
            }
            set { style = value; Apply(value, CurrentColor); }
        }

        private Color CurrentColor => Conv.FromHex(props(false)?.TableCellBorders?.TopBorder?.Color?.Value) is var c && !c.IsEmpty ? c : color;

        public Color Color
        {
            get => CurrentColor;
            set { color = value; Apply(LineStyle == LineStyle.None ? style : LineStyle, value); }
        }
    }
}
