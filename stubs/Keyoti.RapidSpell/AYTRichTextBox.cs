// Stand-in for Keyoti RapidSpell (AYTRichTextBox, EmbeddableAYTTextBox): the spell-checkable text boxes
// 020 builds on (FragmentEditor inherits AYTRichTextBox; SpellCheckTextBox's editor holds an
// EmbeddableAYTTextBox). They are the WinForms RichTextBox and TextBox; a right click on an
// AYTRichTextBox with no menu of its own shows the suggestions of the RapidSpellAsYouType watching it
// and, when ShowCutCopyPasteContextMenu(Strip) is on, Cut, Copy and Paste.
using System;
using System.Windows.Forms;

namespace Keyoti.RapidSpell
{
    public class AYTRichTextBox : RichTextBox
    {
        /// <summary>The as-you-type checker watching this box, if any.</summary>
        internal RapidSpellAsYouType AsYouType { get; set; }

        public bool ShowCutCopyPasteContextMenu { get; set; }
        public bool ShowCutCopyPasteContextMenuStrip { get; set; }

        protected override void OnMouseUp(MouseEventArgs mevent)
        {
            base.OnMouseUp(mevent);
            if (mevent.Button != MouseButtons.Right || ContextMenuStrip != null) return;
            ToolStripItem[] items = AsYouType == null ? null : AsYouType.MenuSuggestions();
            bool cutCopyPaste = ShowCutCopyPasteContextMenu || ShowCutCopyPasteContextMenuStrip;
            if (items == null && !cutCopyPaste) return;
            var menu = new ContextMenuStrip();
            if (items != null) menu.Items.AddRange(items);
            if (cutCopyPaste)
            {
                if (items != null) menu.Items.Add(new ToolStripSeparator());
                AddCutCopyPaste(menu, this);
            }
            menu.Show(this, mevent.Location);
        }

        internal static void AddCutCopyPaste(ContextMenuStrip menu, TextBoxBase box)
        {
            var cut = new ToolStripMenuItem("Cut") { Enabled = !box.ReadOnly && box.SelectionLength > 0 };
            cut.Click += (s, e) => box.Cut();
            var copy = new ToolStripMenuItem("Copy") { Enabled = box.SelectionLength > 0 };
            copy.Click += (s, e) => box.Copy();
            var paste = new ToolStripMenuItem("Paste") { Enabled = !box.ReadOnly };
            paste.Click += (s, e) => box.Paste();
            menu.Items.AddRange(new ToolStripItem[] { cut, copy, paste });
        }
    }

    public class EmbeddableAYTTextBox : TextBox
    {
        /// <summary>Whether a RapidSpellAsYouType may put its own menu on this box.</summary>
        public bool AllowContextMenuOverride { get; set; }
    }
}
