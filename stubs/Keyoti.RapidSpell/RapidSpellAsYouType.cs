// Stand-in for Keyoti RapidSpell (RapidSpellAsYouType): the as-you-type checker 020's SpellCheckTextBox
// and FragmentEditor set up. It watches the text box it is given (TextComponent or TextBoxBase): a right
// click on a misspelt word offers suggestions, Ignore All and Add (when ShowSuggestionsContextMenu), and
// GetSuggestionsToolStripItems gives the same items for the host's own menu. Misspelt words are not
// underlined. Adding a word raises WordAdded. The options 020 sets and the engine does not use are kept.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Keyoti.RapidSpell.Options;

namespace Keyoti.RapidSpell
{
    public class RapidSpellAsYouType : Component
    {
        private TextBoxBase mTextBox;
        private object mTextComponent;
        private int mMenuIndex = -1;

        public RapidSpellAsYouType()
        {
        }

        public RapidSpellAsYouType(IContainer container) : this()
        {
            if (container != null) container.Add(this);
        }

        public event WordAddedEventHandler WordAdded;

        #region Options

        public string AddMenuText { get; set; } = "Add";
        public string IgnoreAllMenuText { get; set; } = "Ignore All";
        public string IgnoreMenuText { get; set; } = "Ignore";
        public string RemoveDuplicateWordText { get; set; } = "Remove duplicate word";
        public bool AllowAnyCase { get; set; }
        public bool AllowMixedCase { get; set; }
        public bool AutoCorrectEnabled { get; set; }
        public bool CheckAsYouType { get; set; } = true;
        public bool CheckCompoundWords { get; set; }
        public bool CheckDisabledTextBoxes { get; set; }
        public bool CheckReadOnlyTextBoxes { get; set; }
        public int ConsiderationRange { get; set; }
        public bool ContextMenuStripEnabled { get; set; } = true;
        public string DictFilePath { get; set; }
        public bool FindCapitalizedSuggestions { get; set; }
        public LanguageType GUILanguage { get; set; }
        public bool IgnoreCapitalizedWords { get; set; }
        public bool IgnoreIncorrectSentenceCapitalization { get; set; }
        public bool IgnoreInEnglishLowerCaseI { get; set; }
        public bool IgnoreURLsAndEmailAddresses { get; set; } = true;
        public bool IgnoreWordsWithDigits { get; set; } = true;
        public bool IgnoreXML { get; set; }
        public bool IncludeUserDictionaryInSuggestions { get; set; }
        public LanguageType LanguageParser { get; set; }
        public bool LookIntoHyphenatedText { get; set; }
        public bool OptionsEnabled { get; set; }
        public string OptionsFileName { get; set; }
        public UserOptions.StorageType OptionsStorageLocation { get; set; }
        public bool SeparateHyphenWords { get; set; }
        public bool ShowAddMenuOption { get; set; } = true;
        public bool ShowCutCopyPasteMenuOnTextBoxBase { get; set; }
        public bool ShowSuggestionsContextMenu { get; set; } = true;
        public bool ShowSuggestionsWhenTextIsSelected { get; set; }
        public SuggestionsMethodType SuggestionsMethod { get; set; }
        public bool SuggestSplitWords { get; set; }
        public Color UnderlineColor { get; set; } = Color.Red;
        public UnderlineStyle UnderlineStyle { get; set; }
        public bool UpdateAllTextBoxes { get; set; }
        public string UserDictionaryFile { get; set; }
        public bool V2Parser { get; set; }
        public bool WarnDuplicates { get; set; }

        #endregion

        /// <summary>The text box checked.</summary>
        public TextBoxBase TextBoxBase
        {
            get { return mTextBox; }
            set { Attach(value); }
        }

        /// <summary>The text component checked; a text box is watched, anything else is kept only.</summary>
        public object TextComponent
        {
            get { return mTextComponent; }
            set
            {
                mTextComponent = value;
                Attach(value as TextBoxBase);
            }
        }

        private void Attach(TextBoxBase box)
        {
            if (ReferenceEquals(box, mTextBox)) return;
            if (mTextBox != null)
            {
                mTextBox.MouseDown -= TextBox_MouseDown;
                mTextBox.MouseUp -= TextBox_MouseUp;
                var old = mTextBox as AYTRichTextBox;
                if (old != null && old.AsYouType == this) old.AsYouType = null;
            }
            mTextBox = box;
            if (box != null)
            {
                box.MouseDown += TextBox_MouseDown;
                box.MouseUp += TextBox_MouseUp;
                var rich = box as AYTRichTextBox;
                if (rich != null) rich.AsYouType = this;
            }
        }

