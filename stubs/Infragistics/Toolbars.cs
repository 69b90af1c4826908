// Stand-in for the third-party Infragistics WinForms library (Infragistics.Win.UltraWinToolbars):
// tools are defined once in the manager's Tools and placed (by key) on toolbars and popup menus;
// the manager builds WinForms MenuStrip/ToolStrip/ContextMenuStrip items from them inside its dock
// areas and raises ToolClick and the other events with the tool.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolbars
{
    /// <summary>
    /// Gives each tool placed on a toolbar or menu its state through the root tool of the same key
    /// in the manager's Tools (Root, then SharedProps, Checked, Tools, ListToolItems,
    /// SelectedItem), so every placement of a key shares that state. On each Rebuild the manager
    /// disposes the old strips and turns every toolbar into a new ToolStrip or MenuStrip. It fills
    /// drop-downs and context menus only as they open, and maps WinForms item events back to
    /// ToolClick, ToolValueChanged, ToolKeyDown and BeforeToolDropdown. BeginInit/EndInit and
    /// BeginUpdate/EndUpdate hold rebuilds until EndInit or the matching EndUpdate, and EndUpdate
    /// rebuilds only when Shape differs from the last build. Unlike the real library, which draws
    /// its toolbars and menus itself, everything here is ordinary WinForms strip items, so many
    /// appearance and layout settings are only stored.
    /// </summary>
    public enum DockedPosition { Top = 0, Bottom, Left, Right }
    public enum ToolDisplayStyle { Default = 0, ImageOnlyOnToolbars, TextOnlyInMenus, TextOnlyAlways, ImageAndText }
    public enum StateButtonMenuDisplayStyle { Default = 0, DisplayCheckmark, DisplayToolImage }
    public enum DropDownArrowStyle { Default = 0, None, Standard, Segmented, SegmentedStateButton }
    public enum ToolbarStyle { Default = 0, OfficeXP, Office2003, Office2007, Office2010 }
    public enum MenuAnimationStyle { Default = 0, None, Unfold, System }
    public enum TextPlacement { Default = 0, Bottom }

    // ---------- event args ----------
    public class ToolEventArgs : EventArgs
    {
        public ToolEventArgs(ToolBase tool) { Tool = tool; }
        public ToolBase Tool { get; }
    }
    public class ToolClickEventArgs : ToolEventArgs
    {
        public ToolClickEventArgs(ToolBase tool, ListToolItem item) : base(tool) { ListToolItem = item; }
        public ListToolItem ListToolItem { get; }
    }
    public class CancelableToolEventArgs : CancelEventArgs
    {
        public CancelableToolEventArgs(ToolBase tool) { Tool = tool; }
        public ToolBase Tool { get; }
    }
    public class BeforeToolDropdownEventArgs : CancelableToolEventArgs
    {
        public BeforeToolDropdownEventArgs(ToolBase tool, Control sourceControl) : base(tool) { SourceControl = sourceControl; }
        public Control SourceControl { get; }
    }
    public class BeforeToolEnterEditModeEventArgs : CancelableToolEventArgs { public BeforeToolEnterEditModeEventArgs(ToolBase t) : base(t) { } }
    public class AfterToolEnterEditModeEventArgs : ToolEventArgs { public AfterToolEnterEditModeEventArgs(ToolBase t) : base(t) { } }
    public class AfterToolExitEditModeEventArgs : ToolEventArgs { public AfterToolExitEditModeEventArgs(ToolBase t) : base(t) { } }
    public class ToolKeyEventArgs : KeyEventArgs
    {
        public ToolKeyEventArgs(ToolBase tool, Keys keyData) : base(keyData) { Tool = tool; }
        public ToolBase Tool { get; }
    }
    public class BeforeToolbarListDropdownEventArgs : CancelEventArgs { }
    public class QuickAccessToolbarModifiedEventArgs : EventArgs { }
    public class TaskPaneToolResizeEventArgs : EventArgs { }

    public delegate void ToolClickEventHandler(object sender, ToolClickEventArgs e);
    public delegate void ToolEventHandler(object sender, ToolEventArgs e);
    public delegate void BeforeToolDropdownEventHandler(object sender, BeforeToolDropdownEventArgs e);
    public delegate void BeforeToolEnterEditModeEventHandler(object sender, BeforeToolEnterEditModeEventArgs e);
    public delegate void AfterToolEnterEditModeEventHandler(object sender, AfterToolEnterEditModeEventArgs e);
    public delegate void AfterToolExitEditModeEventHandler(object sender, AfterToolExitEditModeEventArgs e);
    public delegate void ToolKeyEventHandler(object sender, ToolKeyEventArgs e);
    public delegate void BeforeToolbarListDropdownEventHandler(object sender, BeforeToolbarListDropdownEventArgs e);
    public delegate void QuickAccessToolbarModifiedEventHandler(object sender, QuickAccessToolbarModifiedEventArgs e);
    public delegate void TaskPaneToolResizeEventHandler(object sender, TaskPaneToolResizeEventArgs e);

    // ---------- tool properties ----------
    /// <summary>Properties shared by every instance of a tool key (SharedProps is the kind the tools hold).</summary>
    public class SharedProps : ToolPropsBase { }

    /// <summary>The tool properties: caption, enabled and visible state, tip, shortcut, images.</summary>
    public class ToolPropsBase
    {
        internal event EventHandler Changed;
        string caption; bool enabled = true, visible = true; string tip; Shortcut shortcut;
        readonly AppearanceHolder small = new AppearanceHolder(), large = new AppearanceHolder();
        public ToolPropsBase() { small.Changed += (s, e) => Raise(); }
        void Raise() { Changed?.Invoke(this, EventArgs.Empty); }
        public string Caption { get { return caption; } set { caption = value; Raise(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; Raise(); } }
        public bool Visible { get { return visible; } set { visible = value; Raise(); } }
        public string ToolTipText { get { return tip; } set { tip = value; Raise(); } }
        /// <summary>
        /// ToolTipTitle, ToolTipTextFormatted, Category, StatusText, the customizer texts,
        /// DescriptionOnMenu, Spring and Width are only stored in this stub: nothing reads them,
        /// and unlike Caption or Enabled they raise no Changed. The real tool uses such settings
        /// when it draws its tips and items.
        /// </summary>
        public string ToolTipTitle { get; set; }
        public string ToolTipTextFormatted { get; set; }
        public Shortcut Shortcut { get { return shortcut; } set { shortcut = value; Raise(); } }
        public string Category { get; set; }
        public object Tag { get; set; }
        public ToolDisplayStyle DisplayStyle { get; set; }
        public string StatusText { get; set; }
        public string CustomizerCaption { get; set; }
        public string CustomizerDescription { get; set; } = "";
        public string DescriptionOnMenu { get; set; }
        public bool Spring { get; set; }
        public int Width { get; set; }
        public AppearanceHolder AppearancesSmall { get { return small; } }
        public AppearanceHolder AppearancesLarge { get { return large; } }
    }

    /// <summary>Properties of one placement of a tool.</summary>
    public class InstanceProps
    {
        public bool IsFirstInGroup { get; set; }
        public ToolDisplayStyle DisplayStyle { get; set; }
        public DefaultableBoolean Visible { get; set; }
        public int Width { get; set; }
        /// <summary>
        /// The instance Caption and Width are only stored here: UpdateItem takes the text from
        /// SharedProps.Caption, or the key when that is null. In the real library, an instance
        /// caption shows for that one placement.
        /// </summary>
        public string Caption { get; set; }
    }

    // ---------- tools ----------
    /// <summary>A tool: defined once (root) in the manager, placed as instances on toolbars and menus.</summary>
    public abstract class ToolBase
    {
        SharedProps shared = new SharedProps();
        InstanceProps instance;
        protected ToolBase(string key) { Key = key; }
        public string Key { get; set; }
        public object Tag { get { return SharedProps.Tag; } set { SharedProps.Tag = value; } }
        UltraToolbarsManager manager;
        /// <summary>The manager; a tool placed in a menu before that menu joined a manager finds it through its menu.</summary>
        internal UltraToolbarsManager Manager { get { return manager ?? OwningMenu?.Manager ?? OwningToolbar?.Manager; } set { manager = value; } }
        internal bool IsRoot { get; set; }
        /// <summary>The root tool of this key (itself for a root tool).</summary>
        internal ToolBase Root { get { if (IsRoot || Manager == null) return this; var r = Manager.Tools.Find(Key); return r ?? this; } }
        public SharedProps SharedProps { get { return Root == this ? shared : Root.SharedProps; } }
        public SharedProps SharedPropsInternal { get { return shared; } }
        public InstanceProps InstanceProps { get { return instance ?? (instance = new InstanceProps()); } }
        public bool EnabledResolved { get { return SharedProps.Enabled; } }
        public bool VisibleResolved { get { return SharedProps.Visible && (instance == null || instance.Visible != DefaultableBoolean.False); } }
        public UltraToolbarsManager ToolbarsManager { get { return Manager; } }
        public UltraToolbar OwningToolbar { get; internal set; }
        public PopupMenuTool OwningMenu { get; internal set; }
        public virtual ToolBase Clone() { return Clone(false); }
        public virtual ToolBase Clone(bool cloneNewInstance)
        {
            var t = (ToolBase)Activator.CreateInstance(GetType(), Key);
            t.shared = shared; return t;
        }
        internal virtual void CopyStateFrom(ToolBase root) { }
        /// <summary>
        /// Mono's ToolStripControlHost disposes its control from the finalizer thread when it is not disposed
        /// (X11 calls beside the window's thread, which broke the program); it goes with its strip or stays.
        /// </summary>
        internal static ToolStripItem NoFinalizer(ToolStripControlHost item) { GC.SuppressFinalize(item); return item; }
        /// <summary>Makes the WinForms item of this tool (menu or toolbar).</summary>
        internal virtual ToolStripItem CreateItem(bool inMenu)
        {
            var sp = SharedProps;
            return inMenu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripButton();
        }
        internal virtual void UpdateItem(ToolStripItem item, bool inMenu)
        {
            var sp = SharedProps;
            item.Text = sp.Caption ?? Key;
            item.Enabled = sp.Enabled;
            item.Visible = VisibleResolved;
            item.ToolTipText = sp.ToolTipText;
            var img = sp.AppearancesSmall.Appearance.Image as Image;
            if (img == null && Manager?.ImageListSmall != null) img = sp.AppearancesSmall.Appearance.GetImage(Manager.ImageListSmall);
            item.Image = img;
            var disp = InstanceProps.DisplayStyle != ToolDisplayStyle.Default ? InstanceProps.DisplayStyle : sp.DisplayStyle;
            if (!inMenu) item.DisplayStyle = img == null || disp == ToolDisplayStyle.ImageAndText || disp == ToolDisplayStyle.TextOnlyAlways ? (img == null || disp == ToolDisplayStyle.TextOnlyAlways ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.ImageAndText) : ToolStripItemDisplayStyle.Image;
            if (item is ToolStripMenuItem mi) mi.ShortcutKeyDisplayString = sp.Shortcut == Shortcut.None ? null : new KeysConverter().ConvertToString((Keys)sp.Shortcut);
        }
        public override string ToString() { return Key; }
    }

    public class ButtonTool : ToolBase
    {
        public ButtonTool(string key) : base(key) { }
    }

    public class LabelTool : ToolBase
    {
        public LabelTool(string key) : base(key) { }
        public bool Checked { get; set; }
        internal override ToolStripItem CreateItem(bool inMenu) { return new ToolStripLabel(); }
    }

    /// <summary>Button with a checked state, optionally one of an option set (a ButtonTool: callers get it as one).</summary>
    public class StateButtonTool : ButtonTool
    {
        bool isChecked;
        public StateButtonTool(string key) : base(key) { }
        public StateButtonTool(string key, string optionSetKey) : base(key) { OptionSetKey = string.IsNullOrEmpty(optionSetKey) ? null : optionSetKey; }
        public string OptionSetKey { get; set; }
        public OptionSet OptionSet { get { return OptionSetKey == null || Manager == null ? null : Manager.OptionSets[OptionSetKey]; } set { OptionSetKey = value?.Key; } }
        public StateButtonMenuDisplayStyle MenuDisplayStyle { get; set; }
        public string ToolTipTextResolved { get { return SharedProps.ToolTipText; } }
        /// <summary>Checked state (shared by all instances of the key); raises ToolClick when set by code.</summary>
        public bool Checked
        {
            get { var r = Root as StateButtonTool; return r != null && r != this ? r.Checked : isChecked; }
            set { SetChecked(value, true); }
        }
        /// <summary>Sets the state without raising ToolClick.</summary>
        public void InitializeChecked(bool value) { SetChecked(value, false); }
        internal void SetChecked(bool value, bool raise) { SetChecked(value, raise, false); }
        void SetChecked(bool value, bool raise, bool fromOptionSet)
        {
            var r = Root as StateButtonTool;
            if (r != null && r != this) { r.SetChecked(value, raise, fromOptionSet); return; }
            if (isChecked == value) return;
            var os = OptionSet;
            if (!value && !fromOptionSet && os != null && !os.AllowAllUp && os.SelectedTool == this) return;
            isChecked = value;
            if (value && os != null)
                foreach (var t in Manager.Tools.OfType<StateButtonTool>().Where(t => t != this && t.OptionSetKey == OptionSetKey).ToList()) t.SetChecked(false, false, true);
            Manager?.RefreshTool(Key);
            if (raise) Manager?.RaiseToolClick(this, null);
        }
        internal override ToolStripItem CreateItem(bool inMenu)
        {
            if (inMenu) return new ToolStripMenuItem();
            return new ToolStripButton();
        }
        internal override void UpdateItem(ToolStripItem item, bool inMenu)
        {
            base.UpdateItem(item, inMenu);
            if (item is ToolStripMenuItem m) { m.Checked = Checked; if (MenuDisplayStyle != StateButtonMenuDisplayStyle.DisplayToolImage) m.Image = null; }
            if (item is ToolStripButton b) b.Checked = Checked;
        }
    }

    /// <summary>Popup menu: a tool holding other tools.</summary>
    public class PopupMenuTool : ToolBase
    {
        ToolsCollection tools;
        public PopupMenuTool(string key) : base(key) { }
        public ToolsCollection Tools { get { if (tools == null) tools = new ToolsCollection(this); var r = Root as PopupMenuTool; return r != null && r != this ? r.Tools : tools; } }
        public DropDownArrowStyle DropDownArrowStyle { get; set; }
        bool isChecked;
        /// <summary>The state of a segmented state button (shared by all instances of the key); set by code it raises nothing.</summary>
        public bool Checked
        {
            get { var r = Root as PopupMenuTool; return r != null && r != this ? r.Checked : isChecked; }
            set { var r = Root as PopupMenuTool; if (r != null && r != this) r.Checked = value; else if (isChecked != value) { isChecked = value; Manager?.RefreshTool(Key); } }
        }
        public PopupMenuSettings Settings { get; } = new PopupMenuSettings();
        public void ShowPopup() { ShowPopup(Cursor.Position); }
        public void ShowPopup(Point screenPoint) { Manager?.BuildPopup(Key)?.Show(screenPoint); }
        public void ShowPopup(Point screenPoint, Control owner) { ShowPopup(screenPoint); }
        /// <summary>
        /// On a toolbar: a segmented button's face raises ToolClick (a segmented state button's toggles the state first), its
        /// arrow opens the menu; a button with no arrow (None) raises ToolClick and opens the menu; others open the menu.
        /// </summary>
        internal DropDownArrowStyle ArrowStyle { get { return (Root as PopupMenuTool ?? this).DropDownArrowStyle; } }
        internal bool IsStateButton { get { return ArrowStyle == DropDownArrowStyle.SegmentedStateButton; } }
        internal override ToolStripItem CreateItem(bool inMenu)
        {
            if (!inMenu && (IsStateButton || ArrowStyle == DropDownArrowStyle.Segmented)) return new ToolStripSplitButton();
            if (!inMenu && ArrowStyle == DropDownArrowStyle.None) return new ClickDropDownButton { ShowDropDownArrow = false };
            return inMenu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripDropDownButton();
        }
        /// <summary>
        /// A button with no arrow, whose menu is opened by its click once the command has run (Mono's drop-down button opens
        /// it as it is pressed, and the open menu would hold the keys of the command's dialogs).
        /// </summary>
        internal class ClickDropDownButton : ToolStripDropDownButton { protected override void OnMouseDown(MouseEventArgs e) { } }
        internal override void UpdateItem(ToolStripItem item, bool inMenu)
        {
            base.UpdateItem(item, inMenu);
            if (item is ToolStripSplitButton b) b.BackColor = Checked ? SystemColors.ControlDark : Color.Empty;
        }
    }

    public class PopupMenuSettings
    {
        public Appearance Appearance { get; set; } = new Appearance();
        public DefaultableBoolean UseLargeImages { get; set; }
        public ToolDisplayStyle ToolDisplayStyle { get; set; }
    }

    /// <summary>One entry of a list tool.</summary>
    public class ListToolItem
    {
        public ListToolItem() { }
        public ListToolItem(string key) { Key = key; }
        public ListToolItem(string key, string text) { Key = key; Text = text; }
        public ListToolItem(string key, string text, bool isChecked) { Key = key; Text = text; Checked = isChecked; }
        public string Key { get; set; }
        public string Text { get; set; }
        public object Value { get; set; }
        public object Tag { get; set; }
        public bool Checked { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public int Index { get { return Owner == null ? -1 : Owner.IndexOf(this); } }
        internal ListToolItemsCollection Owner;
        public override string ToString() { return Text; }
    }

    public class ListToolItemsCollection : IEnumerable
    {
        readonly List<ListToolItem> items = new List<ListToolItem>();
        public int Count { get { return items.Count; } }
        public ListToolItem this[int index] { get { return items[index]; } }
        public ListToolItem this[string key] { get { return items.Find(i => i.Key == key); } }
        public ListToolItem Add(ListToolItem i) { i.Owner = this; items.Add(i); return i; }
        public ListToolItem Add(string key) { return Add(new ListToolItem(key) { Text = key }); }
        public ListToolItem Add(string key, string text) { return Add(new ListToolItem(key, text)); }
        public ListToolItem Add(string key, string text, bool isChecked) { return Add(new ListToolItem(key, text, isChecked)); }
        public void AddRange(ListToolItem[] range) { foreach (var i in range) Add(i); }
        public void Insert(int index, ListToolItem i) { i.Owner = this; items.Insert(index, i); }
        public void Remove(ListToolItem i) { items.Remove(i); }
        public void RemoveAt(int index) { items.RemoveAt(index); }
        public void Clear() { items.Clear(); }
        public bool Exists(string key) { return items.Exists(i => i.Key == key); }
        public int IndexOf(ListToolItem i) { return items.IndexOf(i); }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    /// <summary>A list of items shown as menu entries; a click raises ToolClick with the item.</summary>
    public class ListTool : ToolBase
    {
        ListToolItemsCollection items = new ListToolItemsCollection();
        public ListTool(string key) : base(key) { }
        public ListToolItemsCollection ListToolItems { get { var r = Root as ListTool; return r != null && r != this ? r.ListToolItems : items; } }
        public ListToolItemsCollection ListToolItemsInternal { get { return items; } }
        public bool DisplayCheckmark { get; set; }
        public string MoreItemsText { get; set; }
        /// <summary>Items shown before the list scrolls; 0 shows them all.</summary>
        public int MaxItemsToDisplay { get; set; }
        public int SelectedItemIndex { get { var s = SelectedItem; return s == null ? -1 : ListToolItems.IndexOf(s); } set { SelectedItem = value >= 0 && value < ListToolItems.Count ? ListToolItems[value] : null; } }
        ListToolItem selected;
        public ListToolItem SelectedItem
        {
            get { var r = Root as ListTool; return r != null && r != this ? r.SelectedItem : selected; }
            set { var r = Root as ListTool; if (r != null && r != this) r.SelectedItem = value; else selected = value; }
        }
    }

    /// <summary>A combo box on a toolbar.</summary>
    public class ComboBoxTool : TextBoxTool
    {
        ValueList list = new ValueList();
        public ComboBoxTool(string key) : base(key) { }
        public ValueList ValueList { get { var r = Root as ComboBoxTool; return r != null && r != this ? r.ValueList : list; } set { list = value ?? new ValueList(); } }
        /// <summary>
        /// Setting Value by code changes no combo box at once: the box selects the matching
        /// ValueListItem only when UpdateItem next runs, on a rebuild, a RefreshTool of the key or
        /// an EndUpdate. The real tool shows a new value right away.
        /// </summary>
        public object Value { get; set; }
        public object SelectedItem { get { return Value == null ? null : ValueList.FindByDataValue(Value); } set { Value = (value as ValueListItem)?.DataValue; } }
        /// <summary>
        /// Only stored by code and written back from the box's SelectedIndexChanged: UpdateItem
        /// never reads it. Setting it here selects nothing, whereas the real tool selects the item
        /// at that index.
        /// </summary>
        public int SelectedIndex { get; set; } = -1;
        public Appearance EditAppearance { get; set; } = new Appearance();
        /// <summary>Text can be typed in, as in the control's default drop-down style.</summary>
        internal override ToolStripItem CreateItem(bool inMenu) { return NoFinalizer(new ToolStripComboBox { DropDownStyle = ComboBoxStyle.DropDown }); }
        internal override void UpdateItem(ToolStripItem item, bool inMenu)
        {
            var c = (ToolStripComboBox)item;
            c.Enabled = SharedProps.Enabled; c.Visible = VisibleResolved;
            string typed = c.Text;
            c.Items.Clear();
            foreach (ValueListItem i in ValueList.ValueListItems) c.Items.Add(i);
            if (Value != null) c.SelectedItem = ValueList.FindByDataValue(Value);
            else if (c.Text != typed) c.Text = typed;
        }
    }

    /// <summary>A text box on a toolbar.</summary>
    public class TextBoxTool : ToolBase
    {
        public TextBoxTool(string key) : base(key) { }
        /// <summary>
        /// Setting Text by code reaches the box only when UpdateItem next runs (a rebuild,
        /// RefreshTool of the key or an EndUpdate). Typing in the box writes it back through
        /// TextChanged. The real tool shows text set by code at once.
        /// </summary>
        public string Text { get; set; }
        public Appearance EditAppearance { get; set; } = new Appearance();
        internal override ToolStripItem CreateItem(bool inMenu) { return NoFinalizer(new ToolStripTextBox()); }
        internal override void UpdateItem(ToolStripItem item, bool inMenu)
        {
            item.Enabled = SharedProps.Enabled; item.Visible = VisibleResolved;
            if (item.Text != (Text ?? "")) item.Text = Text ?? "";
        }
    }

    /// <summary>Font-name list on a toolbar.</summary>
    public class FontListTool : ComboBoxTool
    {
        /// <summary>
        /// No font names are filled in here: the list holds only what callers put in ValueList. The
        /// real tool lists the installed fonts.
        /// </summary>
        public FontListTool(string key) : base(key) { }
    }

    /// <summary>Colour picker on a toolbar.</summary>
    public class PopupColorPickerTool : ToolBase
    {
        public PopupColorPickerTool(string key) : base(key) { }
        /// <summary>
        /// SelectedColor is only stored. The tool gets ToolBase.CreateItem's plain button, or menu
        /// item in a menu, with no colour drop-down, and a click raises ToolClick. The real tool
        /// opens a colour picker.
        /// </summary>
        public Color SelectedColor { get; set; } = Color.Black;
        internal override void UpdateItem(ToolStripItem item, bool inMenu) { base.UpdateItem(item, inMenu); }
    }

    // ---------- collections ----------
    public class ToolEnumerator : IEnumerator
    {
        readonly List<ToolBase> list; int pos = -1;
        internal ToolEnumerator(List<ToolBase> list) { this.list = list; }
        public ToolBase Current { get { return list[pos]; } }
        object IEnumerator.Current { get { return Current; } }
        public bool MoveNext() { return ++pos < list.Count; }
        public void Reset() { pos = -1; }
    }

    /// <summary>Tools placed on a toolbar or popup menu (instances of root tools).</summary>
    public class ToolsCollection : IEnumerable
    {
        internal readonly List<ToolBase> list = new List<ToolBase>();
        readonly object owner;
        internal ToolsCollection(object owner) { this.owner = owner; }
        internal UltraToolbarsManager Manager { get { return (owner as ToolBase)?.Manager ?? (owner as UltraToolbar)?.Manager; } }
        public int Count { get { return list.Count; } }
        public ToolBase this[int index] { get { return list[index]; } }
        public ToolBase this[string key] { get { var t = list.Find(x => x.Key == key); if (t == null) throw new KeyNotFoundException(key); return t; } }
        ToolBase Place(ToolBase t)
        {
            t.OwningToolbar = owner as UltraToolbar; t.OwningMenu = owner as PopupMenuTool;
            if (t.Manager == null) t.Manager = Manager;
            return t;
        }
        /// <summary>Places the root tool of this key here.</summary>
        public ToolBase AddTool(string key)
        {
            var m = Manager;
            var root = m?.Tools.Find(key);
            if (root == null) throw new KeyNotFoundException(key);
            var t = root.Clone(); t.Manager = m;
            list.Add(Place(t)); m?.Rebuild();
            return t;
        }
        public ToolBase Add(ToolBase t) { list.Add(Place(t)); Manager?.Rebuild(); return t; }
        public void AddRange(ToolBase[] tools) { foreach (var t in tools) list.Add(Place(t)); Manager?.Rebuild(); }
        public void Insert(int index, ToolBase t) { list.Insert(index, Place(t)); Manager?.Rebuild(); }
        public void Remove(ToolBase t) { list.Remove(t); Manager?.Rebuild(); }
        public void RemoveAt(int index) { list.RemoveAt(index); Manager?.Rebuild(); }
        public void Clear() { list.Clear(); Manager?.Rebuild(); }
        public bool Exists(string key) { return list.Exists(x => x.Key == key); }
        public int IndexOf(string key) { return list.FindIndex(x => x.Key == key); }
        public int IndexOf(ToolBase t) { return list.IndexOf(t); }
        public ToolEnumerator GetEnumerator() { return new ToolEnumerator(list); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
        public ToolBase[] All { get { return list.ToArray(); } }
    }

    /// <summary>The manager's tool definitions (one per key).</summary>
    public class RootToolsCollection : IEnumerable<ToolBase>
    {
        readonly List<ToolBase> list = new List<ToolBase>();
        readonly UltraToolbarsManager manager;
        internal RootToolsCollection(UltraToolbarsManager m) { manager = m; }
        public int Count { get { return list.Count; } }
        public ToolBase this[int index] { get { return list[index]; } }
        public ToolBase this[string key] { get { var t = Find(key); if (t == null) throw new KeyNotFoundException("Tool '" + key + "' not found."); return t; } }
        internal ToolBase Find(string key) { return list.Find(x => x.Key == key); }
        public ToolBase Add(ToolBase t) { t.IsRoot = true; t.Manager = manager; list.Add(t); manager.Rebuild(); return t; }
        public void AddRange(ToolBase[] tools) { foreach (var t in tools) { t.IsRoot = true; t.Manager = manager; list.Add(t); } manager.Rebuild(); }
        public void Remove(ToolBase t) { list.Remove(t); manager.Rebuild(); }
        public void Clear() { list.Clear(); manager.Rebuild(); }
        public bool Exists(string key) { return Find(key) != null; }
        public int IndexOf(string key) { return list.FindIndex(x => x.Key == key); }
        public int IndexOf(ToolBase t) { return list.IndexOf(t); }
        public ToolEnumerator GetEnumerator() { return new ToolEnumerator(list); }
        IEnumerator<ToolBase> IEnumerable<ToolBase>.GetEnumerator() { return list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>A group of state buttons of which one is checked.</summary>
    public class OptionSet
    {
        public OptionSet() { }
        public OptionSet(string key) { Key = key; }
        public OptionSet(string key, bool allowAllUp) { Key = key; AllowAllUp = allowAllUp; }
        public string Key { get; set; }
        public bool AllowAllUp { get; set; } = true;
        internal UltraToolbarsManager Manager;
        public StateButtonTool SelectedTool
        {
            get { return Manager?.Tools.OfType<StateButtonTool>().FirstOrDefault(t => t.OptionSetKey == Key && t.Checked); }
            set { foreach (var t in Tools) if (t != value && t.Checked) t.Checked = false; if (value != null && !value.Checked) value.Checked = true; }
        }
        public StateButtonTool[] Tools { get { return Manager?.Tools.OfType<StateButtonTool>().Where(t => t.OptionSetKey == Key).ToArray() ?? new StateButtonTool[0]; } }
    }

    public class OptionSetsCollection : IEnumerable
    {
        readonly List<OptionSet> list = new List<OptionSet>();
        readonly UltraToolbarsManager manager;
        internal OptionSetsCollection(UltraToolbarsManager m) { manager = m; }
        public int Count { get { return list.Count; } }
        public OptionSet this[int index] { get { return list[index]; } }
        public OptionSet this[string key] { get { return list.Find(o => o.Key == key); } }
        public OptionSet Add(OptionSet o) { o.Manager = manager; list.Add(o); return o; }
        public OptionSet Add(string key) { return Add(new OptionSet(key)); }
        public OptionSet Add(bool allowAllUp, string key) { return Add(new OptionSet(key, allowAllUp)); }
        public void AddRange(OptionSet[] sets) { foreach (var o in sets) Add(o); }
        public bool Exists(string key) { return list.Exists(o => o.Key == key); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class ToolbarSettings
    {
        public Appearance Appearance { get; set; } = new Appearance();
        public DefaultableBoolean AllowCustomize { get; set; }
        public DefaultableBoolean UseLargeImages { get; set; }
        public ToolDisplayStyle ToolDisplayStyle { get; set; }
        public int PaddingTop { get; set; }
        public int PaddingBottom { get; set; }
        public DefaultableBoolean FillEntireRow { get; set; }
        public Infragistics.Win.TextPlacement CaptionPlacement { get; set; }
        public int ToolSpacing { get; set; }
        public Appearance HotTrackAppearance { get; set; } = new Appearance();
        public Appearance ToolAppearance { get; set; } = new Appearance();
    }

    public class MenuSettings : ToolbarSettings
    {
    }

    /// <summary>A toolbar (or the main menu bar) showing instances of tools.</summary>
    public class UltraToolbar
    {
        readonly ToolsCollection tools;
        bool visible = true;
        public UltraToolbar() { tools = new ToolsCollection(this); }
        public UltraToolbar(string key) : this() { Key = key; Text = key; }
        public string Key { get; set; }
        public string Text { get; set; }
        public int DockedColumn { get; set; }
        public int DockedRow { get; set; }
        public DockedPosition DockedPosition { get; set; }
        public bool IsMainMenuBar { get; set; }
        /// <summary>
        /// FloatingSize and FloatingLocation are only stored: toolbars here always sit in a dock
        /// area or the host and are never floated. The real manager lets a toolbar float at this
        /// size and place.
        /// </summary>
        public Size FloatingSize { get; set; }
        public Point FloatingLocation { get; set; }
        public ToolbarSettings Settings { get; } = new ToolbarSettings();
        public bool Visible { get { return visible; } set { visible = value; if (Strip != null) Strip.Visible = value; } }
        internal UltraToolbarsManager Manager { get; set; }
        internal ToolStrip Strip;
        public ToolsCollection NonInheritedTools { get { return tools; } }
        public ToolsCollection Tools { get { return tools; } }
        public object Tag { get; set; }
    }

    public class ToolbarsCollection : IEnumerable
    {
        readonly List<UltraToolbar> list = new List<UltraToolbar>();
        readonly UltraToolbarsManager manager;
        internal ToolbarsCollection(UltraToolbarsManager m) { manager = m; }
        public int Count { get { return list.Count; } }
        public UltraToolbar this[int index] { get { return list[index]; } }
        public UltraToolbar this[string key] { get { var t = list.Find(x => x.Key == key); if (t == null) throw new KeyNotFoundException(key); return t; } }
        public UltraToolbar Add(UltraToolbar t) { t.Manager = manager; list.Add(t); manager.Rebuild(); return t; }
        public UltraToolbar Add(string key) { return Add(new UltraToolbar(key)); }
        public void AddRange(UltraToolbar[] bars) { foreach (var t in bars) { t.Manager = manager; list.Add(t); } manager.Rebuild(); }
        public void Remove(UltraToolbar t) { list.Remove(t); manager.Rebuild(); }
        public bool Exists(string key) { return list.Exists(x => x.Key == key); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    // ---------- dock area and manager ----------
    /// <summary>A strip of the form edge where the manager's toolbars sit.</summary>
    public class UltraToolbarsDockArea : Panel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        DockedPosition pos; UltraToolbarsManager manager;
        public UltraToolbarsDockArea() { AutoSize = true; AutoSizeMode = AutoSizeMode.GrowAndShrink; }
        public DockedPosition DockedPosition
        {
            get { return pos; }
            set { pos = value; Dock = value == DockedPosition.Top ? DockStyle.Top : value == DockedPosition.Bottom ? DockStyle.Bottom : value == DockedPosition.Left ? DockStyle.Left : DockStyle.Right; }
        }
        public UltraToolbarsManager ToolbarsManager { get { return manager; } set { manager = value; value?.AttachDockArea(this); } }
    }

    /// <summary>Enter in a text box tool is its ToolKeyDown, as in the real toolbar: in a drop-down menu Mono's menu took the key
    /// before the box (the box of Custom Time in the Minutes Maker's boardroom Start menu).</summary>
    sealed class EnterFilter : IMessageFilter
    {
        internal static readonly System.Runtime.CompilerServices.ConditionalWeakTable<Control, Action> Boxes = new System.Runtime.CompilerServices.ConditionalWeakTable<Control, Action>();
        static EnterFilter() { Application.AddMessageFilter(new EnterFilter()); }
        public bool PreFilterMessage(ref Message m)
        {
            Action raise; var c = m.Msg == 0x100 && (Keys)(int)m.WParam == Keys.Enter ? Control.FromHandle(m.HWnd) : null;
            if (c == null || !Boxes.TryGetValue(c, out raise)) return false;
            raise();
            return true;
        }
    }

    /// <summary>Builds menus and toolbars from its tools and raises their events.</summary>
    public class UltraToolbarsManager : Component, ISupportInitialize
    {
        readonly RootToolsCollection tools;
        readonly ToolbarsCollection toolbars;
        readonly OptionSetsCollection optionSets;
        readonly List<UltraToolbarsDockArea> dockAreas = new List<UltraToolbarsDockArea>();
        readonly Dictionary<string, List<KeyValuePair<ToolStripItem, ToolBase>>> items = new Dictionary<string, List<KeyValuePair<ToolStripItem, ToolBase>>>();
        readonly Dictionary<Control, string> contextMenus = new Dictionary<Control, string>();
        bool initializing, rebuildOnClose; int updating; Control container; string built;

        static readonly List<WeakReference<UltraToolbarsManager>> managers = new List<WeakReference<UltraToolbarsManager>>();
        public UltraToolbarsManager()
        {
            tools = new RootToolsCollection(this); toolbars = new ToolbarsCollection(this); optionSets = new OptionSetsCollection(this);
            lock (managers) { managers.RemoveAll(w => !w.TryGetTarget(out _)); managers.Add(new WeakReference<UltraToolbarsManager>(this)); }
        }
        /// <summary>The manager docked within the active MDI child of the MDI parent form this manager docks within (Nothing when none).</summary>
        public UltraToolbarsManager ActiveMdiChildManager
        {
            get
            {
                var form = container as Form ?? container?.FindForm();
                var child = form != null && form.IsMdiContainer ? form.ActiveMdiChild : null;
                if (child == null) return null;
                lock (managers)
                {
                    foreach (var w in managers)
                    {
                        UltraToolbarsManager m;
                        if (w.TryGetTarget(out m) && m != this && m.container != null && (m.container == child || m.container.FindForm() == child)) return m;
                    }
                }
                return null;
            }
        }
        public UltraToolbarsManager(IContainer container) : this() { container?.Add(this); }

        public void BeginInit() { initializing = true; }
        public void EndInit() { initializing = false; Rebuild(); }
        public void BeginUpdate() { updating++; }
        /// <summary>
        /// Builds the toolbars anew only when the update changed what they are made of, as the real manager keeps its menus (a click
        /// waiting on a strip disposed meanwhile was lost); else the text and combo boxes show their text and values, and, no menu
        /// being open, a menu bar left with Escape lets the keyboard go as a rebuild made it.
        /// </summary>
        public void EndUpdate()
        {
            if (updating > 0) updating--;
            if (Shape() != built) Rebuild();
            else if (updating == 0)
            {
                foreach (var kv in items.Values.SelectMany(l => l).Where(p => p.Value is TextBoxTool).ToList()) kv.Value.UpdateItem(kv.Key, false);
                if (OpenItem == null) foreach (UltraToolbar b in toolbars) if (b.Strip != null) dismiss?.Invoke(b.Strip, null);
            }
        }
        public void EndUpdate(bool refresh) { EndUpdate(); }

        public RootToolsCollection Tools { get { return tools; } }
        public ToolbarsCollection Toolbars { get { return toolbars; } }
        public OptionSetsCollection OptionSets { get { return optionSets; } }
        public ImageList ImageListSmall { get; set; }
        /// <summary>
        /// ImageSizeLarge, Style, Appearance, ToolbarSettings, MenuSettings, ShowFullMenusDelay,
        /// AlwaysShowMenusExpanded, LockToolbars, MenuAnimationStyle, ShowMenuShadows,
        /// ShowShortcutsInToolTips and UseLargeImagesOnToolbar are only stored: nothing in this
        /// stub reads them. The real manager draws and animates its toolbars and menus by these
        /// settings.
        /// </summary>
        public Size ImageSizeLarge { get; set; }
        public ToolbarStyle Style { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public ToolbarSettings ToolbarSettings { get; } = new ToolbarSettings();
        public MenuSettings MenuSettings { get; } = new MenuSettings();
        public int DesignerFlags { get; set; }
        public int ShowFullMenusDelay { get; set; }
        public bool AlwaysShowMenusExpanded { get; set; } = true;
        public bool LockToolbars { get; set; }
        public bool MdiMergeable { get; set; } = true;
        public MenuAnimationStyle MenuAnimationStyle { get; set; }
        public bool ShowMenuShadows { get; set; }
        public bool ShowShortcutsInToolTips { get; set; }
        public bool UseLargeImagesOnToolbar { get; set; }
        public Type DockWithinContainerBaseType { get; set; }
        public Control DockWithinContainer { get { return container; } set { container = value; Rebuild(); } }
        /// <summary>
        /// Only rebuilds this manager's own strips: nothing here merges an MDI child manager's
        /// tools into its parent's toolbars, so MdiMergeable is only stored. The real manager
        /// merges the toolbars of mergeable child managers into the parent's.
        /// </summary>
        public void RefreshMerge() { Rebuild(); }
        /// <summary>The state button tool of a key (Nothing when silent and missing or of another type).</summary>
        public StateButtonTool GetCheckTool(string key, bool silent)
        {
            var t = tools.Find(key);
            if (t == null && !silent) throw new KeyNotFoundException("Tool '" + key + "' not found.");
            return t as StateButtonTool;
        }
        /// <summary>Sets a state button's checked state without raising ToolClick.</summary>
        public void SetCheckTool(string key, bool isChecked) { GetCheckTool(key, true)?.InitializeChecked(isChecked); }

        // events
        public event ToolClickEventHandler ToolClick;
        public event BeforeToolDropdownEventHandler BeforeToolDropdown;
        public event ToolEventHandler ToolValueChanged;
        /// <summary>
        /// AfterToolActivate, AfterToolDeactivate, AfterToolCloseup, the three edit-mode events,
        /// BeforeToolbarListDropdown, QuickAccessToolbarModified and TaskPaneToolResize are
        /// declared but never raised in this stub. The real manager raises them as tools are
        /// activated, closed up, edited or customized.
        /// </summary>
        public event ToolEventHandler AfterToolActivate;
        public event ToolEventHandler AfterToolDeactivate;
        public event ToolEventHandler AfterToolCloseup;
        public event AfterToolEnterEditModeEventHandler AfterToolEnterEditMode;
        public event AfterToolExitEditModeEventHandler AfterToolExitEditMode;
        public event BeforeToolEnterEditModeEventHandler BeforeToolEnterEditMode;
        public event BeforeToolbarListDropdownEventHandler BeforeToolbarListDropdown;
        public event QuickAccessToolbarModifiedEventHandler QuickAccessToolbarModified;
        public event TaskPaneToolResizeEventHandler TaskPaneToolResize;
        public event ToolKeyEventHandler ToolKeyDown;

        protected virtual void OnToolClick(ToolClickEventArgs e) { ToolClick?.Invoke(this, e); }
        protected virtual void OnBeforeToolDropdown(BeforeToolDropdownEventArgs e) { BeforeToolDropdown?.Invoke(this, e); }
        protected virtual void OnToolValueChanged(ToolEventArgs e) { ToolValueChanged?.Invoke(this, e); }
        internal void RaiseToolClick(ToolBase tool, ListToolItem item) { OnToolClick(new ToolClickEventArgs(tool, item)); }

        internal void AttachDockArea(UltraToolbarsDockArea a) { if (!dockAreas.Contains(a)) dockAreas.Add(a); Rebuild(); }

        /// <summary>Shows the popup menu tool of the key when the control is right-clicked.</summary>
        public void SetContextMenuUltra(Control c, string popupKey)
        {
            if (c == null) return;
            if (string.IsNullOrEmpty(popupKey)) { contextMenus.Remove(c); c.ContextMenuStrip = null; return; }
            contextMenus[c] = popupKey;
            var cms = new ContextMenuStrip();
            cms.Opening += (s, e) =>
            {
                cms.Items.Clear();
                e.Cancel = !FillPopup(cms.Items, popupKey, c) || cms.Items.Count == 0;
            };
            c.ContextMenuStrip = cms;
        }

        /// <summary>A context menu holding the tools of the popup menu tool of this key.</summary>
        internal ContextMenuStrip BuildPopup(string key)
        {
            var cms = new ContextMenuStrip();
            return FillPopup(cms.Items, key, null) ? cms : null;
        }
        /// <summary>Fills a menu with the tools of the popup menu tool of this key (False when there is none or its drop-down is cancelled).</summary>
        bool FillPopup(ToolStripItemCollection target, string key, Control source)
        {
            var popup = tools.Find(key) as PopupMenuTool;
            if (popup == null) return false;
            var e = new BeforeToolDropdownEventArgs(popup, source);
            OnBeforeToolDropdown(e);
            if (e.Cancel) return false;
            FillMenu(target, popup.Tools);
            return true;
        }

        internal void RefreshTool(string key)
        {
            List<KeyValuePair<ToolStripItem, ToolBase>> l;
            if (key == null || !items.TryGetValue(key, out l)) return;
            foreach (var kv in l) kv.Value.UpdateItem(kv.Key, kv.Key.Owner is ToolStripDropDown);
        }

        void Track(ToolStripItem item, ToolBase tool, bool inMenu)
        {
            List<KeyValuePair<ToolStripItem, ToolBase>> l;
            if (!items.TryGetValue(tool.Key, out l)) items[tool.Key] = l = new List<KeyValuePair<ToolStripItem, ToolBase>>();
            l.Add(new KeyValuePair<ToolStripItem, ToolBase>(item, tool));
            var root = tool.Root;
            EventHandler h = null;
            h = (s, e) => { if (item.IsDisposed) root.SharedProps.Changed -= h; else tool.UpdateItem(item, inMenu); };
            root.SharedProps.Changed += h;
        }

        ToolStripItem MakeItem(ToolBase tool, bool inMenu)
        {
            if (tool.Manager == null) tool.Manager = this;
            var root = tool.Root;
            var item = tool.CreateItem(inMenu);
            tool.UpdateItem(item, inMenu);
            Track(item, tool, inMenu);
            if (tool is PopupMenuTool pm)
            {
                var dd = (ToolStripDropDownItem)item;
                if (item is ToolStripSplitButton sp) sp.Click += (s, e) => { if (sp.DropDownButtonPressed) return; if (pm.IsStateButton) ((PopupMenuTool)root).Checked = !((PopupMenuTool)root).Checked; RaiseToolClick(root, null); };
                else if (item is PopupMenuTool.ClickDropDownButton) dd.Click += (s, e) => { RaiseToolClick(root, null); if (!dd.IsDisposed) dd.ShowDropDown(); };
                dd.DropDownItems.Add(new ToolStripMenuItem("..."));
                dd.DropDownOpening += (s, e) =>
                {
                    var a = new BeforeToolDropdownEventArgs(root, null);
                    OnBeforeToolDropdown(a);
                    dd.DropDownItems.Clear();
                    if (!a.Cancel) FillMenu(dd.DropDownItems, ((PopupMenuTool)root).Tools);
                };
                // Mono's strip shows an item's tip half a second after the mouse entered it, also once the item's menu is open, where
                // the tip lies on the menu's first item and takes its click (Submit did nothing): an open menu's item shows no tip
                bool autoTip = dd.AutoToolTip;
                dd.DropDownOpened += (s, e) => { dd.AutoToolTip = false; dd.ToolTipText = null; };
                dd.DropDownClosed += (s, e) => { dd.AutoToolTip = autoTip; dd.ToolTipText = tool.SharedProps.ToolTipText; };
            }
            else if (tool is ComboBoxTool ct)
            {
                var c = (ToolStripComboBox)item;
                c.SelectedIndexChanged += (s, e) => { var r = (ComboBoxTool)root; r.Value = (c.SelectedItem as ValueListItem)?.DataValue; r.SelectedIndex = c.SelectedIndex; r.Text = c.Text; OnToolValueChanged(new ToolEventArgs(r)); };
                c.TextChanged += (s, e) => ((ComboBoxTool)root).Text = c.Text;
                c.KeyDown += (s, e) => ToolKeyDown?.Invoke(this, new ToolKeyEventArgs(root, e.KeyData));
            }
            else if (tool is TextBoxTool tt)
            {
                var t = (ToolStripTextBox)item;
                t.TextChanged += (s, e) => { ((TextBoxTool)root).Text = t.Text; OnToolValueChanged(new ToolEventArgs(root)); };
                t.KeyDown += (s, e) => ToolKeyDown?.Invoke(this, new ToolKeyEventArgs(root, e.KeyData));
                EnterFilter.Boxes.Add(t.TextBox, () => ToolKeyDown?.Invoke(this, new ToolKeyEventArgs(root, Keys.Enter)));
            }
            else if (!(tool is LabelTool))
            {
                item.Click += (s, e) =>
                {
                    if (root is StateButtonTool sb) { sb.SetChecked(!sb.Checked || (sb.OptionSet != null && !sb.OptionSet.AllowAllUp), false); RefreshTool(sb.Key); }
                    RaiseToolClick(root, null);
                };
            }
            return item;
        }

        void FillMenu(ToolStripItemCollection target, ToolsCollection source)
        {
            foreach (ToolBase t in source.list)
            {
                if (t.InstanceProps.IsFirstInGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                if (t.Root is ListTool lt)
                {
                    foreach (ListToolItem li in lt.ListToolItems)
                    {
                        var mi = new ToolStripMenuItem(li.Text ?? li.Key) { Checked = lt.DisplayCheckmark && lt.SelectedItem == li, Enabled = lt.SharedProps.Enabled };
                        var item = li;
                        mi.Click += (s, e) => { lt.SelectedItem = item; RaiseToolClick(lt, item); };
                        target.Add(mi);
                    }
                    continue;
                }
                target.Add(MakeItem(t, true));
            }
        }

        Form shortcutForm; Control shortcutHost;
        /// <summary>Tool shortcuts work on the whole form: its key preview raises ToolClick for the tool of the key.</summary>
        void HookShortcuts(Control host)
        {
            if (shortcutHost != host) { shortcutHost = host; host.ParentChanged += (s, e) => HookShortcuts(host); }
            var f = host.FindForm();
            if (f == null || f == shortcutForm) return;
            if (shortcutForm != null) shortcutForm.KeyDown -= Form_KeyDown;
            shortcutForm = f;
            f.KeyPreview = true;
            f.KeyDown += Form_KeyDown;
        }
        void Form_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Handled || e.KeyData == Keys.None) return;
            var tool = tools.FirstOrDefault(t => t.SharedProps.Shortcut != Shortcut.None && (Keys)t.SharedProps.Shortcut == e.KeyData && t.SharedProps.Enabled && t.SharedProps.Visible);
            if (tool == null) return;
            e.Handled = true; e.SuppressKeyPress = true;
            if (tool is StateButtonTool sb) { sb.SetChecked(!sb.Checked || (sb.OptionSet != null && !sb.OptionSet.AllowAllUp), false); RefreshTool(sb.Key); }
            RaiseToolClick(tool, null);
        }

        /// <summary>What the toolbars are made of: the tools, the toolbars and their tools with their instance properties (shared ones show as they change).</summary>
        string Shape() { return tools.Count + ";" + string.Join(";", toolbars.Cast<UltraToolbar>().Select(b => b.GetHashCode() + ":" + string.Join(",", b.Tools.list.Select(t => t.GetHashCode() + " " + t.InstanceProps.IsFirstInGroup + t.InstanceProps.Visible + t.InstanceProps.DisplayStyle)))); }

        ToolStripDropDownItem OpenItem { get { return items.Values.SelectMany(l => l).Select(p => p.Key).OfType<ToolStripDropDownItem>().FirstOrDefault(i => i.DropDown.Visible); } }

        static readonly System.Reflection.MethodInfo dismiss = typeof(ToolStrip).GetMethod("Dismiss", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic, null, Type.EmptyTypes, null);
        /// <summary>Builds the toolbars into the dock areas (or the container).</summary>
        internal void Rebuild()
        {
            if (initializing || updating > 0 || rebuildOnClose) return;
            // a menu of these toolbars that is open stays (built anew, its button would go from under it): once it closes
            var open = OpenItem;
            if (open != null && open.Owner != null && open.Owner.IsHandleCreated)
            {
                rebuildOnClose = true;
                ToolStripDropDownClosedEventHandler closed = null;
                closed = (s, e) => { open.DropDown.Closed -= closed; open.Owner.BeginInvoke(new MethodInvoker(() => { rebuildOnClose = false; Rebuild(); })); };
                open.DropDown.Closed += closed;
                return;
            }
            var top = dockAreas.FirstOrDefault(a => a.DockedPosition == DockedPosition.Top);
            Control host = top;
            if (host == null && container != null)
            {
                top = new UltraToolbarsDockArea { DockedPosition = DockedPosition.Top, Name = "_Toolbars_Dock_Area_Top" };
                container.Controls.Add(top);
                dockAreas.Add(top);
                host = top;
            }
            if (host == null) return;
            HookShortcuts(host);
            host.SuspendLayout();
            // a menu bar left with Escape keeps the keyboard (Mono's capture, which is given the keys and clicks, also once the
            // strip is disposed): an old strip lets it go first, as a click elsewhere makes it
            foreach (var old in host.Controls.OfType<ToolStrip>().ToList()) { dismiss?.Invoke(old, null); host.Controls.Remove(old); old.Dispose(); }
            items.Clear();
            foreach (UltraToolbar bar in toolbars.Cast<UltraToolbar>().OrderByDescending(b => b.DockedRow).ThenByDescending(b => b.DockedColumn))
            {
                var dock = bar.DockedPosition == DockedPosition.Top ? host : dockAreas.FirstOrDefault(a => a.DockedPosition == bar.DockedPosition) ?? host;
                ToolStrip strip = bar.IsMainMenuBar ? new MenuStrip() : new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
                strip.Dock = dock.Dock == DockStyle.Left || dock.Dock == DockStyle.Right ? DockStyle.Left : DockStyle.Top;
                strip.Visible = bar.Visible;
                foreach (ToolBase t in bar.Tools.list)
                {
                    if (t.InstanceProps.IsFirstInGroup && strip.Items.Count > 0) strip.Items.Add(new ToolStripSeparator());
                    strip.Items.Add(MakeItem(t, bar.IsMainMenuBar));
                }
                bar.Strip = strip;
                dock.Controls.Add(strip);
                if (bar.IsMainMenuBar && dock.FindForm() is Form f && f.MainMenuStrip == null) f.MainMenuStrip = (MenuStrip)strip;
            }
            host.ResumeLayout();
            built = Shape();
        }
    }
}
