// Stand-in for the third-party Infragistics WinForms library (list view, explorer bar, status bar,
// month calendar, tabbed MDI and dock managers): each works through its WinForms twin.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinTabs
{
    public enum TabCloseButtonVisibility { Default = 0, Never, Always }
}

namespace Infragistics.Win.UltraWinListView
{
    public enum UltraListViewStyle { Details = 0, List, Icons, Thumbnails, Tiles }
    public enum SelectionType { Default = 0, None, Single, Extended }
    public enum ColumnAutoSizeMode { None = 0, Header, HeaderAndCellContents }
    public enum AutoFitColumns { None = 0, ResizeAllColumns, HeaderAndCellContents }

    public class UltraListViewSubItem
    {
        public UltraListViewSubItem() { }
        public UltraListViewSubItem(object value, Appearance appearance) { Value = value; Appearance = appearance ?? new Appearance(); }
        public object Value { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public string Text { get { return Convert.ToString(Value); } }
    }

    public class UltraListViewSubItemColumn
    {
        public UltraListViewSubItemColumn() { }
        public UltraListViewSubItemColumn(string key) { Key = key; Text = key; }
        public string Key { get; set; }
        public string Text { get; set; }
        public Type DataType { get; set; } = typeof(string);
        public int Width { get; set; } = 100;
        public DefaultableBoolean VisibleInDetailsView { get; set; }
        public DefaultableBoolean VisibleInTilesView { get; set; }
        public DefaultableBoolean VisibleInToolTip { get; set; }
        public string Format { get; set; }
    }

    public class UltraListViewMainColumn
    {
        public string Key { get; set; }
        public string Text { get; set; }
        public Type DataType { get; set; } = typeof(string);
        public ColumnAutoSizeMode AutoSizeMode { get; set; }
        public DefaultableBoolean ShowSortIndicators { get; set; }
        public int Width { get; set; } = 150;
    }

    /// <summary>Sub-items of an item, by index or column key.</summary>
    public class UltraListViewSubItemsCollection : IEnumerable
    {
        readonly UltraListViewItem item;
        internal UltraListViewSubItemsCollection(UltraListViewItem item) { this.item = item; }
        public int Count { get { return item.subItemList.Count; } }
        public UltraListViewSubItem this[int index] { get { while (item.subItemList.Count <= index) item.subItemList.Add(new UltraListViewSubItem()); return item.subItemList[index]; } }
        public UltraListViewSubItem this[string key]
        {
            get
            {
                var i = item.Owner?.SubItemColumns.list.FindIndex(c => c.Key == key) ?? -1;
                if (i < 0) throw new ArgumentException("Key not found: " + key);
                return this[i];
            }
        }
        public IEnumerator GetEnumerator() { return item.subItemList.GetEnumerator(); }
    }

    public class UltraListViewItem
    {
        internal readonly List<UltraListViewSubItem> subItemList = new List<UltraListViewSubItem>();
        object value;
        public UltraListViewItem() { SubItems = new UltraListViewSubItemsCollection(this); }
        public UltraListViewItem(object value) : this() { this.value = value; }
        public UltraListViewItem(object value, UltraListViewSubItem[] subItems) : this(value) { if (subItems != null) this.subItemList.AddRange(subItems); }
        public UltraListViewItem(object value, UltraListViewSubItem[] subItems, Appearance appearance) : this(value, subItems) { if (appearance != null) Appearance = appearance; }
        public UltraListViewItem(object value, object[] subItemValues) : this(value) { if (subItemValues != null) foreach (var v in subItemValues) subItemList.Add(new UltraListViewSubItem(v, null)); }
        public string Key { get; set; }
        public object Value { get { return value; } set { this.value = value; Owner?.Refill(); } }
        public string Text { get { return Convert.ToString(value); } }
        public object Tag { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public UltraListViewSubItemsCollection SubItems { get; }
        public bool SupportsStickyNotes { get; set; }
        public int ID { get; set; }
        public bool IsSelected { get; set; }
        public int Index { get { return Owner == null ? -1 : Owner.Items.IndexOf(this); } }
        internal UltraListView Owner { get; set; }
    }

