// Stand-in for the third-party Infragistics WinForms library (Infragistics.Win.UltraWinGrid controls):
// UltraGrid shows the rows of its DataSource in a hosted WinForms DataGridView and raises the
// grid events from it; UltraCombo is a ComboBox over a DataSource; the Excel exporter writes the
// visible columns and rows as a SpreadsheetML workbook.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;

namespace Infragistics.Win.UltraWinGrid
{
    public class GridEventManager
    {
        public bool AllEventsEnabled { get; set; } = true;
    }

    /// <summary>
    /// The grid's view. A list of data rows (a table's Select) keeps rows that a later refill removed from
    /// their table until the code binds the grid again; painting stops at them, and at the cells of a column
    /// a refill removed, instead of throwing out of the paint (Mono's answer to that closes every window,
    /// the main window too).
    /// </summary>
    class RowsView : DataGridView
    {
        /// <summary>True while a row is hidden with no row left to hold the binding's position: Mono's view then has no
        /// binding manager to refuse the row at that position (the real grid hides every row its filters leave out).</summary>
        internal bool Unbound;
        internal void Resized() { OnResize(EventArgs.Empty); }
        protected override void OnResize(EventArgs e) { base.OnResize(e); (Parent as UltraGridBase)?.CapWidths(); }
        /// <summary>Ctrl+click on a row: Mono's view, moving its binding manager to the row clicked, selects that row alone (its handler of the move
        /// sees no Ctrl), which the click then toggles off; the rows selected before stay selected and the one clicked is toggled (in a single-select
        /// grid it stays selected, as the real grid keeps it: a drag from it carried no row). A press gives the view the keyboard: after a dialog
        /// opened amid a click (a refusal, a window) Mono left the view the active control with no focus, and the click set none.</summary>
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (!ContainsFocus) Focus();
            int i = HitTest(e.X, e.Y).RowIndex;
            var before = ModifierKeys == Keys.Control && SelectionMode == DataGridViewSelectionMode.FullRowSelect && i >= 0 ? (MultiSelect ? SelectedRows.Cast<DataGridViewRow>().Select(r => r.Index) : Enumerable.Empty<int>()).ToList() : null;
            base.OnMouseDown(e);
            if (before == null || i >= RowCount) return;
            foreach (var j in before) if (j != i && j < RowCount) Rows[j].Selected = true;
            Rows[i].Selected = !before.Contains(i);
        }
        /// <summary>Escape ends an edit unsaved: Mono's view then drops its editor, which had the keyboard, and gives the keyboard to no control (its EndEdit gives it back to the view).
        /// A key the grid's KeyDown handled (ExcelArrowNavigation's move) is not taken again: Mono's OnKeyDown gives its view the key handled too.
        /// Up and Down move through the grid's Move, over the rows its filters hide (Mono's view, the row next to the current one hidden, went on down to
        /// the next one shown, so Up stayed); so does Tab from cell to cell, over the hidden columns (Mono's went onto them, leaving no current row).</summary>
        protected override bool ProcessDataGridViewKey(KeyEventArgs e)
        {
            if (e.Handled) return true;
            bool f = e.KeyCode == Keys.Escape && IsCurrentCellInEditMode; int was = VerticalScrollBar.Value, from = CurrentCellAddress.Y;
            bool r = (e.KeyData == Keys.Up || e.KeyData == Keys.Down) && Parent is UltraGridBase g ? g.PerformAction(e.KeyData == Keys.Up ? UltraGridAction.AboveCell : UltraGridAction.BelowCell)
                : (e.KeyData & ~Keys.Shift) == Keys.Tab && !StandardTab && Parent is UltraGridBase t ? t.PerformAction(e.Shift ? UltraGridAction.PrevCellByTab : UltraGridAction.NextCellByTab) : base.ProcessDataGridViewKey(e);
            if (f) Focus();
            if (CurrentCellAddress.Y != from) BeginInvoke((Action)(() => { if (!IsDisposed) ShowCurrentRow(was); }));
            return r;
        }
        /// <summary>The row a key moved to (and where the key's own ends then moved, such as the add row's item made) is scrolled to from where the view was
        /// (its scroll bar's value `was`), counting the shown rows only: Mono's view, scrolling to its current cell, counted the rows a filter hides too,
        /// scrolling the rows above out of view.</summary>
        void ShowCurrentRow(int was)
        {
            int y = CurrentCellAddress.Y, top = -1, at = 0, h = ClientSize.Height - (ColumnHeadersVisible ? ColumnHeadersHeight : 0) - (HorizontalScrollBar.Visible ? HorizontalScrollBar.Height : 0);
            var tops = new List<int>();
            for (int i = 0; i < RowCount; i++) if (Rows[i].Visible) { if (i == y) top = at; tops.Add(at); at += Rows[i].Height; }
            if (top < 0 || tops.Count == RowCount) return; // no row hidden: Mono's view scrolled right
            int v = VerticalScrollBar.Visible ? tops.First(t => t >= Math.Min(Math.Max(was, top + Rows[y].Height - h), top)) : 0;
            if (v != VerticalScrollBar.Value) { VerticalScrollBar.Value = Math.Min(v, VerticalScrollBar.Maximum); OnResize(EventArgs.Empty); }
        }
        /// <summary>A key its editor takes goes to the form's key preview first (the toolbars' shortcuts: Ctrl+S saves with a cell in edit), as it does from any other
        /// box: Mono's view, in edit, kept such a key from the form.</summary>
        protected override bool ProcessKeyPreview(ref Message m)
        {
            return m.Msg == 0x100 && EditingControl is IDataGridViewEditingControl c && c.EditingControlWantsInputKey((Keys)m.WParam.ToInt32() | ModifierKeys, false) && Parent is UltraGridBase g ? g.PreviewKey(ref m) : base.ProcessKeyPreview(ref m);
        }
        /// <summary>A key's release begins no edit, as in the real grid, where a key typed does: Mono's view began one on a release too (Ctrl+S's S, let go
        /// amid the save's reload of a user's Departments: the edit was then committed into the rows the reload removed, and the grid broke).</summary>
        protected override bool ProcessKeyEventArgs(ref Message m) { KeyReleased = m.Msg == 0x101; try { return base.ProcessKeyEventArgs(ref m); } finally { KeyReleased = false; } }
        internal bool KeyReleased;
        public override BindingContext BindingContext { get { return Unbound ? null : base.BindingContext; } set { base.BindingContext = value; } }
        /// <summary>Rows that all fit again (the add row's blank item dropped as the grid is left): Mono's view, painting, hides its scroll bar but keeps
        /// its scroll, so the first rows stayed above the view with no scroll bar to reach them; the view then shows from the top.</summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            try { base.OnPaint(e); }
            catch (System.Reflection.TargetInvocationException x) when (x.InnerException is RowNotInTableException) { }
            catch (InvalidOperationException x) when (x.TargetSite?.DeclaringType == typeof(DataGridViewCellPaintingEventArgs)) { }
            if (!VerticalScrollBar.Visible && VerticalScrollBar.Value > 0) { VerticalScrollBar.Value = 0; OnResize(EventArgs.Empty); }
        }
        /// <summary>Mono's view moves the current cell off a removed last row to the row before it and, that one hidden,
        /// on to the removed row itself, which it selects and keeps selected once removed (its Dispose then throws): a row
        /// past the end of the list is the one being removed, so the view keeps no current cell instead.</summary>
        protected override void SetSelectedRowCore(int rowIndex, bool selected)
        {
            if (selected && DataSource is IList l && rowIndex >= l.Count + (AllowUserToAddRows ? 1 : 0)) { CurrentCell = null; return; }
            base.SetSelectedRowCore(rowIndex, selected);
        }
        /// <summary>The add row (the view's new row) entered: the grid adds the item itself. Mono's view added it through its binding
        /// manager, whose move to it made the view add one more, committing the first one blank. Moving onto the add row, Mono's view
        /// sets its binding manager's position there, which the manager holds at the last item, moving the view back to it.</summary>
        protected override void OnUserAddedRow(DataGridViewRowEventArgs e) { (Parent as UltraGridBase)?.AddRowEntered(CurrentCellAddress.Y == NewRowIndex - 1); }
        /// <summary>A value put into a cell types into its row; Mono's view, ending an edit, commits the cell's unchanged value too, which is none
        /// (an untouched text box commits "" over an empty value).</summary>
        protected override void OnCellValueChanged(DataGridViewCellEventArgs e) { if (!IsCurrentCellInEditMode || Convert.ToString(this[e.ColumnIndex, e.RowIndex].Value) != Convert.ToString(editValue)) (Parent as UltraGridBase)?.AddRowTyped(e.RowIndex); base.OnCellValueChanged(e); }
        object editValue;
        /// <summary>An empty check box is its False: Mono's view commits the box's False into it (the add row's item left, not typed into).</summary>
        protected override void OnCellBeginEdit(DataGridViewCellCancelEventArgs e) { var c = this[e.ColumnIndex, e.RowIndex]; editValue = c is DataGridViewCheckBoxCell && (c.Value == null || c.Value is DBNull) ? false : c.Value; base.OnCellBeginEdit(e); }
        /// <summary>A commit of the add row's item refused (its data error): Mono's view, ending the edit, then ends its binding manager's edit, which
        /// kept the item blank under the grid (a sorted list moved it and the view lost its current cell); the view has no binding manager (Unbound) until that is over.</summary>
        protected override void OnDataError(bool displayErrorDialogIfNoHandler, DataGridViewDataErrorEventArgs e) { base.OnDataError(displayErrorDialogIfNoHandler, e); if (e.Context == DataGridViewDataErrorContexts.Commit && (Parent as UltraGridBase)?.IsAddRowItem(e.RowIndex) == true) { Unbound = true; BeginInvoke((Action)(() => Unbound = false)); } }
        /// <summary>The current cell moving to another row: leaving the add row's item, the grid ends it first. Mono's view leaves the row (OnRowLeave)
        /// on a move within it too, and its binding manager, moving off the item, ends it amid the move, which a sorted view, moving the kept item,
        /// makes the view's rows anew under. A press on the current cell of a grid whose click selects the row (RowSelect) edits nothing: Mono's view
        /// opened its editor there, which then took the next press (a side-grid row clicked, then pressed to drag it, started no drag).</summary>
        protected override bool SetCurrentCellAddressCore(int columnIndex, int rowIndex, bool setAnchorCellAddress, bool validateCurrentCell, bool throughMouseClick)
        {
            if (rowIndex != CurrentCellAddress.Y && Parent is UltraGridBase g && !g.LeaveAddRow(CurrentCellAddress.Y, ref rowIndex)) return false;
            return base.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick && (Parent as UltraGridBase)?.ClickSelectsRow != true);
        }
    }

    /// <summary>A text cell: the text its column's value list shows stands for the list's data value (the view commits an
    /// unchanged cell's text too; Mono's view raises no CellParsing), and is edited in a drop-down of the list's texts, as the real
    /// grid shows a value list (text may be typed too; emptied, the cell holds nothing). A cell of an unbound column whose DataType is
    /// a number takes a number or nothing: other text is refused (the view's DataError, the cell keeping its value), as the real grid's.</summary>
    class ValueListCell : DataGridViewTextBoxCell
    {
        ValueList List { get { return (DataGridView?.Parent as UltraGridBase)?.ColumnFor(OwningColumn)?.ValueList as ValueList; } }
        public override Type EditType { get { return List != null ? typeof(ValueListEditor) : base.EditType; } }
        public override bool KeyEntersEditMode(KeyEventArgs e) { return (DataGridView as RowsView)?.KeyReleased != true && base.KeyEntersEditMode(e); }
        public override void InitializeEditingControl(int rowIndex, object initialFormattedValue, DataGridViewCellStyle dataGridViewCellStyle)
        {
            var e = DataGridView.EditingControl as ValueListEditor; var vl = List;
            if (e == null || vl == null) { base.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle); return; }
            e.Items.Clear();
            foreach (ValueListItem i in vl.ValueListItems) e.Items.Add(i.DisplayText);
            e.Text = Convert.ToString(initialFormattedValue);
        }
        public override object ParseFormattedValue(object formattedValue, DataGridViewCellStyle cellStyle, TypeConverter formattedValueTypeConverter, TypeConverter valueTypeConverter)
        {
            var g = DataGridView?.Parent as UltraGridBase; var c = g?.ColumnFor(OwningColumn); var s = Convert.ToString(formattedValue);
            int i = -1; var d = (c?.ValueList as IValueList)?.GetValue(s, ref i);
            // text that is no item: the code's BeforeExitEditMode is asked first, as the real grid asks it before taking the text (Mono's view
            // parses it before CellValidating); it may refuse the text or put an item's value in its place
            if (i < 0 && s != "" && c?.ValueList != null && IsInEditMode && !g.exitAsked)
            {
                g.exitAsked = true;
                if (g.RaiseBeforeExitEditMode()) throw new OperationCanceledException();
                s = DataGridView.EditingControl?.Text ?? s; d = ((IValueList)c.ValueList).GetValue(s, ref i);
            }
            if ("".Equals(d) && c.DataType != typeof(string)) d = DataGridView.Rows[RowIndex].DataBoundItem is DataRowView ? (object)DBNull.Value : null; // an item valued "" ("-") in a column of another type: empty
            var t = c == null ? TypeCode.Empty : Type.GetTypeCode(c.DataType);
            if (i < 0 && (t >= TypeCode.SByte && t <= TypeCode.Decimal && c.IsUnbound || s == "" && c?.ValueList != null)) return s == "" ? DBNull.Value : TypeDescriptor.GetConverter(c.DataType).ConvertFromString(s);
            return i >= 0 ? d : base.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter);
        }
    }

    /// <summary>A check box cell: in an unbound column its value is the row's value of the column, which the code sets too (Mono's view draws a box
    /// from its cell's own value, which kept what it had: a value set in code was not shown, nor one kept as the view's rows were made anew).
    /// A click on it in a grid whose click selects the row (CellClickAction RowSelect) ticks nothing itself, as the real grid's: the code's ClickCell
    /// does (the Dashboard's select box; Mono's view toggled it too, in an edit that a click on another row then committed).</summary>
    class CheckCell : DataGridViewCheckBoxCell
    {
        UltraGridCell Cell(int i) { var g = DataGridView?.Parent as UltraGridBase; var r = g?.RowForViewIndex(i); var c = g?.ColumnFor(OwningColumn); return r == null || c == null || !c.IsUnbound ? null : r.Cells[c]; }
        protected override object GetValue(int rowIndex) { var c = Cell(rowIndex); return c == null ? base.GetValue(rowIndex) : c.Value; }
        protected override bool SetValue(int rowIndex, object value) { var c = Cell(rowIndex); if (c != null) c.Value = value; return base.SetValue(rowIndex, value); }
        protected override void OnContentClick(DataGridViewCellEventArgs e) { if ((DataGridView?.Parent as UltraGridBase)?.ClickSelectsRow != true) base.OnContentClick(e); }
    }

    /// <summary>The editor of a value-list cell: a drop-down of the list's texts to pick from, into which text may be typed too. A pick is
    /// the list's selected item and raises the grid's CellListSelect; Up and Down move in the list while it is dropped down, else from the cell.</summary>
    class ValueListEditor : ComboBox, IDataGridViewEditingControl
    {
        public DataGridView EditingControlDataGridView { get; set; }
        public object EditingControlFormattedValue { get { return Text; } set { Text = Convert.ToString(value); } }
        public int EditingControlRowIndex { get; set; }
        public bool EditingControlValueChanged { get; set; }
        public Cursor EditingPanelCursor { get { return Cursors.Default; } }
        public bool RepositionEditingControlOnValueChange { get { return false; } }
        public void ApplyCellStyleToEditingControl(DataGridViewCellStyle style) { Font = style.Font; }
        public bool EditingControlWantsInputKey(Keys key, bool dataGridViewWantsInputKey)
        {
            var k = key & Keys.KeyCode;
            if (k == Keys.Up || k == Keys.Down) return DroppedDown || (key & Keys.Alt) != 0;
            if (k == Keys.Escape || k == Keys.Enter) return DroppedDown;
            return k == Keys.Left || k == Keys.Right || k == Keys.Home || k == Keys.End;
        }
        public object GetEditingControlFormattedValue(DataGridViewDataErrorContexts context) { return Text; }
        public void PrepareEditingControlForEdit(bool selectAll) { Focus(); if (selectAll) SelectAll(); }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); EditingControlValueChanged = true; EditingControlDataGridView?.NotifyCurrentCellDirty(true); }
        protected override void OnSelectionChangeCommitted(EventArgs e)
        {
            base.OnSelectionChangeCommitted(e);
            var g = EditingControlDataGridView?.Parent as UltraGridBase;
            if (g?.ActiveCell?.Column.ValueList is ValueList vl) vl.SelectedItemIndex = SelectedIndex;
            g?.RaiseCellListSelect();
        }
    }

    /// <summary>Base of the grid controls: data binding, layout, rows and selection over a DataGridView.</summary>
    public abstract partial class UltraGridBase : UserControl, ISupportInitialize
    {
        readonly UltraGridLayout layout = new UltraGridLayout();
        readonly Dictionary<object, UltraGridRow> cache = new Dictionary<object, UltraGridRow>();
        object dataSource; string dataMember = "";
        RowsCollection rows; IList list; IBindingList bindingList;
        bool initializing, reloadPending, configuring, filtersPending, viewPending; int updating, syncSuspended;
        internal DataGridView View { get; private set; }
        internal bool ClickEdits { get; private set; }
        internal bool ClickSelectsRow { get; private set; }
        internal bool PreviewKey(ref Message m) { return ProcessKeyPreview(ref m); }

        protected UltraGridBase()
        {
            layout.Grid = this;
            View = new RowsView
            {
                Dock = DockStyle.Fill, AutoGenerateColumns = false, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                RowHeadersVisible = false, BackgroundColor = SystemColors.Window, BorderStyle = BorderStyle.FixedSingle,
                SelectionMode = DataGridViewSelectionMode.FullRowSelect, MultiSelect = false, ReadOnly = false,
                AllowUserToResizeRows = false, StandardTab = true,
                // the real grid's rows and header, as the code sizes its grids (19 px a row, 22 for the header with the borders)
                RowTemplate = { Height = 19 }, ColumnHeadersHeight = 20
            };
            View.DataBindingComplete += (s, e) => ApplyAllRowVisibility();
            View.Paint += (s, e) => PlaceChildBands(); View.MouseDown += (s, e) => LeaveNested(); // a child band's rows (GridChildBands.cs)
            Controls.Add(View);
            ActiveRowScrollRegion = new RowScrollRegion(this);
            Selected = new Selected(this);
        }
        public virtual void BeginInit() { initializing = true; }
        public virtual void EndInit() { initializing = false; if (dataSource != null) Bind(); else ConfigureView(); }

        public UltraGridLayout DisplayLayout { get { return layout; } }
        public Selected Selected { get; }
        public RowScrollRegion ActiveRowScrollRegion { get; }
        public GridEventManager EventManager { get; } = new GridEventManager();
        public ImageList ImageList { get; set; }
        public DefaultableBoolean UseFlatMode { get; set; }
        public bool UseAppStyling { get; set; }
        public IUIElementDrawFilter DrawFilter { get; set; }

        /// <summary>The rows of band 0 of the bound data.</summary>
        public RowsCollection Rows { get { FilterPending(); return rows ?? (rows = new RowsCollection(this, layout.Bands[0], null, null)); } }
        /// <summary>The first or last row of band 0 (Nothing when there are no rows).</summary>
        public UltraGridRow GetRow(ChildRow which)
        {
            var r = Rows;
            if (r.Count == 0) return null;
            return which == ChildRow.Last ? r[r.Count - 1] : r[0];
        }

        public object DataSource { get { return dataSource; } set { dataSource = value; if (!initializing) Bind(); } }
        public string DataMember { get { return dataMember; } set { dataMember = value ?? ""; if (!initializing && dataSource != null) Bind(); } }
        public void SetDataBinding(object source, string member) { dataSource = source; dataMember = member ?? ""; Bind(); }
        public void SetDataBinding(object source, string member, bool hideNewColumns) { SetDataBinding(source, member); }
        public void DataBind() { Bind(); }

        public void BeginUpdate() { updating++; }
        public void EndUpdate() { EndUpdate(true); }
        public void EndUpdate(bool invalidate) { if (updating > 0) updating--; if (updating == 0 && reloadPending) Reload(true); View.Invalidate(); }
        public void SuspendRowSynchronization() { syncSuspended++; }
        public void ResumeRowSynchronization() { if (syncSuspended > 0) syncSuspended--; if (syncSuspended == 0 && reloadPending) Reload(true); }
        public void UpdateData() { View.EndEdit(); EndAddRow(); if (View.DataSource != null && BindingContext != null) try { BindingContext[View.DataSource].EndCurrentEdit(); } catch { } }
        /// <summary>The grid losing the focus commits its row (the real grid's default update mode: on row change or lost focus).</summary>
        protected override void OnLeave(EventArgs e) { UpdateData(); base.OnLeave(e); }

        // ---- binding ----
        void Bind()
        {
            if (bindingList != null) bindingList.ListChanged -= List_ListChanged;
            list = ResolveList(dataSource, dataMember);
            bindingList = list as IBindingList;
            if (bindingList != null) bindingList.ListChanged += List_ListChanged;
            WatchResets(); WatchRows();
            BindColumns(ResolveBand());
            cache.Clear();
            BuildRows();
            // raised when data is bound, not when the data source is cleared (a form's handler lays out its columns)
            if (list != null) OnInitializeLayout(new InitializeLayoutEventArgs(layout));
            ConfigureView();
            foreach (var r in rows.Items) FireInitializeRow(r, false);
            RefreshFilters();
            MakeChildBands();
        }
        /// <summary>Band 0's columns from the fields of the list's items (the designer's columns of their names take them).</summary>
        void BindColumns(UltraGridBand band)
        {
            band.Fields = ItemProperties(list);
            if (band.Fields != null)
            {
                int pos = band.Columns.Count == 0 ? 0 : band.Columns.list.Max(c => c.Header.VisiblePosition) + 1;
                foreach (PropertyDescriptor pd in band.Fields)
                {
                    // a relation (or list property) is a child band, not a column of cells: the designer's column of its name goes
                    if (typeof(IList).IsAssignableFrom(pd.PropertyType) && pd.PropertyType != typeof(byte[])) { ListBand(pd, band); band.Columns.list.Remove(band.Columns.Find(pd.Name)); continue; }
                    var c = band.Columns.Find(pd.Name);
                    var type = System.Nullable.GetUnderlyingType(pd.PropertyType) ?? pd.PropertyType;
                    if (c == null)
                    {
                        // bound and typed before its place and Hidden have the view make its column (a Boolean field's a check box, not text)
                        c = band.Columns.Attach(new UltraGridColumn(pd.Name) { IsUnbound = false, DataType = type });
                        c.Header.VisiblePosition = pos++;
                        c.Hidden = layout.NewColumnLoadStyle == NewColumnLoadStyle.Hide;
                    }
                    c.IsUnbound = false;
                    c.DataType = type;
                    if (c.Dropped) c.Hidden = c.Dropped = false;
                }
                // the designer's columns of fields the data has not (its table's relations among them: child bands) are not shown, as the grid
                // drops them, until the data has the field (a table's columns added one by one are bound after each)
                foreach (var c in band.Columns.list.Where(c => c.Designed && !c.MadeUnbound && c.IsUnbound && !c.Hidden && !band.HasField(c.Key))) c.Hidden = c.Dropped = true;
            }
        }
        /// <summary>A list property of the items is a child band (named after it) with the columns of the list's items.</summary>
        void ListBand(PropertyDescriptor pd, UltraGridBand parent)
        {
            var idx = pd.PropertyType.GetProperty("Item", new[] { typeof(int) });
            if (idx == null || idx.PropertyType == typeof(object)) return;
            var band = layout.Bands[pd.Name] ?? layout.Bands.Add(new UltraGridBand(pd.Name, parent.Index));
            band.Fields = TypeDescriptor.GetProperties(idx.PropertyType);
            foreach (PropertyDescriptor f in band.Fields)
            {
                if (typeof(IList).IsAssignableFrom(f.PropertyType) && f.PropertyType != typeof(byte[])) continue;
                var c = band.Columns.Find(f.Name) ?? band.Columns.Attach(new UltraGridColumn(f.Name));
                c.IsUnbound = false;
                c.DataType = System.Nullable.GetUnderlyingType(f.PropertyType) ?? f.PropertyType;
            }
        }
        /// <summary>The list a data source (and member) stands for.</summary>
        internal static IList ResolveList(object source, string member)
        {
            if (source == null) return null;
            if (source is DataSet ds)
            {
                if (string.IsNullOrEmpty(member)) return ds.Tables.Count > 0 ? ds.Tables[0].DefaultView : null;
                var parts = member.Split('.');
                var t = ds.Tables[parts[0]];
                return t?.DefaultView;
            }
            if (source is DataTable dt) return dt.DefaultView;
            if (source is IListSource ls) return ls.GetList();
            if (source is IList l) return l;
            if (source is IEnumerable e) { var a = new ArrayList(); foreach (var o in e) a.Add(o); return a; }
            return new ArrayList { source };
        }
        /// <summary>The fields of the list's items.</summary>
        internal static PropertyDescriptorCollection ItemProperties(IList list)
        {
            if (list == null) return null;
            if (list is ITypedList tl) return tl.GetItemProperties(null);
            var t = list.GetType();
            if (t.IsArray) return TypeDescriptor.GetProperties(t.GetElementType());
            var idx = t.GetProperty("Item", new[] { typeof(int) });
            if (idx != null && idx.PropertyType != typeof(object)) return TypeDescriptor.GetProperties(idx.PropertyType);
            return list.Count > 0 && list[0] != null ? TypeDescriptor.GetProperties(list[0]) : new PropertyDescriptorCollection(new PropertyDescriptor[0]);
        }

        UltraGridBand ResolveBand()
        {
            string name = null;
            if (!string.IsNullOrEmpty(dataMember)) name = dataMember;
            if (dataSource is DataTable t) name = t.TableName;
            if (dataSource is DataView v && v.Table != null) name = v.Table.TableName;
            var b = (name == null ? null : layout.Bands[name]) ?? (layout.Bands.Count > 0 ? layout.Bands.list[0] : null);
            if (b == null) b = layout.Bands.Add(new UltraGridBand(name ?? "Band 0", -1));
            if (layout.Bands.list.IndexOf(b) != 0) { layout.Bands.list.Remove(b); layout.Bands.list.Insert(0, b); }
            return b;
        }
        void BuildRows()
        {
            var band = layout.Bands[0];
            var fresh = new RowsCollection(this, band, null, null);
            if (list != null)
                foreach (var o in list)
                {
                    var key = o is DataRowView drv ? (object)drv.Row : o;
                    UltraGridRow r;
                    if (key == null || !cache.TryGetValue(key, out r) || r.Band != band) { r = new UltraGridRow(this, band, o, nestedIn); if (key != null) cache[key] = r; }
                    r.Owner = fresh;
                    fresh.Items.Add(r);
                }
            rows = fresh;
        }
        void List_ListChanged(object sender, ListChangedEventArgs e)
        {
            // a column added to the bound table (a designer's table filled in after the grid was bound) is a column of the grid too
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded) { BindColumns(layout.Bands[0]); ConfigureView(); return; }
            if (e.ListChangedType == ListChangedType.PropertyDescriptorDeleted || e.ListChangedType == ListChangedType.PropertyDescriptorChanged) return;
            if (e.ListChangedType == ListChangedType.ItemChanged && e.NewIndex >= 0 && rows != null && e.NewIndex < rows.Count && !(updating > 0 || syncSuspended > 0))
            {
                var r = rows[e.NewIndex];
                if (r.ListObject == list[e.NewIndex]) { FireInitializeRow(r, true); FilterLater(); View.InvalidateRow(e.NewIndex); return; }
            }
            if (updating > 0 || syncSuspended > 0) { reloadPending = true; return; }
            Reload(e.ListChangedType == ListChangedType.ItemAdded || e.ListChangedType == ListChangedType.Reset, e.ListChangedType == ListChangedType.Reset);
        }
        DataTable rowsWatched;
        /// <summary>The bound table's rows are watched before they change: one other than the row in edit about to be added, changed or deleted (Auto Fill's
        /// new members and their sort) has the cell in edit committed first, and its row's edit ended (the add row's item aside), as the real grid commits it
        /// before its rows change (Mono's view commits into the row standing at the edit's place, which the change gave to another row: a status picked, no Tab,
        /// went onto the new member; and a row left in its edit kept its old place in the sorted view).</summary>
        void WatchRows() { if (rowsWatched != null) rowsWatched.RowChanging -= RowChanging; rowsWatched = (list as DataView)?.Table; if (rowsWatched != null) rowsWatched.RowChanging += RowChanging; }
        void RowChanging(object s, DataRowChangeEventArgs e) { var r = View.CurrentRow?.DataBoundItem as DataRowView; if (View.IsCurrentCellInEditMode && r?.Row != e.Row && View.EndEdit() && !IsAddRowItem(View.CurrentRow.Index)) r?.EndEdit(); }
        /// <summary>
        /// Rows new after a reset of the data (a table merged in) are initialized as the real grid syncs its rows: once the
        /// code that changed the data returns (or reads the rows first), with the filters, not amid the merge.
        /// </summary>
        void Reload(bool fireNew, bool later = false)
        {
            reloadPending = false;
            var known = new HashSet<UltraGridRow>(rows?.Items ?? new List<UltraGridRow>());
            BuildRows();
            foreach (var r in rows.Items) if (!known.Contains(r) || !fireNew) { if (later) initPending.Add(r); else FireInitializeRow(r, known.Contains(r)); }
            FilterLater();
            View.Invalidate();
            MakeChildBands();
        }
        readonly List<UltraGridRow> initPending = new List<UltraGridRow>();
        internal void FireInitializeRow(UltraGridRow r, bool reInit) { if (EventManager.AllEventsEnabled) OnInitializeRow(new InitializeRowEventArgs(r, reInit)); }

        // ---- view configuration ----
        /// <summary>Builds the DataGridView's columns from band 0's columns.</summary>
        internal void ConfigureView()
        {
            if (initializing || configuring) return;
            // A list bound amid the view's commit of a cell (code rebinding from that cell's own change) is shown once the commit
            // is over, at the same cell: Mono's view goes on with a cell of its rows and columns as they were (Enter's move to the next row).
            // A cell still in edit then (no commit under way: a save rebinding the grid) has its edit ended, its typing dropped, the grid keeping the keyboard, as the real grid's edit ends as its data is replaced (this waited for it without end).
            if (View.DataSource != list && View.IsCurrentCellInEditMode)
            {
                if (!viewPending) BeginInvoke((Action)(() =>
                {
                    viewPending = false; var at = View.CurrentCellAddress;
                    if (IsDisposed) return;
                    if (View.IsCurrentCellInEditMode) { View.CancelEdit(); View.Focus(); }
                    ConfigureView();
                    if (at.Y >= 0 && at.Y < View.RowCount && at.X >= 0 && at.X < View.ColumnCount) try { View.CurrentCell = View[at.X, at.Y]; } catch { }
                }));
                viewPending = true;
                return;
            }
            configuring = true;
            try
            {
                var band = layout.Bands[0];
                View.SuspendLayout();
                if (View.DataSource != list) { View.DataSource = null; View.Columns.Clear(); }
                var wanted = band.Columns.list.OrderBy(c => c.Header.VisiblePosition).ToList();
                foreach (DataGridViewColumn dc in View.Columns.Cast<DataGridViewColumn>().ToList())
                    if (!wanted.Any(c => c.Key == dc.Name)) View.Columns.Remove(dc);
                foreach (var c in wanted)
                {
                    var dc = View.Columns[c.Key];
                    if (dc == null)
                    {
                        dc = c.DataType == typeof(bool) && c.ValueList == null ? new DataGridViewCheckBoxColumn { CellTemplate = new CheckCell() } : c.Style == ColumnStyle.Button ? (DataGridViewColumn)new DataGridViewButtonColumn()
                            : typeof(Image).IsAssignableFrom(c.DataType) ? new DataGridViewImageColumn() : new DataGridViewTextBoxColumn { CellTemplate = new ValueListCell() };
                        dc.Name = c.Key;
                        if (c.IsBound) dc.DataPropertyName = c.Key;
                        View.Columns.Add(dc);
                    }
                    ApplyColumnTo(c, dc);
                }
                // Mono's view sorts its columns by DisplayIndex after each one is set, putting the two holding the same index in no fixed
                // order, and numbers them anew: each column in turn is put past the last one (no tie), which leaves them in this order,
                // the hidden ones after the shown (Mono's view, a click moving to another row, counted the hidden columns before the cell as shown and scrolled it from under the mouse)
                foreach (var c in wanted.OrderBy(c => c.Hidden)) { var dc = View.Columns[c.Key]; if (dc != null) dc.DisplayIndex = View.Columns.Count; }
                if (View.DataSource != list) View.DataSource = list;
                ApplyOverride();
                if (View.AllowUserToAddRows && View.CurrentCellAddress.Y == View.NewRowIndex && added == null) View.CurrentCell = null; // as a click enters it
                View.ResumeLayout();
            }
            finally { configuring = false; }
            CapWidths(); // the view's fill columns share its width anew (a column set to its designer width as the view was made anew kept it)
            if (layout.AutoFitStyle == AutoFitStyle.ExtendLastColumn) ((RowsView)View).Resized(); // so does its last column, with the columns now hidden left out
            ApplyAllRowVisibility();
        }
        void ApplyColumnTo(UltraGridColumn c, DataGridViewColumn dc)
        {
            // A column made before the data was bound (a designer's column) takes its field once bound.
            if (c.IsBound && dc.DataPropertyName != c.Key && !(dc is DataGridViewButtonColumn)) dc.DataPropertyName = c.Key;
            dc.HeaderText = c.Header.Caption ?? c.Key;
            dc.Visible = !c.Hidden;
            dc.ToolTipText = c.Header.ToolTipText;
            if (c.MinWidth > 2) dc.MinimumWidth = Math.Min(c.MinWidth, c.Width > 0 ? c.Width : c.MinWidth);
            if (c.Width > 0) dc.Width = Math.Max(c.Width, dc.MinimumWidth);
            dc.ReadOnly = c.CellActivation != Activation.AllowEdit || !c.IsBound && c.Style == ColumnStyle.Button;
            dc.DefaultCellStyle.Format = c.Format;
            dc.SortMode = DataGridViewColumnSortMode.Automatic;
            // ResizeAllColumns: the shown columns share the grid's width by their widths, none past its MaxWidth (CapWidths)
            dc.AutoSizeMode = layout.AutoFitStyle != AutoFitStyle.ResizeAllColumns ? DataGridViewAutoSizeColumnMode.NotSet : c.MaxWidth > 0 && c.MaxWidth <= dc.MinimumWidth ? DataGridViewAutoSizeColumnMode.None : DataGridViewAutoSizeColumnMode.Fill;
            // ExtendLastColumn: the last shown column takes the rest of the grid's width
            if (layout.AutoFitStyle == AutoFitStyle.ExtendLastColumn && c == c.Band.Columns.list.Where(x => !x.Hidden).OrderBy(x => x.Header.VisiblePosition).LastOrDefault()) dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill;
            if (dc.AutoSizeMode == DataGridViewAutoSizeColumnMode.None) dc.Width = Math.Max(c.MaxWidth, dc.MinimumWidth);
            if (dc.AutoSizeMode == DataGridViewAutoSizeColumnMode.Fill && c.Width > 0) dc.FillWeight = c.Width;
            if (c.HasCellAppearance()) c.CellAppearance.ApplyTo(dc.DefaultCellStyle);
        }
        bool capping;
        /// <summary>ResizeAllColumns: a column whose share of the grid's width is past its MaxWidth is held at its MaxWidth and the others
        /// share the rest, as the real grid keeps each column within its MaxWidth (the view's fill columns have none).</summary>
        internal void CapWidths()
        {
            if (capping || layout.AutoFitStyle != AutoFitStyle.ResizeAllColumns) return;
            capping = true;
            try
            {
                var capped = View.Columns.Cast<DataGridViewColumn>().Select(dc => Tuple.Create(dc, ColumnFor(dc))).Where(x => x.Item2 != null && x.Item2.MaxWidth > x.Item1.MinimumWidth).ToList();
                foreach (var x in capped) x.Item1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill;
                ((RowsView)View).Resized();
                for (var over = capped; over.Count > 0; ((RowsView)View).Resized())
                {
                    over = capped.Where(x => x.Item1.Visible && x.Item1.AutoSizeMode == DataGridViewAutoSizeColumnMode.Fill && x.Item1.Width > x.Item2.MaxWidth).ToList();
                    foreach (var x in over) { x.Item1.AutoSizeMode = DataGridViewAutoSizeColumnMode.None; x.Item1.Width = x.Item2.MaxWidth; }
                }
            }
            finally { capping = false; }
        }
        internal void ApplyColumn(UltraGridColumn c)
        {
            if (initializing || configuring || c.Band != layout.Bands[0]) return;
            var dc = View.Columns[c.Key];
            if (dc is DataGridViewTextBoxColumn && c.Style == ColumnStyle.Button) { View.Columns.Remove(dc); dc = null; } // a Style set once the column was made: its view column a button one
            if (dc == null || dc.Visible == c.Hidden) { ConfigureView(); return; }
            ApplyColumnTo(c, dc);
            FitHeaders();
            CapWidths();
        }
        /// <summary>WrapHeaderText: the header row holds every line of the shown captions, at least the view's 20 (Mono's view never
        /// sizes it itself; a caption's PreferredSize is its text alone, the header's borders left out).</summary>
        void FitHeaders()
        {
            if (layout.Override.WrapHeaderText == DefaultableBoolean.True)
                View.ColumnHeadersHeight = Math.Max(20, View.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).Select(c => c.HeaderCell.PreferredSize.Height + 4).DefaultIfEmpty().Max());
        }
        internal void ApplyOverride()
        {
            var o = layout.Override;
            var b = layout.Bands.Count > 0 ? layout.Bands[0].Override : null;
            SelectType sel = b != null && b.SelectTypeRow != SelectType.Default ? b.SelectTypeRow : o.SelectTypeRow;
            CellClickAction click = b != null && b.CellClickAction != CellClickAction.Default ? b.CellClickAction : o.CellClickAction;
            View.MultiSelect = sel == SelectType.Extended || sel == SelectType.ExtendedAutoDrag || sel == SelectType.Default;
            View.SelectionMode = click == CellClickAction.CellSelect || click == CellClickAction.Edit || click == CellClickAction.EditAndSelectText ? DataGridViewSelectionMode.RowHeaderSelect : DataGridViewSelectionMode.FullRowSelect;
            var upd = b != null && b.AllowUpdate != DefaultableBoolean.Default ? b.AllowUpdate : o.AllowUpdate;
            View.ReadOnly = upd == DefaultableBoolean.False;
            var del = b != null && b.AllowDelete != DefaultableBoolean.Default ? b.AllowDelete : o.AllowDelete;
            View.AllowUserToDeleteRows = del == DefaultableBoolean.True;
            var add = b != null && b.AllowAddNew != AllowAddNew.Default ? b.AllowAddNew : o.AllowAddNew;
            View.AllowUserToAddRows = (add == AllowAddNew.TemplateOnBottom || add == AllowAddNew.FixedAddRowOnTop) && bindingList != null && bindingList.AllowNew;
            View.RowHeadersVisible = o.RowSelectors == DefaultableBoolean.True;
            View.StandardTab = layout.TabNavigation == TabNavigation.NextControl; // Tab goes from cell to cell (NextControlOnLastCell: on from the last)
            FitHeaders();
            // A click on a cell edits it (see UltraGrid's CellClick). Not the view's EditOnEnter: Mono's opens an editor on every new current cell,
            // one the code or a reset list makes too, and commits its unchanged text later, over values set since or into a row gone.
            ClickEdits = click == CellClickAction.Edit || click == CellClickAction.EditAndSelectText;
            ClickSelectsRow = click == CellClickAction.RowSelect;
            View.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2;
        }

        // ---- rows, filters, appearance ----
        internal UltraGridRow RowForViewIndex(int i) { return rows != null && i >= 0 && i < rows.Count ? rows[i] : null; }
        internal int ViewIndexOf(UltraGridRow r) { return rows == null || r == null ? -1 : rows.IndexOf(r); }
        internal UltraGridColumn ColumnFor(DataGridViewColumn dc) { return dc == null ? null : layout.Bands[0].Columns.Find(dc.Name); }
        internal UltraGridCell CellFor(DataGridViewCell dc)
        {
            if (dc == null) return null;
            var r = RowForViewIndex(dc.RowIndex); var c = ColumnFor(dc.OwningColumn);
            return r == null || c == null ? null : r.Cells[c];
        }
        internal void RefreshRowView(UltraGridRow r) { var i = ViewIndexOf(r); if (i >= 0 && i < View.RowCount) View.InvalidateRow(i); }
        internal void ApplyRowAppearance(UltraGridRow r) { RefreshRowView(r); }
        internal void ApplyCellAppearance(UltraGridCell c) { RefreshRowView(c.Row); }
        internal void ApplyRowVisibility(UltraGridRow r)
        {
            var i = ViewIndexOf(r);
            if (i < 0 || i >= View.RowCount) return;
            try { View.Rows[i].Visible = !r.HiddenResolved; }
            catch (InvalidOperationException)
            {
                // DataGridView keeps the row at its binding's position shown: the position moves to a row that stays,
                // or, with none, the row is hidden while the view has no binding manager
                var shown = rows.Items.FirstOrDefault(o => !o.HiddenResolved);
                try
                {
                    View.CurrentCell = null;
                    if (shown != null) ((CurrencyManager)View.BindingContext[View.DataSource, View.DataMember]).Position = ViewIndexOf(shown);
                    ((RowsView)View).Unbound = shown == null;
                    View.Rows[i].Visible = !r.HiddenResolved;
                }
                catch { }
                finally { ((RowsView)View).Unbound = false; }
            }
        }
        /// <summary>The view's rows as the grid's rows are: the view shows its rows again when it binds anew (shown on
        /// another tab, a reset of its list), which the filters, unchanged, do not hide again.</summary>
        void ApplyAllRowVisibility() { if (rows != null) foreach (var r in rows.Items) if (ViewIndexOf(r) < View.RowCount && View.Rows[ViewIndexOf(r)].Visible == r.HiddenResolved) ApplyRowVisibility(r); }
        bool ApplyFilter(UltraGridRow r)
        {
            if (r.ListObject == added) return false; // the add row's item, not kept yet, is not filtered
            bool outFlag = !r.Band.ColumnFilters.Passes(r);
            var e = new FilterRowEventArgs(r, outFlag);
            OnFilterRow(e);
            if (r.IsFilteredOut == e.RowFilteredOut) return false;
            r.IsFilteredOut = e.RowFilteredOut; ApplyRowVisibility(r); return true;
        }
        /// <summary>Like the real grid, rows are filtered once the code that changed the data returns (or reads the rows first), not amid the change.</summary>
        internal void FilterLater() { if (!filtersPending && IsHandleCreated) BeginInvoke((Action)(() => { if (!IsDisposed) FilterPending(); })); filtersPending = true; }
        /// <summary>What waited for the handle (a grid on a page not shown yet) is filtered and initialized once the grid has one.</summary>
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); if (filtersPending) { filtersPending = false; FilterLater(); } }
        internal void FilterPending()
        {
            var init = initPending.Where(r => rows.Items.Contains(r)).ToList();
            initPending.Clear();
            foreach (var r in init) FireInitializeRow(r, false);
            if (filtersPending) RefreshFilters();
        }
        /// <summary>Rows the filters show or hide anew are shown from the top: Mono's view kept its first displayed row, above which the rows now
        /// shown could lie with no scroll bar to reach them (its scroll bar's value made anew into that row as the view is resized).</summary>
        internal void RefreshFilters()
        {
            filtersPending = false; if (rows == null) return;
            bool anew = false; foreach (var r in rows.Items) anew |= ApplyFilter(r);
            ApplyAllRowVisibility();
            if (anew) { foreach (var b in View.Controls.OfType<VScrollBar>()) b.Value = b.Minimum; ((RowsView)View).Resized(); }
        }
        internal void ApplyFilterTo(UltraGridRow r) { ApplyFilter(r); }
        string gridSort, ownSort; bool sortPending;
        /// <summary>The band's sorted columns sort a DataView through its Sort; with none, the Sort the code set on the view itself is kept (or put back).
        /// A sort set while the add row's item is being typed sorts once that item is ended (Mono's view, the DataView's Sort set amid its new row,
        /// showed blank rows below it and put what was typed next into that item's row).</summary>
        internal void ApplySort(UltraGridBand band)
        {
            if (band != layout.Bands[0] || View.DataSource == null) return;
            if (sortPending = added != null || addingNew) return;
            if (list is DataView dv)
            {
                if (dv.Sort != gridSort) ownSort = dv.Sort;
                var sort = string.Join(", ", band.SortedColumns.list.Where(k => band.HasField(k.Key.Key)).Select(k => "[" + k.Key.Key + "]" + (k.Value ? " DESC" : "")));
                dv.Sort = gridSort = sort == "" ? ownSort : sort;
                return;
            }
            // only a list that sorts itself: Mono's view, given another (an array), sorts nothing but first commits the cell in edit,
            // which, amid that cell's own commit (a sort the code refreshes as the cell's new value changes its data), commits it again and again
            var first = band.SortedColumns.list.FirstOrDefault();
            if (first.Key != null && View.Columns[first.Key.Key] != null && bindingList != null && bindingList.SupportsSorting) try { View.Sort(View.Columns[first.Key.Key], first.Value ? ListSortDirection.Descending : ListSortDirection.Ascending); } catch { }
        }

        // ---- selection and activation ----
        internal List<UltraGridRow> SelectedRowList()
        {
            var l = new List<UltraGridRow>();
            foreach (DataGridViewRow dr in View.SelectedRows) { var r = RowForViewIndex(dr.Index); if (r != null) l.Add(r); }
            if (l.Count == 0 && View.SelectionMode != DataGridViewSelectionMode.FullRowSelect)
                foreach (DataGridViewCell c in View.SelectedCells) { var r = RowForViewIndex(c.RowIndex); if (r != null && !l.Contains(r) && View.Rows[c.RowIndex].Selected) l.Add(r); }
            l.Sort((a, b) => a.Index.CompareTo(b.Index));
            return l;
        }
        internal bool IsRowSelected(UltraGridRow r) { var i = ViewIndexOf(r); return i >= 0 && i < View.RowCount && View.Rows[i].Selected; }
        // ---- a reset of the bound list (a table's AcceptChanges): Mono's view selects its binding manager's row anew, for which the real
        // grid raises no AfterSelectChange (the code refreshes what hangs on the selection itself after binding its grids anew) ----
        IBindingList watched; int resetting;
        /// <summary>The bound list's resets are watched ahead of the binding manager the view makes for it (kept so as the grid is bound anew).</summary>
        void WatchResets() { if (watched == bindingList) return; if (watched != null) watched.ListChanged -= ListReset; watched = bindingList; if (watched != null) watched.ListChanged += ListReset; }
        void ListReset(object s, ListChangedEventArgs e) { if (e.ListChangedType == ListChangedType.Reset && IsHandleCreated && resetting++ == 0) BeginInvoke((Action)(() => resetting = 0)); }
        /// <summary>True from a reset of the bound list until the code that made it returns.</summary>
        internal bool Resetting { get { return resetting > 0; } }

        internal void SelectRow(UltraGridRow r, bool on) { var i = ViewIndexOf(r); if (i >= 0 && i < View.RowCount) View.Rows[i].Selected = on; }
        internal void ClearSelectedRows() { View.ClearSelection(); }
        internal bool ActivateRow(UltraGridRow r)
        {
            if (r.Grid != this && r.Grid != null) { EnterNested(r.Grid); return r.Grid.ActivateRow(r); } // a child band's row, in its nested grid
            LeaveNested();
            var i = ViewIndexOf(r);
            if (i < 0 || i >= View.RowCount || !View.Rows[i].Visible) return false;
            var col = View.CurrentCell != null && View.CurrentCell.Visible ? View.CurrentCell.ColumnIndex : View.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).Select(c => c.Index).DefaultIfEmpty(-1).First();
            if (col < 0) return false;
            try { View.CurrentCell = View[col, i]; return true; } catch { return false; }
        }
        internal bool ActivateCell(UltraGridCell c)
        {
            if (c.Row.Grid != this && c.Row.Grid != null) { EnterNested(c.Row.Grid); return c.Row.Grid.ActivateCell(c); }
            LeaveNested();
            var i = ViewIndexOf(c.Row); var dc = View.Columns[c.Column.Key];
            if (i < 0 || dc == null || !dc.Visible) return false;
            try { View.CurrentCell = View[dc.Index, i]; return true; } catch { return false; }
        }
        public UltraGridRow ActiveRow
        {
            get { return ActiveNested?.ActiveRow ?? (View.CurrentRow == null ? null : RowForViewIndex(View.CurrentRow.Index)); }
            set { if (value == null) { activeNested = null; try { View.CurrentCell = null; } catch { } } else ActivateRow(value); }
        }
        public UltraGridCell ActiveCell
        {
            get { return ActiveNested?.ActiveCell ?? CellFor(View.CurrentCell); }
            set { if (value == null) { activeNested = null; try { View.CurrentCell = null; } catch { } } else ActivateCell(value); }
        }
        public UltraGridState CurrentState
        {
            get
            {
                var s = UltraGridState.None;
                if (View.CurrentRow != null) s |= UltraGridState.Row;
                if (View.CurrentCell != null) s |= UltraGridState.Cell;
                if (View.IsCurrentCellInEditMode) s |= UltraGridState.InEdit;
                if (View.CurrentRow != null && View.CurrentRow.Index == 0) s |= UltraGridState.RowFirst;
                if (View.CurrentRow != null && View.CurrentRow.Index == View.RowCount - 1) s |= UltraGridState.RowLast;
                return s;
            }
        }
        /// <summary>Does a keyboard-style action on the grid.</summary>
        public bool PerformAction(UltraGridAction action) { return PerformAction(action, false, false); }
        public bool PerformAction(UltraGridAction action, bool shift, bool control)
        {
            if (ActiveNested != null) return ActiveNested.PerformAction(action, shift, control);
            var cur = View.CurrentCell;
            switch (action)
            {
                case UltraGridAction.ExitEditMode: if (!View.EndEdit()) return false; UpdateData(); return true; // the row's edit ended too: a save reads the changes from the data next
                case UltraGridAction.EnterEditMode: case UltraGridAction.EnterEditModeAndDropdown:
                    // the view takes the focus before its editor does: what another control does on losing it (the tree's label edit ends, and under Mono
                    // the tree takes the focus back) is over before the edit begins, which it would end (the wizard's Time grid, opened amid a rename)
                    if (ActiveCell != null) { if (!View.ContainsFocus) View.Focus(); return View.BeginEdit(true); }
                    BeginInvoke((Action)(() => View.BeginEdit(true))); return true; // the add row: once its item is there (the code reads the active cell as the edit begins)
                case UltraGridAction.AcceptValue: case UltraGridAction.CommitRow: UpdateData(); return true;
                case UltraGridAction.UndoCell: return View.CancelEdit();
                case UltraGridAction.BelowCell: case UltraGridAction.NextRow: return Move(cur, 1, 0);
                case UltraGridAction.AboveCell: case UltraGridAction.PrevRow: return Move(cur, -1, 0);
                case UltraGridAction.NextCell: return Move(cur, 0, 1);
                case UltraGridAction.PrevCell: return Move(cur, 0, -1);
                case UltraGridAction.NextCellByTab: return Move(cur, 0, 1, true);
                case UltraGridAction.PrevCellByTab: return Move(cur, 0, -1, true);
                case UltraGridAction.FirstRowInGrid: return rows != null && rows.Count > 0 && ActivateRow(rows[0]);
                case UltraGridAction.LastRowInGrid: return rows != null && rows.Count > 0 && ActivateRow(rows[rows.Count - 1]);
                case UltraGridAction.DeleteRows: foreach (var r in SelectedRowList()) r.Delete(false); return true;
                case UltraGridAction.ToggleCheckbox:
                    var c = ActiveCell; if (c != null && c.Value is bool b) c.Value = !b; return true;
                default: return false;
            }
        }
        /// <summary>Moves the current cell; by Tab (wrap) past a row's last or first shown cell, onto the next or previous row's first or last, over hidden cells.
        /// With no current cell left by the add row's untyped item dropped as the grid's edits ended (an arrow key's ExitEditMode), it moves from that
        /// item's place, the add row again (Down stays in it).</summary>
        bool Move(DataGridViewCell cur, int dRow, int dCol, bool wrap = false)
        {
            if (cur == null && dropped.Y >= 0 && dropped.Y < View.RowCount) { cur = View[dropped.X, dropped.Y]; dRow = Math.Min(dRow, 0); }
            dropped = new Point(-1, -1);
            if (cur == null) return false;
            int r = cur.RowIndex + dRow, c = cur.ColumnIndex;
            if (dCol != 0)
            {
                var cols = View.Columns.Cast<DataGridViewColumn>().Where(x => x.Visible).OrderBy(x => x.DisplayIndex).ToList();
                int at = cols.FindIndex(x => x.Index == c) + dCol;
                if ((at < 0 || at >= cols.Count) && wrap && cols.Count > 0) { at = at < 0 ? cols.Count - 1 : 0; r += dRow = dCol; }
                if (at < 0 || at >= cols.Count) return false;
                c = cols[at].Index;
            }
            while (r >= 0 && r < View.RowCount && !View.Rows[r].Visible) r += dRow == 0 ? 1 : dRow;
            if (r < 0 || r >= View.RowCount) return false;
            if (dCol != 0 && CellFor(View[c, r])?.Hidden == true) return Move(View[c, r], 0, dCol, wrap);
            try { View.CurrentCell = View[c, r]; return true; } catch { return false; }
        }

        // ---- events ----
        public event InitializeRowEventHandler InitializeRow;
        public event InitializeLayoutEventHandler InitializeLayout;
        public event FilterRowEventHandler FilterRow;
        public event ErrorEventHandler Error;
        protected virtual void OnInitializeRow(InitializeRowEventArgs e) { InitializeRow?.Invoke(this, e); }
        protected virtual void OnInitializeLayout(InitializeLayoutEventArgs e) { InitializeLayout?.Invoke(this, e); }
        protected virtual void OnFilterRow(FilterRowEventArgs e) { FilterRow?.Invoke(this, e); }
        protected virtual void OnError(ErrorEventArgs e)
        {
            if (Error != null) Error(this, e);
            else if (!e.Cancel) MessageBox.Show(FindForm(), e.ErrorText, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
        }
        internal void RaiseError(string text, Exception ex) { OnError(new ErrorEventArgs(text, ex)); }
        internal virtual void RaiseAfterRowInsert(UltraGridRow r) { }
        internal virtual void RaiseCellListSelect() { }
        /// <summary>Raises BeforeExitEditMode; true when it was cancelled.</summary>
        internal virtual bool RaiseBeforeExitEditMode() { return false; }
        /// <summary>BeforeExitEditMode raised already as the view took a value-list cell's text (Mono's view parses it before CellValidating).</summary>
        internal bool exitAsked;

        // ---- the add row (Override.AllowAddNew TemplateOnBottom or FixedAddRowOnTop: the view's new row, at the bottom either way) ----
        object added; bool addedTyped, addingNew; // the item the add row made, whether a value was typed into it, and whether it is being made
        Point dropped = new Point(-1, -1); // the current cell of the add row's untyped item dropped as the grid's edits ended (none: -1)
        internal void AddRowEntered(bool movedBack)
        {
            if (configuring) return; // a list bound empty makes the add row current, not the user
            if (added == null) BeginInvoke((Action)(() =>
            {
                if (IsDisposed || added != null || bindingList == null || !View.AllowUserToAddRows || View.CurrentCellAddress.Y != View.NewRowIndex - (movedBack ? 1 : 0)) return;
                int col = Math.Max(0, View.CurrentCellAddress.X);
                addingNew = true; try { added = bindingList.AddNew(); } finally { addingNew = false; } addedTyped = false;
                var r = rows.Items.FirstOrDefault(x => x.ListObject == added);
                if (r != null) RaiseAfterRowInsert(r);
                try { View.CurrentCell = View[col, AddedIndex()]; } catch { }
            }));
        }
        /// <summary>The index of the item the add row made, found by reference: a new item can equal another (the lookup values' Equals compares their IDs, 0 until saved).</summary>
        int AddedIndex() { return IndexOfItem(added); }
        int IndexOfItem(object o) { for (int i = list.Count - 1; i >= 0; i--) if (ReferenceEquals(list[i], o)) return i; return -1; }
        internal void AddRowTyped(int i) { if (added != null && i == AddedIndex()) addedTyped = true; }
        internal bool IsAddRowItem(int i) { return added != null && i == AddedIndex(); }
        /// <summary>The view leaving row `from` for row `to`: the add row's item there is ended first, the cell's edit ended into it; gives the place of the target row then.</summary>
        internal bool LeaveAddRow(int from, ref int to)
        {
            if (added == null || from < 0 || from != AddedIndex()) return true;
            var target = to >= 0 && to < list.Count ? list[to] : null;
            if (View.IsCurrentCellInEditMode && !View.EndEdit()) return false;
            if (!addedTyped && to == View.NewRowIndex) { to = from; return true; } // the add row below its untyped item: that row stays (not dropped amid Mono's click there)
            EndAddRow(true);
            to = target != null ? IndexOfItem(target) : Math.Min(to, View.RowCount - 1);
            return true;
        }
        /// <summary>The item the add row made, its row left (or the grid's edits ended): kept when a value was typed into it, else dropped.</summary>
        internal void EndAddRow(bool amidMove = false)
        {
            if (added == null) return;
            var item = added; int at = AddedIndex(); added = null;
            if (at < 0) { Reload(true); (View.BindingContext?[list] as CurrencyManager)?.Refresh(); return; } // taken from its list untold (a save dropping the blank values): the rows are the list's as it stands (the view kept a blank row, whose click its binding manager refused)
            // (a BindingList's CancelNew goes by the index IndexOf gave its new item, found by Equals: for a lookup value another unsaved one's, IDs 0, so it removed none)
            Action<bool> end = keep => { if (item is IEditableObject eo) { if (keep) eo.EndEdit(); else eo.CancelEdit(); } else if (list is ICancelAddNew c) { if (keep) c.EndNew(at); else { c.CancelNew(at); if (IndexOfItem(item) >= 0) list.RemoveAt(IndexOfItem(item)); } } };
            if (!addedTyped) { dropped = !amidMove && View.CurrentCellAddress.Y == at ? View.CurrentCellAddress : new Point(-1, -1); end(false); if (sortPending) ApplySort(layout.Bands[0]); return; } // before the edits end (the binding manager, ending them, would keep it blank)
            try { end(true); }
            catch (Exception x) { end(false); RaiseError(x.Message, x); return; }
            if (sortPending) ApplySort(layout.Bands[0]);
            // Mono's data view tells the item added once more as it is kept, and Mono's view shows it twice: the view's rows are made anew
            // (once the view's move of its current cell is over, when amid it; else at once, before the code moves in them)
            Action anew = () => { var cur = View.CurrentCellAddress; (View.BindingContext?[list] as CurrencyManager)?.Refresh(); if (cur.Y >= 0 && cur.Y < View.RowCount && cur.X >= 0) try { View.CurrentCell = View[cur.X, cur.Y]; } catch { } };
            if (amidMove) BeginInvoke(anew); else anew();
        }
        internal virtual void RaiseBeforeRowsDeleted(BeforeRowsDeletedEventArgs e) { }
        internal virtual void RaiseAfterRowsDeleted() { }
    }

    /// <summary>The grid: shows the rows of its DataSource and raises the grid events.</summary>
    public partial class UltraGrid : UltraGridBase
    {
        Point dragStart; bool dragArmed;
        readonly ToolTip cellTip = new ToolTip();
        static readonly Image NoImage = new Bitmap(1, 1);
        public UltraGrid()
        {
            var v = View;
            v.KeyDown += (s, e) => OnKeyDown(e);
            v.KeyPress += (s, e) => OnKeyPress(e);
            v.KeyUp += (s, e) => OnKeyUp(e);
            v.MouseDown += (s, e) => { dragStart = e.Location; dragArmed = e.Button == MouseButtons.Left && v.HitTest(e.X, e.Y).RowIndex >= 0; OnMouseDown(e); };
            v.MouseUp += (s, e) => { dragArmed = false; OnMouseUp(e); };
            v.MouseMove += (s, e) =>
            {
                OnMouseMove(e);
                if (dragArmed && (Math.Abs(e.X - dragStart.X) > SystemInformation.DragSize.Width || Math.Abs(e.Y - dragStart.Y) > SystemInformation.DragSize.Height))
                { dragArmed = false; var a = new CancelEventArgs(); SelectionDrag?.Invoke(this, a); }
            };
            v.Click += (s, e) => OnClick(e);
            v.DoubleClick += (s, e) => OnDoubleClick(e);
            v.DragOver += (s, e) => OnDragOver(e);
            v.DragDrop += (s, e) => OnDragDrop(e);
            v.DragEnter += (s, e) => OnDragEnter(e);
            v.AllowDrop = false;
            v.CellClick += (s, e) => { var c = e.RowIndex >= 0 && e.ColumnIndex >= 0 ? CellFor(v[e.ColumnIndex, e.RowIndex]) : null; if (c != null) ClickCell?.Invoke(this, new ClickCellEventArgs(c)); if (c != null && (ClickEdits || c.Column.ValueList != null) && !v.IsCurrentCellInEditMode) v.BeginEdit(true); }; // a value-list cell shows its drop-down
            v.CellContentClick += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0 && v.Columns[e.ColumnIndex] is DataGridViewButtonColumn) { var c = CellFor(v[e.ColumnIndex, e.RowIndex]); if (c != null) ClickCellButton?.Invoke(this, new CellEventArgs(c)); } };
            v.CellDoubleClick += (s, e) =>
            {
                if (e.RowIndex < 0) return;
                var r = RowForViewIndex(e.RowIndex);
                if (e.ColumnIndex >= 0) { var c = CellFor(v[e.ColumnIndex, e.RowIndex]); if (c != null) DoubleClickCell?.Invoke(this, new DoubleClickCellEventArgs(c)); }
                if (r != null) DoubleClickRow?.Invoke(this, new DoubleClickRowEventArgs(r));
            };
            // a cell's tooltip under the mouse (Mono's view shows a cell's ErrorText alone)
            v.CellMouseEnter += (s, e) => { var c = e.RowIndex >= 0 && e.ColumnIndex >= 0 ? CellFor(v[e.ColumnIndex, e.RowIndex]) : null; if (!string.IsNullOrEmpty(c?.ToolTipText)) { var r = v.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false); cellTip.Show(c.ToolTipText, v, r.Left, r.Bottom + 2, 5000); } };
            v.CellMouseLeave += (s, e) => cellTip.Hide(v);
            v.Disposed += (s, e) => cellTip.Dispose();
            v.SelectionChanged += (s, e) => { if (!Resetting) AfterSelectChange?.Invoke(this, new AfterSelectChangeEventArgs(typeof(UltraGridRow))); };
            UltraGridRow lastActive = null; UltraGridCell lastCell = null;
            v.CurrentCellChanged += (s, e) =>
            {
                var r = ActiveRow; var c = ActiveCell;
                if (r != lastActive) { lastActive = r; if (r != null) AfterRowActivate?.Invoke(this, EventArgs.Empty); }
                if (c != lastCell) { lastCell = c; if (c != null) AfterCellActivate?.Invoke(this, EventArgs.Empty); }
            };
            v.CellBeginEdit += (s, e) =>
            {
                var c = CellFor(v[e.ColumnIndex, e.RowIndex]);
                if (c != null && (c.Hidden || c.Activation == Activation.NoEdit || c.Activation == Activation.Disabled || c.Row.Activation == Activation.NoEdit || c.Row.Activation == Activation.Disabled)) { e.Cancel = true; return; }
                var a = new CancelEventArgs(); BeforeEnterEditMode?.Invoke(this, a); e.Cancel = a.Cancel;
                if (!a.Cancel) AfterEnterEditMode?.Invoke(this, EventArgs.Empty);
            };
            v.CellValidating += (s, e) =>
            {
                if (!v.IsCurrentCellInEditMode) return;
                if (exitAsked) exitAsked = false; else if (RaiseBeforeExitEditMode()) { e.Cancel = true; return; }
                var c = CellFor(v[e.ColumnIndex, e.RowIndex]);
                if (c != null && !Equals(Convert.ToString(e.FormattedValue), c.Text))
                { var b = new BeforeCellUpdateEventArgs(c, e.FormattedValue); BeforeCellUpdate?.Invoke(this, b); if (b.Cancel) { v.CancelEdit(); } }
            };
            v.CellEndEdit += (s, e) => AfterExitEditMode?.Invoke(this, EventArgs.Empty);
            // the value typed into a cell of an unbound column, which the view keeps in its own cell, is the row's value of that column; the add row's
            // item, apart from its table until kept, tells no change of its list: its row is initialized anew here, as a row is on a change of its data
            v.CellValueChanged += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0) { var c = CellFor(v[e.ColumnIndex, e.RowIndex]); if (c != null && c.Column.IsUnbound) c.Value = v[e.ColumnIndex, e.RowIndex].Value; if (c != null) AfterCellUpdate?.Invoke(this, new CellEventArgs(c)); if (c != null && IsAddRowItem(e.RowIndex)) FireInitializeRow(c.Row, true); } };
            v.CurrentCellDirtyStateChanged += (s, e) => { if (v.IsCurrentCellDirty) { var c = ActiveCell; if (c != null) CellChange?.Invoke(this, new CellEventArgs(c)); if (v.CurrentCell is DataGridViewCheckBoxCell) v.CommitEdit(DataGridViewDataErrorContexts.Commit); } };
            v.RowValidated += (s, e) => { var r = RowForViewIndex(e.RowIndex); if (r != null && r.DataChanged) AfterRowUpdate?.Invoke(this, new RowEventArgs(r)); };
            v.UserDeletingRow += (s, e) =>
            {
                var sel = SelectedRowList().ToArray();
                var a = new BeforeRowsDeletedEventArgs(sel.Length > 0 ? sel : new[] { RowForViewIndex(e.Row.Index) }, true);
                BeforeRowsDeleted?.Invoke(this, a);
                e.Cancel = a.Cancel || (a.DisplayPromptMsg && MessageBox.Show(FindForm(), "You have selected " + a.Rows.Length + " row(s) for deletion.\nChoose Yes to delete the rows or No to exit.", "Delete Rows", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes);
            };
            v.UserDeletedRow += (s, e) => AfterRowsDeleted?.Invoke(this, EventArgs.Empty);
            v.DataError += (s, e) =>
            {
                exitAsked = false;
                if (e.Exception is OperationCanceledException) { e.ThrowException = false; return; } // BeforeExitEditMode cancelled: the cell stays in its edit
                var a = new CellDataErrorEventArgs(false); CellDataError?.Invoke(this, a);
                e.ThrowException = false;
                if (a.RaiseErrorEvent) RaiseError(e.Exception?.Message ?? "Data error", e.Exception);
                if (a.RestoreOriginalValue) { v.CancelEdit(); v.Focus(); } // the cell's own value kept, its edit ended (Mono's view reads no Cancel: the refused text stayed in edit, which a grid bound anew waited for without end)
            };
            v.Scroll += (s, e) => { if (e.ScrollOrientation == ScrollOrientation.VerticalScroll) AfterRowRegionScroll?.Invoke(this, new RowScrollRegionEventArgs(ActiveRowScrollRegion)); };
            v.CellFormatting += View_CellFormatting;
            // a hidden cell shows its row's background alone
            v.CellPainting += (s, e) => { var r = RowForViewIndex(e.RowIndex); var c = e.ColumnIndex >= 0 ? ColumnFor(v.Columns[e.ColumnIndex]) : null; if (r != null && c != null && r.Cells[c].Hidden) { e.Paint(e.ClipBounds, e.PaintParts & ~DataGridViewPaintParts.ContentForeground); e.Handled = true; } };
        }

        void View_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            var r = RowForViewIndex(e.RowIndex);
            if (r == null || e.ColumnIndex < 0) return;
            var col = ColumnFor(View.Columns[e.ColumnIndex]);
            if (col == null) return;
            if (col.IsUnbound) { e.Value = r.GetCellValue(col); e.FormattingApplied = false; }
            if (View.Columns[e.ColumnIndex] is DataGridViewImageColumn && !(e.Value is Image)) { e.Value = NoImage; e.FormattingApplied = true; } // none shown (Mono's view draws its missing-image mark for none)
            var vl = col.ValueList as IValueList;
            if (vl != null) { int i = -1; var t = vl.GetText(e.Value, ref i); if (t != null) { e.Value = t; e.FormattingApplied = true; } }
            if (r.HasAppearance) ApplyStyle(r.Appearance, e.CellStyle);
            var cell = r.Cells[col];
            if (cell.HasAppearance) ApplyStyle(cell.Appearance, e.CellStyle);
            if (cell.ToolTipText != null) View[e.ColumnIndex, e.RowIndex].ToolTipText = cell.ToolTipText;
        }
        static void ApplyStyle(Appearance a, DataGridViewCellStyle s)
        {
            a.ApplyTo(s);
            if (a.FontData.Name != null || a.FontData.Bold != DefaultableBoolean.Default || a.FontData.Italic != DefaultableBoolean.Default || a.FontData.SizeInPoints > 0)
                s.Font = a.FontData.ToFont(s.Font ?? DefaultFont);
        }

        internal override void RaiseAfterRowInsert(UltraGridRow r) { AfterRowInsert?.Invoke(this, new RowEventArgs(r)); }
        internal override bool RaiseBeforeExitEditMode() { var a = new BeforeExitEditModeEventArgs(false, false); BeforeExitEditMode?.Invoke(this, a); return a.Cancel; }
        internal override void RaiseCellListSelect() { var c = ActiveCell; if (c != null) CellListSelect?.Invoke(this, new CellEventArgs(c)); }
        internal override void RaiseBeforeRowsDeleted(BeforeRowsDeletedEventArgs e) { BeforeRowsDeleted?.Invoke(this, e); }
        internal override void RaiseAfterRowsDeleted() { AfterRowsDeleted?.Invoke(this, EventArgs.Empty); }

        public event CellEventHandler AfterCellUpdate;
        public event CellEventHandler CellChange;
        public event CellEventHandler ClickCellButton;
        public event CellEventHandler AfterCellListCloseUp;
        public event CellEventHandler CellListSelect;
        public event ClickCellEventHandler ClickCell;
        public event DoubleClickCellEventHandler DoubleClickCell;
        public event DoubleClickRowEventHandler DoubleClickRow;
        public event AfterSelectChangeEventHandler AfterSelectChange;
        public event RowEventHandler AfterRowInsert;
        public event RowEventHandler AfterRowUpdate;
        public event EventHandler AfterRowsDeleted;
        public event EventHandler AfterRowActivate;
        public event EventHandler AfterCellActivate;
        public event EventHandler AfterEnterEditMode;
        public event EventHandler AfterExitEditMode;
        public event CancelEventHandler BeforeEnterEditMode;
        public event CancelEventHandler SelectionDrag;
        public event BeforeExitEditModeEventHandler BeforeExitEditMode;
        public event BeforeCellUpdateEventHandler BeforeCellUpdate;
        public event BeforeRowsDeletedEventHandler BeforeRowsDeleted;
        public event BeforeRowEditTemplateDisplayedEventHandler BeforeRowEditTemplateDisplayed;
        public event CellDataErrorEventHandler CellDataError;
        public event RowScrollRegionEventHandler AfterRowRegionScroll;
        public event InitializePrintEventHandler InitializePrint;
        public event InitializePrintPreviewEventHandler InitializePrintPreview;
        public event BeforeColRegionSizeEventHandler BeforeColRegionSize;
        public event BeforeColRegionRemovedEventHandler BeforeColRegionRemoved;

        public GridKeyActionMappings KeyActionMappings { get; } = new GridKeyActionMappings();

        /// <summary>Lets the user show or hide the columns of band 0.</summary>
        public void ShowColumnChooser() { ShowColumnChooser(null, false); }
        public void ShowColumnChooser(string caption) { ShowColumnChooser(caption, false); }
        public void ShowColumnChooser(string caption, bool modal)
        {
            using (var f = new Form { Text = caption ?? "Column Chooser", Size = new Size(260, 360), StartPosition = FormStartPosition.CenterParent, FormBorderStyle = FormBorderStyle.SizableToolWindow })
            {
                var list = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true };
                var cols = DisplayLayout.Bands[0].Columns.list.Where(c => c.ExcludeFromColumnChooser != ExcludeFromColumnChooser.True).ToList();
                foreach (var c in cols) list.Items.Add(c.Header.Caption ?? c.Key, !c.Hidden);
                list.ItemCheck += (s, e) => cols[e.Index].Hidden = e.NewValue != CheckState.Checked;
                f.Controls.Add(list);
                f.ShowDialog(FindForm());
            }
        }
        System.Drawing.Printing.PrintDocument MakePrintDocument()
        {
            var doc = new System.Drawing.Printing.PrintDocument();
            var a = new CancelablePrintEventArgs { PrintDocument = doc, PrintLayout = DisplayLayout };
            InitializePrint?.Invoke(this, a);
            if (a.Cancel) return null;
            doc.PrintPage += (s, e) =>
            {
                using (var bmp = new Bitmap(Math.Max(1, View.Width), Math.Max(1, View.Height)))
                {
                    View.DrawToBitmap(bmp, new Rectangle(Point.Empty, bmp.Size));
                    e.Graphics.DrawImage(bmp, e.MarginBounds.Location);
                }
            };
            return doc;
        }
        public void Print() { var d = MakePrintDocument(); d?.Print(); }
        public void PrintPreview()
        {
            var d = MakePrintDocument();
            if (d == null) return;
            var a = new CancelablePrintPreviewEventArgs { PrintDocument = d, PrintLayout = DisplayLayout };
            InitializePrintPreview?.Invoke(this, a);
            if (a.Cancel) return;
            using (var dlg = new PrintPreviewDialog { Document = d }) dlg.ShowDialog(FindForm());
        }
    }

    public class CheckedListSettings
    {
        public string CheckStateMember { get; set; }
    }

    /// <summary>Combo over a DataSource: shows DisplayMember, holds ValueMember as Value.</summary>
    public class UltraCombo : UserControl, ISupportInitialize
    {
        readonly ComboBox combo = new ComboBox { Dock = DockStyle.Fill, DropDownStyle = ComboBoxStyle.DropDown };
        object dataSource; string displayMember, valueMember; bool initializing;
        public UltraCombo()
        {
            Controls.Add(combo);
            Height = combo.PreferredHeight;
            combo.SelectedIndexChanged += (s, e) => OnValueChanged(EventArgs.Empty);
            combo.TextChanged += (s, e) => OnTextChanged(e);
            combo.KeyDown += (s, e) => OnKeyDown(e);
            combo.KeyPress += (s, e) => OnKeyPress(e);
        }
        public virtual void BeginInit() { initializing = true; }
        public virtual void EndInit() { initializing = false; Bind(); }
        void Bind()
        {
            if (initializing) return;
            try
            {
                combo.DataSource = null;
                if (dataSource == null) return;
                combo.DisplayMember = displayMember ?? "";
                combo.ValueMember = valueMember ?? "";
                combo.DataSource = UltraGridBase.ResolveList(dataSource, DataMember ?? "");
                combo.SelectedIndex = -1;
            }
            catch (ArgumentException) { }
        }
        public UltraGridLayout DisplayLayout { get; } = new UltraGridLayout();
        public object DataSource { get { return dataSource; } set { dataSource = value; Bind(); } }
        public string DataMember { get; set; }
        public object Value
        {
            get { return combo.SelectedIndex >= 0 ? (string.IsNullOrEmpty(valueMember) ? combo.SelectedItem : combo.SelectedValue) : (string.IsNullOrEmpty(combo.Text) ? null : combo.Text); }
            set { if (value == null || value is DBNull) combo.SelectedIndex = -1; else if (!string.IsNullOrEmpty(valueMember)) combo.SelectedValue = value; else combo.Text = Convert.ToString(value); }
        }
        public override string Text { get { return combo.Text; } set { combo.Text = value ?? ""; } }
        UltraComboStyle style;
        public UltraComboStyle DropDownStyle { get { return style; } set { style = value; combo.DropDownStyle = value == UltraComboStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown; } }
        public int DropDownWidth { get { return combo.DropDownWidth; } set { if (value > 0) combo.DropDownWidth = value; } }
        public Size PreferredDropDownSize { get; set; }
        public CheckedListSettings CheckedListSettings { get; } = new CheckedListSettings();
        public DefaultableBoolean UseFlatMode { get; set; }
        public bool UseAppStyling { get; set; }
        public Infragistics.Win.AutoCompleteMode AutoCompleteMode { get; set; }
        RowsCollection rows;
        /// <summary>The rows of the bound list, one per combo item, in the combo's order.</summary>
        public RowsCollection Rows
        {
            get
            {
                IList list = combo.DataSource as IList;
                if (rows == null || !ReferenceEquals(rows.List, list))
                {
                    var band = DisplayLayout.Bands[0];
                    band.Fields = UltraGridBase.ItemProperties(list);
                    rows = new RowsCollection(null, band, list, null);
                }
                return rows;
            }
        }
        public UltraGridRow SelectedRow
        {
            get { int i = combo.SelectedIndex; return i >= 0 && i < Rows.Count ? Rows[i] : null; }
            set { combo.SelectedIndex = value == null ? -1 : value.Index; }
        }
        public bool ReadOnly { get { return !combo.Enabled; } set { combo.Enabled = !value; } }
        public event EventHandler ValueChanged;
        protected virtual void OnValueChanged(EventArgs e) { ValueChanged?.Invoke(this, e); }
    }
}