        /// <summary>Checks the whole text again (picking up words added meanwhile); gives the number misspelt.</summary>
        public int ForceCheckAll()
        {
            if (mTextBox == null || !Checks(mTextBox)) return 0;
            SpellEngine engine = Engine();
            CheckOptions options = Options();
            int count = 0;
            foreach (WordSpan word in SpellEngine.Words(mTextBox.Text))
                if (!engine.IsCorrect(word.Text, options)) count++;
            return count;
        }

        /// <summary>Suggestions, Ignore All and Add for the misspelt word last right-clicked (else at the caret);
        /// Nothing when that word is correct.</summary>
        public ToolStripItem[] GetSuggestionsToolStripItems()
        {
            if (mTextBox == null || !Checks(mTextBox)) return null;
            if (!ShowSuggestionsWhenTextIsSelected && mTextBox.SelectionLength > 0) return null;
            int index = mMenuIndex >= 0 ? mMenuIndex : mTextBox.SelectionStart;
            WordSpan word = SpellEngine.WordAt(mTextBox.Text, index);
            if (word == null) return null;
            SpellEngine engine = Engine();
            if (engine.IsCorrect(word.Text, Options())) return null;

            TextBoxBase box = mTextBox;
            var items = new List<ToolStripItem>();
            foreach (string suggestion in engine.Suggest(word.Text))
            {
                string replacement = suggestion;
                var item = new ToolStripMenuItem(suggestion) { Font = new Font(SystemFonts.MenuFont, FontStyle.Bold) };
                item.Click += (s, e) => Replace(box, word, replacement);
                items.Add(item);
            }
            var ignoreAll = new ToolStripMenuItem(IgnoreAllMenuText);
            ignoreAll.Click += (s, e) => SpellEngine.IgnoreAll(word.Text);
            items.Add(ignoreAll);
            if (ShowAddMenuOption)
            {
                var add = new ToolStripMenuItem(AddMenuText);
                add.Click += (s, e) => AddWord(word.Text);
                items.Add(add);
            }
            return items.ToArray();
        }

        private static void Replace(TextBoxBase box, WordSpan word, string replacement)
        {
            if (box.IsDisposed || word.Start + word.Text.Length > box.TextLength) return;
            if (box.Text.Substring(word.Start, word.Text.Length) != word.Text) return;
            box.Select(word.Start, word.Text.Length);
            box.SelectedText = replacement;
            box.Select(word.Start + replacement.Length, 0);
        }

        private void AddWord(string word)
        {
            Engine().AddUserWord(word);
            var handler = WordAdded;
            if (handler != null) handler(this, new WordAddedEventArgs(word));
        }

        private bool Checks(TextBoxBase box)
        {
            return CheckAsYouType && (box.Enabled || CheckDisabledTextBoxes) && (!box.ReadOnly || CheckReadOnlyTextBoxes);
        }

        private SpellEngine Engine()
        {
            return SpellEngine.For(DictFilePath, UserDictionaryFile);
        }

        /// <summary>
        /// Only IgnoreWordsWithDigits, IgnoreURLsAndEmailAddresses and IgnoreCapitalizedWords reach
        /// this stub's engine, so options such as AllowMixedCase, IgnoreXML or CheckCompoundWords
        /// never change which words count as misspelt here, unlike RapidSpell, where they do.
        /// </summary>
        private CheckOptions Options()
        {
            return new CheckOptions
            {
                IgnoreWordsWithDigits = IgnoreWordsWithDigits,
                IgnoreURLsAndEmailAddresses = IgnoreURLsAndEmailAddresses,
                IgnoreCapitalizedWords = IgnoreCapitalizedWords
            };
        }

        private void TextBox_MouseDown(object sender, MouseEventArgs e)
        {
            mMenuIndex = e.Button == MouseButtons.Right ? ((TextBoxBase)sender).GetCharIndexFromPosition(e.Location) : -1;
        }

        private void TextBox_MouseUp(object sender, MouseEventArgs e)
        {
            var box = (TextBoxBase)sender;
            if (e.Button != MouseButtons.Right || box is AYTRichTextBox || box.ContextMenuStrip != null) return;
            ToolStripItem[] items = MenuSuggestions();
            if (items == null && !ShowCutCopyPasteMenuOnTextBoxBase) return;
            var menu = new ContextMenuStrip();
            if (items != null) menu.Items.AddRange(items);
            if (ShowCutCopyPasteMenuOnTextBoxBase)
            {
                if (items != null) menu.Items.Add(new ToolStripSeparator());
                AYTRichTextBox.AddCutCopyPaste(menu, box);
            }
            menu.Show(box, e.Location);
        }

        /// <summary>The items of the component's own menu for the word right-clicked, or Nothing.</summary>
        internal ToolStripItem[] MenuSuggestions()
        {
            return ShowSuggestionsContextMenu && ContextMenuStripEnabled ? GetSuggestionsToolStripItems() : null;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Attach(null);
            base.Dispose(disposing);
        }
    }
}
