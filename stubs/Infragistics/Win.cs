// Stand-in for the third-party Infragistics WinForms library (Infragistics.Win core types):
// written from the program's callers only; appearance objects are plain settings that the
// controls apply through their WinForms base (colours, font, image, alignment).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win
{
    /// <summary>
    /// Imitates the Infragistics WinForms core types that the program uses. Appearances record
    /// colours, font settings, image and alignment, and some of their setters raise Changed, which
    /// holders and font data pass upward. Value lists map data values to display texts. UI
    /// elements, draw parameters and editors keep only minimal state. Appearance.ApplyTo copies a
    /// subset of these settings onto a WinForms control or a grid cell style, and FontData.ToFont
    /// reuses the fonts it builds. Much of the library's drawing and element-tree behaviour is
    /// reduced here to stored properties or empty methods.
    /// </summary>
    public enum DefaultableBoolean { Default = 0, True = 1, False = 2 }
    public enum AutoCompleteMode { Default = 0, None, Append, Suggest, SuggestAppend }
    public enum UIElementBorderStyle { Default = 0, None, Solid, Dotted, Etched, Inset, RaisedSoft, WindowsVista }
    public enum GradientStyle { Default = 0, None, Vertical, Horizontal, BackwardDiagonal, ForwardDiagonal, Elliptical, VerticalBump, GlassTop37, ReflectionPlanar, DiagonalUpwards, HorizontalReverseBump, HorizontalWithMirror }
    public enum HAlign { Default = 0, Left, Center, Right }
    public enum VAlign { Default = 0, Top, Middle, Bottom }
    public enum Alpha { Default = 0, UseAlphaLevel, Opaque, Transparent }
    public enum UIElementButtonStyle { Default = 0, Flat, Button, Button3D, FlatBorderless, PopupSoftBorderless, Borderless, WindowsXPCommandButton, WindowsVistaButton, WindowsVista, VistaButton, Office2007RibbonButton }
    public enum TextTrimming { Default = 0, None, Character, Word, EllipsisCharacter, EllipsisWord }
    public enum ValueListSortStyle { None = 0, Ascending, Descending }
    public enum ValueListDisplayStyle { Default = 0, DisplayText, DisplayTextAndPicture }
    public enum ToolTipImage { Default = 0, None, Info, Warning, Error, Custom }
    public enum DropDownStyle { Default = 0, DropDown, DropDownList }
    public enum ButtonDisplayStyle { Always = 0, OnMouseEnter, OnFocus, Never }
    public enum EmbeddableElementDisplayStyle { Default = 0, Standard, OfficeXP, Office2003, WindowsVista, Office2007, Office2010 }
    public enum ScaleImage { Never = 0, Always }
    public enum TextPlacement { Default = 0, Top, Bottom }
    public enum ImageBackgroundStyle { Default = 0, Stretched }
    [Flags] public enum DrawPhase { None = 0, BeforeDrawBorders = 8, BeforeDrawFocus = 64, AfterDrawElement = 128 }

    /// <summary>Font settings of an appearance.</summary>
    public class FontData
    {
        internal event EventHandler Changed;
        string name; float size; DefaultableBoolean bold, italic, underline, strikeout;
        void Raise() { Changed?.Invoke(this, EventArgs.Empty); }
        public string Name { get { return name; } set { name = value; Raise(); } }
        public float SizeInPoints { get { return size; } set { size = value; Raise(); } }
        public DefaultableBoolean Bold { get { return bold; } set { bold = value; Raise(); } }
        public DefaultableBoolean Italic { get { return italic; } set { italic = value; Raise(); } }
        public DefaultableBoolean Underline { get { return underline; } set { underline = value; Raise(); } }
        public DefaultableBoolean Strikeout { get { return strikeout; } set { strikeout = value; Raise(); } }
        public string BoldAsString { get { return bold.ToString(); } set { Bold = Parse(value); } }
        public string ItalicAsString { get { return italic.ToString(); } set { Italic = Parse(value); } }
        public string UnderlineAsString { get { return underline.ToString(); } set { Underline = Parse(value); } }
        static DefaultableBoolean Parse(string s)
        {
            DefaultableBoolean b;
            return Enum.TryParse(s, true, out b) ? b : DefaultableBoolean.Default;
        }
        internal bool IsSet { get { return name != null || size > 0 || bold != 0 || italic != 0 || underline != 0 || strikeout != 0; } }
        static readonly Dictionary<Tuple<string, float, FontStyle>, Font> made = new Dictionary<Tuple<string, float, FontStyle>, Font>();
        /// <summary>
        /// The font these settings make from a base font: one for each name, size and style (the grid asks on every
        /// cell it paints, and Mono's GDI+ broke the program freeing the fonts left over beside the window's thread).
        /// </summary>
        public Font ToFont(Font baseFont)
        {
            if (!IsSet || baseFont == null) return baseFont;
            FontStyle st = baseFont.Style;
            st = Apply(st, FontStyle.Bold, bold); st = Apply(st, FontStyle.Italic, italic);
            st = Apply(st, FontStyle.Underline, underline); st = Apply(st, FontStyle.Strikeout, strikeout);
            var key = Tuple.Create(name ?? baseFont.FontFamily.Name, size > 0 ? size : baseFont.SizeInPoints, st);
            lock (made)
            {
                Font f;
                if (!made.TryGetValue(key, out f)) made[key] = f = new Font(key.Item1, key.Item2, key.Item3);
                return f;
            }
        }
        static FontStyle Apply(FontStyle st, FontStyle f, DefaultableBoolean b)
        {
            if (b == DefaultableBoolean.True) return st | f;
            if (b == DefaultableBoolean.False) return st & ~f;
            return st;
        }
    }

    /// <summary>Look of a control or element: colours, font, image and alignment.</summary>
    public class Appearance : ICloneable
    {
        public event EventHandler Changed;
        readonly FontData fontData = new FontData();
        Color foreColor = Color.Empty, backColor = Color.Empty, backColor2 = Color.Empty, borderColor = Color.Empty; bool backColorSet;
        object image; HAlign textHAlign; VAlign textVAlign;
        public Appearance() { fontData.Changed += (s, e) => OnChanged(); }
        public Appearance(string key) : this() { Key = key; }
        /// <summary>The designer-generated form: a key and the hash it was saved with (not used).</summary>
        public Appearance(string key, int hashCode) : this(key) { }
        protected void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }
        public string Key { get; set; }
        public Color ForeColor { get { return foreColor; } set { foreColor = value; OnChanged(); } }
        public Color BackColor { get { return backColor; } set { backColor = value; backColorSet = true; OnChanged(); } }
        public Color BackColor2 { get { return backColor2; } set { backColor2 = value; OnChanged(); } }
        public Color BorderColor { get { return borderColor; } set { borderColor = value; OnChanged(); } }
        public Color BackColorDisabled { get; set; }
        public Color ForeColorDisabled { get; set; }
        public GradientStyle BackGradientStyle { get; set; }
        public int BackColorAlpha { get; set; }
        public object Image { get { return image; } set { image = value; OnChanged(); } }
        public Image ImageBackground { get; set; }
        public Alpha ImageBackgroundAlpha { get; set; }
        public ImageBackgroundStyle ImageBackgroundStyle { get; set; }
        public HAlign ImageHAlign { get; set; }
        public VAlign ImageVAlign { get; set; }
        public Alpha ThemedElementAlpha { get; set; }
        public short AlphaLevel { get; set; }
        public Cursor Cursor { get; set; }
        public TextTrimming TextTrimming { get; set; }
        public FontData FontData { get { return fontData; } }
        public HAlign TextHAlign { get { return textHAlign; } set { textHAlign = value; OnChanged(); } }
        public VAlign TextVAlign { get { return textVAlign; } set { textVAlign = value; OnChanged(); } }
        public string TextHAlignAsString { get { return textHAlign.ToString(); } set { HAlign h; TextHAlign = Enum.TryParse(value, true, out h) ? h : HAlign.Default; } }
        public string TextVAlignAsString { get { return textVAlign.ToString(); } set { VAlign v; TextVAlign = Enum.TryParse(value, true, out v) ? v : VAlign.Default; } }
        public object Clone() { var a = (Appearance)MemberwiseClone(); return a; }

        /// <summary>The image as a System.Drawing image (an Image, or an index/key into a list).</summary>
        public Image GetImage(ImageList list)
        {
            if (image is Image img) return img;
            if (list != null && image is int i && i >= 0 && i < list.Images.Count) return list.Images[i];
            if (list != null && image is string k && list.Images.ContainsKey(k)) return list.Images[k];
            return null;
        }

        internal static ContentAlignment Align(HAlign h, VAlign v, ContentAlignment dflt)
        {
            if (h == HAlign.Default && v == VAlign.Default) return dflt;
            int col = h == HAlign.Center ? 1 : h == HAlign.Right ? 2 : h == HAlign.Left ? 0 : ColOf(dflt);
            int row = v == VAlign.Middle ? 1 : v == VAlign.Bottom ? 2 : v == VAlign.Top ? 0 : RowOf(dflt);
            return (ContentAlignment)(1 << (row * 4 + col));
        }
        static int ColOf(ContentAlignment a) { int n = (int)a; int i = 0; while (n > 1) { n >>= 1; i++; } return i % 4; }
        static int RowOf(ContentAlignment a) { int n = (int)a; int i = 0; while (n > 1) { n >>= 1; i++; } return i / 4; }

        /// <summary>Puts the colours, font and image on a WinForms control.</summary>
        public void ApplyTo(Control c)
        {
            if (c == null) return;
            if (!foreColor.IsEmpty) c.ForeColor = foreColor;
            if (!backColor.IsEmpty && backColor.A == 255) c.BackColor = backColor;
            else if (backColor.IsEmpty && backColorSet) c.ResetBackColor(); // a colour set back to Empty gives the control its default
            if (fontData.IsSet) c.Font = fontData.ToFont(c.Font);
            if (Cursor != null) c.Cursor = Cursor;
        }

        /// <summary>Puts the appearance on a grid cell style.</summary>
        public void ApplyTo(DataGridViewCellStyle s)
        {
            if (s == null) return;
            if (!foreColor.IsEmpty) s.ForeColor = foreColor;
            if (!backColor.IsEmpty) s.BackColor = backColor;
        }
    }

    /// <summary>Named appearances of a control.</summary>
    public class AppearancesCollection : List<Appearance>
    {
        public Appearance this[string key] { get { return Find(a => a.Key == key); } }
        public new Appearance Add(Appearance a) { base.Add(a); return a; }
        public Appearance Add(string key) { var a = new Appearance(key); base.Add(a); return a; }
        public bool Exists(string key) { return Find(a => a.Key == key) != null; }
    }

    /// <summary>Holder of an appearance (AppearancesSmall, AppearancesLarge...).</summary>
    public class AppearanceHolder
    {
        Appearance appearance;
        public event EventHandler Changed;
        public Appearance Appearance
        {
            get { if (appearance == null) { appearance = new Appearance(); appearance.Changed += (s, e) => Changed?.Invoke(this, e); } return appearance; }
            set { appearance = value; if (value != null) value.Changed += (s, e) => Changed?.Invoke(this, e); Changed?.Invoke(this, EventArgs.Empty); }
        }
    }

    public interface IValueList
    {
        string GetText(object dataValue, ref int index);
        object GetValue(string text, ref int index);
    }

    /// <summary>One entry of a value list: a data value shown as a display text.</summary>
    public class ValueListItem
    {
        Appearance appearance;
        public ValueListItem() { }
        public ValueListItem(object dataValue) { DataValue = dataValue; }
        public ValueListItem(object dataValue, string displayText) { DataValue = dataValue; DisplayText = displayText; }
        public object DataValue { get; set; }
        string text;
        public string DisplayText { get { return text ?? (DataValue == null ? "" : Convert.ToString(DataValue)); } set { text = value; } }
        public object Tag { get; set; }
        public Appearance Appearance { get { return appearance ?? (appearance = new Appearance()); } set { appearance = value; } }
        public int Index { get { return ValueList == null ? -1 : ValueList.ValueListItems.IndexOf(this); } }
        public ValueList ValueList { get; internal set; }
        public override string ToString() { return DisplayText; }
    }

    /// <summary>Items of a value list.</summary>
    public class ValueListItemsCollection : IEnumerable
    {
        readonly List<ValueListItem> items = new List<ValueListItem>();
        readonly ValueList owner;
        public event EventHandler ListChanged;
        public ValueListItemsCollection() { }
        internal ValueListItemsCollection(ValueList owner) { this.owner = owner; }
        void Changed() { ListChanged?.Invoke(this, EventArgs.Empty); }
        public int Count { get { return items.Count; } }
        public ValueListItem this[int index] { get { return items[index]; } }
        public ValueListItem Add(ValueListItem item) { item.ValueList = owner; items.Add(item); Changed(); return item; }
        public ValueListItem Add(object dataValue) { return Add(new ValueListItem(dataValue)); }
        public ValueListItem Add(object dataValue, string displayText) { return Add(new ValueListItem(dataValue, displayText)); }
        public void AddRange(ValueListItem[] range) { foreach (var i in range) { i.ValueList = owner; items.Add(i); } Changed(); }
        public void Insert(int index, ValueListItem item) { item.ValueList = owner; items.Insert(index, item); Changed(); }
        public ValueListItem Insert(int index, object dataValue, string displayText) { var i = new ValueListItem(dataValue, displayText); Insert(index, i); return i; }
        public void Remove(ValueListItem item) { items.Remove(item); Changed(); }
        public void Remove(int index) { items.RemoveAt(index); Changed(); }
        public void RemoveAt(int index) { items.RemoveAt(index); Changed(); }
        public void Clear() { items.Clear(); Changed(); }
        public bool Contains(ValueListItem item) { return items.Contains(item); }
        /// <summary>True when an item is the object or has it as its DataValue.</summary>
        public bool Contains(object dataValue) { return items.Exists(i => ReferenceEquals(i, dataValue) || Equals(i.DataValue, dataValue)); }
        public int IndexOf(ValueListItem item) { return items.IndexOf(item); }
        public ValueListItem[] All { get { return items.ToArray(); } }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
        public ValueListItemsCollection ValueListItems { get { return this; } }
        internal List<ValueListItem> List { get { return items; } }
    }

    /// <summary>A list of data values and their display texts (drop-downs, cell value lists).</summary>
    public class ValueList : IValueList
    {
        readonly ValueListItemsCollection items;
        Appearance appearance;
        public ValueList() { items = new ValueListItemsCollection(this); }
        /// <summary>A designer's list: the designer's columns name it by this number (UltraGridColumn(key, position, number)).</summary>
        public ValueList(int key) : this() { Key = key.ToString(); Number = key; }
        internal int? Number;
        public string Key { get; set; }
        public Size PreferredDropDownSize { get; set; }
        public ValueListSortStyle SortStyle { get; set; }
        public ValueListDisplayStyle DisplayStyle { get; set; }
        public int MaxDropDownItems { get; set; }
        public object Tag { get; set; }
        public Appearance Appearance { get { return appearance ?? (appearance = new Appearance()); } set { appearance = value; } }
        public ValueListItemsCollection ValueListItems { get { return items; } }
        public int SelectedIndex { get; set; }
        /// <summary>The item last picked from the list in a grid cell's drop-down.</summary>
        public int SelectedItemIndex { get { return SelectedIndex; } set { SelectedIndex = value; } }
        public ValueListItem SelectedItem { get { return SelectedIndex >= 0 && SelectedIndex < items.Count ? items[SelectedIndex] : null; } }

        public ValueListItem FindByDataValue(object value)
        {
            foreach (ValueListItem i in items) if (SameValue(i.DataValue, value)) return i;
            return null;
        }
        public int FindString(string text) { return Find(text, false); }
        public int FindStringExact(string text) { return Find(text, true); }
        /// <summary>
        /// In this stub the start index is ignored and the search always begins at the first item,
        /// unlike the library's overload, which begins its search at startIndex.
        /// </summary>
        public int FindStringExact(string text, int startIndex) { return Find(text, true); }
        int Find(string text, bool exact)
        {
            for (int n = 0; n < items.Count; n++)
            {
                var t = items[n].DisplayText ?? "";
                if (exact ? string.Equals(t, text, StringComparison.OrdinalIgnoreCase) : t.StartsWith(text ?? "", StringComparison.OrdinalIgnoreCase)) return n;
            }
            return -1;
        }
        public string GetText(object dataValue, ref int index)
        {
            for (int n = 0; n < items.Count; n++) if (SameValue(items[n].DataValue, dataValue)) { index = n; return items[n].DisplayText; }
            index = -1; return null;
        }
        public string GetText(object dataValue) { int i = -1; return GetText(dataValue, ref i); }
        public object GetValue(string text, ref int index)
        {
            index = FindStringExact(text);
            return index >= 0 ? items[index].DataValue : null;
        }
        public object GetValue(int index) { return index >= 0 && index < items.Count ? items[index].DataValue : null; }
        public ValueList Clone()
        {
            var v = new ValueList { Key = Key, SortStyle = SortStyle, DisplayStyle = DisplayStyle };
            foreach (ValueListItem i in items) v.ValueListItems.Add(new ValueListItem(i.DataValue, i.DisplayText));
            return v;
        }
        internal static bool SameValue(object a, object b)
        {
            if (a == null || a is DBNull) return b == null || b is DBNull;
            if (b == null || b is DBNull) return false;
            if (a.Equals(b)) return true;
            try { if (a is IConvertible && b is IConvertible && !(a is string) && !(b is string)) return Convert.ToDecimal(a) == Convert.ToDecimal(b); } catch { }
            return string.Equals(Convert.ToString(a), Convert.ToString(b));
        }
        public override string ToString() { return Key; }
    }

    /// <summary>The value lists of a grid layout.</summary>
    public class ValueListsCollection : IEnumerable
    {
        readonly List<ValueList> lists = new List<ValueList>();
        public int Count { get { return lists.Count; } }
        public ValueList this[int index] { get { return lists[index]; } }
        public ValueList this[string key] { get { return lists.Find(v => v.Key == key); } }
        internal ValueList FindNumber(int number) { return lists.Find(v => v.Number == number); }
        public ValueList Add(string key) { var v = new ValueList { Key = key }; lists.Add(v); return v; }
        public ValueList Add(ValueList v) { lists.Add(v); return v; }
        public void AddRange(ValueList[] range) { lists.AddRange(range); }
        public bool Exists(string key) { return lists.Exists(v => v.Key == key); }
        public void Remove(ValueList v) { lists.Remove(v); }
        public void Remove(string key) { lists.RemoveAll(v => v.Key == key); }
        public void Clear() { lists.Clear(); }
        public IEnumerator GetEnumerator() { return lists.GetEnumerator(); }
    }

    /// <summary>A visual element under the mouse (a control part).</summary>
    public class UIElement
    {
        public UIElement() { }
        public UIElement(Control control, Rectangle rect, object item) { Control = control; Rect = rect; SelectableItem = item; }
        public Control Control { get; set; }
        public Rectangle Rect { get; set; }
        public Rectangle ClipRect { get { return Rect; } }
        public UIElement Parent { get; set; }
        public object SelectableItem { get; set; }
        /// <summary>
        /// In this stub this always returns this element. The library instead descends to the
        /// deepest child element that contains the point.
        /// </summary>
        public virtual UIElement ElementFromPoint(Point p) { return this; }
        public object GetContext(Type type) { return SelectableItem != null && type.IsInstanceOfType(SelectableItem) ? SelectableItem : null; }
        public object GetContext() { return SelectableItem; }
        /// <summary>
        /// In this stub only this element is tested. The library walks up the Parent chain to find
        /// the nearest ancestor of the given type.
        /// </summary>
        public UIElement GetAncestor(Type type) { return type.IsInstanceOfType(this) ? this : null; }
    }

    public class UIElementDrawParams
    {
        public UIElement Element { get; set; }
        public Graphics Graphics { get; set; }
        /// <summary>
        /// Draws nothing in this stub, unlike the library, which paints the element's borders in
        /// the given style. A draw filter that relies on these calls leaves the borders unpainted
        /// here.
        /// </summary>
        public void DrawBorders(UIElementBorderStyle style, Border3DSide sides) { }
        public void DrawBorders(UIElementBorderStyle style, Border3DSide sides, Rectangle rect) { }
    }

    public interface IUIElementDrawFilter
    {
        DrawPhase GetPhasesToFilter(ref UIElementDrawParams drawParams);
        bool DrawElement(DrawPhase drawPhase, ref UIElementDrawParams drawParams);
    }

    public abstract class EmbeddableEditorOwnerBase { }

    /// <summary>An editor for values.</summary>
    public abstract class EmbeddableEditorBase
    {
        public virtual object Value { get; set; }
        public virtual string CurrentEditText { get { return Convert.ToString(Value); } }
        public virtual bool IsInEditMode { get; protected set; }
        public virtual bool ExitEditMode(bool forceExit, bool applyChanges) { IsInEditMode = false; return true; }
    }

    /// <summary>Text editor used inside the text editor control.</summary>
    public class EditorWithText : EmbeddableEditorBase
    {
        readonly TextBox textBox = new TextBox { BorderStyle = BorderStyle.None };
        public EditorWithText() { }
        public EditorWithText(EmbeddableEditorOwnerBase owner) { Owner = owner; }
        public EmbeddableEditorOwnerBase Owner { get; }
        public virtual TextBox TextBox { get { return textBox; } }
        public override object Value { get { return textBox.Text; } set { textBox.Text = value == null || value is DBNull ? "" : Convert.ToString(value); } }
        public override string CurrentEditText { get { return textBox.Text; } }
    }

    /// <summary>Combo editor (drop-down list of a value list).</summary>
    public class EditorWithCombo : EditorWithText
    {
        public EditorWithCombo() { }
        public EditorWithCombo(EmbeddableEditorOwnerBase owner) : base(owner) { }
        public virtual int SelectedIndex { get; set; }
        public int TextLength { get { return CurrentEditText.Length; } }
        public IValueList ValueList { get; set; }
    }

    /// <summary>Shared helpers of the stand-in controls.</summary>
    internal static class Util
    {
        public static bool IsTrue(DefaultableBoolean b, bool dflt) { return b == DefaultableBoolean.Default ? dflt : b == DefaultableBoolean.True; }
    }
}