namespace Infragistics.Win.UltraWinGrid.ExcelExport
{
    public enum FileLimitBehaviour { ThrowException = 0, TruncateData }

    /// <summary>Writes a grid's visible columns and rows to a SpreadsheetML (Excel XML) workbook.</summary>
    public class UltraGridExcelExporter : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public UltraGridExcelExporter() { }
        public UltraGridExcelExporter(IContainer container) { container?.Add(this); }
        public FileLimitBehaviour FileLimitBehaviour { get; set; }
        public void Export(UltraGrid grid, string fileName)
        {
            var band = grid.DisplayLayout.Bands[0];
            var cols = band.Columns.list.Where(c => !c.Hidden).OrderBy(c => c.Header.VisiblePosition).ToList();
            XNamespace ss = "urn:schemas-microsoft-com:office:spreadsheet";
            var table = new XElement(ss + "Table",
                new XElement(ss + "Row", cols.Select(c => Cell(ss, c.Header.Caption ?? c.Key))));
            foreach (UltraGridRow r in grid.Rows)
            {
                if (r.HiddenResolved) continue;
                table.Add(new XElement(ss + "Row", cols.Select(c => Cell(ss, r.Cells[c].Value, r.Cells[c].Text))));
            }
            var doc = new XDocument(new XProcessingInstruction("mso-application", "progid=\"Excel.Sheet\""),
                new XElement(ss + "Workbook", new XAttribute(XNamespace.Xmlns + "ss", ss.NamespaceName),
                    new XElement(ss + "Worksheet", new XAttribute(ss + "Name", "Sheet1"), table)));
            doc.Save(fileName);
        }
        static XElement Cell(XNamespace ss, object value, string text = null)
        {
            bool num = value is int || value is long || value is short || value is decimal || value is double || value is float;
            return new XElement(ss + "Cell", new XElement(ss + "Data", new XAttribute(ss + "Type", num ? "Number" : "String"),
                num ? Convert.ToString(value, System.Globalization.CultureInfo.InvariantCulture) : (text ?? Convert.ToString(value))));
        }
    }
}
