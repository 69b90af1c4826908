// Stand-in for the third-party Infragistics WinForms library (Infragistics.Win.UltraWinEditors):
// the text and combo editors host a WinForms TextBox/ComboBox, hold a Value and raise ValueChanged, and are
// Focused (as a Control too) while the hosted box has the focus;
// editor buttons sit at the right edge and raise EditorButtonClick.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{

    public class EditorButtonEventArgs : EventArgs
    {
        public EditorButtonEventArgs(EditorButtonBase button, object context) { Button = button; Context = context; }
        public EditorButtonBase Button { get; }
        public object Context { get; }
    }
    public delegate void EditorButtonEventHandler(object sender, EditorButtonEventArgs e);

    public class BeforeEditorButtonDropDownEventArgs : CancelEventArgs
    {
        public BeforeEditorButtonDropDownEventArgs(DropDownEditorButton button, object context) { Button = button; Context = context; }
        public DropDownEditorButton Button { get; }
        public object Context { get; }
    }
    public delegate void BeforeEditorButtonDropDownEventHandler(object sender, BeforeEditorButtonDropDownEventArgs e);

    /// <summary>A button at the edge of an editor.</summary>
    public abstract class EditorButtonBase
    {
        Appearance appearance;
        internal TextEditorControlBase Owner;
        internal Button UI;
        bool visible = true;
        protected EditorButtonBase() { }
        protected EditorButtonBase(string key) { Key = key; }
        public string Key { get; set; }
        public object Tag { get; set; }
        /// <summary>
        /// Enabled is only stored here: the button keeps its normal look, and a click still reaches
        /// PerformClick. Infragistics shows a disabled editor button as disabled and ignores clicks
        /// on it.
        /// </summary>
        public bool Enabled { get; set; } = true;
        public bool Visible { get { return visible; } set { visible = value; if (UI != null) UI.Visible = value; Owner?.LayoutButtons(); } }
        public int Width { get; set; }
        /// <summary>
        /// ButtonStyle is stored but never applied here, so every button is a borderless flat
        /// WinForms Button whatever style is set. Infragistics draws the button in the chosen
        /// style.
        /// </summary>
        public UIElementButtonStyle ButtonStyle { get; set; }
        public Appearance Appearance
        {
            get { if (appearance == null) { appearance = new Appearance(); appearance.Changed += (s, e) => Refresh(); } return appearance; }
            set { appearance = value; if (value != null) value.Changed += (s, e) => Refresh(); Refresh(); }
        }
        internal virtual void Refresh()
        {
            if (UI == null || appearance == null) return;
            var img = appearance.Image as Image;
            if (img != null) UI.Image = img;
        }
        internal abstract void PerformClick();
    }

    /// <summary>Plain editor button that raises Click (and the editor's EditorButtonClick).</summary>
    public class EditorButton : EditorButtonBase
    {
        string text;
        public EditorButton() { }
        public EditorButton(string key) : base(key) { }
        public string Text { get { return text; } set { text = value; if (UI != null) UI.Text = value; } }
        public event EditorButtonEventHandler Click;
        internal override void PerformClick()
        {
            var e = new EditorButtonEventArgs(this, Owner);
            Click?.Invoke(this, e);
            Owner?.RaiseEditorButtonClick(e);
        }
    }

    /// <summary>Button that drops down a control under the editor.</summary>
    public class DropDownEditorButton : EditorButtonBase
    {
        ToolStripDropDown dropDown;
        public DropDownEditorButton() { }
        public DropDownEditorButton(string key) : base(key) { }
        public Control Control { get; set; }
        public bool IsDroppedDown { get { return dropDown != null && dropDown.Visible; } }
        public event EventHandler AfterCloseUp;
        public event EventHandler AfterDropDown;
        internal override void PerformClick() { if (IsDroppedDown) CloseUp(); else DropDown(); }
        public void DropDown()
        {
            if (Control == null || Owner == null) return;
            var e = new BeforeEditorButtonDropDownEventArgs(this, Owner);
            Owner.RaiseBeforeDropDown(e);
            if (e.Cancel) return;
            if (dropDown == null)
            {
                dropDown = new ToolStripDropDown { Padding = Padding.Empty, AutoSize = true };
                dropDown.Items.Add(Infragistics.Win.UltraWinToolbars.ToolBase.NoFinalizer(new ToolStripControlHost(Control) { Padding = Padding.Empty, Margin = Padding.Empty, AutoSize = false, Size = Control.Size }));
                dropDown.Closed += (s, a) => AfterCloseUp?.Invoke(this, EventArgs.Empty);
            }
            dropDown.Show(Owner, new Point(0, Owner.Height));
            AfterDropDown?.Invoke(this, EventArgs.Empty);
        }
        public void CloseUp() { dropDown?.Close(); }
    }

    /// <summary>The buttons at one edge of an editor.</summary>
    public class EditorButtonsCollection : IEnumerable
    {
        readonly List<EditorButtonBase> list = new List<EditorButtonBase>();
        readonly TextEditorControlBase owner;
        internal EditorButtonsCollection(TextEditorControlBase owner) { this.owner = owner; }
        public int Count { get { return list.Count; } }
        public EditorButtonBase this[int index] { get { return list[index]; } }
        public EditorButtonBase this[string key] { get { return list.Find(b => b.Key == key); } }
        public bool Exists(string key) { return list.Exists(b => b.Key == key); }
        public EditorButtonBase Add(EditorButtonBase b) { list.Add(b); owner.AttachButton(b); return b; }
        public EditorButton Add(string key, string text) { var b = new EditorButton(key) { Text = text }; Add(b); return b; }
        public void Remove(EditorButtonBase b) { list.Remove(b); owner.DetachButton(b); }
        public void Clear() { foreach (var b in list.ToArray()) Remove(b); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    /// <summary>Base of the editors: a host control around a WinForms editor, holding a Value.</summary>
    public abstract class TextEditorControlBase : UserControl, ISupportInitialize
    {
        Appearance appearance, nullTextAppearance;
        internal readonly EditorButtonsCollection buttonsRight, buttonsLeft;
        int updating; bool initializing;
        protected TextEditorControlBase()
        {
            buttonsRight = new EditorButtonsCollection(this);
            buttonsLeft = new EditorButtonsCollection(this);
            BackColor = SystemColors.Window;
        }
        /// <summary>The WinForms control doing the editing.</summary>
        protected abstract Control InnerControl { get; }
        protected void HookEditor(Control c)
        {
            c.Dock = DockStyle.Fill;
            Controls.Add(c);
            c.KeyDown += (s, e) => OnKeyDown(e);
            c.KeyPress += (s, e) => OnKeyPress(e);
            c.KeyUp += (s, e) => OnKeyUp(e);
            c.Click += (s, e) => OnClick(e);
            c.DoubleClick += (s, e) => OnDoubleClick(e);
            c.MouseDown += (s, e) => OnMouseDown(e);
            c.MouseUp += (s, e) => OnMouseUp(e);
            c.GotFocus += (s, e) => OnAfterEnterEditMode(EventArgs.Empty);
            c.LostFocus += (s, e) => OnAfterExitEditMode(EventArgs.Empty);
        }
        public virtual void BeginInit() { initializing = true; }
        public virtual void EndInit() { initializing = false; OnEndInit(); }
        protected virtual void OnEndInit() { }
        protected bool IsInitializing { get { return initializing; } }

        public abstract object Value { get; set; }
        public event EventHandler ValueChanged;
        protected virtual void OnValueChanged(EventArgs args) { ValueChanged?.Invoke(this, args); }

        public event EditorButtonEventHandler EditorButtonClick;
        public event BeforeEditorButtonDropDownEventHandler BeforeEditorButtonDropDown;
        protected virtual void OnEditorButtonClick(EditorButtonEventArgs e) { EditorButtonClick?.Invoke(this, e); }
        protected virtual void OnBeforeEditorButtonDropDown(BeforeEditorButtonDropDownEventArgs e) { BeforeEditorButtonDropDown?.Invoke(this, e); }
        internal void RaiseEditorButtonClick(EditorButtonEventArgs e) { OnEditorButtonClick(e); }
        internal void RaiseBeforeDropDown(BeforeEditorButtonDropDownEventArgs e) { OnBeforeEditorButtonDropDown(e); }

        public event EventHandler AfterEnterEditMode;
        public event EventHandler AfterExitEditMode;
        protected virtual void OnAfterEnterEditMode(EventArgs e) { AfterEnterEditMode?.Invoke(this, e); }
        protected virtual void OnAfterExitEditMode(EventArgs e) { AfterExitEditMode?.Invoke(this, e); }

        public EditorButtonsCollection ButtonsRight { get { return buttonsRight; } }
        internal void AttachButton(EditorButtonBase b)
        {
            b.Owner = this;
            var btn = new Button { Width = b.Width > 0 ? b.Width : 20, Dock = buttonsLeft.Exists(b.Key) && !buttonsRight.Exists(b.Key) ? DockStyle.Left : DockStyle.Right, TabStop = false, FlatStyle = FlatStyle.Flat, Visible = b.Visible };
            btn.FlatAppearance.BorderSize = 0;
            if (b is EditorButton eb) btn.Text = eb.Text;
            else if (b is DropDownEditorButton) btn.Text = "\u25BE";
            btn.Click += (s, e) => b.PerformClick();
            b.UI = btn;
            b.Refresh();
            Controls.Add(btn);
            btn.SendToBack();
            LayoutButtons();
        }
        internal void DetachButton(EditorButtonBase b) { if (b.UI != null) { Controls.Remove(b.UI); b.UI.Dispose(); b.UI = null; } b.Owner = null; }
        internal void LayoutButtons() { PerformLayout(); }

        public Appearance Appearance
        {
            get { if (appearance == null) Appearance = new Appearance(); return appearance; }
            set { appearance = value; if (value != null) { value.Changed += (s, e) => ApplyAppearance(); ApplyAppearance(); } }
        }
        void ApplyAppearance()
        {
            if (appearance == null) return;
            appearance.ApplyTo(InnerControl);
            if (!appearance.BackColor.IsEmpty) BackColor = appearance.BackColor;
            if (InnerControl is TextBox t) t.TextAlign = appearance.TextHAlign == HAlign.Right ? HorizontalAlignment.Right : appearance.TextHAlign == HAlign.Center ? HorizontalAlignment.Center : HorizontalAlignment.Left;
        }
        public Appearance NullTextAppearance { get { return nullTextAppearance ?? (nullTextAppearance = new Appearance()); } set { nullTextAppearance = value; } }
        // WinForms' text and combo boxes can't be transparent: a see-through colour leaves the inner control as it is
        public override Color BackColor { get { return base.BackColor; } set { base.BackColor = value; if (InnerControl != null && value.A == 255) InnerControl.BackColor = value; } }
        public override Color ForeColor { get { return base.ForeColor; } set { base.ForeColor = value; if (InnerControl != null) InnerControl.ForeColor = value; } }
        /// <summary>
        /// NullText and NullTextAppearance are only stored here, so an editor with no value shows
        /// an empty box. Infragistics shows NullText while the editor holds no value and is not
        /// being edited.
        /// </summary>
        public string NullText { get; set; }
        public bool Nullable { get; set; } = true;
        /// <summary>
        /// DisplayStyle, UseOsThemes and UseAppStyling are kept only for callers to read back, and
        /// none of them changes the drawing here. In Infragistics they choose the display style,
        /// the operating-system theming and application styling.
        /// </summary>
        public EmbeddableElementDisplayStyle DisplayStyle { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool UseAppStyling { get; set; }
        public bool IsInEditMode { get { return InnerControl != null && InnerControl.Focused; } }
        public virtual bool ReadOnly { get; set; }
        public void BeginUpdate() { updating++; SuspendLayout(); }
        public void EndUpdate() { if (updating > 0) updating--; ResumeLayout(); }
        /// <summary>
        /// The invalidate flag is ignored here and layout resumes either way. In Infragistics it
        /// tells whether the control is invalidated when updating ends.
        /// </summary>
        public void EndUpdate(bool invalidate) { EndUpdate(); }
        protected bool IsUpdating { get { return updating > 0; } }
        /// <summary>Moves the focus to the next (or previous) control in tab order.</summary>
        protected void SetFocusToNextControl(bool forward) { var f = FindForm(); f?.SelectNextControl(this, forward, true, true, true); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); InnerControl?.Focus(); }
        public new bool Focus() { return InnerControl != null && InnerControl.CanFocus ? InnerControl.Focus() : base.Focus(); }
        public override bool Focused { get { return base.Focused || (InnerControl != null && InnerControl.Focused); } }
        public override string Text { get { return InnerControl == null ? base.Text : InnerControl.Text; } set { if (InnerControl != null) InnerControl.Text = value ?? ""; else base.Text = value; } }
    }

    /// <summary>Text editor: a TextBox with Value, MaxLength, buttons, null text.</summary>
    public class UltraTextEditor : TextEditorControlBase
    {
        readonly EditorWithText editor;
        readonly TextBox textBox;
        object lastValue; // the value of the empty text box it starts with
        public UltraTextEditor()
        {
            editor = CreateEditorWithText() ?? new EditorWithText();
            textBox = editor.TextBox;
            textBox.BorderStyle = BorderStyle.Fixed3D;
            Height = textBox.PreferredHeight;
            HookEditor(textBox);
            textBox.TextChanged += (s, e) => { OnTextChanged(e); RaiseValueChangedIfNew(); };
            textBox.Validating += (s, e) => { };
        }
        protected virtual EditorWithText CreateEditorWithText() { return new EditorWithText(); }
        protected virtual EditorWithText CreateEditorWithText(EmbeddableEditorOwnerBase owner) { return new EditorWithText(owner); }
        protected override Control InnerControl { get { return textBox; } }
        public EditorWithText Editor { get { return editor; } }
        void RaiseValueChangedIfNew()
        {
            var v = Value;
            if (Equals(v, lastValue)) return;
            lastValue = v;
            OnValueChanged(EventArgs.Empty);
        }
        /// <summary>The text, or Nothing when empty and nullable.</summary>
        public override object Value
        {
            get { return textBox == null || textBox.Text.Length == 0 && Nullable ? null : textBox.Text; }
            set { textBox.Text = value == null || value is DBNull ? "" : Convert.ToString(value); RaiseValueChangedIfNew(); }
        }
        public override string Text { get { return textBox == null ? base.Text : textBox.Text; } set { if (textBox == null) base.Text = value; else textBox.Text = value ?? ""; } }
        /// <summary>
        /// A length of 0 or less becomes the TextBox default of 32767 characters, so input stays
        /// capped. Infragistics treats a MaxLength of 0 as no limit.
        /// </summary>
        public int MaxLength { get { return textBox.MaxLength; } set { textBox.MaxLength = value <= 0 ? 32767 : value; } }
        public override bool ReadOnly { get { return textBox.ReadOnly; } set { textBox.ReadOnly = value; } }
        public bool Multiline { get { return textBox.Multiline; } set { textBox.Multiline = value; } }
        public bool AcceptsReturn { get { return textBox.AcceptsReturn; } set { textBox.AcceptsReturn = value; } }
        public bool AcceptsTab { get { return textBox.AcceptsTab; } set { textBox.AcceptsTab = value; } }
        public ScrollBars Scrollbars { get { return textBox.ScrollBars; } set { textBox.ScrollBars = value; } }
        public char PasswordChar { get { return textBox.PasswordChar; } set { textBox.PasswordChar = value; } }
        public System.Windows.Forms.CharacterCasing CharacterCasing { get { return textBox.CharacterCasing; } set { textBox.CharacterCasing = value; } }
        public bool HideSelection { get { return textBox.HideSelection; } set { textBox.HideSelection = value; } }
        public int SelectionStart { get { return textBox.SelectionStart; } set { textBox.SelectionStart = value; } }
        public int SelectionLength { get { return textBox.SelectionLength; } set { textBox.SelectionLength = value; } }
        public string SelectedText { get { return textBox.SelectedText; } set { textBox.SelectedText = value; } }
        public int TextLength { get { return textBox.TextLength; } }
        public bool WordWrap { get { return textBox.WordWrap; } set { textBox.WordWrap = value; } }
        public void SelectAll() { textBox.SelectAll(); }
        public void Clear() { textBox.Clear(); }
        public void Copy() { textBox.Copy(); }
        public void Cut() { textBox.Cut(); }
        public void Paste() { textBox.Paste(); }
        public void Undo() { textBox.Undo(); }
        public void ScrollToCaret() { textBox.ScrollToCaret(); }
        public new BorderStyle BorderStyle { get { return textBox.BorderStyle; } set { textBox.BorderStyle = value; } }
    }

    /// <summary>Combo editor: a ComboBox over a value list (DataValue/DisplayText).</summary>
    public class UltraComboEditor : TextEditorControlBase
    {
        readonly ComboBox combo = new ComboBox { IntegralHeight = false };
        readonly ValueList list = new ValueList();
        object lastValue; bool syncing, typing, typed;
        public UltraComboEditor()
        {
            Height = combo.PreferredHeight;
            HookEditor(combo);
            list.ValueListItems.ListChanged += (s, e) => Reload();
            combo.SelectedIndexChanged += (s, e) => { if (!syncing) { OnSelectionChanged(EventArgs.Empty); RaiseValueChangedIfNew(); } };
            // A character typed with auto-complete on changes the text once the combo has appended the item it begins: Mono's combo
            // raises TextChanged for the typed text alone first, and appends to the text as that left it (a value picked then, its whole text selected, took the letter)
            combo.KeyPress += (s, e) =>
            {
                // Mono's combo leaves its item at any key pressed in its text, unseen, also at one that changes no text (Escape):
                // the item the text names is picked again
                if (char.IsControl(e.KeyChar) && IsHandleCreated) BeginInvoke((Action)(() => { if (!IsDisposed) SelectItemOfText(); }));
                if (typing || char.IsControl(e.KeyChar) || combo.AutoCompleteMode == System.Windows.Forms.AutoCompleteMode.None || !IsHandleCreated) return;
                typing = true;
                BeginInvoke((Action)(() => { typing = false; if (typed && !IsDisposed) TextChangedNow(EventArgs.Empty); typed = false; }));
            };
            combo.TextChanged += (s, e) => { if (typing) typed = true; else TextChangedNow(e); };
            // The CancelEventArgs handed to BeforeDropDown is discarded, so setting Cancel does
            // not keep the list closed here. In Infragistics, cancelling BeforeDropDown stops the
            // list from dropping down.
            combo.DropDown += (s, e) => { var a = new CancelEventArgs(); OnBeforeDropDown(a); };
            combo.DropDownClosed += (s, e) => OnAfterCloseUp(EventArgs.Empty);
        }
        protected override Control InnerControl { get { return combo; } }
        void Reload()
        {
            syncing = true;
            try
            {
                var sel = combo.SelectedItem;
                combo.BeginUpdate();
                combo.Items.Clear();
                foreach (ValueListItem i in list.ValueListItems) combo.Items.Add(i);
                if (sel != null) combo.SelectedIndex = combo.Items.IndexOf(sel);
                // a list filled anew (new items of the same values) keeps the item its text names, as the editor keeps its value
                if (combo.SelectedIndex < 0 && combo.DropDownStyle != ComboBoxStyle.DropDownList && FindStringExact(combo.Text) >= 0) combo.SelectedIndex = FindStringExact(combo.Text);
                combo.EndUpdate();
            }
            finally { syncing = false; }
        }
        void TextChangedNow(EventArgs e) { if (!syncing) SelectItemOfText(); OnTextChanged(e); if (!syncing) RaiseValueChangedIfNew(); }
        /// <summary>
        /// Text typed (or set) in the edit portion picks the item it names, and no item where it names none, so the
        /// value follows the text (Mono's combo keeps the item picked before: a typed format read as the empty
        /// item's value, a typed policy as its text).
        /// </summary>
        void SelectItemOfText()
        {
            var sel = combo.SelectedItem as ValueListItem;
            if (combo.DropDownStyle == ComboBoxStyle.DropDownList || (sel != null && string.Equals(sel.DisplayText ?? "", combo.Text, StringComparison.OrdinalIgnoreCase))) return;
            int index = FindStringExact(combo.Text);
            if (index == combo.SelectedIndex) return;
            string text = combo.Text; int start = combo.SelectionStart, length = combo.SelectionLength;
            syncing = true;
            try
            {
                combo.SelectedIndex = index;
                if (index < 0) combo.Text = text; // leaving the item clears the text
                combo.Select(start, length); // picking it selected the whole text
            }
            finally { syncing = false; }
            OnSelectionChanged(EventArgs.Empty);
        }
        void RaiseValueChangedIfNew()
        {
            var v = Value;
            if (ValueList.SameValue(v, lastValue) && (v != null || lastValue == null)) return;
            lastValue = v;
            OnValueChanged(EventArgs.Empty);
        }
        /// <summary>The selected item's DataValue, or the typed text where nothing is selected.</summary>
        public override object Value
        {
            get
            {
                var i = SelectedItem;
                if (i != null) return i.DataValue;
                return string.IsNullOrEmpty(combo.Text) ? null : combo.Text;
            }
            set
            {
                int before = combo.SelectedIndex;
                syncing = true;
                try
                {
                    var item = value == null || value is DBNull ? null : list.FindByDataValue(value);
                    if (item != null) combo.SelectedIndex = combo.Items.IndexOf(item); // a sorted combo holds its items in another order than the list
                    else
                    {
                        combo.SelectedIndex = -1;
                        if (combo.DropDownStyle != ComboBoxStyle.DropDownList) combo.Text = value == null || value is DBNull ? "" : Convert.ToString(value);
                    }
                }
                finally { syncing = false; }
                if (combo.SelectedIndex != before) OnSelectionChanged(EventArgs.Empty); // the item set picks it, as a click does
                RaiseValueChangedIfNew();
            }
        }
        public override string Text { get { return combo.Text; } set { combo.Text = value ?? ""; } }
        public ValueListItemsCollection Items { get { return list.ValueListItems; } }
        public ValueList ValueList { get { return list; } }
        public ValueListItem SelectedItem
        {
            get { return combo.SelectedItem as ValueListItem; }
            set { combo.SelectedIndex = value == null ? -1 : combo.Items.IndexOf(value); }
        }
        public int SelectedIndex { get { return combo.SelectedIndex; } set { combo.SelectedIndex = value < combo.Items.Count ? value : -1; } }
        public int MaxDropDownItems { get { return combo.MaxDropDownItems; } set { combo.MaxDropDownItems = Math.Max(1, Math.Min(100, value)); } }
        public int DropDownListWidth { get { return combo.DropDownWidth; } set { if (value > 0) combo.DropDownWidth = value; } }
        public int MaxLength { get { return combo.MaxLength; } set { combo.MaxLength = value; } }
        public int TextLength { get { return combo.Text.Length; } }
        /// <summary>
        /// This style is only stored here, and the combo always shows its own drop-down arrow.
        /// Infragistics shows or hides the drop-down button as this style says.
        /// </summary>
        public ButtonDisplayStyle DropDownButtonDisplayStyle { get; set; }
        ValueListSortStyle sort;
        /// <summary>
        /// Only Ascending sorts the list here, by display text through ComboBox.Sorted. Every other
        /// style leaves the items in list order, while Infragistics also sorts in descending order
        /// and by data value.
        /// </summary>
        public ValueListSortStyle SortStyle { get { return sort; } set { sort = value; combo.Sorted = value == ValueListSortStyle.Ascending; } }
        DropDownStyle ddStyle;
        public DropDownStyle DropDownStyle { get { return ddStyle; } set { ddStyle = value; combo.DropDownStyle = value == Infragistics.Win.DropDownStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown; } }
        Infragistics.Win.AutoCompleteMode acm;
        public Infragistics.Win.AutoCompleteMode AutoCompleteMode
        {
            get { return acm; }
            set
            {
                acm = value;
                combo.AutoCompleteSource = AutoCompleteSource.ListItems;
                combo.AutoCompleteMode = value == Infragistics.Win.AutoCompleteMode.Append ? System.Windows.Forms.AutoCompleteMode.Append : value == Infragistics.Win.AutoCompleteMode.Suggest ? System.Windows.Forms.AutoCompleteMode.Suggest : value == Infragistics.Win.AutoCompleteMode.SuggestAppend ? System.Windows.Forms.AutoCompleteMode.SuggestAppend : System.Windows.Forms.AutoCompleteMode.None;
            }
        }
        /// <summary>
        /// ReadOnly here disables the whole combo, so it is greyed out, takes no focus and cannot
        /// drop down. Infragistics keeps a read-only editor enabled and only blocks changes to its
        /// value.
        /// </summary>
        public override bool ReadOnly { get { return !combo.Enabled; } set { combo.Enabled = !value; } }
        public bool DroppedDown { get { return combo.DroppedDown; } set { combo.DroppedDown = value; } }
        // indexes of the combo (as SelectedIndex), whose order a sort may change
        public int FindStringExact(string text) { return ComboIndex(list.FindStringExact(text)); }
        public int FindString(string text) { return ComboIndex(list.FindString(text)); }
        int ComboIndex(int i) { return i < 0 ? -1 : combo.Items.IndexOf(list.ValueListItems[i]); }
        public void Clear() { list.ValueListItems.Clear(); Value = null; }
        public void SelectAll() { if (combo.DropDownStyle != ComboBoxStyle.DropDownList) combo.SelectAll(); }
        public int SelectionStart { get { return combo.SelectionStart; } set { combo.SelectionStart = value; } }
        public int SelectionLength { get { return combo.SelectionLength; } set { combo.SelectionLength = value; } }
        public Control EditControl { get { return combo; } }
        public event CancelEventHandler BeforeDropDown;
        public event EventHandler SelectionChanged;
        public event EventHandler AfterCloseUp;
        protected virtual void OnBeforeDropDown(CancelEventArgs e) { BeforeDropDown?.Invoke(this, e); }
        protected virtual void OnSelectionChanged(EventArgs e) { SelectionChanged?.Invoke(this, e); }
        protected virtual void OnAfterCloseUp(EventArgs e) { AfterCloseUp?.Invoke(this, e); }
        /// <summary>The text typed in the edit portion.</summary>
        protected string textValue { get { return combo.Text; } }
    }

    /// <summary>Check box with a Value and AfterCheckStateChanged.</summary>
    public class UltraCheckEditor : CheckBox, ISupportInitialize
    {
        Appearance appearance;
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public Color BackColorInternal { get { return BackColor; } set { BackColor = value; } }
        /// <summary>The check state as a value (as Value).</summary>
        public object CheckedValue { get { return Value; } set { Value = value; } }
        /// <summary>Checked as a Boolean, or Nothing when indeterminate.</summary>
        public object Value
        {
            get { return CheckState == CheckState.Indeterminate ? null : (object)Checked; }
            set { if (value == null || value is DBNull) CheckState = ThreeState ? CheckState.Indeterminate : CheckState.Unchecked; else Checked = Convert.ToBoolean(value); }
        }
        public event EventHandler AfterCheckStateChanged;
        protected override void OnCheckStateChanged(EventArgs e) { base.OnCheckStateChanged(e); AfterCheckStateChanged?.Invoke(this, e); }
        public Appearance Appearance { get { return appearance ?? (appearance = new Appearance()); } set { appearance = value; value?.ApplyTo(this); } }
        /// <summary>
        /// HotTrackAppearance is never applied here, so the check box does not change its look
        /// under the mouse as Infragistics hot tracking does.
        /// </summary>
        public Appearance HotTrackAppearance { get; set; } = new Appearance();
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool UseAppStyling { get; set; }
        public EmbeddableElementDisplayStyle DisplayStyle { get; set; }
    }

    /// <summary>Picture box with a default image and border shadow settings.</summary>
    public class UltraPictureBox : PictureBox, ISupportInitialize
    {
        Appearance appearance; object defaultImage;
        public virtual void BeginInit() { }
        public virtual void EndInit() { if (Image == null && DefaultImage is Image d) Image = d; }
        /// <summary>The image set; none while the default image shows in its place.</summary>
        public new object Image { get { return base.Image == defaultImage ? null : base.Image; } set { base.Image = value as Image ?? (DefaultImage as Image); } }
        public object DefaultImage { get { return defaultImage; } set { defaultImage = value; if (base.Image == null) base.Image = value as Image; } }
        /// <summary>
        /// The border-shadow settings are only stored, and no shadow is drawn here. Infragistics
        /// draws a shadow of this colour and depth when DrawBorderShadow is on.
        /// </summary>
        public Color BorderShadowColor { get; set; }
        public int BorderShadowDepth { get; set; }
        public bool DrawBorderShadow { get; set; }
        ScaleImage scale;
        public ScaleImage ScaleImage { get { return scale; } set { scale = value; SizeMode = value == ScaleImage.Never ? PictureBoxSizeMode.CenterImage : PictureBoxSizeMode.Zoom; } }
        public DefaultableBoolean UseFlatMode { get; set; }
        public Appearance Appearance { get { return appearance ?? (appearance = new Appearance()); } set { appearance = value; value?.ApplyTo(this); } }
        public new UIElementBorderStyle BorderStyle { get; set; }
    }

    /// <summary>Set of option (radio) buttons built from its Items.</summary>
    public class UltraOptionSet : Panel, ISupportInitialize
    {
        readonly ValueList list = new ValueList();
        readonly List<RadioButton> radios = new List<RadioButton>();
        Appearance appearance; int checkedIndex = -1; bool building;
        public UltraOptionSet()
        {
            list.ValueListItems.ListChanged += (s, e) => Build();
        }
        public virtual void BeginInit() { }
        public virtual void EndInit() { Build(); }
        public ValueListItemsCollection Items { get { return list.ValueListItems; } }
        void Build()
        {
            building = true;
            SuspendLayout();
            foreach (var r in radios) { Controls.Remove(r); r.Dispose(); }
            radios.Clear();
            for (int i = 0; i < list.ValueListItems.Count; i++)
            {
                var item = list.ValueListItems[i];
                var r = new RadioButton { Text = item.DisplayText, Tag = i, Checked = i == checkedIndex, BackColor = Color.Transparent };
                r.CheckedChanged += Radio_CheckedChanged;
                Controls.Add(r);
                radios.Add(r);
            }
            ResumeLayout();
            building = false;
        }
        /// <summary>The items in rows, ItemSpacingHorizontal apart, an item that would pass the set's width starting the next row,
        /// ItemSpacingVertical below, each row as high as a line of text (the designers size the sets so: one item a row in a narrow
        /// set, as their descriptions beside them stand, all in one in a wide one).</summary>
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            int x = 2, y = 2, h = Font.Height + 1;
            foreach (var r in radios)
            {
                int w; using (var m = new RadioButton { Text = r.Text, Font = r.Font, AutoSize = true }) w = m.PreferredSize.Width; // its circle and text
                if (x > 2 && x + TextIndentation + w > ClientSize.Width) { x = 2; y += h + ItemSpacingVertical; }
                r.Bounds = new Rectangle(x + TextIndentation, y, w, h);
                x += TextIndentation + w + ItemSpacingHorizontal;
            }
        }
        void Radio_CheckedChanged(object sender, EventArgs e)
        {
            var r = (RadioButton)sender;
            if (building || !r.Checked) return;
            CheckedIndex = (int)r.Tag;
        }
        public int CheckedIndex
        {
            get { return checkedIndex; }
            set
            {
                if (value >= list.ValueListItems.Count) value = -1;
                if (value == checkedIndex) return;
                checkedIndex = value;
                building = true;
                for (int i = 0; i < radios.Count; i++) radios[i].Checked = i == value;
                building = false;
                OnValueChanged(EventArgs.Empty);
            }
        }
        public ValueListItem CheckedItem
        {
            get { return checkedIndex >= 0 && checkedIndex < list.ValueListItems.Count ? list.ValueListItems[checkedIndex] : null; }
            set { CheckedIndex = value == null ? -1 : list.ValueListItems.IndexOf(value); }
        }
        public object Value
        {
            get { return CheckedItem?.DataValue; }
            set { var i = value == null ? null : list.FindByDataValue(value); CheckedIndex = i == null ? -1 : list.ValueListItems.IndexOf(i); }
        }
        public event EventHandler ValueChanged;
        protected virtual void OnValueChanged(EventArgs e) { ValueChanged?.Invoke(this, e); }
        public Appearance Appearance { get { return appearance ?? (appearance = new Appearance()); } set { appearance = value; value?.ApplyTo(this); } }
        public int TextIndentation { get; set; }
        public int ItemSpacingHorizontal { get; set; }
        public int ItemSpacingVertical { get; set; }
        public Color BackColorInternal { get { return BackColor; } set { BackColor = value; } }
        public new UIElementBorderStyle BorderStyle { get; set; }
        public bool UseAppStyling { get; set; }
        public EmbeddableElementDisplayStyle DisplayStyle { get; set; }
        public DefaultableBoolean UseOsThemes { get; set; }
        public override string Text { get { return CheckedItem?.DisplayText ?? ""; } set { } }
    }

    /// <summary>Font-name picker: a combo of the installed font families.</summary>
    public class UltraFontNameEditor : ComboBox, ISupportInitialize
    {
        public UltraFontNameEditor()
        {
            DropDownStyle = ComboBoxStyle.DropDownList;
            try { foreach (var f in FontFamily.Families) Items.Add(f.Name); } catch { }
            SelectedIndexChanged += (s, e) => ValueChanged?.Invoke(this, e);
        }
        public void BeginInit() { }
        public void EndInit() { }
        public event EventHandler ValueChanged;
        public object Value { get { return SelectedItem; } set { SelectedItem = value; } }
        public Appearance Appearance { get; set; } = new Appearance();
    }
}