namespace Infragistics.Win.Layout
{
    public enum AnchorType { Center = 0, West }
    public enum FillType { None = 0, Horizontal, Vertical, Both }
    public enum DefaultableFlowLayoutAlignment { Default = 0, Near, Center, Far }

    /// <summary>Where a control sits in a grid-bag layout.</summary>
    public class GridBagConstraint
    {
        public int OriginX { get; set; }
        public int OriginY { get; set; }
        public int SpanX { get; set; } = 1;
        public int SpanY { get; set; } = 1;
        public Infragistics.Win.Layout.Insets Insets { get; set; } = new Insets();
        public FillType Fill { get; set; }
        public AnchorType Anchor { get; set; }
    }

    public class Insets
    {
        public Insets() { }
        public Insets(int top, int left, int bottom, int right) { Top = top; Left = left; Bottom = bottom; Right = right; }
        public int Top { get; set; }
        public int Left { get; set; }
        public int Bottom { get; set; }
        public int Right { get; set; }
    }
}

namespace Infragistics.Shared
{
    /// <summary>Base of the stand-in's keyed collections.</summary>
    public abstract class SubObjectsCollectionBase : IEnumerable
    {
        public abstract int Count { get; }
        protected abstract IEnumerator GetItemEnumerator();
        IEnumerator IEnumerable.GetEnumerator() { return GetItemEnumerator(); }
    }

}