    public class UltraListViewItemsCollection : IEnumerable
    {
        internal readonly List<UltraListViewItem> list = new List<UltraListViewItem>();
        readonly UltraListView owner;
        internal UltraListViewItemsCollection(UltraListView owner) { this.owner = owner; }
        public int Count { get { return list.Count; } }
        public UltraListViewItem this[int index] { get { return list[index]; } }
        public UltraListViewItem this[string key] { get { return list.Find(i => i.Key == key); } }
        public UltraListViewItem Add(UltraListViewItem i) { i.Owner = owner; list.Add(i); owner.Refill(); return i; }
        public UltraListViewItem Add(string key, object value) { return Add(new UltraListViewItem(value) { Key = key }); }
        public void AddRange(UltraListViewItem[] items) { foreach (var i in items) { i.Owner = owner; list.Add(i); } owner.Refill(); }
        public void Remove(UltraListViewItem i) { list.Remove(i); owner.Refill(); }
        public void Clear() { list.Clear(); owner.Refill(); }
        public bool Exists(string key) { return list.Exists(i => i.Key == key); }
        public int IndexOf(UltraListViewItem i) { return list.IndexOf(i); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class UltraListViewSubItemColumnsCollection : IEnumerable
    {
        internal readonly List<UltraListViewSubItemColumn> list = new List<UltraListViewSubItemColumn>();
        readonly UltraListView owner;
        internal UltraListViewSubItemColumnsCollection(UltraListView owner) { this.owner = owner; }
        public int Count { get { return list.Count; } }
        public UltraListViewSubItemColumn this[int index] { get { return list[index]; } }
        public UltraListViewSubItemColumn this[string key] { get { return list.Find(c => c.Key == key); } }
        public UltraListViewSubItemColumn Add(string key) { var c = new UltraListViewSubItemColumn(key); list.Add(c); owner.Refill(); return c; }
        public void AddRange(UltraListViewSubItemColumn[] cols) { list.AddRange(cols); owner.Refill(); }
        public void Clear() { list.Clear(); owner.Refill(); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class UltraListViewItemSettings
    {
        public SelectionType SelectionType { get; set; }
        public DefaultableBoolean HideSelection { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public DefaultableBoolean AllowEdit { get; set; }
        public Image DefaultImage { get; set; }
    }
    public class UltraListViewDetailsSettings
    {
        public AutoFitColumns AutoFitColumns { get; set; }
        public DefaultableBoolean ColumnsShowSortIndicators { get; set; }
        public bool FullRowSelect { get; set; }
        public Size ImageSize { get; set; }
    }
    public class UltraListViewListSettings { public int ColumnWidth { get; set; } public Size ImageSize { get; set; } public bool MultiColumn { get; set; } = true; }
    public class UltraListViewTilesSettings { public Size ImageSize { get; set; } public int MaxLines { get; set; } public Size TileSize { get; set; } public bool SubItemsVisibleByDefault { get; set; } }

    /// <summary>List view on WinForms' ListView (items with keyed sub-items).</summary>
    public class UltraListView : ListView, ISupportInitialize
    {
        UltraListViewStyle view; int updating;
        public UltraListView()
        {
            Items = new UltraListViewItemsCollection(this);
            SubItemColumns = new UltraListViewSubItemColumnsCollection(this);
            base.View = System.Windows.Forms.View.Details;
            FullRowSelect = true;
        }
        public void BeginInit() { updating++; }
        public void EndInit() { updating--; Refill(); }
        public new UltraListViewItemsCollection Items { get; }
        public UltraListViewSubItemColumnsCollection SubItemColumns { get; }
        public UltraListViewMainColumn MainColumn { get; } = new UltraListViewMainColumn();
        /// <summary>
        /// ItemSettings, the view settings and Appearance are mostly only stored. Refill reads just
        /// AutoFitColumns and each item's ForeColor, so selection type, images and tile settings
        /// don't change the WinForms list as they do in Infragistics.
        /// </summary>
        public UltraListViewItemSettings ItemSettings { get; } = new UltraListViewItemSettings();
        public UltraListViewDetailsSettings ViewSettingsDetails { get; } = new UltraListViewDetailsSettings();
        public UltraListViewListSettings ViewSettingsList { get; } = new UltraListViewListSettings();
        public UltraListViewTilesSettings ViewSettingsTiles { get; } = new UltraListViewTilesSettings();
        public Appearance Appearance { get; set; } = new Appearance();
        public new UltraListViewStyle View
        {
            get { return view; }
            set { view = value; base.View = value == UltraListViewStyle.List ? System.Windows.Forms.View.List : value == UltraListViewStyle.Tiles ? System.Windows.Forms.View.Tile : value == UltraListViewStyle.Icons || value == UltraListViewStyle.Thumbnails ? System.Windows.Forms.View.LargeIcon : System.Windows.Forms.View.Details; }
        }
        public new void BeginUpdate() { updating++; base.BeginUpdate(); }
        public new void EndUpdate() { updating--; base.EndUpdate(); Refill(); }
        /// <summary>Rebuilds the WinForms items and columns from the stand-in items.</summary>
        internal void Refill()
        {
            if (updating > 0) return;
            base.BeginUpdate();
            base.Columns.Clear();
            base.Columns.Add(MainColumn.Text ?? "", MainColumn.Width);
            foreach (var c in SubItemColumns.list) base.Columns.Add(c.Key, c.Text ?? c.Key, c.Width);
            base.Items.Clear();
            foreach (var i in Items.list)
            {
                var lvi = new ListViewItem(i.Text) { Name = i.Key, Tag = i };
                // Each column's Format and DataType are ignored: values are shown through
                // Convert.ToString, while Infragistics formats cell text with the column's Format.
                for (int n = 0; n < SubItemColumns.list.Count; n++) lvi.SubItems.Add(n < i.subItemList.Count ? Convert.ToString(i.subItemList[n].Value) : "");
                if (!i.Appearance.ForeColor.IsEmpty) lvi.ForeColor = i.Appearance.ForeColor;
                base.Items.Add(lvi);
            }
            if (ViewSettingsDetails.AutoFitColumns != AutoFitColumns.None) AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize);
            base.EndUpdate();
        }
    }
}

namespace Infragistics.Win.UltraWinExplorerBar
{
    public class UltraExplorerBarItemSettings
    {
        public ExplorerBarAppearances AppearancesSmall { get; } = new ExplorerBarAppearances();
        public DefaultableBoolean Enabled { get; set; }
        public DefaultableBoolean UseDefaultImage { get; set; }
    }
    public class UltraExplorerBarGroupSettings
    {
        public ExplorerBarAppearances AppearancesSmall { get; } = new ExplorerBarAppearances();
        public int ContainerHeight { get; set; }
        public DefaultableBoolean Enabled { get; set; }
    }
    /// <summary>Appearances of an explorer bar element.</summary>
    public class ExplorerBarAppearances
    {
        public Appearance Appearance { get; set; } = new Appearance();
        public Appearance HeaderAppearance { get; set; } = new Appearance();
        public Appearance HotTrackAppearance { get; set; } = new Appearance();
    }

    public class UltraExplorerBarItem
    {
        bool visible = true; string text;
        public UltraExplorerBarItem() { }
        public UltraExplorerBarItem(string key) { Key = key; }
        public string Key { get; set; }
        public string Text { get { return text; } set { text = value; Group?.Bar?.Rebuild(); } }
        public string ToolTipText { get; set; }
        public object Tag { get; set; }
        public bool Visible { get { return visible; } set { visible = value; Group?.Bar?.Rebuild(); } }
        public UltraExplorerBarItemSettings Settings { get; } = new UltraExplorerBarItemSettings();
        public UltraExplorerBarGroup Group { get; internal set; }
        public int Index { get { return Group == null ? -1 : Group.Items.IndexOf(this); } }
    }

    public class UltraExplorerBarItemsCollection : IEnumerable
    {
        readonly List<UltraExplorerBarItem> list = new List<UltraExplorerBarItem>();
        readonly UltraExplorerBarGroup group;
        internal UltraExplorerBarItemsCollection(UltraExplorerBarGroup group) { this.group = group; }
        public int Count { get { return list.Count; } }
        public UltraExplorerBarItem this[int index] { get { return list[index]; } }
        public UltraExplorerBarItem this[string key] { get { return list.Find(i => i.Key == key); } }
        public UltraExplorerBarItem Add(UltraExplorerBarItem i) { i.Group = group; list.Add(i); group.Bar?.Rebuild(); return i; }
        public UltraExplorerBarItem Add(string key, string text) { return Add(new UltraExplorerBarItem(key) { Text = text }); }
        public void AddRange(UltraExplorerBarItem[] items) { foreach (var i in items) { i.Group = group; list.Add(i); } group.Bar?.Rebuild(); }
        public void Remove(UltraExplorerBarItem i) { list.Remove(i); group.Bar?.Rebuild(); }
        public void Clear() { list.Clear(); group.Bar?.Rebuild(); }
        public bool Exists(string key) { return list.Exists(i => i.Key == key); }
        public int IndexOf(UltraExplorerBarItem i) { return list.IndexOf(i); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class UltraExplorerBarGroup
    {
        bool visible = true, expanded = true; string text;
        public UltraExplorerBarGroup() { Items = new UltraExplorerBarItemsCollection(this); }
        public UltraExplorerBarGroup(string key) : this() { Key = key; }
        public string Key { get; set; }
        public string Text { get { return text; } set { text = value; Bar?.Rebuild(); } }
        public string ToolTipText { get; set; }
        public object Tag { get; set; }
        public bool Visible { get { return visible; } set { visible = value; Bar?.Rebuild(); } }
        public bool Expanded { get { return expanded; } set { expanded = value; Bar?.Rebuild(); } }
        public UltraExplorerBarItemsCollection Items { get; }
        public UltraExplorerBarGroupSettings Settings { get; } = new UltraExplorerBarGroupSettings();
        public UltraExplorerBarContainerControl Container { get; set; }
        public UIElement UIElement { get { return new UIElement(Bar, header == null ? Rectangle.Empty : header.Bounds, this); } }
        public UltraExplorerBar Bar { get; internal set; }
        internal Control header;
    }

    public class UltraExplorerBarGroupsCollection : IEnumerable
    {
        readonly List<UltraExplorerBarGroup> list = new List<UltraExplorerBarGroup>();
        readonly UltraExplorerBar bar;
        internal UltraExplorerBarGroupsCollection(UltraExplorerBar bar) { this.bar = bar; }
        public int Count { get { return list.Count; } }
        public UltraExplorerBarGroup this[int index] { get { return list[index]; } }
        public UltraExplorerBarGroup this[string key] { get { var g = list.Find(x => x.Key == key); if (g == null) throw new KeyNotFoundException(key); return g; } }
        public UltraExplorerBarGroup Add(UltraExplorerBarGroup g) { g.Bar = bar; list.Add(g); bar.Rebuild(); return g; }
        public UltraExplorerBarGroup Add(string key, string text) { return Add(new UltraExplorerBarGroup(key) { Text = text }); }
        public void AddRange(UltraExplorerBarGroup[] groups) { foreach (var g in groups) { g.Bar = bar; list.Add(g); } bar.Rebuild(); }
        public bool Exists(string key) { return list.Exists(x => x.Key == key); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class GroupEventArgs : EventArgs
    {
        public GroupEventArgs(UltraExplorerBarGroup group) { Group = group; }
        public UltraExplorerBarGroup Group { get; }
    }
    public class CancelableGroupEventArgs : CancelEventArgs
    {
        public CancelableGroupEventArgs(UltraExplorerBarGroup group) { Group = group; }
        public UltraExplorerBarGroup Group { get; }
    }
    public class ItemEventArgs : EventArgs
    {
        public ItemEventArgs(UltraExplorerBarItem item) { Item = item; }
        public UltraExplorerBarItem Item { get; }
    }
    public delegate void GroupEventHandler(object sender, GroupEventArgs e);
    public delegate void CancelableGroupEventHandler(object sender, CancelableGroupEventArgs e);
    public delegate void ItemClickEventHandler(object sender, ItemEventArgs e);

    /// <summary>The control shown inside a group.</summary>
    public class UltraExplorerBarContainerControl : Panel, ISupportInitialize { public void BeginInit() { } public void EndInit() { } }

    /// <summary>Explorer bar: a panel of collapsible groups of link items; raises ItemClick and GroupClick.</summary>
    public class UltraExplorerBar : Panel, ISupportInitialize
    {
        int updating;
        public UltraExplorerBar() { Groups = new UltraExplorerBarGroupsCollection(this); AutoScroll = true; }
        public void BeginInit() { updating++; }
        public void EndInit() { updating--; Rebuild(); }
        public void BeginUpdate() { updating++; }
        public void EndUpdate() { updating--; Rebuild(); }
        public UltraExplorerBarGroupsCollection Groups { get; }
        public Appearance Appearance { get; set; } = new Appearance();
        /// <summary>
        /// ImageListSmall is never read. An item gets an icon only from its Appearance.Image
        /// object, so images given by index into the list, as Infragistics allows, show nothing
        /// here.
        /// </summary>
        public ImageList ImageListSmall { get; set; }
        public event ItemClickEventHandler ItemClick;
        public event GroupEventHandler GroupClick;
        public event CancelableGroupEventHandler GroupCollapsing;
        public event CancelableGroupEventHandler GroupExpanding;
        /// <summary>The header of each group and the link (and icon) of each item shown, kept from one rebuild to the next: a press on
        /// a link and its release are one click though the pane is built anew between them (each boardroom message refreshes it).</summary>
        readonly Dictionary<object, Control> shown = new Dictionary<object, Control>();
        Control Kept(object key, List<Control> used, Func<Control> make)
        {
            Control c;
            if (!shown.TryGetValue(key, out c)) { shown[key] = c = make(); Controls.Add(c); }
            used.Add(c);
            return c;
        }
        internal void Rebuild()
        {
            if (updating > 0) return;
            SuspendLayout();
            var used = new List<Control>();
            foreach (var cc in Controls.OfType<UltraExplorerBarContainerControl>()) cc.Visible = false;
            int y = 0;
            foreach (UltraExplorerBarGroup g in Groups)
            {
                if (!g.Visible) continue;
                var grp = g;
                var head = Kept(g, used, () =>
                {
                    var h = new LinkLabel { AutoSize = false, Height = 22, Font = new Font(Font, FontStyle.Bold), LinkBehavior = LinkBehavior.HoverUnderline };
                    // once the click's mouse-up is done: what the click does may build the headers anew, disposing this one
                    h.Click += (s, e) => BeginInvoke((Action)(() =>
                    {
                        GroupClick?.Invoke(this, new GroupEventArgs(grp));
                        var a = new CancelableGroupEventArgs(grp);
                        if (grp.Expanded) GroupCollapsing?.Invoke(this, a); else GroupExpanding?.Invoke(this, a);
                        if (!a.Cancel) grp.Expanded = !grp.Expanded;
                    }));
                    return h;
                });
                head.Text = g.Text ?? g.Key; head.Location = new Point(4, y); head.Width = Math.Max(20, ClientSize.Width - 8);
                g.header = head;
                y += head.Height;
                if (!g.Expanded) continue;
                if (g.Container != null)
                {
                    g.Container.Location = new Point(4, y); g.Container.Width = head.Width;
                    if (g.Settings.ContainerHeight > 0) g.Container.Height = g.Settings.ContainerHeight;
                    g.Container.Visible = true;
                    y += g.Container.Height;
                }
                foreach (UltraExplorerBarItem i in g.Items)
                {
                    if (!i.Visible) continue;
                    var item = i;
                    // the icon stands beside the link: Mono's LinkLabel cuts off the start of a text it pads or aligns away from the left
                    var img = i.Settings.AppearancesSmall.Appearance.Image as Image;
                    int x = 16;
                    if (img != null) { var pic = (PictureBox)Kept(i.Settings, used, () => new PictureBox()); pic.Image = img; pic.Location = new Point(x, y + (20 - img.Height) / 2); pic.Size = img.Size; x += img.Width + 2; }
                    var link = Kept(i, used, () => { var l = new LinkLabel { AutoSize = false, Height = 20 }; l.LinkClicked += (s, e) => ItemClick?.Invoke(this, new ItemEventArgs(item)); return l; });
                    link.Text = i.Text ?? i.Key; link.Location = new Point(x, y); link.Width = Math.Max(20, ClientSize.Width - x - 4); link.Enabled = i.Settings.Enabled != DefaultableBoolean.False;
                    y += link.Height;
                }
                y += 6;
            }
            foreach (var k in shown.Where(k => !used.Contains(k.Value)).ToList()) { shown.Remove(k.Key); Controls.Remove(k.Value); k.Value.Dispose(); }
            ResumeLayout();
        }
    }
}

namespace Infragistics.Win.UltraWinStatusBar
{
    public enum PanelStyle { Text = 0, Progress, Button, Date, Time }

    public class ProgressBarInfo
    {
        internal UltraStatusPanel Panel;
        int value;
        /// <summary>
        /// Minimum and Maximum are never copied to the ToolStripProgressBar, which keeps its own 0
        /// to 100 range. A value of 500 with Maximum 1000 therefore shows a full bar here, not half
        /// of one as in Infragistics.
        /// </summary>
        public int Value { get { return value; } set { this.value = value; if (Panel?.Bar != null) Panel.Bar.Value = Math.Max(Panel.Bar.Minimum, Math.Min(Panel.Bar.Maximum, value)); } }
        public int Minimum { get; set; }
        public int Maximum { get; set; } = 100;
        public bool ShowLabel { get; set; }
    }

    public class UltraStatusPanel
    {
        string text; bool visible = true; PanelStyle style;
        public UltraStatusPanel() { ProgressBarInfo = new ProgressBarInfo { Panel = this }; }
        public UltraStatusPanel(string key) : this() { Key = key; }
        public string Key { get; set; }
        public string Text { get { return text; } set { text = value; Sync(); } }
        public string ToolTipText { get; set; }
        public bool Visible { get { return visible; } set { visible = value; Sync(); } }
        /// <summary>
        /// Only Progress differs from Text in this stub. Button, Date and Time panels show their
        /// plain text, so no clickable button or current date or time appears as in Infragistics,
        /// and Width is ignored.
        /// </summary>
        public PanelStyle Style { get { return style; } set { style = value; Sync(); } }
        public ProgressBarInfo ProgressBarInfo { get; }
        public Appearance Appearance { get; set; } = new Appearance();
        public int Width { get; set; }
        internal ToolStripStatusLabel Label;
        internal ToolStripProgressBar Bar;
        internal void Sync()
        {
            if (Label != null) { Label.Text = text; Label.Visible = visible && style != PanelStyle.Progress; Label.ToolTipText = ToolTipText; }
            if (Bar != null) { Bar.Visible = visible && style == PanelStyle.Progress; Bar.Value = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, ProgressBarInfo.Value)); }
        }
    }

    public class UltraStatusPanelsCollection : IEnumerable
    {
        readonly List<UltraStatusPanel> list = new List<UltraStatusPanel>();
        readonly UltraStatusBar bar;
        internal UltraStatusPanelsCollection(UltraStatusBar bar) { this.bar = bar; }
        public int Count { get { return list.Count; } }
        public UltraStatusPanel this[int index] { get { return list[index]; } }
        public UltraStatusPanel this[string key] { get { var p = list.Find(x => x.Key == key); if (p == null) throw new KeyNotFoundException(key); return p; } }
        public UltraStatusPanel Add(UltraStatusPanel p) { list.Add(p); bar.AddPanel(p); return p; }
        public UltraStatusPanel Add(string key) { return Add(new UltraStatusPanel(key)); }
        public void AddRange(UltraStatusPanel[] panels) { foreach (var p in panels) Add(p); }
        public bool Exists(string key) { return list.Exists(x => x.Key == key); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>Status bar on WinForms' StatusStrip: each panel is a label or a progress bar.</summary>
    public class UltraStatusBar : StatusStrip, ISupportInitialize
    {
        public UltraStatusBar() { Panels = new UltraStatusPanelsCollection(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public UltraStatusPanelsCollection Panels { get; }
        public Appearance Appearance { get; set; } = new Appearance();
        internal void AddPanel(UltraStatusPanel p)
        {
            p.Label = new ToolStripStatusLabel { Spring = false };
            p.Bar = new ToolStripProgressBar { Visible = false };
            Items.Add(p.Label); Items.Add(p.Bar);
            p.Sync();
        }
        /// <summary>Shows a text for a control (as the first panel's text).</summary>
        public void SetStatusBarText(Control c, string text) { if (Panels.Count > 0) Panels[0].Text = text; }
    }
}

namespace Infragistics.Win.UltraWinSchedule
{
    public enum SelectType { Default = 0, None, Single, Extended, SingleAutoDrag, ExtendedAutoDrag }
    public enum ViewStyle { Default = 0, Standard, Office2003, Office2007, Office2010 }

    public class Day
    {
        public Day(DateTime date) { Date = date.Date; }
        public DateTime Date { get; }
        public bool Selected { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
    }
    public class DateRange
    {
        public DateRange(DateTime first, DateTime last) { FirstDay = new Day(first); LastDay = new Day(last); }
        public Day FirstDay { get; }
        public Day LastDay { get; }
    }
    public class SelectedDateRanges : List<DateRange>
    {
        internal event EventHandler Changed;
        /// <summary>
        /// Neither Clear nor Add changes the days highlighted in the MonthCalendar here. In
        /// Infragistics the ranges in this collection are shown as selected in the month views
        /// bound to the calendar info.
        /// </summary>
        public new void Clear() { base.Clear(); Changed?.Invoke(this, EventArgs.Empty); }
        public DateRange Add(DateTime first, DateTime last) { var r = new DateRange(first, last); base.Add(r); return r; }
        public DateRange Add(DateTime day) { return Add(day, day); }
    }
    public class InitializeDayEventArgs : EventArgs
    {
        public InitializeDayEventArgs(Day day) { Day = day; }
        public Day Day { get; }
    }
    public delegate void InitializeDayEventHandler(object sender, InitializeDayEventArgs e);

    /// <summary>The calendar data: active day and selected dates.</summary>
    public class UltraCalendarInfo : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        Day active;
        public UltraCalendarInfo() { }
        public UltraCalendarInfo(IContainer c) { c?.Add(this); }
        public SelectType SelectTypeDay { get; set; }
        public SelectedDateRanges SelectedDateRanges { get; } = new SelectedDateRanges();
        public Day ActiveDay { get { return active; } set { active = value; ActiveDayChanged?.Invoke(this, EventArgs.Empty); } }
        /// <summary>
        /// The create argument is ignored and a new Day is built on each call. Two calls for one
        /// date give different objects, so a Selected or Appearance set on one is lost.
        /// Infragistics returns the calendar's own Day for the date, and gives null when create is
        /// false and no Day exists.
        /// </summary>
        public Day GetDay(DateTime date, bool create) { return new Day(date); }
        public event EventHandler AfterSelectedDateRangeChange;
        public event InitializeDayEventHandler InitializeDay;
        internal event EventHandler ActiveDayChanged;
        internal void RaiseSelection(DateTime first, DateTime last)
        {
            base_SelectedSet(first, last);
            AfterSelectedDateRangeChange?.Invoke(this, EventArgs.Empty);
        }
        void base_SelectedSet(DateTime first, DateTime last) { SelectedDateRanges.RemoveAll(x => true); SelectedDateRanges.Add(first, last); }
        internal void RaiseInitializeDay(DateTime d) { InitializeDay?.Invoke(this, new InitializeDayEventArgs(new Day(d))); }
    }
    public class UltraCalendarLook
    {
        public ViewStyle ViewStyle { get; set; }
    }

    /// <summary>Month calendar on WinForms' MonthCalendar.</summary>
    public class UltraMonthViewMulti : MonthCalendar, ISupportInitialize
    {
        UltraCalendarInfo info;
        public UltraMonthViewMulti() { CalendarInfo = new UltraCalendarInfo(); }
        public void BeginInit() { }
        public void EndInit() { }
        public UltraCalendarInfo CalendarInfo
        {
            get { return info; }
            set
            {
                info = value;
                if (value == null) return;
                value.ActiveDayChanged += (s, e) => { if (info.ActiveDay != null) try { SetDate(info.ActiveDay.Date); } catch (ArgumentException) { } };
            }
        }
        public UltraCalendarLook CalendarLook { get; set; } = new UltraCalendarLook();
        public Size MonthDimensions { get { return CalendarDimensions; } set { try { CalendarDimensions = value; } catch (ArgumentException) { } } }
        public UIElementBorderStyle BorderStyle { get; set; }
        public Day GetDayFromPoint(int x, int y)
        {
            var h = HitTest(x, y);
            return h.HitArea == HitArea.Date ? new Day(h.Time) : null;
        }
        public Day GetDayFromPoint(Point p) { return GetDayFromPoint(p.X, p.Y); }
        /// <summary>Scrolls the shown months by a number of months.</summary>
        public void Scroll(int months) { try { SetDate(SelectionStart.AddMonths(months)); } catch (ArgumentException) { } }
        protected override void OnDateSelected(DateRangeEventArgs e) { base.OnDateSelected(e); info?.RaiseSelection(e.Start, e.End); }
    }
}

namespace Infragistics.Win.UltraWinTabbedMdi
{
    public class MdiTabEventArgs : EventArgs
    {
        public MdiTabEventArgs(Form form) { Tab = form; }
        public Form Tab { get; }
    }
    public delegate void MdiTabEventHandler(object sender, MdiTabEventArgs e);

    /// <summary>Tabbed MDI: a strip over the MDI area with a tab per MDI child of the parent form, showing its title as it changes; a click activates that child.</summary>
    public class UltraTabbedMdiManager : Component, ISupportInitialize
    {
        Form parent;
        readonly ToolStrip strip = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, Visible = false };
        public UltraTabbedMdiManager() { }
        public UltraTabbedMdiManager(IContainer c) { c?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        /// <summary>
        /// This value is read only in RefreshTabs, so a change takes effect at the next child
        /// activation or title change; Infragistics switches tabbed MDI on or off at once.
        /// </summary>
        public bool Enabled { get; set; } = true;
        public Form MdiParent
        {
            get { return parent; }
            set
            {
                if (parent != null) { parent.MdiChildActivate -= RefreshTabs; parent.Controls.Remove(strip); }
                parent = value;
                if (parent != null) { parent.Controls.Add(strip); parent.Controls.SetChildIndex(strip, 0); parent.MdiChildActivate += RefreshTabs; }
            }
        }
        void RefreshTabs(object sender, EventArgs e)
        {
            strip.Items.Clear();
            var children = parent.MdiChildren.Where(f => !f.IsDisposed && f.Visible).ToArray();
            foreach (var child in children)
            {
                child.TextChanged -= RefreshTabs; child.TextChanged += RefreshTabs;
                var tab = new ToolStripButton(child.Text) { Checked = child == parent.ActiveMdiChild };
                tab.Click += (o, a) => child.Activate();
                strip.Items.Add(tab);
            }
            strip.Visible = Enabled && children.Length > 0;
        }
        public Appearance Appearance { get; set; } = new Appearance();
        public object ViewStyle { get; set; }
    }
}

namespace Infragistics.Win.UltraWinDock
{
    public class DockableControlPane
    {
        public DockableControlPane(string key) { Key = key; }
        public string Key { get; }
        public Control Control { get; set; }
        bool closed;
        public bool Closed { get { return closed; } set { closed = value; if (Control != null) Control.Visible = !value; } }
        public string Text { get; set; }
    }

    /// <summary>Dock manager: panes by key whose controls are shown or hidden.</summary>
    public class UltraDockManager : Component, ISupportInitialize
    {
        readonly Dictionary<string, DockableControlPane> panes = new Dictionary<string, DockableControlPane>();
        bool visible = true;
        public UltraDockManager() { }
        public UltraDockManager(IContainer c) { c?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public bool Visible { get { return visible; } set { visible = value; foreach (var p in panes.Values) if (p.Control != null) p.Control.Visible = value && !p.Closed; } }
        public DockableControlPane PaneFromKey(string key) { DockableControlPane p; if (!panes.TryGetValue(key, out p)) panes[key] = p = new DockableControlPane(key); return p; }
        /// <summary>
        /// The control is only recorded under the key, never docked or moved into a pane area as
        /// Infragistics does; closing the pane or hiding the manager merely hides it.
        /// </summary>
        public void AddPane(string key, Control c) { PaneFromKey(key).Control = c; }
    }
}
