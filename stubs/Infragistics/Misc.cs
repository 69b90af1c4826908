// Stand-in for the third-party Infragistics WinForms library (Infragistics.Win.Misc and friends):
// each control derives from its WinForms twin and works through it.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    public enum SplitButtonDisplayStyle { Default = 0, DropDownButtonOnly, DropDownButtonOnRight, Normal }

    /// <summary>Base of the auto-sizing controls (labels).</summary>
    public abstract class AutoSizeControlBase : Label
    {
    }

    /// <summary>Label; its Appearance styles the WinForms label.</summary>
    public class UltraLabel : AutoSizeControlBase, ISupportInitialize
    {
        Appearance appearance, hotTrack;
        public UltraLabel() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { ApplyAppearance(); }
        public Appearance Appearance
        {
            get { if (appearance == null) Appearance = new Appearance(); return appearance; }
            set { appearance = value; if (value != null) value.Changed += (s, e) => ApplyAppearance(); ApplyAppearance(); }
        }
        void ApplyAppearance()
        {
            if (appearance == null) return;
            appearance.ApplyTo(this);
            var img = appearance.GetImage(ImageList);
            if (img != null) Image = img;
            TextAlign = Appearance.Align(appearance.TextHAlign, appearance.TextVAlign, TextAlign);
            if (appearance.ImageHAlign != HAlign.Default || appearance.ImageVAlign != VAlign.Default)
                ImageAlign = Appearance.Align(appearance.ImageHAlign, appearance.ImageVAlign, ImageAlign);
            AutoEllipsis = appearance.TextTrimming == TextTrimming.EllipsisCharacter || appearance.TextTrimming == TextTrimming.EllipsisWord;
        }
        /// <summary>
        /// Stored but never applied in this stub, even with UseHotTracking set; in Infragistics
        /// this appearance styles the label while the mouse is over it.
        /// </summary>
        public Appearance HotTrackAppearance { get { return hotTrack ?? (hotTrack = new Appearance()); } set { hotTrack = value; } }
        public Color BackColorInternal { get { return BackColor; } set { BackColor = value; } }
        public bool WrapText { get; set; } = true;
        public Size InnerBorderPadding { get; set; }
        /// <summary>Space between the border and the content, as Infragistics gives it: Width on the left and right, Height on the top and bottom.</summary>
        public new Size Padding { get { return new Size(base.Padding.Left, base.Padding.Top); } set { base.Padding = new Padding(value.Width, value.Height, value.Width, value.Height); } }
        public bool UseHotTracking { get; set; }
        public Size ImageSize { get; set; }
        public bool UseAppStyling { get; set; }
    }

    /// <summary>Button; its Appearance styles the WinForms button (its ImageBackground stretched over it).</summary>
    public class UltraButton : Button, ISupportInitialize
    {
        Appearance appearance, hotTrack;
        public UltraButton() { }
        public virtual void BeginInit() { }
        public virtual void EndInit() { ApplyAppearance(); }
        public Appearance Appearance
        {
            get { if (appearance == null) Appearance = new Appearance(); return appearance; }
            set { appearance = value; if (value != null) value.Changed += (s, e) => ApplyAppearance(); ApplyAppearance(); }
        }
        void ApplyAppearance()
        {
            if (appearance == null) return;
            appearance.ApplyTo(this);
            var img = appearance.GetImage(ImageList);
            if (img != null) { Image = ImageSize.IsEmpty || img.Size == ImageSize ? img : new Bitmap(img, ImageSize); }
            if (appearance.ImageBackground != null) { BackgroundImage = appearance.ImageBackground; BackgroundImageLayout = ImageLayout.Stretch; }
            TextAlign = Appearance.Align(appearance.TextHAlign, appearance.TextVAlign, TextAlign);
            if (appearance.ImageHAlign != HAlign.Default || appearance.ImageVAlign != VAlign.Default)
                ImageAlign = Appearance.Align(appearance.ImageHAlign, appearance.ImageVAlign, ImageAlign);
            if (img != null && !string.IsNullOrEmpty(Text)) TextImageRelation = TextImageRelation.ImageBeforeText;
        }
        /// <summary>Space between the border and the content, as Infragistics gives it: Width on the left and right, Height on the top and bottom.</summary>
        public new Size Padding { get { return new Size(base.Padding.Left, base.Padding.Top); } set { base.Padding = new Padding(value.Width, value.Height, value.Width, value.Height); } }
        public Color BackColorInternal { get { return BackColor; } set { BackColor = value; } }
        /// <summary>
        /// As on the label, this appearance is only stored here and never applied on hover, unlike
        /// in Infragistics.
        /// </summary>
        public Appearance HotTrackAppearance { get { return hotTrack ?? (hotTrack = new Appearance()); } set { hotTrack = value; } }
        public AppearancesCollection Appearances { get; } = new AppearancesCollection();
        UIElementButtonStyle style;
        public UIElementButtonStyle ButtonStyle
        {
            get { return style; }
            set
            {
                style = value;
                FlatStyle = value == UIElementButtonStyle.Flat || value == UIElementButtonStyle.FlatBorderless || value == UIElementButtonStyle.Borderless || value == UIElementButtonStyle.PopupSoftBorderless ? FlatStyle.Flat : FlatStyle.Standard;
                if (value == UIElementButtonStyle.FlatBorderless || value == UIElementButtonStyle.Borderless || value == UIElementButtonStyle.PopupSoftBorderless) FlatAppearance.BorderSize = 0;
            }
        }
        public DefaultableBoolean UseOsThemes { get; set; }
        public bool ShowFocusRect { get; set; } = true;
        public Size ImageSize { get; set; }
        public DefaultableBoolean UseFlatMode { get; set; }
        public bool UseHotTracking { get; set; }
        public bool ShowOutline { get; set; } = true;
        public bool UseAppStyling { get; set; }
        /// <summary>False keeps the button out of the tab order; it still clicks (a WinForms button that can't be selected takes no click).</summary>
        public bool AcceptsFocus { get { return TabStop; } set { TabStop = value; } }
        public bool WrapText { get; set; } = true;
    }

    /// <summary>Button that drops down a popup menu of a toolbars manager (PopupItemProvider/PopupItemKey).</summary>
    public class UltraDropDownButton : UltraButton
    {
        public UltraDropDownButton() { }
        public object PopupItemProvider { get; set; }
        public string PopupItemKey { get; set; }
        public object PopupItem { get; set; }
        public SplitButtonDisplayStyle Style { get; set; }
        public event EventHandler DroppingDown;
        public event EventHandler ClosedUp;
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (Style != SplitButtonDisplayStyle.Normal) DropDown();
        }
        /// <summary>Shows the popup menu below the button.</summary>
        public void DropDown()
        {
            DroppingDown?.Invoke(this, EventArgs.Empty);
            ContextMenuStrip menu = null;
            if (PopupItemProvider is Infragistics.Win.UltraWinToolbars.UltraToolbarsManager m && !string.IsNullOrEmpty(PopupItemKey))
                menu = m.BuildPopup(PopupItemKey);
            else if (PopupItem is ContextMenuStrip c) menu = c;
            if (menu == null) return;
            menu.Closed += (s, e) => ClosedUp?.Invoke(this, EventArgs.Empty);
            menu.Show(this, new Point(0, Height));
        }
        /// <summary>
        /// Empty in this stub, so a menu shown by DropDown stays open; in Infragistics CloseUp
        /// closes the dropped-down popup.
        /// </summary>
        public void CloseUp() { }
    }

    /// <summary>Panel whose children go in ClientArea (the panel itself).</summary>
    public class UltraPanel : Panel, ISupportInitialize
    {
        Appearance appearance;
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public Panel ClientArea { get { return this; } }
        UIElementBorderStyle borderStyle;
        /// <summary>The panel's border: None and Default none, Inset and Etched sunken, the others a line.</summary>
        public new UIElementBorderStyle BorderStyle
        {
            get { return borderStyle; }
            set
            {
                borderStyle = value;
                base.BorderStyle = value == UIElementBorderStyle.None || value == UIElementBorderStyle.Default ? System.Windows.Forms.BorderStyle.None
                                 : value == UIElementBorderStyle.Inset || value == UIElementBorderStyle.Etched ? System.Windows.Forms.BorderStyle.Fixed3D
                                 : System.Windows.Forms.BorderStyle.FixedSingle;
            }
        }
        public Appearance Appearance
        {
            get { if (appearance == null) Appearance = new Appearance(); return appearance; }
            set { appearance = value; if (value != null) { value.Changed += (s, e) => value.ApplyTo(this); value.ApplyTo(this); var img = value.Image as Image; if (img != null) BackgroundImage = img; } }
        }
        public bool UseAppStyling { get; set; }
    }

    /// <summary>Group box.</summary>
    public class UltraGroupBox : GroupBox, ISupportInitialize
    {
        Appearance appearance;
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
        public Color BackColorInternal { get { return BackColor; } set { BackColor = value; } }
        public bool UseMnemonic { get; set; } = true;
        /// <summary>
        /// The appearance is applied only when it is assigned. Unlike the label's and the button's
        /// Appearance, later changes to it don't reach the box, and HeaderAppearance is never
        /// applied. Infragistics restyles the box on each change.
        /// </summary>
        public Appearance Appearance { get { return appearance ?? (appearance = new Appearance()); } set { appearance = value; value?.ApplyTo(this); } }
        public Appearance HeaderAppearance { get; set; } = new Appearance();
    }

    /// <summary>Validation settings of one control.</summary>
    public class ValidationSettings
    {
        public bool IsRequired { get; set; }
        public string ValidationGroupKey { get; set; }
        public string NotificationMessage { get; set; }
        public object Condition { get; set; }
        /// <summary>
        /// Condition and ValidationTrigger are only stored. This stub checks IsRequired alone, and
        /// only when Validate is called. Infragistics also evaluates the condition and validates on
        /// the chosen trigger.
        /// </summary>
        public ValidationTrigger ValidationTrigger { get; set; }
    }

    public enum ValidationTrigger { Programmatic = 0, OnPropertyValueChanged, OnValidating, Validating = OnValidating }

    public class ValidationGroup
    {
        public ValidationGroup() { }
        public ValidationGroup(string key) { Key = key; }
        public string Key { get; set; }
    }

    public class ValidationGroupsCollection : List<ValidationGroup>
    {
        public ValidationGroup this[string key] { get { return Find(g => g.Key == key); } }
    }

    /// <summary>The result of a validation.</summary>
    public class Validation
    {
        public bool IsValid { get; internal set; } = true;
        public List<Control> Errors { get; } = new List<Control>();
    }

    /// <summary>Checks that the required controls have a value, showing errors through an ErrorProvider.</summary>
    public class UltraValidator : Component, ISupportInitialize
    {
        readonly Dictionary<Control, ValidationSettings> settings = new Dictionary<Control, ValidationSettings>();
        readonly ErrorProvider errors = new ErrorProvider();
        public UltraValidator() { }
        public UltraValidator(IContainer container) { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public int ErrorImagePadding { get { return errors.GetIconPadding(null); } set { } }
        public MessageBoxIcon MessageBoxIcon { get; set; }
        public ContainerControl ContainingControl { get; set; }
        public ValidationGroupsCollection ValidationGroups { get; } = new ValidationGroupsCollection();
        public ValidationSettings GetValidationSettings(Control c)
        {
            ValidationSettings s;
            if (!settings.TryGetValue(c, out s)) settings[c] = s = new ValidationSettings();
            return s;
        }
        public Validation Validate() { return Validate((string)null, true, true); }
        /// <summary>Validates one control.</summary>
        public Validation Validate(Control c) { return Validate(c, true, true); }
        /// <summary>
        /// showMessageBox is ignored by this overload, so no message box appears for a failing
        /// control; in Infragistics a true value shows the notification.
        /// </summary>
        public Validation Validate(Control c, bool showMessageBox, bool setFocus)
        {
            var result = new Validation();
            ValidationSettings s;
            if (c == null || !settings.TryGetValue(c, out s)) return result;
            bool bad = s.IsRequired && string.IsNullOrWhiteSpace(c.Text);
            errors.SetError(c, bad ? (s.NotificationMessage ?? "Required Field") : "");
            if (bad) { result.IsValid = false; result.Errors.Add(c); if (setFocus) c.Focus(); }
            return result;
        }
        public Validation Validate(bool showMessageBox, bool setFocus) { return Validate((string)null, showMessageBox, setFocus); }
        public Validation Validate(ValidationGroup group, bool showMessageBox, bool setFocus) { return Validate(group?.Key, showMessageBox, setFocus); }
        public Validation Validate(string groupKey, bool showMessageBox, bool setFocus)
        {
            var result = new Validation();
            foreach (var kv in settings)
            {
                if (groupKey != null && kv.Value.ValidationGroupKey != groupKey) continue;
                bool bad = kv.Value.IsRequired && string.IsNullOrWhiteSpace(kv.Key.Text);
                errors.SetError(kv.Key, bad ? (kv.Value.NotificationMessage ?? "Required Field") : "");
                if (bad) { result.IsValid = false; result.Errors.Add(kv.Key); }
            }
            if (!result.IsValid)
            {
                if (showMessageBox) MessageBox.Show(result.Errors[0].FindForm(), "Please enter a value.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon == 0 ? MessageBoxIcon.Exclamation : MessageBoxIcon);
                if (setFocus) result.Errors[0].Focus();
            }
            return result;
        }
        protected override void Dispose(bool disposing) { if (disposing) errors.Dispose(); base.Dispose(disposing); }
    }

    /// <summary>Lays the controls of its container out in a flow.</summary>
    public class UltraFlowLayoutManager : Component, ISupportInitialize
    {
        Control container;
        public UltraFlowLayoutManager() { }
        public UltraFlowLayoutManager(IContainer c) { c?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { DoLayout(); }
        public Control ContainerControl { get { return container; } set { if (container != null) container.Layout -= OnLayout; container = value; if (value != null) value.Layout += OnLayout; } }
        public Orientation Orientation { get; set; } = Orientation.Horizontal;
        public bool WrapItems { get; set; } = true;
        /// <summary>
        /// Both alignments are stored but DoLayout never reads them, so items always start at the
        /// top left; Infragistics aligns each row or column by them.
        /// </summary>
        public Layout.DefaultableFlowLayoutAlignment VerticalAlignment { get; set; }
        public Layout.DefaultableFlowLayoutAlignment HorizontalAlignment { get; set; }
        public int HorizontalGap { get; set; } = 4;
        public int VerticalGap { get; set; } = 4;
        void OnLayout(object s, LayoutEventArgs e) { DoLayout(); }
        void DoLayout()
        {
            if (container == null) return;
            int x = container.Padding.Left, y = container.Padding.Top, line = 0;
            var area = container.ClientSize;
            for (int i = container.Controls.Count - 1; i >= 0; i--)
            {
                Control c = container.Controls[i];
                if (!c.Visible) continue;
                if (Orientation == Orientation.Horizontal)
                {
                    if (WrapItems && x > container.Padding.Left && x + c.Width > area.Width) { x = container.Padding.Left; y += line + VerticalGap; line = 0; }
                    c.Location = new Point(x, y); x += c.Width + HorizontalGap; line = Math.Max(line, c.Height);
                }
                else
                {
                    if (WrapItems && y > container.Padding.Top && y + c.Height > area.Height) { y = container.Padding.Top; x += line + HorizontalGap; line = 0; }
                    c.Location = new Point(x, y); y += c.Height + VerticalGap; line = Math.Max(line, c.Width);
                }
            }
        }
    }

    /// <summary>Keeps each control at the cell its GridBagConstraint names (rows and columns of equal share).</summary>
    public class UltraGridBagLayoutManager : Component, ISupportInitialize, IExtenderProvider
    {
        readonly Dictionary<Control, Layout.GridBagConstraint> constraints = new Dictionary<Control, Layout.GridBagConstraint>();
        Control container;
        public UltraGridBagLayoutManager() { }
        public UltraGridBagLayoutManager(IContainer c) { c?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { DoLayout(); }
        public bool CanExtend(object o) { return o is Control; }
        public Control ContainerControl { get { return container; } set { if (container != null) container.Layout -= OnLayout; container = value; if (value != null) value.Layout += OnLayout; } }
        public Layout.Insets Insets { get; set; } = new Layout.Insets();
        public bool ExpandToFitWidth { get; set; }
        public void SetGridBagConstraint(Control c, Layout.GridBagConstraint g) { constraints[c] = g; DoLayout(); }
        public Layout.GridBagConstraint GetGridBagConstraint(Control c) { Layout.GridBagConstraint g; return constraints.TryGetValue(c, out g) ? g : null; }
        public void SetPreferredSize(Control c, Size s) { c.Size = s; }
        void OnLayout(object s, LayoutEventArgs e) { DoLayout(); }
        /// <summary>
        /// Controls are only moved to the corner of their cell, plus insets. This stub never
        /// resizes them and ignores ExpandToFitWidth. The sizing that Infragistics gives each
        /// control from its constraint therefore does not happen.
        /// </summary>
        void DoLayout()
        {
            if (container == null || constraints.Count == 0) return;
            int cols = 1, rows = 1;
            foreach (var g in constraints.Values) { cols = Math.Max(cols, g.OriginX + Math.Max(1, g.SpanX)); rows = Math.Max(rows, g.OriginY + Math.Max(1, g.SpanY)); }
            var widths = new int[cols]; var heights = new int[rows];
            foreach (var kv in constraints)
            {
                widths[kv.Value.OriginX] = Math.Max(widths[kv.Value.OriginX], kv.Value.SpanX > 1 ? 0 : kv.Key.Width + 4);
                heights[kv.Value.OriginY] = Math.Max(heights[kv.Value.OriginY], kv.Key.Height + 4);
            }
            foreach (var kv in constraints)
            {
                int x = 0, y = 0;
                for (int i = 0; i < kv.Value.OriginX; i++) x += widths[i];
                for (int i = 0; i < kv.Value.OriginY; i++) y += heights[i];
                kv.Key.Location = new Point(x + kv.Value.Insets.Left, y + kv.Value.Insets.Top);
            }
        }
    }
}

namespace Infragistics.Win.FormattedLinkLabel
{
    /// <summary>Link label showing formatted (markup) text as plain text.</summary>
    public class UltraFormattedLinkLabel : LinkLabel, ISupportInitialize
    {
        string value;
        public void BeginInit() { }
        public void EndInit() { }
        public string Value { get { return value; } set { this.value = value; Text = StripMarkup(value); } }
        public Appearance Appearance { get; set; } = new Appearance();
        /// <summary>
        /// Links and formatting in the markup are dropped, so the value shows as plain text with no
        /// clickable hyperlinks; Infragistics renders the formatted text with its links.
        /// </summary>
        internal static string StripMarkup(string s)
        {
            if (s == null) return "";
            s = Regex.Replace(s, "<br ?/?>", "\n", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, "<[^>]*>", "");
            return System.Net.WebUtility.HtmlDecode(s);
        }
    }
}

namespace Infragistics.Win.UltraWinToolTip
{
    /// <summary>The tooltip of one control.</summary>
    public class UltraToolTipInfo
    {
        public UltraToolTipInfo() { }
        public UltraToolTipInfo(string text, ToolTipImage image, string title, DefaultableBoolean enabled) { ToolTipText = text; ToolTipImage = image; ToolTipTitle = title; Enabled = enabled; }
        public string ToolTipText { get; set; }
        public string ToolTipTitle { get; set; }
        public ToolTipImage ToolTipImage { get; set; }
        public DefaultableBoolean Enabled { get; set; }
        public Appearance Appearance { get; set; } = new Appearance();
    }

    /// <summary>Tooltips with titles, shown through a WinForms ToolTip.</summary>
    public class UltraToolTipManager : ToolTip, ISupportInitialize
    {
        readonly Dictionary<Control, UltraToolTipInfo> infos = new Dictionary<Control, UltraToolTipInfo>();
        public UltraToolTipManager() { }
        public UltraToolTipManager(IContainer container) : base(container) { }
        public void BeginInit() { }
        public void EndInit() { }
        public ContainerControl ContainingControl { get; set; }
        public ToolTipImage ToolTipImage { get; set; }
        public void SetUltraToolTip(Control c, UltraToolTipInfo info)
        {
            if (c == null) return;
            infos[c] = info;
            SetToolTip(c, info == null ? null : info.ToolTipText);
            // One WinForms ToolTip holds a single title, so the last info with a title sets it for
            // every control here, and the info's Enabled and image are not applied; Infragistics
            // keeps these per control.
            if (info != null && !string.IsNullOrEmpty(info.ToolTipTitle)) ToolTipTitle = info.ToolTipTitle;
        }
        public UltraToolTipInfo GetUltraToolTip(Control c)
        {
            UltraToolTipInfo i;
            // In this stub, text set on the returned info reaches the WinForms tooltip only once
            // the info is passed to SetUltraToolTip; in Infragistics, changes to the returned info
            // take effect directly.
            if (!infos.TryGetValue(c, out i)) { i = new UltraToolTipInfo(); infos[c] = i; }
            return i;
        }
    }
}

namespace Infragistics.Win.UltraWinProgressBar
{
    /// <summary>Progress bar.</summary>
    public class UltraProgressBar : ProgressBar, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public Appearance FillAppearance { get; set; } = new Appearance();
        public Appearance Appearance { get; set; } = new Appearance();
        public bool UseAppStyling { get; set; }
    }
}
