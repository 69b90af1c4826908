// Stand-in for the third-party Infragistics WinForms library (Infragistics.Win.UltraWinGrid): a grid's child band
// drawn. A row of band 0 whose object holds a list (the band named after that list property, GridControl's ListBand)
// shows the list's rows under it, expanded, in a grid of their own laid over the lower part of the row: a nested
// UltraGrid over the list with the child band itself as its band (the code's columns, captions, value lists and
// activation of that band). Its rows are the child rows the code reads (ChildBands), with their parent row; its events
// reach the code as the grid's, and the grid's active row and cell, and its actions, are the nested grid's once one of
// its rows is activated (by a click or by the code), until a row of the grid's own is.
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid
{
    public abstract partial class UltraGridBase
    {
        UltraGridRow nestedIn; // of a nested grid: the row it is drawn under
        Dictionary<UltraGridRow, UltraGrid> nested = new Dictionary<UltraGridRow, UltraGrid>();
        UltraGridBase activeNested;
        internal UltraGridBase ActiveNested { get { return activeNested != null && !activeNested.IsDisposed ? activeNested : null; } }
        const int ChildIndent = 20;

        /// <summary>The nested grids of band 0's rows (one for an empty list too: it shows once the list has rows).</summary>
        void MakeChildBands()
        {
            if (nestedIn != null) return;
            var band = layout.ViewStyle == ViewStyle.SingleBand ? null : layout.Bands.list.FirstOrDefault(b => b.ParentIndex == 0 && !b.Hidden && b.Columns.list.Any(c => !c.Hidden));
            var pd = band == null ? null : layout.Bands[0].Fields?.Find(band.Key, false);
            var made = new Dictionary<UltraGridRow, UltraGrid>();
            foreach (var r in rows?.Items ?? new List<UltraGridRow>())
            {
                var items = pd == null || r.ListObject is DataRowView ? null : pd.GetValue(r.ListObject) as IList; // a relation's rows are still shown only to code
                if (items == null) continue;
                UltraGrid n;
                if (!nested.TryGetValue(r, out n))
                {
                    n = new UltraGrid { Visible = false, ContextMenuStrip = ContextMenuStrip };
                    ((UltraGridBase)n).nestedIn = r;
                    n.DisplayLayout.Bands.list.Add(band); // the band itself, its Layout the grid's
                    n.DisplayLayout.AutoFitStyle = layout.AutoFitStyle;
                    Forward(n);
                    n.View.RowsAdded += (s, e) => PlaceChildBands(); n.View.RowsRemoved += (s, e) => PlaceChildBands(); n.View.RowStateChanged += (s, e) => PlaceChildBands();
                    View.Controls.Add(n);
                }
                if (n.DataSource != items) n.DataSource = items;
                made[r] = n;
            }
            foreach (var kv in nested) if (!made.ContainsKey(kv.Key)) kv.Value.Dispose();
            nested = made;
            PlaceChildBands();
        }
        /// <summary>Each nested grid over the lower part of its row, the row as tall as its own cells and the nested grid's shown rows.</summary>
        void PlaceChildBands()
        {
            foreach (var kv in nested)
            {
                UltraGridBase n = kv.Value; int i = ViewIndexOf(kv.Key);
                if (View.IsHandleCreated && !n.IsDisposed && !n.View.IsHandleCreated) _ = n.View.Handle; // made while hidden: Mono's view, made when first shown, binds its rows anew, so a row the code activated as it grew the empty list (and showed it) stayed selected once removed
                if (i < 0 || i >= View.RowCount || n.rows == null) continue;
                int shown = n.rows.Items.Count(r => !r.HiddenResolved), h = shown == 0 ? 0 : n.View.ColumnHeadersHeight + shown * n.View.RowTemplate.Height + 3;
                var vr = View.Rows[i];
                if (vr.Height != View.RowTemplate.Height + h) vr.Height = View.RowTemplate.Height + h;
                var align = h > 0 ? DataGridViewContentAlignment.TopLeft : DataGridViewContentAlignment.NotSet;
                if (vr.DefaultCellStyle.Alignment != align) vr.DefaultCellStyle.Alignment = align;
                var b = h > 0 && vr.Visible ? View.GetRowDisplayRectangle(i, false) : Rectangle.Empty;
                var at = b.IsEmpty ? Rectangle.Empty : new Rectangle(b.Left + ChildIndent, b.Top + View.RowTemplate.Height, b.Width - ChildIndent, h);
                if (n.Bounds == at) continue;
                n.Bounds = at; n.Visible = !b.IsEmpty;
                n.View.Refresh(); // its rows shown at once: Mono's view, grown, placed an editor begun next on a row it had not shown yet over its first row
            }
        }
        /// <summary>The rows of a row's list as its nested grid shows them (null when none does).</summary>
        internal RowsCollection NestedRows(UltraGridRow r, IList items) { UltraGrid n; return nested.TryGetValue(r, out n) && n.DataSource == items ? n.Rows : null; }
        /// <summary>A nested grid's row activated: the grid's own edit ends, its selection goes.</summary>
        internal void EnterNested(UltraGridBase n) { if (View.IsCurrentCellInEditMode) View.EndEdit(); View.ClearSelection(); LeaveNested(); activeNested = n; }
        /// <summary>A row of the grid's own pressed: no nested grid's row stays active or selected.</summary>
        void LeaveNested() { activeNested = null; foreach (var n in nested.Values) n.View.ClearSelection(); }
        internal virtual void Forward(UltraGrid n) { }
    }

    public partial class UltraGrid
    {
        /// <summary>The events the code handles on the grid, raised by a nested grid, reach it as the grid's.</summary>
        internal override void Forward(UltraGrid n)
        {
            n.InitializeRow += (s, e) => OnInitializeRow(e);
            n.FilterRow += (s, e) => OnFilterRow(e);
            n.Error += (s, e) => OnError(e);
            n.AfterRowUpdate += (s, e) => AfterRowUpdate?.Invoke(this, e);
            n.BeforeExitEditMode += (s, e) => BeforeExitEditMode?.Invoke(this, e);
            n.AfterRowActivate += (s, e) => { if (ActiveNested == n) AfterRowActivate?.Invoke(this, e); };
            n.DoubleClickRow += (s, e) => DoubleClickRow?.Invoke(this, e);
            n.KeyUp += (s, e) => OnKeyUp(e);
            n.MouseDown += (s, e) => { EnterNested(n); OnMouseDown(new MouseEventArgs(e.Button, e.Clicks, e.X + n.Left, e.Y + n.Top, e.Delta)); };
        }
    }
}
