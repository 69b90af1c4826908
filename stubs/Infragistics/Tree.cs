// Stand-in for the third-party Infragistics WinForms library (Infragistics.Win.UltraWinTree):
// UltraTree on WinForms' TreeView with keyed nodes and multi-selection (SelectedNodes) shown by
// highlighting the selected nodes, a Multiline node's text wrapped, and the tree events with their Infragistics argument types.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinTree
{
    public enum SelectType { Default = 0, None, Single, Extended, SingleAutoDrag, ExtendedAutoDrag }
    public enum NodePosition { First = 0, Last, Next, Previous }
    public enum SortType { Default = 0, None, Ascending, Descending }
    public enum UltraTreeAction { None = 0, ToggleExpansion, ExpandNode, CollapseNode, SelectNode, FirstNode, NextNode, PrevNode }
    public enum AutoFitColumns { None = 0, ResizeAllColumns }

    public class NodeEventArgs : EventArgs
    {
        public NodeEventArgs(UltraTreeNode node) { TreeNode = node; }
        public UltraTreeNode TreeNode { get; }
    }
    public class CancelableNodeEventArgs : CancelEventArgs
    {
        public CancelableNodeEventArgs(UltraTreeNode node) { TreeNode = node; }
        public UltraTreeNode TreeNode { get; }
    }
    public class SelectEventArgs : EventArgs
    {
        public SelectEventArgs(SelectedNodesCollection nodes) { NewSelections = nodes; }
        public SelectedNodesCollection NewSelections { get; }
    }
    public class BeforeSelectEventArgs : CancelEventArgs
    {
        public BeforeSelectEventArgs(SelectedNodesCollection nodes) { NewSelections = nodes; }
        public SelectedNodesCollection NewSelections { get; }
    }
    public class BeforeNodesDeletedEventArgs : CancelEventArgs
    {
        public BeforeNodesDeletedEventArgs(UltraTreeNode[] nodes) { Nodes = nodes; }
        public UltraTreeNode[] Nodes { get; }
        public UltraTreeNode TreeNode { get { return Nodes != null && Nodes.Length > 0 ? Nodes[0] : null; } }
        public bool DisplayPromptMsg { get; set; }
    }
    public delegate void AfterNodeSelectEventHandler(object sender, SelectEventArgs e);
    public delegate void BeforeNodeSelectEventHandler(object sender, BeforeSelectEventArgs e);
    public delegate void AfterNodeChangedEventHandler(object sender, NodeEventArgs e);
    public delegate void BeforeNodeChangedEventHandler(object sender, CancelableNodeEventArgs e);
    public delegate void BeforeNodesDeletedEventHandler(object sender, BeforeNodesDeletedEventArgs e);

    /// <summary>Settings of the tree or of one node (a node's Multiline and MaxLabelWidth tell its tree, which lays its rows out again).</summary>
    public class Override
    {
        int maxLabelWidth; DefaultableBoolean multiline;
        internal event EventHandler Changed;
        public Appearance NodeAppearance { get; set; } = new Appearance();
        public int MaxLabelWidth { get { return maxLabelWidth; } set { if (maxLabelWidth != value) { maxLabelWidth = value; Changed?.Invoke(this, EventArgs.Empty); } } }
        public DefaultableBoolean Multiline { get { return multiline; } set { if (multiline != value) { multiline = value; Changed?.Invoke(this, EventArgs.Empty); } } }
        public DefaultableBoolean AllowDelete { get; set; }
        public DefaultableBoolean AllowAddNew { get; set; }
        public DefaultableBoolean AllowUpdate { get; set; }
        public DefaultableBoolean LabelEdit { get; set; }
        public SelectType SelectionType { get; set; }
        public SortType Sort { get; set; }
        public int ItemHeight { get; set; }
    }

    /// <summary>Images shown before/after a node's text.</summary>
    public class ImagesCollection : List<object>
    {
        internal event EventHandler Changed;
        public new void Add(object image) { base.Add(image); Changed?.Invoke(this, EventArgs.Empty); }
        public new void Clear() { base.Clear(); Changed?.Invoke(this, EventArgs.Empty); }
    }

    public class UltraTreeNodeCell { public object Value { get; set; } public string Text { get { return Convert.ToString(Value); } } }
    public class UltraTreeNodeCellsCollection
    {
        readonly Dictionary<string, UltraTreeNodeCell> cells = new Dictionary<string, UltraTreeNodeCell>();
        public UltraTreeNodeCell this[string key] { get { UltraTreeNodeCell c; if (!cells.TryGetValue(key, out c)) cells[key] = c = new UltraTreeNodeCell(); return c; } }
        public UltraTreeNodeCell this[int index] { get { return this[index.ToString()]; } }
    }

    /// <summary>A tree node with a key, overrides, images and multi-selection.</summary>
    public class UltraTreeNode : TreeNode
    {
        Override ovr;
        readonly ImagesCollection left = new ImagesCollection(), right = new ImagesCollection();
        public UltraTreeNode() { left.Changed += (s, e) => ApplyImage(); }
        public UltraTreeNode(string key) : this() { Name = key; }
        public UltraTreeNode(string key, string text) : this() { Name = key; Text = text; }
        public string Key { get { return Name; } set { Name = value; } }
        /// <summary>Its text; a wrapped node's new text lays the rows out again (View > Full Title under Wrap Titles).</summary>
        public new string Text { get { return base.Text; } set { base.Text = value; if (Wraps) Control?.Relayout(); } }
        public object DataKey { get; set; }
        public UltraTreeNodeCellsCollection Cells { get; } = new UltraTreeNodeCellsCollection();
        public Override Override { get { if (ovr == null) { ovr = new Override(); ovr.NodeAppearance.Changed += (s, e) => ApplyAppearance(); ovr.Changed += (s, e) => (TreeView as UltraTree)?.Relayout(); } return ovr; } }
        /// <summary>Whether its text is drawn wrapped (Multiline, within MaxLabelWidth).</summary>
        internal bool Wraps { get { return ovr != null && ovr.Multiline == DefaultableBoolean.True && ovr.MaxLabelWidth > 0; } }
        /// <summary>The width its text wraps at from where it begins (Bounds, where it is drawn): MaxLabelWidth, within what its tree's view leaves beside a vertical scroll bar (Mono's bar lies over the view).</summary>
        internal int WrapWidth { get { var t = TreeView; return t == null ? ovr.MaxLabelWidth : Math.Max(1, Math.Min(ovr.MaxLabelWidth, t.ClientSize.Width - SystemInformation.VerticalScrollBarWidth - base.Bounds.X)); } }
        void ApplyAppearance()
        {
            var a = ovr.NodeAppearance;
            if (!a.ForeColor.IsEmpty) ForeColor = a.ForeColor;
            if (!a.BackColor.IsEmpty && !Selected) BackColor = a.BackColor;
            if (a.FontData.Name != null || a.FontData.Bold != 0 || a.FontData.Italic != 0 || a.FontData.SizeInPoints > 0)
            {
                var baseFont = TreeView?.Font ?? System.Windows.Forms.Control.DefaultFont;
                NodeFont = a.FontData.ToFont(baseFont);
            }
            ApplyImage();
        }
        void ApplyImage()
        {
            var tv = TreeView as UltraTree;
            object img = left.Count > 0 ? left[0] : ovr?.NodeAppearance.Image;
            if (img == null || tv == null) return;
            var key = tv.ImageKeyFor(img);
            if (key != null) { ImageKey = key; SelectedImageKey = key; }
        }
        internal void Attached() { if (ovr != null) ApplyAppearance(); else ApplyImage(); if (Wraps) Control?.Relayout(); }
        public ImagesCollection LeftImages { get { return left; } }
        public ImagesCollection RightImages { get { return right; } }
        TreeNodesCollection nodes;
        public new TreeNodesCollection Nodes { get { return nodes ?? (nodes = new TreeNodesCollection(base.Nodes, this, null)); } }
        public new UltraTreeNode Parent { get { return base.Parent as UltraTreeNode; } }
        public TreeNodesCollection ParentNodesCollection { get { return base.Parent != null ? ((UltraTreeNode)base.Parent).Nodes : (TreeView as UltraTree)?.Nodes; } }
        public UltraTree Control { get { return TreeView as UltraTree; } }
        public bool Expanded { get { return IsExpanded; } set { if (value) Expand(); else Collapse(); } }
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public new bool IsSelected { get { return Selected; } }
        /// <summary>Whether the node is in its tree's SelectedNodes (set on a selected node, it changes nothing).</summary>
        public bool Selected
        {
            get { var t = TreeView as UltraTree; return t != null && t.SelectedNodes.Contains(this); }
            set { var t = TreeView as UltraTree; if (t == null) return; if (!value) t.UnselectNode(this); else if (!Selected) t.SelectNode(this, true); }
        }
        /// <summary>Its text's place: a wrapped text is at most WrapWidth wide.</summary>
        public new Rectangle Bounds { get { var b = base.Bounds; if (Wraps) b.Width = Math.Min(b.Width, WrapWidth); return b; } }
        /// <summary>Removes the node as Nodes.Clear does: no other node is selected meanwhile, and it leaves SelectedNodes.</summary>
        public new void Remove() { var t = TreeView as UltraTree; if (t == null) base.Remove(); else t.RemoveNodes(base.Remove); }
        public void BringIntoView() { EnsureVisible(); }
        public void BringIntoView(bool includeChildren) { EnsureVisible(); }
        public new void BeginEdit() { base.BeginEdit(); }
        public bool IsDescendantOf(UltraTreeNode node) { for (var p = Parent; p != null; p = p.Parent) if (p == node) return true; return false; }
        public UltraTreeNode GetSibling(NodePosition pos)
        {
            switch (pos)
            {
                case NodePosition.Next: return NextNode as UltraTreeNode;
                case NodePosition.Previous: return PrevNode as UltraTreeNode;
                case NodePosition.First: return (base.Parent != null ? base.Parent.Nodes : base.TreeView?.Nodes)?.Cast<TreeNode>().FirstOrDefault() as UltraTreeNode;
                default: return (base.Parent != null ? base.Parent.Nodes : base.TreeView?.Nodes)?.Cast<TreeNode>().LastOrDefault() as UltraTreeNode;
            }
        }
        /// <summary>Moves this node next to another node.</summary>
        public void Reposition(UltraTreeNode node, NodePosition pos)
        {
            var coll = node.base_ParentCollection;
            if (coll == null || node == this) return;
            // moved with no selection of others meanwhile: it stays selected (and active), with no selection event;
            // it is unselected before it leaves (TreeView collapses a selected node it removes) and keeps its expansion
            bool active = base.IsSelected;
            node.Control.RemoveNodes(() =>
            {
                if (active) Control.ActiveNode = null;
                base.Remove();
                int i = node.Index;
                switch (pos)
                {
                    case NodePosition.Previous: coll.Insert(i, this); break;
                    case NodePosition.Next: coll.Insert(i + 1, this); break;
                    case NodePosition.First: coll.Insert(0, this); break;
                    default: coll.Add(this); break;
                }
                if (active) Control.ActiveNode = this;
            });
        }
        public void Reposition(TreeNodesCollection nodes) { Reposition(nodes, nodes.Count); }
        /// <summary>Moves this node into a nodes collection at an index (as above, it keeps its selection with no selection event).</summary>
        public void Reposition(TreeNodesCollection nodes, int index)
        {
            bool active = base.IsSelected;
            Control.RemoveNodes(() => { if (active) Control.ActiveNode = null; base.Remove(); nodes.Insert(Math.Min(index, nodes.Count), this); if (active) Control.ActiveNode = this; });
        }
        internal TreeNodeCollection base_ParentCollection { get { return base.Parent != null ? base.Parent.Nodes : base.TreeView?.Nodes; } }
    }

    public class NodeEnumerator : IEnumerator
    {
        readonly IList<UltraTreeNode> list; int pos = -1;
        internal NodeEnumerator(IList<UltraTreeNode> list) { this.list = list; }
        public UltraTreeNode Current { get { return list[pos]; } }
        object IEnumerator.Current { get { return Current; } }
        public bool MoveNext() { return ++pos < list.Count; }
        public void Reset() { pos = -1; }
    }

    /// <summary>The child nodes of a tree or node.</summary>
    public class TreeNodesCollection : IEnumerable
    {
        readonly TreeNodeCollection inner;
        readonly UltraTreeNode parent;
        readonly UltraTree tree;
        internal TreeNodesCollection(TreeNodeCollection inner, UltraTreeNode parent, UltraTree tree) { this.inner = inner; this.parent = parent; this.tree = tree; }
        public int Count { get { return inner.Count; } }
        public UltraTreeNode this[int index] { get { return (UltraTreeNode)inner[index]; } }
        public UltraTreeNode this[string key] { get { return inner.Cast<TreeNode>().FirstOrDefault(n => n.Name == key) as UltraTreeNode; } }
        public UltraTreeNode ParentNode { get { return parent; } }
        public Override Override { get; } = new Override();
        public UltraTreeNode Add(UltraTreeNode node) { inner.Add(node); node.Attached(); return node; }
        public UltraTreeNode Add(string key) { return Add(new UltraTreeNode(key, key)); }
        public UltraTreeNode Add(string key, string text) { return Add(new UltraTreeNode(key, text)); }
        public UltraTreeNode Add() { return Add(new UltraTreeNode()); }
        public void AddRange(UltraTreeNode[] nodes) { foreach (var n in nodes) Add(n); }
        public UltraTreeNode Insert(int index, UltraTreeNode node) { inner.Insert(index, node); node.Attached(); return node; }
        public UltraTreeNode Insert(int index, string key, string text) { return Insert(index, new UltraTreeNode(key, text)); }
        public void Remove(UltraTreeNode node) { inner.Remove(node); }
        public void RemoveAt(int index) { inner.RemoveAt(index); }
        /// <summary>Removes the nodes without selecting others meanwhile; they leave the selection.</summary>
        public void Clear()
        {
            var t = tree ?? parent?.TreeView as UltraTree;
            if (t == null) inner.Clear(); else t.RemoveNodes(inner.Clear);
        }
        public bool Exists(string key) { return inner.ContainsKey(key); }
        public int IndexOf(UltraTreeNode node) { return inner.IndexOf(node); }
        public NodeEnumerator GetEnumerator() { return new NodeEnumerator(inner.Cast<UltraTreeNode>().ToList()); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    /// <summary>The selected nodes of a tree (multi-select).</summary>
    public class SelectedNodesCollection : Infragistics.Shared.SubObjectsCollectionBase
    {
        protected override IEnumerator GetItemEnumerator() { return list.GetEnumerator(); }
        internal readonly List<UltraTreeNode> list = new List<UltraTreeNode>();
        readonly UltraTree tree;
        public SelectedNodesCollection() { }
        internal SelectedNodesCollection(UltraTree tree) { this.tree = tree; }
        public override int Count { get { return list.Count; } }
        public UltraTreeNode this[int index] { get { return list[index]; } }
        public bool Contains(UltraTreeNode n) { return list.Contains(n); }
        public void Add(UltraTreeNode n) { if (tree != null) tree.SelectNode(n, true); else if (!list.Contains(n)) list.Add(n); }
        public void AddRange(UltraTreeNode[] nodes) { foreach (var n in nodes) Add(n); }
        public void Remove(UltraTreeNode n) { if (tree != null) tree.UnselectNode(n); else list.Remove(n); }
        public void Clear() { if (tree != null) tree.ClearSelection(); else list.Clear(); }
        public void CopyTo(Array array, int index) { ((ICollection)list).CopyTo(array, index); }
        public void SortByPosition() { list.Sort((a, b) => Position(a).CompareTo(Position(b))); }
        static string Position(UltraTreeNode n) { var s = ""; for (TreeNode t = n; t != null; t = t.Parent) s = t.Index.ToString("D6") + "." + s; return s; }
        public NodeEnumerator GetEnumerator() { return new NodeEnumerator(list.ToList()); }
        public UltraTreeNode[] All { get { return list.ToArray(); } }
    }

    public class UltraTreeColumnSettings
    {
        public AutoFitColumns AutoFitColumns { get; set; }
        public DefaultableBoolean CellWrapText { get; set; }
    }

    /// <summary>Tree on WinForms' TreeView with keyed nodes and multi-selection.</summary>
    public class UltraTree : TreeView, ISupportInitialize, IMessageFilter
    {
        readonly SelectedNodesCollection selected;
        readonly Dictionary<object, string> imageKeys = new Dictionary<object, string>();
        readonly TreeNodesCollection nodes;
        bool inSelect, inRemove;
        public UltraTree() { selected = new SelectedNodesCollection(this); nodes = new TreeNodesCollection(base.Nodes, null, this); HideSelection = false; FullRowSelect = false; }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public new TreeNodesCollection Nodes { get { return nodes; } }
        public SelectedNodesCollection SelectedNodes { get { return selected; } }
        public Override Override { get; set; } = new Override();
        public AppearancesCollection Appearances { get; } = new AppearancesCollection();
        public Appearance Appearance { get; set; } = new Appearance();
        public UltraTreeColumnSettings ColumnSettings { get; } = new UltraTreeColumnSettings();
        public IUIElementDrawFilter DrawFilter { get; set; }
        public bool UseAppStyling { get; set; }
        public UltraTreeNode ActiveNode
        {
            get { return base.SelectedNode as UltraTreeNode; }
            set { base.SelectedNode = value; }
        }
        public new UltraTreeNode TopNode { get { return base.TopNode as UltraTreeNode; } set { base.TopNode = value; } }
        public UltraTreeNode GetNodeByKey(string key)
        {
            if (string.IsNullOrEmpty(key)) return null;
            var found = base.Nodes.Find(key, true);
            return found.Length > 0 ? found[0] as UltraTreeNode : null;
        }
        public UltraTreeNode GetNodeFromPoint(Point p) { return GetNodeAt(p) as UltraTreeNode; }
        public UltraTreeNode GetNodeFromPoint(int x, int y) { return GetNodeAt(x, y) as UltraTreeNode; }
        public void RefreshSort() { Sort(); }
        public void PerformAction(UltraTreeAction action, bool shift, bool ctrl)
        {
            var n = ActiveNode;
            switch (action)
            {
                case UltraTreeAction.ToggleExpansion: n?.Toggle(); break;
                case UltraTreeAction.ExpandNode: n?.Expand(); break;
                case UltraTreeAction.CollapseNode: n?.Collapse(); break;
                case UltraTreeAction.SelectNode: if (n != null) SelectNode(n, !ctrl); break;
                case UltraTreeAction.NextNode: var nx = n?.NextVisibleNode as UltraTreeNode; if (nx != null) SelectNode(nx, true); break;
                case UltraTreeAction.PrevNode: var pv = n?.PrevVisibleNode as UltraTreeNode; if (pv != null) SelectNode(pv, true); break;
                case UltraTreeAction.FirstNode: if (base.Nodes.Count > 0) SelectNode(base.Nodes[0] as UltraTreeNode, true); break;
            }
        }
        /// <summary>Key of the tree's image list holding this image (added on first use).</summary>
        internal string ImageKeyFor(object img)
        {
            if (img is string s) return s;
            if (img is int i) { if (ImageList != null && i >= 0 && i < ImageList.Images.Count) return ImageList.Images.Keys[i]; return null; }
            var image = img as Image;
            if (image == null) return null;
            string key;
            if (imageKeys.TryGetValue(image, out key)) return key;
            if (ImageList == null) ImageList = new ImageList { ColorDepth = ColorDepth.Depth32Bit };
            key = "img" + imageKeys.Count;
            ImageList.Images.Add(key, image);
            imageKeys[image] = key;
            return key;
        }

        // ---- multi-selection ----
        void Paint(UltraTreeNode n, bool on)
        {
            n.BackColor = on ? SystemColors.Highlight : Color.Empty;
            n.ForeColor = on ? SystemColors.HighlightText : (n.Override.NodeAppearance.ForeColor.IsEmpty ? Color.Empty : n.Override.NodeAppearance.ForeColor);
        }
        internal void SelectNode(UltraTreeNode n, bool clearOthers)
        {
            if (n == null) return;
            var newSel = new SelectedNodesCollection();
            if (!clearOthers) newSel.list.AddRange(selected.list);
            if (!newSel.list.Contains(n)) newSel.list.Add(n);
            var b = new BeforeSelectEventArgs(newSel);
            BeforeSelect?.Invoke(this, b);
            if (b.Cancel) return;
            if (clearOthers) foreach (var o in selected.list.ToList()) if (o != n) { selected.list.Remove(o); Paint(o, false); }
            if (!selected.list.Contains(n)) { selected.list.Add(n); Paint(n, true); }
            inSelect = true;
            try { if (base.SelectedNode != n) base.SelectedNode = n; } finally { inSelect = false; }
            AfterSelect?.Invoke(this, new SelectEventArgs(selected));
        }
        internal void UnselectNode(UltraTreeNode n)
        {
            if (!selected.list.Remove(n)) return;
            Paint(n, false);
            AfterSelect?.Invoke(this, new SelectEventArgs(selected));
        }
        internal void ClearSelection()
        {
            if (selected.list.Count == 0) return;
            foreach (var o in selected.list) Paint(o, false);
            selected.list.Clear();
        }
        static readonly System.Reflection.FieldInfo editNode = typeof(TreeView).GetField("edit_node", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
        static readonly System.Reflection.MethodInfo cancelEdit = typeof(TreeView).GetMethod("CancelEdit", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
        /// <summary>Removes nodes with no selection of the others (TreeView's own moves on from a removed selected node); a label edit ends with its node,
        /// cancelled (TreeView's kept its box drawn over the tree, and ended the edit on the removed node at the next click).</summary>
        internal void RemoveNodes(Action remove)
        {
            inRemove = true;
            try { remove(); } finally { inRemove = false; }
            foreach (var o in selected.list.Where(o => o.TreeView != this).ToList()) { selected.list.Remove(o); Paint(o, false); }
            if (editNode.GetValue(this) is TreeNode e && e.TreeView != this) cancelEdit.Invoke(this, new object[] { null });
        }
        protected override void OnBeforeSelect(TreeViewCancelEventArgs e)
        {
            base.OnBeforeSelect(e);
            if (inSelect || inRemove) return;
            // the tree's own selection: a click with Ctrl adds the node to the selection
            e.Cancel = true;
            var n = e.Node as UltraTreeNode;
            if (n == null) return;
            bool ctrl = (ModifierKeys & Keys.Control) != 0 && Override.SelectionType == SelectType.Extended;
            if (ctrl && selected.Contains(n)) UnselectNode(n); else SelectNode(n, !ctrl);
        }
        protected override void OnNodeMouseClick(TreeNodeMouseClickEventArgs e)
        {
            base.OnNodeMouseClick(e);
            if (e.Button == MouseButtons.Left && e.Node == base.SelectedNode && e.Node is UltraTreeNode n && !selected.Contains(n)) SelectNode(n, (ModifierKeys & Keys.Control) == 0);
        }
        /// <summary>A press gives the tree the keyboard: after a message box opened from it (the Delete key's question) Mono left the tree the active
        /// control with no focus, and the click set none (Delete, Up and Down then reached it no more).</summary>
        protected override void OnMouseDown(MouseEventArgs e) { if (!ContainsFocus) Focus(); base.OnMouseDown(e); }
        /// <summary>A press that ends a label edit (on another node, a tab, a grid, a box) acts once, as the real tree's does: Mono's EndEdit handles the
        /// messages waiting (DoEvents) as the press takes the focus, among them the press's own release, before the control pressed took the mouse (the
        /// edited node stayed the active one, and the control kept the mouse, taking the next click); that release is handed on after the press.
        /// The control pressed keeps the keyboard: EndEdit gives it to the tree as it hides the box, after the press gave it to the control (a combo box's list
        /// opened, but Down and Return went to the tree, moving the outline, and the list stayed open, taking the next click); the tree hands it back.</summary>
        bool IMessageFilter.PreFilterMessage(ref Message m) { if (m.Msg == 0x202 && EndingEditBox != null) { release = m; return true; } return false; }
        protected override void WndProc(ref Message m) { if (m.Msg == 7 && EndingEditBox is TextBox b && FromHandle(m.WParam) is Control c && c != b) BeginInvoke((Action)(() => { if (ContainsFocus) c.Focus(); })); base.WndProc(ref m); }
        /// <summary>The label edit's box while Mono's EndEdit runs (its node still set, the box hidden), else null.</summary>
        TextBox EndingEditBox => editNode.GetValue(this) != null && editBox.GetValue(this) is TextBox b && !b.Visible ? b : null;
        Message? release;
        static readonly System.Reflection.MethodInfo wndProc = typeof(Control).GetMethod("WndProc", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
        /// <summary>The Delete key raises BeforeDelete. The tree then takes the keyboard back: Mono gives it to no control as the question (BeforeDelete's
        /// box) closes, where Windows gives it back to the control that had it, so once the box was answered by a key, Up, Down and Delete reached nothing.</summary>
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Delete && ActiveNode != null && Override.AllowDelete == DefaultableBoolean.True)
            {
                var a = new BeforeNodesDeletedEventArgs(selected.All.Length > 0 ? selected.All : new[] { ActiveNode });
                BeforeDelete?.Invoke(this, a);
                if (!ContainsFocus) Focus();
                if (!a.Cancel) foreach (var n in a.Nodes) n.Remove();
            }
        }

        // ---- wrapped text ----
        int plainHeight; bool relayout;
        /// <summary>A node's Multiline or MaxLabelWidth was set: the rows are laid out again once the code setting them is done (RefreshEntireTree sets every node's).</summary>
        internal void Relayout() { if (relayout) return; relayout = true; if (IsHandleCreated) BeginInvoke((Action)LayOutRows); }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); Application.AddMessageFilter(this); if (relayout) LayOutRows(); }
        protected override void OnHandleDestroyed(EventArgs e) { Application.RemoveMessageFilter(this); base.OnHandleDestroyed(e); }
        static IEnumerable<UltraTreeNode> AllNodes(TreeNodeCollection nodes) { foreach (TreeNode n in nodes) { if (n is UltraTreeNode u) yield return u; foreach (var c in AllNodes(n.Nodes)) yield return c; } }
        static readonly System.Reflection.MethodInfo updateScrollBars = typeof(TreeView).GetMethod("UpdateScrollBars", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
        /// <summary>While a node wraps, the tree draws the nodes' text itself, and its rows (TreeView's rows are of one height) take the height of the tallest wrapped text;
        /// its scroll bar is set anew for them (Mono's ItemHeight only repaints: no bar showed for rows past the view, and Down selected nodes there unseen).</summary>
        void LayOutRows()
        {
            relayout = false;
            if (IsDisposed) return;
            if (plainHeight == 0) plainHeight = ItemHeight;
            int h = AllNodes(base.Nodes).Where(n => n.Wraps).Select(n => TextRenderer.MeasureText(n.Text, n.NodeFont ?? Font, new Size(n.WrapWidth, int.MaxValue), TextFormatFlags.WordBreak).Height + 2).DefaultIfEmpty(0).Max();
            var mode = h > 0 ? TreeViewDrawMode.OwnerDrawText : TreeViewDrawMode.Normal;
            if (DrawMode != mode) DrawMode = mode;
            if (ItemHeight != Math.Max(plainHeight, h)) { ItemHeight = Math.Max(plainHeight, h); updateScrollBars.Invoke(this, new object[] { false }); }
        }
        protected override void OnDrawNode(DrawTreeNodeEventArgs e)
        {
            base.OnDrawNode(e);
            var n = e.Node as UltraTreeNode;
            if (n == null) return;
            var r = n.Wraps ? new Rectangle(n.Bounds.X, e.Bounds.Y, n.WrapWidth, e.Bounds.Height) : e.Bounds;
            using (var b = new SolidBrush(n.BackColor.IsEmpty ? BackColor : n.BackColor)) e.Graphics.FillRectangle(b, r);
            TextRenderer.DrawText(e.Graphics, n.Text, n.NodeFont ?? Font, r, n.ForeColor.IsEmpty ? ForeColor : n.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.NoPrefix | (n.Wraps ? TextFormatFlags.WordBreak : TextFormatFlags.SingleLine));
        }

        // ---- events with the Infragistics argument types ----
        public new event AfterNodeSelectEventHandler AfterSelect;
        public new event BeforeNodeSelectEventHandler BeforeSelect;
        public new event AfterNodeChangedEventHandler AfterExpand;
        public new event AfterNodeChangedEventHandler AfterCollapse;
        public new event AfterNodeChangedEventHandler AfterLabelEdit;
        public new event BeforeNodeChangedEventHandler BeforeLabelEdit;
        public new event BeforeNodeChangedEventHandler BeforeExpand;
        public new event BeforeNodeChangedEventHandler BeforeCollapse;
        public event BeforeNodesDeletedEventHandler BeforeDelete;
        public event AfterNodeChangedEventHandler AfterActivate;
        protected override void OnAfterSelect(TreeViewEventArgs e) { base.OnAfterSelect(e); if (!inRemove && e.Node is UltraTreeNode n) AfterActivate?.Invoke(this, new NodeEventArgs(n)); }
        protected override void OnAfterExpand(TreeViewEventArgs e) { base.OnAfterExpand(e); if (e.Node is UltraTreeNode n) AfterExpand?.Invoke(this, new NodeEventArgs(n)); }
        protected override void OnAfterCollapse(TreeViewEventArgs e) { base.OnAfterCollapse(e); if (e.Node is UltraTreeNode n) AfterCollapse?.Invoke(this, new NodeEventArgs(n)); }
        protected override void OnBeforeExpand(TreeViewCancelEventArgs e) { base.OnBeforeExpand(e); if (e.Node is UltraTreeNode n) { var a = new CancelableNodeEventArgs(n); BeforeExpand?.Invoke(this, a); e.Cancel = a.Cancel; } }
        protected override void OnBeforeCollapse(TreeViewCancelEventArgs e) { base.OnBeforeCollapse(e); if (e.Node is UltraTreeNode n) { var a = new CancelableNodeEventArgs(n); BeforeCollapse?.Invoke(this, a); e.Cancel = a.Cancel; } }
        static readonly System.Reflection.FieldInfo editBox = typeof(TreeView).GetField("edit_text_box", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
        /// <summary>The edit box takes the node's text as it stands after BeforeLabelEdit, as the real tree's editor does (Mono's BeginEdit fills its box before
        /// it raises the event: the outline number that the wizard's handler takes off the node stayed in the box, and was stored with the title).</summary>
        protected override void OnBeforeLabelEdit(NodeLabelEditEventArgs e) { base.OnBeforeLabelEdit(e); if (e.Node is UltraTreeNode n) { var a = new CancelableNodeEventArgs(n); BeforeLabelEdit?.Invoke(this, a); e.CancelEdit = a.Cancel; if (!a.Cancel && editBox.GetValue(this) is TextBox b && b.Text != n.Text) { b.Text = n.Text; b.SelectAll(); } } }
        static readonly System.Reflection.MethodInfo setLabel = typeof(NodeLabelEditEventArgs).GetMethod("SetLabel", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic);
        /// <summary>AfterLabelEdit is raised with the label as the node's text, and the node keeps the text its handlers leave (Mono's EndEdit set the
        /// label again after it: the number that the Minutes Maker's handler puts back before the title was lost).</summary>
        protected override void OnAfterLabelEdit(NodeLabelEditEventArgs e)
        {
            base.OnAfterLabelEdit(e);
            if (e.Node is UltraTreeNode n && !e.CancelEdit && e.Label != null) { n.Text = e.Label; AfterLabelEdit?.Invoke(this, new NodeEventArgs(n)); setLabel.Invoke(e, new object[] { n.Text }); }
            if (release is Message r) { release = null; BeginInvoke((Action)(() => { if (FromHandle(r.HWnd) is Control c) wndProc.Invoke(c, new object[] { r }); })); }
        }
    }
}
