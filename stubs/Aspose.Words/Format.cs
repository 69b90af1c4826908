// Stand-in for Aspose.Words (third-party document library): character, paragraph, style and page formatting.
// Written from the callers in 011 TalraLix and 020 MinuteTraq. Each format object reads and writes the
// WordprocessingML properties (DocumentFormat.OpenXml) of the node it belongs to.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Linq;
using DocumentFormat.OpenXml;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Aspose.Words
{
    public enum ParagraphAlignment { Left, Center, Right, Justify, Distributed }
    public enum Underline { None, Single, Words, Double, Dotted }
    public enum StyleIdentifier { Normal = 0, Heading1 = 1, Heading2 = 2, Heading3 = 3, Title = 62, User = 4094, Nil = 4095 }
    public enum StyleType { Paragraph, Character, Table, List }
    public enum LineStyle { None, Single, Thick, Double, Dot, Dash }
    public enum BorderType { None, Bottom, Left, Right, Top, Horizontal, Vertical }
    public enum SectionStart { Continuous, NewColumn, NewPage, EvenPage, OddPage }
    public enum TabAlignment { Left, Center, Right, Decimal, Bar, List, Clear }
    public enum TabLeader { None, Dots, Dashes, Line, Heavy, MiddleDot }
    public enum LineSpacingRule { AtLeast, Exactly, Multiple }

    internal static class Conv
    {
        public static string Hex(Color c) => c.IsEmpty ? "auto" : $"{c.R:X2}{c.G:X2}{c.B:X2}";
        public static Color FromHex(string s)
        {
            if (string.IsNullOrEmpty(s) || s == "auto") return Color.Empty;
            if (int.TryParse(s, NumberStyles.HexNumber, CultureInfo.InvariantCulture, out var v))
                return Color.FromArgb(255, (v >> 16) & 255, (v >> 8) & 255, v & 255);
            return Color.Empty;
        }
        public static int Twips(double points) => (int)Math.Round(points * 20);
        public static double Points(string twips) =>
            double.TryParse(twips, NumberStyles.Any, CultureInfo.InvariantCulture, out var v) ? v / 20.0 : 0;
    }

    /// <summary>Character formatting of a run, a style or a document builder.</summary>
    public class Font
    {
        private readonly Func<bool, W.RunProperties> props;
        private readonly Func<Font> inherited;
        private readonly Action<W.RunProperties> commit;

        internal Font(Func<bool, W.RunProperties> props, Func<Font> inherited, Action<W.RunProperties> commit = null)
        {
            this.props = props; this.inherited = inherited; this.commit = commit;
        }

        internal Font(Run run) : this(create => create ? (run.rPr ?? (run.rPr = new W.RunProperties())) : run.rPr,
            () => (run.parent as Paragraph)?.ParagraphFormat.Style?.Font ?? run.Document?.Styles?.DefaultFont)
        { }

        private W.RunProperties Get() => props(false);
        private W.RunProperties Make() => props(true);
        private void Edit(Action<W.RunProperties> a) { var r = Make(); a(r); commit?.Invoke(r); }
        private Font Up => inherited?.Invoke();

        public string Name
        {
            get => Get()?.RunFonts?.Ascii?.Value ?? Up?.Name ?? "Times New Roman";
            set
            {
                var r = Make();
                r.RunFonts = new W.RunFonts { Ascii = value, HighAnsi = value, ComplexScript = value, EastAsia = value };
                commit?.Invoke(r);
            }
        }

        public double Size
        {
            get
            {
                var sz = Get()?.FontSize?.Val?.Value;
                if (sz != null && double.TryParse(sz, NumberStyles.Any, CultureInfo.InvariantCulture, out var hp)) return hp / 2.0;
                return Up?.Size ?? 12;
            }
            set
            {
                var r = Make();
                var hp = ((int)Math.Round(value * 2)).ToString(CultureInfo.InvariantCulture);
                r.FontSize = new W.FontSize { Val = hp };
                r.FontSizeComplexScript = new W.FontSizeComplexScript { Val = hp };
                commit?.Invoke(r);
            }
        }

        public bool Bold
        {
            get { var b = Get()?.Bold; return b != null ? (b.Val == null || b.Val.Value) : (Up?.Bold ?? false); }
            set { var r = Make(); r.Bold = new W.Bold { Val = OnOffValue.FromBoolean(value) }; commit?.Invoke(r); }
        }

        public bool Italic
        {
            get { var b = Get()?.Italic; return b != null ? (b.Val == null || b.Val.Value) : (Up?.Italic ?? false); }
            set { var r = Make(); r.Italic = new W.Italic { Val = OnOffValue.FromBoolean(value) }; commit?.Invoke(r); }
        }

        public Underline Underline
        {
            get
            {
                var u = Get()?.Underline;
                if (u == null) return Up?.Underline ?? Underline.None;
                var v = u.Val?.Value;
                if (v == null || v == W.UnderlineValues.Single) return Underline.Single;
                if (v == W.UnderlineValues.None) return Underline.None;
                if (v == W.UnderlineValues.Double) return Underline.Double;
                if (v == W.UnderlineValues.Words) return Underline.Words;
                if (v == W.UnderlineValues.Dotted) return Underline.Dotted;
                return Underline.Single;
            }
            set
            {
                var r = Make();
                W.UnderlineValues v = value == Underline.None ? W.UnderlineValues.None
                    : value == Underline.Double ? W.UnderlineValues.Double
                    : value == Underline.Words ? W.UnderlineValues.Words
                    : value == Underline.Dotted ? W.UnderlineValues.Dotted : W.UnderlineValues.Single;
                r.Underline = new W.Underline { Val = v };
                commit?.Invoke(r);
            }
        }

        public Color Color
        {
            get { var c = Get()?.Color?.Val?.Value; return c != null ? Conv.FromHex(c) : (Up?.Color ?? Color.Empty); }
            set { var r = Make(); r.Color = new W.Color { Val = Conv.Hex(value) }; commit?.Invoke(r); }
        }

        public bool StrikeThrough
        {
            get { var b = Get()?.Strike; return b != null ? (b.Val == null || b.Val.Value) : (Up?.StrikeThrough ?? false); }
            set { var r = Make(); r.Strike = new W.Strike { Val = OnOffValue.FromBoolean(value) }; commit?.Invoke(r); }
        }

        public void ClearFormatting() { var r = Make(); r.RemoveAllChildren(); commit?.Invoke(r); }
    }

    public class TabStop
    {
        public TabStop(double position, TabAlignment alignment, TabLeader leader) { Position = position; Alignment = alignment; Leader = leader; }
        public TabStop(double position) : this(position, TabAlignment.Left, TabLeader.None) { }
        public double Position { get; }
        public TabAlignment Alignment { get; }
        public TabLeader Leader { get; }
    }

    public class TabStopCollection : IEnumerable<TabStop>
    {
        private readonly Func<bool, W.ParagraphProperties> props;
        private readonly Action<W.ParagraphProperties> commit;
        internal TabStopCollection(Func<bool, W.ParagraphProperties> props, Action<W.ParagraphProperties> commit) { this.props = props; this.commit = commit; }

        private List<TabStop> Items()
        {
            var tabs = props(false)?.Tabs;
            if (tabs == null) return new List<TabStop>();
            // Only the dot leader survives reading here and in Add below. Every other leader reads
            // and is written as None, and Bar, List and Clear alignments become Left. Aspose.Words
            // keeps each leader and alignment as set.
            return tabs.Elements<W.TabStop>().Select(t => new TabStop(
                (t.Position?.Value ?? 0) / 20.0,
                t.Val?.Value == W.TabStopValues.Right ? TabAlignment.Right
                : t.Val?.Value == W.TabStopValues.Center ? TabAlignment.Center
                : t.Val?.Value == W.TabStopValues.Decimal ? TabAlignment.Decimal : TabAlignment.Left,
                t.Leader?.Value == W.TabStopLeaderCharValues.Dot ? TabLeader.Dots : TabLeader.None)).ToList();
        }

        public int Count => Items().Count;
        public TabStop this[int index] => Items()[index];

        public void Add(TabStop tabStop)
        {
            var p = props(true);
            if (p.Tabs == null) p.Tabs = new W.Tabs();
            var val = tabStop.Alignment == TabAlignment.Right ? W.TabStopValues.Right
                : tabStop.Alignment == TabAlignment.Center ? W.TabStopValues.Center
                : tabStop.Alignment == TabAlignment.Decimal ? W.TabStopValues.Decimal : W.TabStopValues.Left;
            var t = new W.TabStop { Val = val, Position = Conv.Twips(tabStop.Position) };
            if (tabStop.Leader == TabLeader.Dots) t.Leader = W.TabStopLeaderCharValues.Dot;
            p.Tabs.Append(t);
            commit?.Invoke(p);
        }

        public void Add(double position, TabAlignment alignment, TabLeader leader) => Add(new TabStop(position, alignment, leader));

        public void Clear() { var p = props(false); if (p != null) { p.Tabs = null; commit?.Invoke(p); } }

        public IEnumerator<TabStop> GetEnumerator() => Items().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>Paragraph formatting of a paragraph, a style or a document builder.</summary>
    public class ParagraphFormat
    {
        private readonly Func<bool, W.ParagraphProperties> props;
        private readonly DocumentBase doc;
        private Func<ParagraphFormat> inherited;
        private readonly Action<W.ParagraphProperties> commit;

        internal ParagraphFormat(Func<bool, W.ParagraphProperties> props, DocumentBase doc, Func<ParagraphFormat> inherited, Action<W.ParagraphProperties> commit = null)
        {
            this.props = props; this.doc = doc; this.inherited = inherited; this.commit = commit;
        }

        internal ParagraphFormat(Paragraph p) : this(create => create ? (p.pPr ?? (p.pPr = new W.ParagraphProperties())) : p.pPr,
            p.Document, null)
        {
            inherited = () => StyleOrNull?.ParagraphFormat;
        }

        private W.ParagraphProperties Get() => props(false);
        private W.ParagraphProperties Make() => props(true);
        private void Edit(Action<W.ParagraphProperties> a) { var r = Make(); a(r); commit?.Invoke(r); }
        private ParagraphFormat Up => inherited?.Invoke();

        private Style StyleOrNull
        {
            get
            {
                var id = Get()?.ParagraphStyleId?.Val?.Value;
                var styles = doc?.Styles;
                if (styles == null) return null;
                return id != null ? styles.ById(id) : styles.DefaultParagraphStyle;
            }
        }

        public Style Style
        {
            get => StyleOrNull;
            set
            {
                if (value == null) { var p = Get(); if (p != null) p.ParagraphStyleId = null; return; }
                var s = value;
                if (doc?.Styles != null && s.Collection != doc.Styles) s = doc.Styles.Import(s);
                Edit(p => p.ParagraphStyleId = new W.ParagraphStyleId { Val = s.StyleId });
            }
        }

        public string StyleName
        {
            get => StyleOrNull?.Name ?? "Normal";
            set => Style = doc?.Styles?[value];
        }

        public StyleIdentifier StyleIdentifier
        {
            get => StyleOrNull?.StyleIdentifier ?? StyleIdentifier.Normal;
            set => Style = doc?.Styles?[value];
        }

        public ParagraphAlignment Alignment
        {
            get
            {
                var j = Get()?.Justification?.Val?.Value;
                if (j == null) return Up?.Alignment ?? ParagraphAlignment.Left;
                if (j == W.JustificationValues.Center) return ParagraphAlignment.Center;
                if (j == W.JustificationValues.Right || j == W.JustificationValues.End) return ParagraphAlignment.Right;
                if (j == W.JustificationValues.Both) return ParagraphAlignment.Justify;
                if (j == W.JustificationValues.Distribute) return ParagraphAlignment.Distributed;
                return ParagraphAlignment.Left;
            }
            set
            {
                var v = value == ParagraphAlignment.Center ? W.JustificationValues.Center
                    : value == ParagraphAlignment.Right ? W.JustificationValues.Right
                    : value == ParagraphAlignment.Justify ? W.JustificationValues.Both
                    : value == ParagraphAlignment.Distributed ? W.JustificationValues.Distribute : W.JustificationValues.Left;
                Edit(p => p.Justification = new W.Justification { Val = v });
            }
        }

        public double LeftIndent
        {
            get { var l = Get()?.Indentation?.Left?.Value; return l != null ? Conv.Points(l) : (Up?.LeftIndent ?? 0); }
            set
            {
                var p = Make();
                if (p.Indentation == null) p.Indentation = new W.Indentation();
                p.Indentation.Left = Conv.Twips(value).ToString(CultureInfo.InvariantCulture);
                commit?.Invoke(p);
            }
        }

        public double RightIndent
        {
            get { var l = Get()?.Indentation?.Right?.Value; return l != null ? Conv.Points(l) : (Up?.RightIndent ?? 0); }
            set
            {
                var p = Make();
                if (p.Indentation == null) p.Indentation = new W.Indentation();
                p.Indentation.Right = Conv.Twips(value).ToString(CultureInfo.InvariantCulture);
                commit?.Invoke(p);
            }
        }

        public double SpaceBefore
        {
            get { var v = Get()?.SpacingBetweenLines?.Before?.Value; return v != null ? Conv.Points(v) : (Up?.SpaceBefore ?? 0); }
            set
            {
                var p = Make();
                if (p.SpacingBetweenLines == null) p.SpacingBetweenLines = new W.SpacingBetweenLines();
                p.SpacingBetweenLines.Before = Conv.Twips(value).ToString(CultureInfo.InvariantCulture);
                commit?.Invoke(p);
            }
        }

        public double SpaceAfter
        {
            get { var v = Get()?.SpacingBetweenLines?.After?.Value; return v != null ? Conv.Points(v) : (Up?.SpaceAfter ?? 0); }
            set
            {
                var p = Make();
                if (p.SpacingBetweenLines == null) p.SpacingBetweenLines = new W.SpacingBetweenLines();
                p.SpacingBetweenLines.After = Conv.Twips(value).ToString(CultureInfo.InvariantCulture);
                commit?.Invoke(p);
            }
        }

        /// <summary>Points; with LineSpacingRule.Multiple, 12 is one line.</summary>
        public double LineSpacing
        {
            get
            {
                var l = Get()?.SpacingBetweenLines?.Line?.Value;
                if (l == null) return Up?.LineSpacing ?? 12;
                var v = Conv.Points(l);
                return LineSpacingRule == LineSpacingRule.Multiple ? v * 12 / 12.0 : v;
            }
            set
            {
                var p = Make();
                if (p.SpacingBetweenLines == null) p.SpacingBetweenLines = new W.SpacingBetweenLines();
                // Multiple: 240 twentieths of a point are one line, as 12 points are here.
                p.SpacingBetweenLines.Line = Conv.Twips(value).ToString(CultureInfo.InvariantCulture);
                if (p.SpacingBetweenLines.LineRule == null) p.SpacingBetweenLines.LineRule = W.LineSpacingRuleValues.Auto;
                commit?.Invoke(p);
            }
        }

        public LineSpacingRule LineSpacingRule
        {
            get
            {
                var sp = Get()?.SpacingBetweenLines;
                if (sp?.Line == null) return Up?.LineSpacingRule ?? LineSpacingRule.Multiple;
                var r = sp.LineRule?.Value;
                return r == W.LineSpacingRuleValues.Exact ? LineSpacingRule.Exactly
                    : r == W.LineSpacingRuleValues.AtLeast ? LineSpacingRule.AtLeast : LineSpacingRule.Multiple;
            }
            set
            {
                var p = Make();
                if (p.SpacingBetweenLines == null) p.SpacingBetweenLines = new W.SpacingBetweenLines();
                p.SpacingBetweenLines.LineRule = value == LineSpacingRule.Exactly ? W.LineSpacingRuleValues.Exact
                    : value == LineSpacingRule.AtLeast ? W.LineSpacingRuleValues.AtLeast : W.LineSpacingRuleValues.Auto;
                commit?.Invoke(p);
            }
        }

        public bool KeepWithNext
        {
            get { var k = Get()?.KeepNext; return k != null ? (k.Val == null || k.Val.Value) : (Up?.KeepWithNext ?? false); }
            set => Edit(p => p.KeepNext = new W.KeepNext { Val = OnOffValue.FromBoolean(value) });
        }

        public bool PageBreakBefore
        {
            get { var k = Get()?.PageBreakBefore; return k != null ? (k.Val == null || k.Val.Value) : (Up?.PageBreakBefore ?? false); }
            set => Edit(p => p.PageBreakBefore = new W.PageBreakBefore { Val = OnOffValue.FromBoolean(value) });
        }

        public TabStopCollection TabStops => new TabStopCollection(props, commit);

        /// <summary>Back to the Normal style with no direct formatting.</summary>
        public void ClearFormatting()
        {
            var p = Get();
            if (p == null) return;
            var mark = p.ParagraphMarkRunProperties?.CloneNode(true);
            p.RemoveAllChildren();
            if (mark != null) p.Append(mark);
            commit?.Invoke(p);
        }
    }

    public class Style
    {
        internal readonly W.Style el;
        internal StyleCollection Collection;

        internal Style(W.Style el, StyleCollection collection) { this.el = el; Collection = collection; }

        internal string StyleId => el.StyleId?.Value;

        public string Name
        {
            get => el.StyleName?.Val?.Value ?? el.StyleId?.Value;
            set { el.StyleName = new W.StyleName { Val = value }; }
        }

        public StyleType Type =>
            el.Type?.Value == W.StyleValues.Character ? StyleType.Character
            : el.Type?.Value == W.StyleValues.Table ? StyleType.Table
            : el.Type?.Value == W.StyleValues.Numbering ? StyleType.List : StyleType.Paragraph;

        /// <summary>
        /// Only five style names map to an identifier here, and every other style gives User, so
        /// BuiltIn below is false for it. This includes built-in styles such as Heading 4.
        /// Aspose.Words gives each built-in style its own identifier.
        /// </summary>
        public StyleIdentifier StyleIdentifier
        {
            get
            {
                var n = (Name ?? "").ToLowerInvariant();
                if (n == "normal") return StyleIdentifier.Normal;
                if (n == "heading 1") return StyleIdentifier.Heading1;
                if (n == "heading 2") return StyleIdentifier.Heading2;
                if (n == "heading 3") return StyleIdentifier.Heading3;
                if (n == "title") return StyleIdentifier.Title;
                return StyleIdentifier.User;
            }
        }

        public string BaseStyleName
        {
            get
            {
                var b = el.BasedOn?.Val?.Value;
                return b == null ? "" : Collection?.ById(b)?.Name ?? b;
            }
            set
            {
                var s = Collection?[value];
                el.BasedOn = s == null ? null : new W.BasedOn { Val = s.StyleId };
            }
        }

        private Style BaseStyle
        {
            get
            {
                var b = el.BasedOn?.Val?.Value;
                return b == null ? null : Collection?.ById(b);
            }
        }

        public Font Font => new Font(create =>
            {
                if (el.StyleRunProperties == null && create) el.StyleRunProperties = new W.StyleRunProperties();
                return el.StyleRunProperties == null ? null : new W.RunProperties(el.StyleRunProperties.ChildElements.Select(c => c.CloneNode(true)));
            },
            () => BaseStyle?.Font ?? Collection?.DocDefaultFont,
            r => { el.StyleRunProperties.RemoveAllChildren(); el.StyleRunProperties.Append(r.ChildElements.Select(c => c.CloneNode(true))); });

        public ParagraphFormat ParagraphFormat => new ParagraphFormat(create =>
            {
                if (el.StyleParagraphProperties == null && create) el.StyleParagraphProperties = new W.StyleParagraphProperties();
                return el.StyleParagraphProperties == null ? null : new W.ParagraphProperties(el.StyleParagraphProperties.ChildElements.Select(c => c.CloneNode(true)));
            }, Collection?.Doc, () => BaseStyle?.ParagraphFormat,
            p => { el.StyleParagraphProperties.RemoveAllChildren(); el.StyleParagraphProperties.Append(p.ChildElements.Select(c => c.CloneNode(true))); });

        public bool BuiltIn => StyleIdentifier != StyleIdentifier.User;
    }

    public class StyleCollection : IEnumerable<Style>
    {
        internal readonly W.Styles root;
        internal readonly DocumentBase Doc;

        internal StyleCollection(W.Styles root, DocumentBase doc)
        {
            this.root = root; Doc = doc;
        }

        private IEnumerable<Style> All => root.Elements<W.Style>().Select(s => new Style(s, this));

        internal Style ById(string id) => All.FirstOrDefault(s => s.StyleId == id);

        internal Style DefaultParagraphStyle =>
            All.FirstOrDefault(s => s.el.Type?.Value == W.StyleValues.Paragraph && s.el.Default?.Value == true)
            ?? this["Normal"];

        internal Font DocDefaultFont => new Font(create =>
            {
                var rpd = root.DocDefaults?.RunPropertiesDefault?.RunPropertiesBaseStyle;
                if (rpd == null && create)
                {
                    if (root.DocDefaults == null) root.PrependChild(new W.DocDefaults());
                    if (root.DocDefaults.RunPropertiesDefault == null) root.DocDefaults.RunPropertiesDefault = new W.RunPropertiesDefault();
                    rpd = root.DocDefaults.RunPropertiesDefault.RunPropertiesBaseStyle = new W.RunPropertiesBaseStyle();
                }
                return rpd == null ? null : new W.RunProperties(rpd.ChildElements.Select(c => c.CloneNode(true)));
            }, null, r =>
            {
                var rpd = root.DocDefaults.RunPropertiesDefault.RunPropertiesBaseStyle;
                rpd.RemoveAllChildren(); rpd.Append(r.ChildElements.Select(c => c.CloneNode(true)));
            });

        internal Font DefaultFont => DefaultParagraphStyle?.Font ?? DocDefaultFont;

        public int Count => All.Count();

        public Style this[string name] =>
            name == null ? null : All.FirstOrDefault(s => string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
            ?? All.FirstOrDefault(s => string.Equals(s.StyleId, name, StringComparison.OrdinalIgnoreCase));

        /// <summary>
        /// A built-in style the document lacks gives null in this stub. Aspose.Words creates that
        /// style and adds it to the collection when it is accessed.
        /// </summary>
        public Style this[StyleIdentifier sti] => sti == StyleIdentifier.Normal ? DefaultParagraphStyle
            : All.FirstOrDefault(s => s.StyleIdentifier == sti);

        public Style this[int index] => All.ElementAt(index);


        /// <summary>
        /// Adding a name that is already in use makes a second style in this stub, while
        /// Aspose.Words throws. StyleType.List also becomes a paragraph style here, where
        /// Aspose.Words adds a list style.
        /// </summary>
        public Style Add(StyleType type, string name)
        {
            var id = new string(name.Where(char.IsLetterOrDigit).ToArray());
            if (id.Length == 0) id = "Style" + Count;
            var s = new W.Style
            {
                Type = type == StyleType.Character ? W.StyleValues.Character : type == StyleType.Table ? W.StyleValues.Table : W.StyleValues.Paragraph,
                StyleId = id, CustomStyle = true
            };
            s.StyleName = new W.StyleName { Val = name };
            root.Append(s);
            return new Style(s, this);
        }

        /// <summary>Brings a style of another document into this one (by name).</summary>
        internal Style Import(Style s)
        {
            var mine = this[s.Name];
            if (mine != null) return mine;
            var copy = (W.Style)s.el.CloneNode(true);
            if (ById(copy.StyleId?.Value) != null) copy.StyleId = copy.StyleId + "1";
            root.Append(copy);
            return new Style(copy, this);
        }

        public IEnumerator<Style> GetEnumerator() => All.ToList().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class Shading
    {
        private readonly Func<bool, OpenXmlCompositeElement> owner;
        internal Shading(Func<bool, OpenXmlCompositeElement> owner) { this.owner = owner; }
        public Color BackgroundPatternColor
        {
            get => Conv.FromHex(owner(false)?.GetFirstChild<W.Shading>()?.Fill?.Value);
            set
            {
                var o = owner(true);
                var sh = o.GetFirstChild<W.Shading>();
                if (sh == null) { sh = new W.Shading(); o.Append(sh); }
                sh.Val = W.ShadingPatternValues.Clear; sh.Color = "auto"; sh.Fill = Conv.Hex(value);
            }
        }
    }

    public class PageSetup
    {
        private readonly Section section;
        internal PageSetup(Section s) { section = s; }

        private W.SectionProperties P => section.sectPr ?? (section.sectPr = Docx.DefaultSectPr());
        private W.PageMargin M => P.GetFirstChild<W.PageMargin>() ?? P.AppendChild(new W.PageMargin { Top = 1440, Bottom = 1440, Left = 1440, Right = 1440 });
        private W.PageSize S => P.GetFirstChild<W.PageSize>() ?? P.AppendChild(new W.PageSize { Width = 12240, Height = 15840 });

        public double LeftMargin { get => (M.Left?.Value ?? 1440) / 20.0; set => M.Left = (uint)Conv.Twips(value); }
        public double RightMargin { get => (M.Right?.Value ?? 1440) / 20.0; set => M.Right = (uint)Conv.Twips(value); }
        public double TopMargin { get => (M.Top?.Value ?? 1440) / 20.0; set => M.Top = Conv.Twips(value); }
        public double BottomMargin { get => (M.Bottom?.Value ?? 1440) / 20.0; set => M.Bottom = Conv.Twips(value); }
        public double PageWidth { get => (S.Width?.Value ?? 12240) / 20.0; set => S.Width = (uint)Conv.Twips(value); }
        public double PageHeight { get => (S.Height?.Value ?? 15840) / 20.0; set => S.Height = (uint)Conv.Twips(value); }

        public SectionStart SectionStart
        {
            get
            {
                var t = P.GetFirstChild<W.SectionType>()?.Val?.Value;
                if (t == null || t == W.SectionMarkValues.NextPage) return SectionStart.NewPage;
                if (t == W.SectionMarkValues.Continuous) return SectionStart.Continuous;
                if (t == W.SectionMarkValues.EvenPage) return SectionStart.EvenPage;
                if (t == W.SectionMarkValues.OddPage) return SectionStart.OddPage;
                return SectionStart.NewColumn;
            }
            set
            {
                var v = value == SectionStart.Continuous ? W.SectionMarkValues.Continuous
                    : value == SectionStart.EvenPage ? W.SectionMarkValues.EvenPage
                    : value == SectionStart.OddPage ? W.SectionMarkValues.OddPage
                    : value == SectionStart.NewColumn ? W.SectionMarkValues.NextColumn : W.SectionMarkValues.NextPage;
                var st = P.GetFirstChild<W.SectionType>();
                if (st == null) P.PrependChild(new W.SectionType { Val = v }); else st.Val = v;
            }
        }

        public bool RestartPageNumbering
        {
            get => P.GetFirstChild<W.PageNumberType>()?.Start != null;
            set
            {
                var pn = P.GetFirstChild<W.PageNumberType>();
                if (value)
                {
                    if (pn == null) pn = P.AppendChild(new W.PageNumberType());
                    pn.Start = 1;
                }
                else if (pn != null) pn.Start = null;
            }
        }

        public bool SuppressEndnotes
        {
            get => P.GetFirstChild<W.NoEndnote>() is W.NoEndnote n && (n.Val == null || n.Val.Value);
            set { var t = P.GetFirstChild<W.NoEndnote>(); if (value && t == null) P.AppendChild(new W.NoEndnote()); else if (!value) t?.Remove(); }
        }

        /// <summary>
        /// In this stub the value stays on this object alone and is written nowhere in the
        /// document. Aspose.Words stores it in the document's settings, so a change there applies
        /// to every section.
        /// </summary>
        public bool OddAndEvenPagesHeaderFooter { get; set; }

        public bool DifferentFirstPageHeaderFooter
        {
            get => P.GetFirstChild<W.TitlePage>() != null;
            set { var t = P.GetFirstChild<W.TitlePage>(); if (value && t == null) P.AppendChild(new W.TitlePage()); else if (!value) t?.Remove(); }
        }
    }
}
