// Stand-in for the third-party Infragistics WinForms library (Infragistics.Win.UltraWinGrid):
// UltraGrid hosts a WinForms DataGridView bound to the same DataSource. Bands and columns come from
// the data (merged with the designer's band settings: captions, hidden columns, widths, order);
// rows and cells read and write the bound objects; the grid's events are raised from the
// DataGridView's. Appearance/layout settings that only style the grid are plain properties.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    /// <summary>
    /// Enumerations, event arguments and the object model of the grid. Settings objects raise
    /// Changed so the hosting grid can apply them again. Column filters test each row's cell
    /// values. Bands and columns keep the designer's settings. Rows read and write the bound
    /// objects through the band's property descriptors, and cells are made on first access and then
    /// cached per row. Scrolling and hit testing go through the hosted DataGridView, and many
    /// members only store a value and affect nothing.
    /// </summary>
    public enum Activation { AllowEdit = 0, ActivateOnly, NoEdit, Disabled }
    public enum SelectType { Default = 0, None, Single, Extended, SingleAutoDrag, ExtendedAutoDrag }
    public enum CellClickAction { Default = 0, Edit, RowSelect, CellSelect, EditAndSelectText }
    public enum AutoFitStyle { None = 0, ResizeAllColumns, ExtendLastColumn }
    public enum ScrollBounds { ScrollToLastItem = 0, ScrollToFill }
    public enum ViewStyle { MultiBand = 0, SingleBand, Office2007 }
    public enum ViewStyleBand { Vertical = 0, Horizontal, OutlookGroupBy }
    public enum TabNavigation { NextCell = 0, NextControl, NextControlOnLastCell }
    public enum NewBandLoadStyle { Show = 0, Hide }
    public enum NewColumnLoadStyle { Show = 0, Hide }
    public enum ScrollStyle { Deferred = 0, Immediate }
    public enum RowSizing { Default = 0, Fixed, Free, Synchronized, AutoFixed, AutoFree }
    public enum HeaderClickAction { Default = 0, Select, SortSingle, SortMulti }
    public enum AllowColMoving { Default = 0, NotAllowed }
    public enum AllowColSwapping { Default = 0, NotAllowed }
    public enum AllowColSizing { Default = 0, None, Free, Synchronized }
    public enum AllowAddNew { Default = 0, No, Yes, TemplateOnBottom, FixedAddRowOnTop }
    public enum SortIndicator { Default = 0, None, Ascending, Descending, Disabled }
    public enum ExcludeFromColumnChooser { Default = 0, True, False }
    public enum ColumnStyle { Default = 0, Edit, EditButton, CheckBox, DropDown, DropDownList, Button, DropDownCalendar, Date, DateTime, Time, TimeWithSpin, URL, Image, Integer }
    public enum ButtonDisplayStyle { Always = 0, OnMouseEnter }
    public enum TipStyle { Default = 0, Show, Hide }
    public enum FixedRowIndicator { Default = 0, None, Button }
    public enum SummaryDisplayAreas { Default = 0, None = 1, Top = 2, Bottom = 4, InGroupByRows = 8, GroupByRowsFooter = 16 }
    public enum SummaryType { Sum = 0, Minimum, Maximum, Count, Custom }
    public enum SummaryPosition { Left = 0, Center, Right, UseSummaryPositionColumn }
    public enum SupportDataErrorInfo { Default = 0, None, RowsAndCells }
    public enum GroupByRowInitialExpansionState { Default = 0, Expanded }
    public enum RowLayoutStyle { None = 0, ColumnLayout }
    public enum RowConnectorStyle { Default = 0, None, Dotted, Solid, Inset }
    public enum AddNewBoxStyle { Full = 0, Compact }
    public enum UltraComboStyle { DropDown = 0, DropDownList }
    public enum ColumnAutoSizeMode { Default = 0, None }
    public enum FilterOperatorLocation { Default = 0, Hidden }
    public enum FilterComparisonType { Default = 0 }
    public enum SortComparisonType { Default = 0 }
    public enum FilterComparisionOperator { Equals = 0, NotEquals, LessThan, LessThanOrEqualTo, GreaterThan, GreaterThanOrEqualTo, Match, StartsWith, EndsWith, Contains, DoesNotContain, Custom }
    public enum FilterLogicalOperator { And = 0, Or }
    public enum UltraGridAction { None = 0, ExitEditMode, EnterEditMode, AboveCell, BelowCell, NextCell, PrevCell, NextCellByTab, PrevCellByTab, NextRow, PrevRow, FirstRowInGrid, LastRowInGrid, ToggleDropdown, CommitRow, AcceptValue, UndoCell, DeleteRows, ToggleCheckbox, EnterEditModeAndDropdown }
    [Flags] public enum UltraGridState { None = 0, InEdit = 1, Row = 2, Cell = 4, RowFirst = 32, RowLast = 64, IsDroppedDown = 256 }
    public enum RefreshRow { None = 0, FireInitializeRow, RefreshDisplay, ReloadData }
    public enum GridRowType { DataRow = 0 }
    public enum RowScrollAction { Top = 0, Bottom, LineUp, LineDown, PageUp, PageDown }
    public enum ShowExpansionIndicator { Default = 0, Always, Never, CheckOnDisplay }
    public enum CellDisplayStyle { Default = 0, FullEditorDisplay, PlainText }
    public enum AllowRowSummaries { Default = 0, False, True }

    // ---------- event args ----------
    public class InitializeRowEventArgs : EventArgs
    {
        public InitializeRowEventArgs(UltraGridRow row, bool reInitialize) { Row = row; ReInitialize = reInitialize; }
        public UltraGridRow Row { get; }
        public bool ReInitialize { get; }
    }
    public class InitializeLayoutEventArgs : EventArgs
    {
        public InitializeLayoutEventArgs(UltraGridLayout layout) { Layout = layout; }
        public UltraGridLayout Layout { get; }
    }
    public class CellEventArgs : EventArgs
    {
        public CellEventArgs(UltraGridCell cell) { Cell = cell; }
        public UltraGridCell Cell { get; }
    }
    public class ClickCellEventArgs : CellEventArgs { public ClickCellEventArgs(UltraGridCell cell) : base(cell) { } }
    public class DoubleClickCellEventArgs : CellEventArgs { public DoubleClickCellEventArgs(UltraGridCell cell) : base(cell) { } }
    public class BeforeCellUpdateEventArgs : CancelEventArgs
    {
        public BeforeCellUpdateEventArgs(UltraGridCell cell, object newValue) { Cell = cell; NewValue = newValue; }
        public UltraGridCell Cell { get; }
        public object NewValue { get; }
        public UltraGridRow Row { get { return Cell?.Row; } }
    }
    public class BeforeExitEditModeEventArgs : CancelEventArgs
    {
        public BeforeExitEditModeEventArgs(bool forceExit, bool cancellingEditOperation) { ForceExit = forceExit; CancellingEditOperation = cancellingEditOperation; }
        public bool ForceExit { get; }
        public bool CancellingEditOperation { get; }
    }
    public class RowEventArgs : EventArgs
    {
        public RowEventArgs(UltraGridRow row) { Row = row; }
        public UltraGridRow Row { get; }
    }
    public class DoubleClickRowEventArgs : EventArgs
    {
        public DoubleClickRowEventArgs(UltraGridRow row) { Row = row; }
        public UltraGridRow Row { get; }
    }
    public class FilterRowEventArgs : EventArgs
    {
        public FilterRowEventArgs(UltraGridRow row, bool filteredOut) { Row = row; RowFilteredOut = filteredOut; }
        public UltraGridRow Row { get; }
        public bool RowFilteredOut { get; set; }
    }
    public class AfterSelectChangeEventArgs : EventArgs
    {
        public AfterSelectChangeEventArgs(Type type) { Type = type; }
        public Type Type { get; }
    }
    public class BeforeRowsDeletedEventArgs : CancelEventArgs
    {
        public BeforeRowsDeletedEventArgs(UltraGridRow[] rows, bool displayPromptMsg) { Rows = rows; DisplayPromptMsg = displayPromptMsg; }
        public UltraGridRow[] Rows { get; }
        public bool DisplayPromptMsg { get; set; }
    }
    public class BeforeRowEditTemplateDisplayedEventArgs : CancelEventArgs { public UltraGridRow Row { get; set; } }
    public class CellDataErrorEventArgs : EventArgs
    {
        public CellDataErrorEventArgs(bool forceExit) { ForceExit = forceExit; }
        public bool ForceExit { get; }
        public bool RaiseErrorEvent { get; set; } = true;
        public bool RestoreOriginalValue { get; set; } = true;
    }
    public class ErrorEventArgs : EventArgs
    {
        public ErrorEventArgs(string text, Exception ex) { ErrorText = text; Exception = ex; }
        public string ErrorText { get; set; }
        public Exception Exception { get; }
        public bool Cancel { get; set; }
    }
    public class RowScrollRegionEventArgs : EventArgs
    {
        public RowScrollRegionEventArgs(RowScrollRegion region) { RowScrollRegion = region; }
        public RowScrollRegion RowScrollRegion { get; }
    }
    public class CancelablePrintEventArgs : CancelEventArgs
    {
        public System.Drawing.Printing.PrintDocument PrintDocument { get; set; }
        public object DefaultLogicalPageLayoutInfo { get; set; }
        public UltraGridLayout PrintLayout { get; set; }
    }
    public class CancelablePrintPreviewEventArgs : CancelablePrintEventArgs { }
    public class BeforeColRegionSizeEventArgs : CancelEventArgs { }
    public class BeforeColRegionRemovedEventArgs : CancelEventArgs { }

    public delegate void InitializeRowEventHandler(object sender, InitializeRowEventArgs e);
    public delegate void InitializeLayoutEventHandler(object sender, InitializeLayoutEventArgs e);
    public delegate void CellEventHandler(object sender, CellEventArgs e);
    public delegate void ClickCellEventHandler(object sender, ClickCellEventArgs e);
    public delegate void DoubleClickCellEventHandler(object sender, DoubleClickCellEventArgs e);
    public delegate void BeforeCellUpdateEventHandler(object sender, BeforeCellUpdateEventArgs e);
    public delegate void BeforeExitEditModeEventHandler(object sender, BeforeExitEditModeEventArgs e);
    public delegate void RowEventHandler(object sender, RowEventArgs e);
    public delegate void DoubleClickRowEventHandler(object sender, DoubleClickRowEventArgs e);
    public delegate void FilterRowEventHandler(object sender, FilterRowEventArgs e);
    public delegate void AfterSelectChangeEventHandler(object sender, AfterSelectChangeEventArgs e);
    public delegate void BeforeRowsDeletedEventHandler(object sender, BeforeRowsDeletedEventArgs e);
    public delegate void BeforeRowEditTemplateDisplayedEventHandler(object sender, BeforeRowEditTemplateDisplayedEventArgs e);
    public delegate void CellDataErrorEventHandler(object sender, CellDataErrorEventArgs e);
    public delegate void ErrorEventHandler(object sender, ErrorEventArgs e);
    public delegate void RowScrollRegionEventHandler(object sender, RowScrollRegionEventArgs e);
    public delegate void InitializePrintEventHandler(object sender, CancelablePrintEventArgs e);
    public delegate void InitializePrintPreviewEventHandler(object sender, CancelablePrintPreviewEventArgs e);
    public delegate void BeforeColRegionSizeEventHandler(object sender, BeforeColRegionSizeEventArgs e);
    public delegate void BeforeColRegionRemovedEventHandler(object sender, BeforeColRegionRemovedEventArgs e);

    // ---------- layout settings ----------
    /// <summary>Settings of the grid or a band (styling only, except the Allow*/SelectType* flags and WrapHeaderText).</summary>
    public class UltraGridOverride
    {
        internal event EventHandler Changed;
        DefaultableBoolean allowUpdate, allowDelete; AllowAddNew allowAddNew; SelectType selRow, selCell; CellClickAction click; DefaultableBoolean rowSelectors; HeaderClickAction headerClick;
        void Raise() { Changed?.Invoke(this, EventArgs.Empty); }
        public DefaultableBoolean AllowUpdate { get { return allowUpdate; } set { allowUpdate = value; Raise(); } }
        public DefaultableBoolean AllowDelete { get { return allowDelete; } set { allowDelete = value; Raise(); } }
        public AllowAddNew AllowAddNew { get { return allowAddNew; } set { allowAddNew = value; Raise(); } }
        public SelectType SelectTypeRow { get { return selRow; } set { selRow = value; Raise(); } }
        public SelectType SelectTypeCell { get { return selCell; } set { selCell = value; Raise(); } }
        public SelectType SelectTypeCol { get; set; }
        public SelectType SelectTypeGroupByRow { get; set; }
        public CellClickAction CellClickAction { get { return click; } set { click = value; Raise(); } }
        public DefaultableBoolean RowSelectors { get { return rowSelectors; } set { rowSelectors = value; Raise(); } }
        public HeaderClickAction HeaderClickAction { get { return headerClick; } set { headerClick = value; Raise(); } }
        public RowSizing RowSizing { get; set; }
        public int RowSizingAutoMaxLines { get; set; }
        public AllowColMoving AllowColMoving { get; set; }
        public AllowColSizing AllowColSizing { get; set; }
        public AllowColSwapping AllowColSwapping { get; set; }
        public DefaultableBoolean AllowRowFiltering { get; set; }
        public AllowRowSummaries AllowRowSummaries { get; set; }
        public UIElementBorderStyle BorderStyleRow { get; set; }
        public UIElementBorderStyle BorderStyleCell { get; set; }
        public int CellPadding { get; set; }
        public int DefaultRowHeight { get; set; }
        public int RowSelectorWidth { get; set; }
        public int MaxSelectedRows { get; set; }
        public string NullText { get; set; }
        public FixedRowIndicator FixedRowIndicator { get; set; }
        public SummaryDisplayAreas SummaryDisplayArea { get; set; }
        public DefaultableBoolean SummaryFooterCaptionVisible { get; set; }
        public SupportDataErrorInfo SupportDataErrorInfo { get; set; }
        public TipStyle TipStyleCell { get; set; }
        public TipStyle TipStyleHeader { get; set; }
        public TipStyle TipStyleRowConnector { get; set; }
        public TipStyle TipStyleScroll { get; set; }
        public ShowExpansionIndicator ExpansionIndicator { get; set; }
        public DefaultableBoolean GroupByColumnsHidden { get; set; }
        public GroupByRowInitialExpansionState GroupByRowInitialExpansionState { get; set; }
        public int GroupByRowSpacingBefore { get; set; }
        public int GroupByRowSpacingAfter { get; set; }
        public string GroupByRowDescriptionMask { get; set; }
        public DefaultableBoolean WrapHeaderText { get; set; }
        public DefaultableBoolean CellMultiLine { get; set; }
        public ColumnAutoSizeMode ColumnAutoSizeMode { get; set; }
        public FilterOperatorLocation FilterOperatorLocation { get; set; }
        public Appearance RowAppearance { get; set; } = new Appearance();
        public Appearance RowAlternateAppearance { get; set; } = new Appearance();
        public Appearance RowPreviewAppearance { get; set; } = new Appearance();
        public Appearance RowSelectorAppearance { get; set; } = new Appearance();
        public Appearance CellAppearance { get; set; } = new Appearance();
        public Appearance CellButtonAppearance { get; set; } = new Appearance();
        public Appearance HeaderAppearance { get; set; } = new Appearance();
        public Appearance ActiveRowAppearance { get; set; } = new Appearance();
        public Appearance SelectedRowAppearance { get; set; } = new Appearance();
        public Appearance HotTrackRowAppearance { get; set; } = new Appearance();
        public Appearance TemplateAddRowAppearance { get; set; } = new Appearance();
        public Appearance TemplateAddRowCellAppearance { get; set; } = new Appearance();
        public Appearance DataErrorCellAppearance { get; set; } = new Appearance();
        public Appearance DataErrorRowAppearance { get; set; } = new Appearance();
        public Appearance GroupByRowAppearance { get; set; } = new Appearance();
        public Appearance ReadOnlyCellAppearance { get; set; } = new Appearance();
        public Appearance FilterCellAppearance { get; set; } = new Appearance();
    }

    public class GroupByBox
    {
        public bool Hidden { get; set; }
        public string Prompt { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public UIElementBorderStyle BorderStyle { get; set; }
    }
    public class AddNewBox
    {
        public bool Hidden { get; set; } = true;
        public AddNewBoxStyle Style { get; set; }
        public string Prompt { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
    }
    public class ColScrollRegion
    {
        public int Width { get; set; }
        public int Position { get; set; }
        public ColScrollRegion Split(int width) { return new ColScrollRegion { Width = width }; }
        public ColScrollRegion Split() { return Split(Width / 2); }
    }
    public class ColScrollRegionsCollection : List<ColScrollRegion> { }

    /// <summary>The visible row region of a grid (scrolling).</summary>
    public class RowScrollRegion
    {
        readonly UltraGridBase grid;
        internal RowScrollRegion(UltraGridBase grid) { this.grid = grid; }
        public UltraGridRow FirstRow
        {
            get { var dgv = grid?.View; if (dgv == null || dgv.FirstDisplayedScrollingRowIndex < 0) return null; return grid.RowForViewIndex(dgv.FirstDisplayedScrollingRowIndex); }
            set { var i = value == null ? -1 : grid.ViewIndexOf(value); if (i >= 0) try { grid.View.FirstDisplayedScrollingRowIndex = i; } catch { } }
        }
        public int ScrollPosition
        {
            get { return grid?.View == null ? 0 : Math.Max(0, grid.View.FirstDisplayedScrollingRowIndex); }
            set { if (grid?.View != null && value >= 0 && value < grid.View.RowCount) try { grid.View.FirstDisplayedScrollingRowIndex = value; } catch { } }
        }
        public void Scroll(RowScrollAction action)
        {
            var dgv = grid?.View; if (dgv == null || dgv.RowCount == 0) return;
            int i = Math.Max(0, dgv.FirstDisplayedScrollingRowIndex);
            int n = dgv.DisplayedRowCount(false);
            switch (action)
            {
                case RowScrollAction.Top: i = 0; break;
                case RowScrollAction.Bottom: i = dgv.RowCount - 1; break;
                case RowScrollAction.LineUp: i--; break;
                case RowScrollAction.LineDown: i++; break;
                case RowScrollAction.PageUp: i -= n; break;
                case RowScrollAction.PageDown: i += n; break;
            }
            ScrollPosition = Math.Max(0, Math.Min(dgv.RowCount - 1, i));
        }
        public void ScrollRowIntoView(UltraGridRow row)
        {
            var i = grid.ViewIndexOf(row);
            var dgv = grid.View;
            if (i < 0 || dgv == null) return;
            int first = dgv.FirstDisplayedScrollingRowIndex, n = dgv.DisplayedRowCount(false);
            if (i < first || i >= first + n) ScrollPosition = i;
        }
    }

    /// <summary>Key-to-action mappings of the grid's keyboard handling.</summary>
    public class GridKeyActionMapping
    {
        public GridKeyActionMapping(Keys key, UltraGridAction action, UltraGridState disallowed, UltraGridState required, SpecialKeys disallowedKeys, SpecialKeys requiredKeys)
        { KeyCode = key; ActionCode = action; StateDisallowed = disallowed; StateRequired = required; SpecialKeysDisallowed = disallowedKeys; SpecialKeysRequired = requiredKeys; }
        public Keys KeyCode { get; set; }
        public UltraGridAction ActionCode { get; set; }
        public UltraGridState StateDisallowed { get; set; }
        public UltraGridState StateRequired { get; set; }
        public SpecialKeys SpecialKeysDisallowed { get; set; }
        public SpecialKeys SpecialKeysRequired { get; set; }
    }
    [Flags] public enum SpecialKeys { None = 0, Shift = 1, Alt = 4, All = 7 }
    public class GridKeyActionMappings : List<GridKeyActionMapping>
    {
        /// <summary>A grid starts with its default mappings: the arrow keys move to the row below and above.</summary>
        public GridKeyActionMappings()
        {
            // Only two default mappings are made here, unlike Infragistics, whose default
            // collection also maps keys such as Tab, Home, End and the page keys.
            Add(new GridKeyActionMapping(Keys.Down, UltraGridAction.BelowCell, UltraGridState.IsDroppedDown, UltraGridState.InEdit, SpecialKeys.Alt, 0));
            Add(new GridKeyActionMapping(Keys.Up, UltraGridAction.AboveCell, UltraGridState.IsDroppedDown, UltraGridState.InEdit, SpecialKeys.Alt, 0));
        }
        /// <summary>
        /// Every mapping of the key is returned and the state and special-key arguments are
        /// ignored, unlike Infragistics, which returns only the mappings whose required and
        /// disallowed states and special keys fit the ones passed.
        /// </summary>
        public GridKeyActionMapping[] GetActionMappings(Keys key, UltraGridState state, SpecialKeys special) { return FindAll(m => m.KeyCode == key).ToArray(); }
    }

    /// <summary>Summary of a column (shown only as a setting).</summary>
    public class SummarySettings
    {
        public SummarySettings() { }
        /// <summary>The designer's form: the source and position columns are named by key (and index) within the band.</summary>
        public SummarySettings(string key, SummaryType summaryType, object customSummaryCalculator, string sourceColumnKey, int sourceColumnIndex, bool sourceColumnIsInBand,
                               string bandKey, int bandIndex, SummaryPosition summaryPosition, string summaryPositionColumnKey, int summaryPositionColumnIndex, bool summaryPositionColumnIsInBand)
        {
            Key = key; SummaryType = summaryType; SourceColumnKey = sourceColumnKey; BandKey = bandKey;
            SummaryPosition = summaryPosition; SummaryPositionColumnKey = summaryPositionColumnKey;
        }
        public string SourceColumnKey { get; set; }
        public string SummaryPositionColumnKey { get; set; }
        public string BandKey { get; set; }
        public string Key { get; set; }
        public SummaryType SummaryType { get; set; }
        public UltraGridColumn SourceColumn { get; set; }
        public SummaryPosition SummaryPosition { get; set; }
        public UltraGridColumn SummaryPositionColumn { get; set; }
        public string DisplayFormat { get; set; }
        public SummaryDisplayAreas SummaryDisplayArea { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public Appearance GroupBySummaryValueAppearance { get; set; } = new Appearance();
    }
    public class SummarySettingsCollection : List<SummarySettings>
    {
        public SummarySettings Add(string key, SummaryType type, UltraGridColumn source, SummaryPosition pos) { var s = new SummarySettings { Key = key, SummaryType = type, SourceColumn = source, SummaryPosition = pos }; Add(s); return s; }
        public SummarySettings Add(SummaryType type, UltraGridColumn source, SummaryPosition pos) { return Add(null, type, source, pos); }
        public SummarySettings Add(SummaryType type, object formula, UltraGridColumn source, SummaryPosition pos, UltraGridColumn posColumn) { var s = Add(null, type, source, pos); s.SummaryPositionColumn = posColumn; return s; }
        public SummarySettings Add(string key, SummaryType type, UltraGridColumn source, SummaryPosition pos, UltraGridColumn posColumn) { var s = Add(key, type, source, pos); s.SummaryPositionColumn = posColumn; return s; }
        public void AddRange(SummarySettings[] s) { base.AddRange(s); }
        public bool Exists(string key) { return Exists(s => s.Key == key); }
        public SummarySettings this[string key] { get { return Find(s => s.Key == key); } }
    }

    // ---------- filters ----------
    public class FilterCondition
    {
        public FilterCondition() { }
        public FilterCondition(FilterComparisionOperator op, object value) { ComparisionOperator = op; CompareValue = value; }
        public FilterCondition(UltraGridColumn column, FilterComparisionOperator op, object value) : this(op, value) { Column = column; }
        public UltraGridColumn Column { get; set; }
        public FilterComparisionOperator ComparisionOperator { get; set; }
        object compareValue;
        /// <summary>A new value filters the grid's rows again (once the code that set it returns, or on the next read of the rows), as the real grid does.</summary>
        public object CompareValue { get { return compareValue; } set { compareValue = value; Column?.Band?.Layout?.Grid?.FilterLater(); } }
        public bool MeetsCriteria(UltraGridRow row)
        {
            var v = Column == null ? null : row.Cells[Column.Key].Value;
            string a = Convert.ToString(v), b = Convert.ToString(CompareValue);
            switch (ComparisionOperator)
            {
                case FilterComparisionOperator.Equals: return ValueList.SameValue(v, CompareValue);
                case FilterComparisionOperator.NotEquals: return !ValueList.SameValue(v, CompareValue);
                case FilterComparisionOperator.Contains: return a.IndexOf(b, StringComparison.OrdinalIgnoreCase) >= 0;
                case FilterComparisionOperator.DoesNotContain: return a.IndexOf(b, StringComparison.OrdinalIgnoreCase) < 0;
                case FilterComparisionOperator.StartsWith: return a.StartsWith(b, StringComparison.OrdinalIgnoreCase);
                case FilterComparisionOperator.EndsWith: return a.EndsWith(b, StringComparison.OrdinalIgnoreCase);
                case FilterComparisionOperator.LessThan: return Compare(v, CompareValue) < 0;
                case FilterComparisionOperator.LessThanOrEqualTo: return Compare(v, CompareValue) <= 0;
                case FilterComparisionOperator.GreaterThan: return Compare(v, CompareValue) > 0;
                case FilterComparisionOperator.GreaterThanOrEqualTo: return Compare(v, CompareValue) >= 0;
                // Match, Custom and any operator not handled above let every row pass in this
                // stub; in Infragistics, Match tests the cell value against a regular expression.
                default: return true;
            }
        }
        static int Compare(object a, object b)
        {
            if (a == null || a is DBNull) return b == null || b is DBNull ? 0 : -1;
            if (b == null || b is DBNull) return 1;
            try { if (a is IComparable c) return c.CompareTo(Convert.ChangeType(b, a.GetType())); } catch { }
            return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.OrdinalIgnoreCase);
        }
    }
    public class FilterConditionsCollection : List<FilterCondition>
    {
        internal UltraGridColumn Column;
        public FilterCondition Add(FilterComparisionOperator op, object value) { var f = new FilterCondition(Column, op, value); Add(f); return f; }
        public new FilterCondition Add(FilterCondition f) { if (f.Column == null) f.Column = Column; base.Add(f); return f; }
    }
    public class ColumnFilter
    {
        public ColumnFilter(UltraGridColumn column) { Column = column; FilterConditions.Column = column; }
        public UltraGridColumn Column { get; }
        public FilterConditionsCollection FilterConditions { get; } = new FilterConditionsCollection();
        public FilterLogicalOperator LogicalOperator { get; set; }
        internal bool Passes(UltraGridRow row)
        {
            if (FilterConditions.Count == 0) return true;
            return LogicalOperator == FilterLogicalOperator.Or ? FilterConditions.Any(c => c.MeetsCriteria(row)) : FilterConditions.All(c => c.MeetsCriteria(row));
        }
    }
    public class ColumnFiltersCollection : IEnumerable
    {
        readonly Dictionary<string, ColumnFilter> filters = new Dictionary<string, ColumnFilter>(StringComparer.OrdinalIgnoreCase);
        readonly UltraGridBand band;
        internal ColumnFiltersCollection(UltraGridBand band) { this.band = band; }
        public ColumnFilter this[string key] { get { ColumnFilter f; if (!filters.TryGetValue(key, out f)) filters[key] = f = new ColumnFilter(band?.Columns[key]); return f; } }
        public ColumnFilter this[UltraGridColumn col] { get { return this[col.Key]; } }
        public ColumnFilter this[int index] { get { return this[band.Columns[index].Key]; } }
        public void ClearAllFilters() { foreach (var f in filters.Values) f.FilterConditions.Clear(); }
        public int Count { get { return filters.Count; } }
        public FilterLogicalOperator LogicalOperator { get; set; }
        /// <summary>The column filters that hold conditions, joined by LogicalOperator (Or: a row passes one of them).</summary>
        internal bool Passes(UltraGridRow row)
        {
            var set = filters.Values.Where(f => f.FilterConditions.Count > 0).ToList();
            return set.Count == 0 || (LogicalOperator == FilterLogicalOperator.Or ? set.Any(f => f.Passes(row)) : set.All(f => f.Passes(row)));
        }
        public IEnumerator GetEnumerator() { return filters.Values.GetEnumerator(); }
    }

    // ---------- columns ----------
    public class RowLayoutColumnInfo
    {
        public int OriginX { get; set; }
        public int OriginY { get; set; }
        public int SpanX { get; set; }
        public int SpanY { get; set; }
        public Size PreferredCellSize { get; set; }
    }

    public abstract class HeaderBase
    {
        string caption;
        internal event EventHandler Changed;
        protected void Raise() { Changed?.Invoke(this, EventArgs.Empty); }
        public string Caption { get { return caption; } set { caption = value; Raise(); } }
        public string ToolTipText { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public int Height { get; set; }
        public bool Enabled { get; set; } = true;
    }
    /// <summary>Header of a column: caption and position.</summary>
    public class ColumnHeader : HeaderBase
    {
        int pos;
        public int VisiblePosition { get { return pos; } set { pos = value; Raise(); } }
        public bool Fixed { get; set; }
        public object ExclusiveColScrollRegion { get; set; }
        public UltraGridColumn Column { get; internal set; }
    }
    public class BandHeader : HeaderBase { }

    /// <summary>A column of a band: bound to a data field by key, or unbound.</summary>
    public class UltraGridColumn
    {
        readonly ColumnHeader header = new ColumnHeader();
        bool hidden; int width; Activation activation; string format; object valueList; Appearance cellAppearance; ColumnStyle style;
        internal event EventHandler Changed;
        /// <summary>A column; it counts as unbound until bound data holds a field of its key.</summary>
        public UltraGridColumn(string key) { Key = key; IsUnbound = true; header.Column = this; header.Changed += (s, e) => Raise(); }
        public UltraGridColumn(string key, int visiblePosition) : this(key) { header.VisiblePosition = visiblePosition; MadeUnbound = visiblePosition >= 0; }
        public UltraGridColumn(string key, int visiblePosition, object valueList) : this(key, visiblePosition) { this.valueList = valueList; }
        public UltraGridColumn(string key, int visiblePosition, object valueList, int sortIndex, SortIndicator sortIndicator, bool hidden) : this(key, visiblePosition, valueList)
        { SortIndicator = sortIndicator; this.hidden = hidden; }
        void Raise() { Changed?.Invoke(this, EventArgs.Empty); }
        public string Key { get; set; }
        public object Tag { get; set; }
        public UltraGridBand Band { get; internal set; }
        public int Index { get { return Band == null ? -1 : Band.Columns.IndexOf(this); } }
        public ColumnHeader Header { get { return header; } }
        public bool Hidden { get { return hidden; } set { hidden = value; Raise(); } }
        public int Width { get { return width; } set { width = value; Raise(); } }
        public int MinWidth { get; set; }
        public int MaxWidth { get; set; }
        public bool LockedWidth { get; set; }
        public Activation CellActivation { get { return activation; } set { activation = value; Raise(); } }
        public CellClickAction CellClickAction { get; set; }
        public string Format { get { return format; } set { format = value; Raise(); } }
        public IFormatProvider FormatInfo { get; set; }
        public Infragistics.Win.AutoCompleteMode AutoCompleteMode { get; set; }
        public ExcludeFromColumnChooser ExcludeFromColumnChooser { get; set; }
        public string ColumnChooserCaption { get; set; }
        public ColumnStyle Style { get { return style; } set { style = value; Raise(); } }
        public Type DataType { get; set; } = typeof(string);
        public bool IsBound { get { return !IsUnbound; } }
        internal bool IsUnbound { get; set; }
        /// <summary>Designed: one of the designer's band (AddRange), of a field of its data (a table's column or relation) unless MadeUnbound (with its index);
        /// Dropped: hidden while the bound data has no field of its key.</summary>
        internal bool Designed, MadeUnbound, Dropped;
        public Nullable Nullable { get; set; }
        public object DefaultCellValue { get; set; }
        public string MaskInput { get; set; }
        public MaskMode MaskDisplayMode { get; set; }
        public char PromptChar { get; set; }
        public object MinValue { get; set; }
        public object MaxValue { get; set; }
        public int MinLength { get; set; }
        public int MaxLength { get; set; }
        public string NullText { get; set; }
        public DefaultableBoolean CellMultiLine { get; set; }
        public DefaultableBoolean AllowGroupBy { get; set; }
        public DefaultableBoolean AllowRowFiltering { get; set; }
        public AllowRowSummaries AllowRowSummaries { get; set; }
        public DefaultableBoolean AutoSizeEdit { get; set; }
        public ColumnAutoSizeMode AutoSizeMode { get; set; }
        public ButtonDisplayStyle ButtonDisplayStyle { get; set; }
        public Appearance FilterCellAppearance { get; set; } = new Appearance();
        public DefaultableBoolean FilterClearButtonVisible { get; set; }
        public FilterComparisonType FilterComparisonType { get; set; }
        public FilterOperatorLocation FilterOperatorLocation { get; set; }
        public SortComparisonType SortComparisonType { get; set; }
        public SortIndicator SortIndicator { get; set; }
        public IComparer SortComparer { get; set; }
        public IComparer GroupByComparer { get; set; }
        public object GroupByEvaluator { get; set; }
        public object Group { get; set; }
        public CellDisplayStyle CellDisplayStyle { get; set; }
        public bool AllowDBNull { get; set; } = true;
        public RowLayoutColumnInfo RowLayoutColumnInfo { get; } = new RowLayoutColumnInfo();
        public Appearance CellAppearance { get { return cellAppearance ?? (cellAppearance = new Appearance()); } set { cellAppearance = value; Raise(); } }
        internal bool HasCellAppearance() { return cellAppearance != null; }
        public Appearance CellButtonAppearance { get; set; } = new Appearance();
        public object Editor { get; set; }
        /// <summary>The value list (a ValueList, IValueList, or a key or the designer's number of one of the layout's ValueLists).</summary>
        public object ValueList
        {
            get
            {
                if (valueList is string key) return Band?.Layout?.ValueLists[key];
                if (valueList is int number) return Band?.Layout?.ValueLists.FindNumber(number);
                return valueList;
            }
            set { valueList = value; Raise(); }
        }
        public override string ToString() { return Key; }
    }
    public enum Nullable { Automatic = 0, Null, Nothing }
    public enum MaskMode { Raw = 0 }

    public class ColumnEnumerator : IEnumerator
    {
        readonly List<UltraGridColumn> list; int pos = -1;
        internal ColumnEnumerator(List<UltraGridColumn> list) { this.list = list; }
        public UltraGridColumn Current { get { return list[pos]; } }
        object IEnumerator.Current { get { return Current; } }
        public bool MoveNext() { return ++pos < list.Count; }
        public void Reset() { pos = -1; }
    }

    /// <summary>The columns of a band, by index or key.</summary>
    public class ColumnsCollection : IEnumerable<UltraGridColumn>
    {
        internal readonly List<UltraGridColumn> list = new List<UltraGridColumn>();
        readonly UltraGridBand band;
        internal ColumnsCollection(UltraGridBand band) { this.band = band; }
        public int Count { get { return list.Count; } }
        public UltraGridColumn this[int index] { get { return list[index]; } }
        public UltraGridColumn this[string key]
        {
            get { var c = Find(key); if (c == null) throw new ArgumentException("Key not found: " + key, "key"); return c; }
        }
        internal UltraGridColumn Find(string key) { return list.Find(c => string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)); }
        public bool Exists(string key) { return Find(key) != null; }
        public bool Contains(UltraGridColumn c) { return list.Contains(c); }
        public bool Contains(string key) { return Exists(key); }
        public int IndexOf(UltraGridColumn c) { return list.IndexOf(c); }
        public int IndexOf(string key) { return list.FindIndex(c => string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)); }
        /// <summary>Adds a column; one made with a sort indicator (the designer's) is one of the band's sorted columns.</summary>
        internal UltraGridColumn Attach(UltraGridColumn c)
        {
            c.Band = band; c.Changed += (s, e) => band.ColumnChanged(c); list.Add(c);
            if (c.SortIndicator == SortIndicator.Ascending || c.SortIndicator == SortIndicator.Descending) band.SortedColumns.list.Add(new KeyValuePair<UltraGridColumn, bool>(c, c.SortIndicator == SortIndicator.Descending));
            return c;
        }
        /// <summary>Adds an unbound column.</summary>
        public UltraGridColumn Add(string key) { var c = Attach(new UltraGridColumn(key) { IsUnbound = !band.HasField(key) }); c.Header.VisiblePosition = list.Count - 1; band.ColumnsChanged(); return c; }
        public UltraGridColumn Add(string key, string caption) { var c = Add(key); c.Header.Caption = caption; return c; }
        public UltraGridColumn Add(UltraGridColumn c) { Attach(c); band.ColumnsChanged(); return c; }
        /// <summary>Inserts an unbound column at an index (a column of that key already there, inserted as the grid was bound before, is the one moved there).</summary>
        public UltraGridColumn Insert(int index, string key)
        {
            var c = Find(key);
            if (c != null) list.Remove(c);
            else { c = new UltraGridColumn(key) { IsUnbound = !band.HasField(key) }; c.Band = band; c.Changed += (s, e) => band.ColumnChanged(c); }
            list.Insert(Math.Min(Math.Max(0, index), list.Count), c);
            c.Header.VisiblePosition = index;
            band.ColumnsChanged();
            return c;
        }
        public void AddRange(object[] columns) { foreach (UltraGridColumn c in columns) Attach(c).Designed = true; band.ColumnsChanged(); }
        public void Remove(UltraGridColumn c) { list.Remove(c); band.ColumnsChanged(); }
        public void Remove(string key) { var c = Find(key); if (c != null) Remove(c); }
        public void Remove(int index) { Remove(list[index]); }
        public void Clear() { list.Clear(); band.ColumnsChanged(); }
        public ColumnEnumerator GetEnumerator() { return new ColumnEnumerator(list); }
        IEnumerator<UltraGridColumn> IEnumerable<UltraGridColumn>.GetEnumerator() { return list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
        public UltraGridColumn[] All { get { return list.ToArray(); } }
    }

    public class SortedColumnsCollection : IEnumerable
    {
        internal readonly List<KeyValuePair<UltraGridColumn, bool>> list = new List<KeyValuePair<UltraGridColumn, bool>>();
        readonly UltraGridBand band;
        internal SortedColumnsCollection(UltraGridBand band) { this.band = band; }
        public int Count { get { return list.Count; } }
        public UltraGridColumn this[int index] { get { return list[index].Key; } }
        public void Add(UltraGridColumn c, bool descending) { Add(c, descending, false); }
        public void Add(string key, bool descending) { Add(band.Columns[key], descending, false); }
        /// <summary>
        /// The groupBy argument is ignored, so the column is only sorted; in Infragistics, true
        /// also groups the band's rows by the column.
        /// </summary>
        public void Add(UltraGridColumn c, bool descending, bool groupBy)
        {
            list.RemoveAll(k => k.Key == c); list.Add(new KeyValuePair<UltraGridColumn, bool>(c, descending));
            c.SortIndicator = descending ? SortIndicator.Descending : SortIndicator.Ascending;
            band.Layout?.Grid?.ApplySort(band);
        }
        public void Add(string key, bool descending, bool groupBy) { Add(band.Columns[key], descending, groupBy); }
        public void Remove(UltraGridColumn c) { list.RemoveAll(k => k.Key == c); band.Layout?.Grid?.ApplySort(band); }
        public void Clear() { list.Clear(); band.Layout?.Grid?.ApplySort(band); }
        public void RefreshSort(bool regroup) { band.Layout?.Grid?.ApplySort(band); }
        public bool Exists(string key) { return list.Exists(k => k.Key.Key == key); }
        public IEnumerator GetEnumerator() { return list.Select(k => k.Key).GetEnumerator(); }
    }

    /// <summary>A band: the columns (and settings) of one level of the data.</summary>
    public class UltraGridBand
    {
        readonly ColumnsCollection columns;
        public UltraGridBand(string key, int parentIndex) { Key = key; ParentIndex = parentIndex; columns = new ColumnsCollection(this); SortedColumns = new SortedColumnsCollection(this); ColumnFilters = new ColumnFiltersCollection(this); }
        public string Key { get; set; }
        internal int ParentIndex { get; set; }
        public UltraGridLayout Layout { get; internal set; }
        public int Index { get { return Layout == null ? -1 : Layout.Bands.IndexOf(this); } }
        public ColumnsCollection Columns { get { return columns; } }
        public UltraGridOverride Override { get; } = new UltraGridOverride();
        public BandHeader Header { get; } = new BandHeader();
        public SortedColumnsCollection SortedColumns { get; }
        public ColumnFiltersCollection ColumnFilters { get; }
        public SummarySettingsCollection Summaries { get; } = new SummarySettingsCollection();
        public string AddButtonCaption { get; set; }
        public string AutoPreviewField { get; set; }
        public int AutoPreviewIndentation { get; set; }
        public bool AutoPreviewEnabled { get; set; }
        public bool Hidden { get; set; }
        public string SummaryFooterCaption { get; set; }
        public RowLayoutStyle RowLayoutStyle { get; set; }
        public bool ColHeadersVisible { get; set; } = true;
        public int Indentation { get; set; }
        public object Tag { get; set; }
        internal PropertyDescriptorCollection Fields;
        internal bool HasField(string key) { return Fields != null && Fields.Find(key, true) != null; }
        internal void ColumnChanged(UltraGridColumn c) { Layout?.Grid?.ApplyColumn(c); }
        internal void ColumnsChanged() { Layout?.Grid?.ConfigureView(); }
        public override string ToString() { return Key; }
    }

    public class BandEnumerator : IEnumerator
    {
        readonly List<UltraGridBand> list; int pos = -1;
        internal BandEnumerator(List<UltraGridBand> list) { this.list = list; }
        public UltraGridBand Current { get { return list[pos]; } }
        object IEnumerator.Current { get { return Current; } }
        public bool MoveNext() { return ++pos < list.Count; }
        public void Reset() { pos = -1; }
    }

    public class BandsCollection : IEnumerable
    {
        internal readonly List<UltraGridBand> list = new List<UltraGridBand>();
        readonly UltraGridLayout layout;
        internal BandsCollection(UltraGridLayout layout) { this.layout = layout; }
        public int Count { get { return list.Count; } }
        /// <summary>The band at an index (band 0 exists even before data is bound).</summary>
        public UltraGridBand this[int index]
        {
            get { while (index >= list.Count && index == 0) Add(new UltraGridBand("Band 0", -1)); return list[index]; }
        }
        public UltraGridBand this[string key] { get { return list.Find(b => string.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase)); } }
        internal UltraGridBand Add(UltraGridBand b) { b.Layout = layout; list.Add(b); return b; }
        public bool Exists(string key) { return this[key] != null; }
        public int IndexOf(UltraGridBand b) { return list.IndexOf(b); }
        public BandEnumerator GetEnumerator() { return new BandEnumerator(list); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    /// <summary>The designer's bands, merged in when data is bound.</summary>
    public class BandsSerializer
    {
        readonly UltraGridLayout layout;
        internal BandsSerializer(UltraGridLayout layout) { this.layout = layout; }
        public void Add(UltraGridBand band)
        {
            var existing = layout.Bands[band.Key];
            if (existing != null) layout.Bands.list.Remove(existing);
            band.Layout = layout;
            if (band.ParentIndex < 0) layout.Bands.list.Insert(0, band); else layout.Bands.list.Add(band);
        }
    }

    /// <summary>The whole display layout of a grid.</summary>
    public class UltraGridLayout
    {
        readonly BandsCollection bands;
        public UltraGridLayout() { bands = new BandsCollection(this); BandsSerializer = new BandsSerializer(this); Override.Changed += (s, e) => Grid?.ApplyOverride(); }
        public UltraGridBase Grid { get; internal set; }
        public BandsCollection Bands { get { return bands; } }
        public BandsSerializer BandsSerializer { get; }
        public UltraGridOverride Override { get; } = new UltraGridOverride();
        public ValueListsCollection ValueLists { get; } = new ValueListsCollection();
        public AutoFitStyle AutoFitStyle { get; set; }
        public ScrollBounds ScrollBounds { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
        public Appearance SplitterBarHorizontalAppearance { get; set; } = new Appearance();
        public Appearance SplitterBarVerticalAppearance { get; set; } = new Appearance();
        public ViewStyle ViewStyle { get; set; }
        public ViewStyleBand ViewStyleBand { get; set; }
        public TabNavigation TabNavigation { get; set; }
        public int MaxBandDepth { get; set; }
        public NewBandLoadStyle NewBandLoadStyle { get; set; }
        public NewColumnLoadStyle NewColumnLoadStyle { get; set; }
        public ScrollStyle ScrollStyle { get; set; }
        public GroupByBox GroupByBox { get; } = new GroupByBox();
        public AddNewBox AddNewBox { get; } = new AddNewBox();
        public int MaxColScrollRegions { get; set; }
        public int MaxRowScrollRegions { get; set; }
        public UIElementBorderStyle BorderStyle { get; set; }
        /// <summary>A grid always has its first column region (the whole width); Split makes another.</summary>
        public ColScrollRegionsCollection ColScrollRegions { get; } = new ColScrollRegionsCollection { new ColScrollRegion() };
        public RowConnectorStyle RowConnectorStyle { get; set; }
        public bool ColumnChooserEnabled { get; set; }
        public Scrollbars Scrollbars { get; set; }
        public int InterBandSpacing { get; set; }
        public string Key { get; set; }
        public UIElement UIElement { get { return Grid == null ? new UIElement() : new GridUIElement(Grid); } }
        public RowsCollection Rows { get { return Grid?.Rows; } }
        public void RefreshFilters() { Grid?.RefreshFilters(); }
                public UltraGridLayout Clone() { return (UltraGridLayout)MemberwiseClone(); }
                /// <summary>Saves the column layout (order, width, hidden, caption) of each band as XML.</summary>
        public void SaveAsXml(System.IO.Stream stream)
        {
            var doc = new System.Xml.Linq.XElement("Layout",
                bands.list.Select(b => new System.Xml.Linq.XElement("Band", new System.Xml.Linq.XAttribute("Key", b.Key ?? ""),
                    b.Columns.list.Select(c => new System.Xml.Linq.XElement("Column", new System.Xml.Linq.XAttribute("Key", c.Key),
                        new System.Xml.Linq.XAttribute("Width", c.Width), new System.Xml.Linq.XAttribute("Hidden", c.Hidden),
                        new System.Xml.Linq.XAttribute("Position", c.Header.VisiblePosition), new System.Xml.Linq.XAttribute("Caption", c.Header.Caption ?? ""))))));
            // No byte order mark: callers read the stream's bytes as ASCII text (saved views).
            using (var w = System.Xml.XmlWriter.Create(stream, new System.Xml.XmlWriterSettings { Encoding = new System.Text.UTF8Encoding(false), CloseOutput = false }))
                doc.Save(w);
        }
        public void SaveAsXml(string file) { using (var s = System.IO.File.Create(file)) SaveAsXml(s); }
        public void LoadFromXml(System.IO.Stream stream)
        {
            var doc = System.Xml.Linq.XElement.Load(stream);
            foreach (var be in doc.Elements("Band"))
            {
                var b = bands[(string)be.Attribute("Key")];
                if (b == null) continue;
                foreach (var ce in be.Elements("Column"))
                {
                    var c = b.Columns.Find((string)ce.Attribute("Key"));
                    if (c == null) continue;
                    c.Width = (int)ce.Attribute("Width"); c.Hidden = (bool)ce.Attribute("Hidden");
                    c.Header.VisiblePosition = (int)ce.Attribute("Position"); c.Header.Caption = (string)ce.Attribute("Caption");
                }
            }
            Grid?.ConfigureView();
        }
        public void LoadFromXml(string file) { using (var s = System.IO.File.OpenRead(file)) LoadFromXml(s); }
    }
    public enum Scrollbars { Default = 0, None, Horizontal, Vertical, Both, Automatic }

    // ---------- rows and cells ----------
    /// <summary>A cell: the value of a column in a row.</summary>
    public class UltraGridCell
    {
        Appearance appearance;
        internal UltraGridCell(UltraGridRow row, UltraGridColumn column) { Row = row; Column = column; }
        public UltraGridRow Row { get; }
        public UltraGridColumn Column { get; }
        public UltraGridBand Band { get { return Row.Band; } }
        public object Value { get { return Row.GetCellValue(Column); } set { Row.SetCellValue(Column, value); } }
        /// <summary>The displayed text (through the column's value list and format).</summary>
        public string Text
        {
            get
            {
                var v = Value;
                if (Column.ValueList is IValueList vl) { int i = -1; var t = vl.GetText(v, ref i); if (t != null) return t; }
                if (v == null || v is DBNull) return "";
                if (!string.IsNullOrEmpty(Column.Format) && v is IFormattable f) return f.ToString(Column.Format, null);
                return Convert.ToString(v);
            }
        }
        public string ToolTipText { get; set; }
        public Activation Activation { get; set; }
        bool hidden;
        /// <summary>A hidden cell shows nothing and takes no edit (its row shown anew).</summary>
        public bool Hidden { get { return hidden; } set { hidden = value; Row.Grid?.ApplyCellAppearance(this); } }
        public bool Selected { get; set; }
        public bool IsInEditMode { get { var dgv = Row.Grid?.View; return dgv != null && dgv.IsCurrentCellInEditMode && dgv.CurrentCell != null && Row.Grid.CellFor(dgv.CurrentCell) == this; } }
        public int SelStart { get; set; }
        public int SelLength { get; set; }
        public bool DroppedDown { get; set; }
        /// <summary>
        /// The setter ignores the value and the getter always gives the column's list, unlike
        /// Infragistics, where a cell can hold a value list of its own.
        /// </summary>
        public object ValueList { get { return Column.ValueList; } set { } }
        public EmbeddableEditorBase EditorResolved { get { return new CellEditor(this); } }
        public EmbeddableEditorBase Editor { get { return EditorResolved; } }
        public object Tag { get; set; }
        public Appearance Appearance
        {
            get { if (appearance == null) { appearance = new Appearance(); appearance.Changed += (s, e) => Row.Grid?.ApplyCellAppearance(this); } return appearance; }
            set { appearance = value; if (value != null) value.Changed += (s, e) => Row.Grid?.ApplyCellAppearance(this); Row.Grid?.ApplyCellAppearance(this); }
        }
        internal bool HasAppearance { get { return appearance != null; } }
        public bool Activate() { return Row.Grid?.ActivateCell(this) ?? false; }
        public void Refresh() { Row.Refresh(); }
        /// <summary>
        /// storeInUndo is ignored, no undo history is kept, and the result is always true, unlike
        /// Infragistics, where the value can be undone when storeInUndo is true.
        /// </summary>
        public bool SetValue(object value, bool storeInUndo) { Value = value; return true; }
        public override string ToString() { return Text; }
    }

    /// <summary>A cell's editor as the code reads and sets it: amid the cell's edit, the text being typed (its value list's item, the one
    /// that text names), a value set shown in the edit as its item's text; else the cell's own value.</summary>
    class CellEditor : EditorWithCombo
    {
        readonly UltraGridCell cell;
        internal CellEditor(UltraGridCell cell) { this.cell = cell; }
        Control Editing { get { return cell.IsInEditMode ? cell.Row.Grid.View.EditingControl : null; } }
        public override string CurrentEditText { get { return Editing?.Text ?? cell.Text; } }
        public override object Value
        {
            get { return Editing != null ? Editing.Text : cell.Value; }
            set { int i = -1; if (Editing == null) cell.Value = value; else Editing.Text = (cell.Column.ValueList as IValueList)?.GetText(value, ref i) ?? Convert.ToString(value); }
        }
        public override int SelectedIndex { get { int i = -1; (cell.Column.ValueList as IValueList)?.GetValue(CurrentEditText, ref i); return i; } set { } }
        public override bool ExitEditMode(bool forceExit, bool applyChanges) { var v = cell.Row.Grid?.View; return v == null || (applyChanges ? v.EndEdit() : v.CancelEdit()); }
    }

    public class CellEnumerator : IEnumerator
    {
        readonly List<UltraGridCell> list; int pos = -1;
        internal CellEnumerator(List<UltraGridCell> list) { this.list = list; }
        public UltraGridCell Current { get { return list[pos]; } }
        object IEnumerator.Current { get { return Current; } }
        public bool MoveNext() { return ++pos < list.Count; }
        public void Reset() { pos = -1; }
    }

    /// <summary>The cells of a row, by column index, key or column.</summary>
    public class CellsCollection : IEnumerable
    {
        readonly UltraGridRow row;
        readonly Dictionary<UltraGridColumn, UltraGridCell> cells = new Dictionary<UltraGridColumn, UltraGridCell>();
        internal CellsCollection(UltraGridRow row) { this.row = row; }
        public int Count { get { return row.Band.Columns.Count; } }
        public UltraGridCell this[int index] { get { return this[row.Band.Columns[index]]; } }
        public UltraGridCell this[string key] { get { return this[row.Band.Columns[key]]; } }
        public UltraGridCell this[UltraGridColumn column]
        {
            get { UltraGridCell c; if (!cells.TryGetValue(column, out c)) cells[column] = c = new UltraGridCell(row, column); return c; }
        }
        public bool Exists(string key) { return row.Band.Columns.Exists(key); }
        internal IEnumerable<UltraGridCell> Created { get { return cells.Values; } }
        public CellEnumerator GetEnumerator() { return new CellEnumerator(row.Band.Columns.list.Select(c => this[c]).ToList()); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    /// <summary>A row: one object of the bound list.</summary>
    public class UltraGridRow
    {
        Appearance appearance;
        readonly Dictionary<UltraGridColumn, object> unbound = new Dictionary<UltraGridColumn, object>();
        internal UltraGridRow(UltraGridBase grid, UltraGridBand band, object listObject, UltraGridRow parent)
        {
            Grid = grid; Band = band; ListObject = listObject; ParentRow = parent;
            Cells = new CellsCollection(this);
        }
        internal UltraGridBase Grid { get; }
        public UltraGridBand Band { get; }
        public object ListObject { get; }
        public UltraGridRow ParentRow { get; }
        public CellsCollection Cells { get; }
        internal RowsCollection Owner { get; set; }
        public int Index { get { return Owner == null ? -1 : Owner.IndexOf(this); } }
        public int VisibleIndex { get { return Owner == null ? -1 : Owner.Where(r => !r.HiddenResolved).ToList().IndexOf(this); } }
        public bool IsDataRow { get { return true; } }
        public bool IsAddRow { get { return ListObject is DataRowView v && v.IsNew; } }
        /// <summary>
        /// Always false, also for an UltraGridGroupByRow, unlike Infragistics, where a group-by row
        /// answers true.
        /// </summary>
        public bool IsGroupByRow { get { return false; } }
        bool filteredOut;
        public bool IsFilteredOut { get { Grid?.FilterPending(); return filteredOut; } internal set { filteredOut = value; } }
        bool hidden;
        public bool Hidden { get { return hidden; } set { hidden = value; Grid?.ApplyRowVisibility(this); } }
        public bool HiddenResolved { get { return hidden || filteredOut; } }
        public bool Expanded { get; set; }
        public bool IsExpanded { get { return Expanded; } }
        public string ToolTipText { get; set; }
        public string Description { get; set; }
        int height;
        /// <summary>The row's height on screen unless the code set one.</summary>
        public int Height { get { return height > 0 || Grid == null ? height : Grid.View.RowTemplate.Height; } set { height = value; } }
        public Activation Activation { get; set; }
        public object Tag { get; set; }
        public bool Selected
        {
            get { return Grid != null && Grid.IsRowSelected(this); }
            set { Grid?.SelectRow(this, value); }
        }
        public Appearance Appearance
        {
            get { if (appearance == null) { appearance = new Appearance(); appearance.Changed += (s, e) => Grid?.ApplyRowAppearance(this); } return appearance; }
            set { appearance = value; if (value != null) value.Changed += (s, e) => Grid?.ApplyRowAppearance(this); Grid?.ApplyRowAppearance(this); }
        }
        internal bool HasAppearance { get { return appearance != null; } }
        public Appearance RowSelectorAppearance { get; set; } = new Appearance();
        public Appearance CellAppearance { get; set; } = new Appearance();
        /// <summary>The rows of the related child tables.</summary>
        public ChildBandsCollection ChildBands { get { return new ChildBandsCollection(this); } }
        public UltraGridRow GetChild(ChildRow which) { var cb = ChildBands; return cb.Count > 0 && cb[0].Rows.Count > 0 ? (which == ChildRow.Last ? cb[0].Rows[cb[0].Rows.Count - 1] : cb[0].Rows[0]) : null; }
        /// <summary>
        /// The band argument is ignored, so this gives the first or last row of the first child
        /// band; Infragistics looks in the band passed.
        /// </summary>
        public UltraGridRow GetChild(ChildRow which, UltraGridBand band) { return GetChild(which); }
        public bool HasChild() { return GetChild(ChildRow.First) != null; }
        /// <summary>
        /// The band argument is ignored, so this answers for the first child band; Infragistics
        /// checks the band passed.
        /// </summary>
        public bool HasChild(UltraGridBand band) { return HasChild(); }
        public object GetCellValue(UltraGridColumn column)
        {
            if (column == null) return null;
            object v;
            if (unbound.TryGetValue(column, out v)) return v;
            var pd = Band.Fields?.Find(column.Key, true);
            if (pd == null || ListObject == null) return column.IsUnbound ? column.DefaultCellValue : null;
            return pd.GetValue(ListObject);
        }
        public object GetCellValue(string key) { return GetCellValue(Band.Columns[key]); }
        internal void SetCellValue(UltraGridColumn column, object value)
        {
            var pd = Band.Fields?.Find(column.Key, true);
            if (pd == null || ListObject == null) { unbound[column] = value; Grid?.RefreshRowView(this); return; }
            if (value == null) value = DBNull.Value;
            if (ListObject is DataRowView drv)
            {
                var col = drv.Row.Table.Columns[column.Key];
                if (value is DBNull || col.DataType.IsInstanceOfType(value)) drv.Row[col] = value;
                else drv.Row[col] = Convert.ChangeType(value, col.DataType);
            }
            else pd.SetValue(ListObject, value is DBNull ? null : value);
            Grid?.RefreshRowView(this);
        }
        public void Refresh() { Grid?.RefreshRowView(this); }
        public void Refresh(RefreshRow action) { if (action == RefreshRow.FireInitializeRow) Grid?.FireInitializeRow(this, true); Grid?.RefreshRowView(this); }
        /// <summary>
        /// refreshChildRows is ignored, so only this row is refreshed; Infragistics refreshes the
        /// child rows too when it is true.
        /// </summary>
        public void Refresh(RefreshRow action, bool refreshChildRows) { Refresh(action); }
        /// <summary>Applies the band's column filters (and the FilterRow event) to this row again.</summary>
        public void RefreshFilters() { Grid?.ApplyFilterTo(this); }
        /// <summary>
        /// Empty body, so the row keeps its place; Infragistics moves the row to where the band's
        /// current sort puts it.
        /// </summary>
        public void RefreshSortPosition() { }
        public bool Activate() { return Grid?.ActivateRow(this) ?? false; }
        public bool Delete() { return Delete(true); }
        public bool Delete(bool displayPrompt)
        {
            var a = new BeforeRowsDeletedEventArgs(new[] { this }, displayPrompt);
            Grid?.RaiseBeforeRowsDeleted(a);
            if (a.Cancel) return false;
            if (a.DisplayPromptMsg && MessageBox.Show("You have selected 1 row for deletion.\nChoose Yes to delete the row or No to exit.", "Delete Rows", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return false;
            if (ListObject is DataRowView drv) drv.Row.Delete();
            else if (Owner?.List is IList l && !l.IsReadOnly && !l.IsFixedSize) l.Remove(ListObject);
            Grid?.RaiseAfterRowsDeleted();
            return true;
        }
        public bool Update() { if (ListObject is IEditableObject e) e.EndEdit(); return true; }
        public bool DataChanged { get { return ListObject is DataRowView v && v.Row.RowState != DataRowState.Unchanged; } }
        public void ExpandAll() { Expanded = true; }
        public void CollapseAll() { Expanded = false; }
        public override string ToString() { return Convert.ToString(ListObject); }
    }
    public enum ChildRow { First = 0, Last }

    public class UltraGridGroupByRow : UltraGridRow
    {
        internal UltraGridGroupByRow(UltraGridBase g, UltraGridBand b) : base(g, b, null, null) { }
        public object Value { get; set; }
        public UltraGridColumn Column { get; set; }
        public RowsCollection Rows { get; set; }
    }

    /// <summary>Child rows of one relation under a row.</summary>
    public class UltraGridChildBand
    {
        internal UltraGridChildBand(UltraGridBand band, RowsCollection rows) { Band = band; Rows = rows; }
        public UltraGridBand Band { get; }
        public RowsCollection Rows { get; }
        public string Key { get { return Band.Key; } }
    }
    public class ChildBandsCollection : IEnumerable
    {
        readonly List<UltraGridChildBand> list = new List<UltraGridChildBand>();
        internal ChildBandsCollection(UltraGridRow row)
        {
            var drv = row.ListObject as DataRowView;
            if (row.Band.Layout == null) return;
            if (drv == null)
            {
                // an object's list properties: the child bands that binding made for them (GridControl.ListBand)
                foreach (UltraGridBand band in row.Band.Layout.Bands)
                {
                    var pd = band.ParentIndex == row.Band.Index && row.ListObject != null ? row.Band.Fields?.Find(band.Key, false) : null;
                    if (pd != null && pd.GetValue(row.ListObject) is IList items) list.Add(new UltraGridChildBand(band, row.Grid?.NestedRows(row, items) ?? new RowsCollection(row.Grid, band, items, row)));
                }
                return;
            }
            foreach (DataRelation rel in drv.Row.Table.ChildRelations)
            {
                var band = row.Band.Layout.Bands[rel.RelationName] ?? row.Band.Layout.Bands.Add(new UltraGridBand(rel.RelationName, row.Band.Index));
                var view = drv.CreateChildView(rel);
                if (band.Fields == null) band.Fields = ((ITypedList)view).GetItemProperties(null);
                list.Add(new UltraGridChildBand(band, new RowsCollection(row.Grid, band, view, row)));
            }
        }
        public int Count { get { return list.Count; } }
        public UltraGridChildBand this[int index] { get { return list[index]; } }
        public UltraGridChildBand this[string key] { get { return list.Find(c => c.Key == key); } }
        public UltraGridChildBand this[UltraGridBand band] { get { return list.Find(c => c.Band == band); } }
        public bool Exists(string key) { return list.Exists(c => c.Key == key); }
        /// <summary>The first row of the first child band.</summary>
        public UltraGridRow FirstRow { get { return list.Count > 0 && list[0].Rows.Count > 0 ? list[0].Rows[0] : null; } }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class RowEnumerator : IEnumerator
    {
        readonly List<UltraGridRow> list; int pos = -1;
        internal RowEnumerator(List<UltraGridRow> list) { this.list = list; }
        public UltraGridRow Current { get { return list[pos]; } }
        object IEnumerator.Current { get { return Current; } }
        public bool MoveNext() { return ++pos < list.Count; }
        public void Reset() { pos = -1; }
    }
    public class GridRowEnumerable : IEnumerable<UltraGridRow>
    {
        readonly List<UltraGridRow> list;
        internal GridRowEnumerable(List<UltraGridRow> list) { this.list = list; }
        public RowEnumerator GetEnumerator() { return new RowEnumerator(list); }
        IEnumerator<UltraGridRow> IEnumerable<UltraGridRow>.GetEnumerator() { return list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    /// <summary>The rows of a band (the items of the bound list).</summary>
    public class RowsCollection : IEnumerable<UltraGridRow>
    {
        readonly List<UltraGridRow> rows = new List<UltraGridRow>();
        readonly UltraGridBase grid;
        readonly UltraGridRow parent;
        internal RowsCollection(UltraGridBase grid, UltraGridBand band, IList list, UltraGridRow parent)
        {
            this.grid = grid; Band = band; List = list; this.parent = parent;
            if (list != null) foreach (var o in list) rows.Add(new UltraGridRow(grid, band, o, parent) { Owner = this });
        }
        internal IList List { get; }
        public UltraGridBand Band { get; }
        public UltraGridRow ParentRow { get { return parent; } }
        public int Count { get { return rows.Count; } }
        public int VisibleRowCount { get { return rows.Count(r => !r.HiddenResolved); } }
        public UltraGridRow this[int index] { get { return rows[index]; } }
        public int IndexOf(UltraGridRow r) { return rows.IndexOf(r); }
        public bool Contains(UltraGridRow r) { return rows.Contains(r); }
        internal List<UltraGridRow> Items { get { return rows; } }
        public ColumnFiltersCollection ColumnFilters { get { return Band.ColumnFilters; } }
        public void Refresh(RefreshRow action) { foreach (var r in rows.ToList()) r.Refresh(action); }
        public void Refresh(RefreshRow action, bool recursive) { Refresh(action); }
        /// <summary>
        /// The row type and band range are ignored, so this gives every row of the collection and,
        /// unless the view is single-band, all their child rows; Infragistics limits the rows to
        /// the bands between lowest and highest.
        /// </summary>
        public GridRowEnumerable GetRowEnumerator(GridRowType type, UltraGridBand lowest, UltraGridBand highest) { return new GridRowEnumerable(All()); }
        public GridRowEnumerable GetRowEnumerator(GridRowType type) { return new GridRowEnumerable(All()); }
        List<UltraGridRow> All()
        {
            var all = new List<UltraGridRow>();
            foreach (var r in rows) { all.Add(r); if (grid != null && grid.DisplayLayout.ViewStyle != ViewStyle.SingleBand) foreach (UltraGridChildBand cb in r.ChildBands) all.AddRange(cb.Rows.All()); }
            return all;
        }
        /// <summary>
        /// The recursive flag is ignored, so only these rows are expanded; Infragistics also
        /// expands their descendants when it is true.
        /// </summary>
        public void ExpandAll(bool recursive) { foreach (var r in rows) r.Expanded = true; }
        /// <summary>The add row (the new row being edited), if any.</summary>
        public UltraGridRow TemplateAddRow { get { return rows.FirstOrDefault(r => r.IsAddRow); } }
        /// <summary>
        /// The recursive flag is ignored, so only these rows are collapsed; Infragistics also
        /// collapses their descendants when it is true.
        /// </summary>
        public void CollapseAll(bool recursive) { foreach (var r in rows) r.Expanded = false; }
        public RowEnumerator GetEnumerator() { return new RowEnumerator(rows); }
        IEnumerator<UltraGridRow> IEnumerable<UltraGridRow>.GetEnumerator() { return rows.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class SelectedRowsCollection : IEnumerable<UltraGridRow>
    {
        readonly UltraGridBase grid;
        internal SelectedRowsCollection(UltraGridBase grid) { this.grid = grid; }
        List<UltraGridRow> Current() { return grid.SelectedRowList(); }
        public int Count { get { return Current().Count; } }
        public UltraGridRow this[int index] { get { return Current()[index]; } }
        public void Clear() { grid.ClearSelectedRows(); }
        public void Add(UltraGridRow r) { grid.SelectRow(r, true); }
        public void AddRange(UltraGridRow[] rows) { foreach (var r in rows) grid.SelectRow(r, true); }
        public void Remove(UltraGridRow r) { grid.SelectRow(r, false); }
        public bool Contains(UltraGridRow r) { return Current().Contains(r); }
        /// <summary>
        /// Empty body, so the rows stay in the order the selection gives them; Infragistics sorts
        /// them into their order in the grid.
        /// </summary>
        public void Sort() { }
        public RowEnumerator GetEnumerator() { return new RowEnumerator(Current()); }
        IEnumerator<UltraGridRow> IEnumerable<UltraGridRow>.GetEnumerator() { return Current().GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
        public UltraGridRow[] All { get { return Current().ToArray(); } }
    }
    /// <summary>The selected rows, cells and columns.</summary>
    public class Selected
    {
        internal Selected(UltraGridBase grid) { Rows = new SelectedRowsCollection(grid); }
        public SelectedRowsCollection Rows { get; }
    }

    public class CellUIElement : UIElement
    {
        public CellUIElement(Control c, Rectangle r, UltraGridCell cell) : base(c, r, cell) { Cell = cell; }
        public UltraGridCell Cell { get; }
    }
    public class RowUIElement : UIElement
    {
        public RowUIElement(Control c, Rectangle r, UltraGridRow row) : base(c, r, row) { Row = row; }
        public UltraGridRow Row { get; }
    }
    public class HeaderUIElement : UIElement
    {
        public HeaderUIElement(Control c, Rectangle r, ColumnHeader h) : base(c, r, h) { Header = h; }
        public ColumnHeader Header { get; }
    }
    /// <summary>The grid's own element: finds the cell/row/header at a point.</summary>
    public class GridUIElement : UIElement
    {
        readonly UltraGridBase grid;
        internal GridUIElement(UltraGridBase grid) : base(grid, grid.ClientRectangle, null) { this.grid = grid; }
        public override UIElement ElementFromPoint(Point p)
        {
            var dgv = grid.View;
            if (dgv == null) return this;
            if (dgv.GetChildAtPoint(p) is UltraGridBase n) return n.DisplayLayout.UIElement.ElementFromPoint(new Point(p.X - n.Left, p.Y - n.Top)); // a child band's row
            var hit = dgv.HitTest(p.X, p.Y);
            if (hit.RowIndex >= 0 && hit.ColumnIndex >= 0)
            {
                var cell = grid.CellFor(dgv[hit.ColumnIndex, hit.RowIndex]);
                if (cell != null) return new CellUIElement(grid, dgv.GetCellDisplayRectangle(hit.ColumnIndex, hit.RowIndex, false), cell) { Parent = new RowUIElement(grid, dgv.GetRowDisplayRectangle(hit.RowIndex, false), cell.Row) };
            }
            if (hit.RowIndex >= 0) { var r = grid.RowForViewIndex(hit.RowIndex); if (r != null) return new RowUIElement(grid, dgv.GetRowDisplayRectangle(hit.RowIndex, false), r); }
            if (hit.Type == DataGridViewHitTestType.ColumnHeader && hit.ColumnIndex >= 0) { var c = grid.ColumnFor(dgv.Columns[hit.ColumnIndex]); if (c != null) return new HeaderUIElement(grid, dgv.GetColumnDisplayRectangle(hit.ColumnIndex, false), c.Header); }
            return this;
        }
    }
}
