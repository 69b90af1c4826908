// Stand-in for Keyoti RapidSpell (AYTEditorWithText): the Infragistics text editor whose text box is an
// EmbeddableAYTTextBox, made by 020's SpellCheckTextBox so that a RapidSpellAsYouType can watch it.
// Built on the Infragistics stand-in (stubs/Infragistics).
using System;
using System.Windows.Forms;
using Infragistics.Win;

namespace Keyoti.RapidSpell
{
    public class AYTEditorWithText : EditorWithText
    {
        private readonly EmbeddableAYTTextBox mTextBox = new EmbeddableAYTTextBox { BorderStyle = BorderStyle.None };

        public AYTEditorWithText()
        {
        }

        public AYTEditorWithText(EmbeddableEditorOwnerBase owner) : base(owner)
        {
        }

        public override TextBox TextBox { get { return mTextBox; } }

        public override object Value
        {
            get { return mTextBox.Text; }
            set { mTextBox.Text = value == null || value is DBNull ? "" : Convert.ToString(value); }
        }

        public override string CurrentEditText { get { return mTextBox.Text; } }
    }
}
