// Stand-in for Keyoti RapidSpell (RapidSpellDialog): the spell-check dialog 020's FragmentEditor sets up
// and starts with Check(). It walks the words of TextBoxBaseToCheck; for each misspelt one it selects
// the word and asks, in a small form laid out in code, to Ignore, Ignore All, Add, Change or Change All
// (to the suggestion chosen or the text typed) or to Cancel; at the end it shows the "check complete"
// box when ShowFinishedBoxAtEnd. The dialog is always shown modally. The form options 020 sets are
// applied to that form; the other options are kept.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Keyoti.RapidSpell.Options;

namespace Keyoti.RapidSpell
{
    /// <summary>The texts the dialog shows.</summary>
    public class DialogTexts
    {
        public string AddButtonText { get; set; } = "Add";
        public string CancelButtonText { get; set; } = "Cancel";
        public string ChangeAllButtonText { get; set; } = "Change All";
        public string ChangeButtonText { get; set; } = "Change";
        public string CheckCompletePopUpText { get; set; } = "The spelling check is complete.";
        public string CheckCompletePopUpTitle { get; set; } = "Spelling";
        public string CheckingSpellingText { get; set; }
        public string DialogTitleText { get; set; } = "Spelling";
        public string FindingSuggestionsLabelText { get; set; }
        public string FindSuggestionsLabelText { get; set; }
        public string FinishedCheckingSelectionPopUpText { get; set; }
        public string FinishedCheckingSelectionPopUpTitle { get; set; }
        public string IgnoreAllButtonText { get; set; } = "Ignore All";
        public string IgnoreButtonText { get; set; } = "Ignore";
        public string InDictionaryLabelText { get; set; }
        public string LoadingDictionaryText { get; set; }
        public string NoSuggestionsText { get; set; } = "No Suggestions.";
        public string NotInDictionaryLabelText { get; set; } = "Not In Dictionary:";
        public string OptionsButtonText { get; set; }
        public string OptionsFormAdvancedSettingsText { get; set; }
        public string OptionsFormAlwaysSuggestCorrectionsText { get; set; }
        public string OptionsFormBasicSettingsText { get; set; }
        public string OptionsFormCancelText { get; set; }
        public string OptionsFormCheckAsYouTypeText { get; set; }
        public string OptionsFormIgnoreImproperCaseText { get; set; }
        public string OptionsFormIgnoreInternetAddressesText { get; set; }
        public string OptionsFormIgnoreWordsInUppercaseText { get; set; }
        public string OptionsFormIgnoreWordsWithNumbersText { get; set; }
        public string OptionsFormOKText { get; set; }
        public string OptionsFormRecheckTextText { get; set; }
        public string OptionsFormSuggestFromMainDictionaryOnlyText { get; set; }
        public string OptionsFormTitleText { get; set; }
        public string OptionsFormUserDictionaryEditText { get; set; }
        public string RemoveDuplicateWordText { get; set; }
        public string ResumeButtonText { get; set; }
        public string SuggestionsLabelText { get; set; } = "Suggestions:";
        public string UndoButtonText { get; set; }
        public string UserDictionaryFormAddText { get; set; }
        public string UserDictionaryFormCancelText { get; set; }
        public string UserDictionaryFormContentsText { get; set; }
        public string UserDictionaryFormDeleteText { get; set; }
        public string UserDictionaryFormDictionaryLabelText { get; set; }
        public string UserDictionaryFormOKText { get; set; }
        public string UserDictionaryFormTitleText { get; set; }
        public string UserDictionaryFormWordLabelText { get; set; }
    }

    public class RapidSpellDialog : Component
    {
        private readonly DialogTexts mTexts = new DialogTexts();

        public RapidSpellDialog()
        {
        }

        public RapidSpellDialog(IContainer container) : this()
        {
            if (container != null) container.Add(this);
        }

        public DialogTexts Texts { get { return mTexts; } }

        #region Options

        public OperationScope AllOperationScope { get; set; }
        public bool AllowAnyCase { get; set; }
        public bool AllowMixedCase { get; set; }
        public bool AlwaysShowDialog { get; set; }
        public bool CheckCompoundWords { get; set; }
        public bool CheckDisabledTextBoxes { get; set; }
        public bool CheckFromStartOfTextOnMultiples { get; set; }
        public bool CheckReadOnlyTextBoxes { get; set; }
        public int ConsiderationRange { get; set; }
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
        public bool Modal { get; set; }
        public bool ModalAutoDispose { get; set; }
        public Form ModalOwner { get; set; }
        public bool OptionsEnabled { get; set; }
        public string OptionsFileName { get; set; }
        public UserOptions.StorageType OptionsStorageLocation { get; set; }
        public bool QueryTextBoxMultiline { get; set; }
        public bool SeparateHyphenWords { get; set; }
        public bool ShowContextSentence { get; set; }
        public bool ShowFinishedBoxAtEnd { get; set; } = true;
        public bool ShowOptionForCheckAsYouType { get; set; }
        public bool ShowOptionsButton { get; set; }
        public bool ShowUndoButton { get; set; }
        public SuggestionsMethodType SuggestionsMethod { get; set; }
        public bool SuggestSplitWords { get; set; }
        public TextBoxBase TextBoxBaseToCheck { get; set; }
        public object ThirdPartyTextComponentToCheck { get; set; }
        public string UserDictionaryFile { get; set; }
        public bool V2Parser { get; set; }
        public bool WarnDuplicates { get; set; }

        // Applied to the dialog's form.
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; }
        public bool ControlBox { get; set; } = true;
        public FormBorderStyle FormBorderStyle { get; set; } = FormBorderStyle.Sizable;
        public Icon Icon { get; set; }
        public Point Location { get; set; }
        public Form MdiParent { get; set; }
        public bool MinimizeBox { get; set; } = true;
        public bool ShowInTaskbar { get; set; }
        public SizeGripStyle SizeGripStyle { get; set; }
        public FormStartPosition StartPosition { get; set; } = FormStartPosition.CenterParent;
        public bool TopLevel { get; set; } = true;
        public bool TopMost { get; set; }

        #endregion

        private enum Answer { Ignore, IgnoreAll, Add, Change, ChangeAll, Cancel }

        /// <summary>Checks the text box's text, word by word, asking about each misspelt word.</summary>
        public void Check()
        {
            TextBoxBase box = TextBoxBaseToCheck ?? ThirdPartyTextComponentToCheck as TextBoxBase;
            if (box == null) throw new InvalidOperationException("No text box to check was given (TextBoxBaseToCheck).");
            if ((!box.Enabled && !CheckDisabledTextBoxes) || (box.ReadOnly && !CheckReadOnlyTextBoxes)) return;

            SpellEngine engine = SpellEngine.For(DictFilePath, UserDictionaryFile);
            var options = new CheckOptions
            {
                IgnoreWordsWithDigits = IgnoreWordsWithDigits,
                IgnoreURLsAndEmailAddresses = IgnoreURLsAndEmailAddresses,
                IgnoreCapitalizedWords = IgnoreCapitalizedWords
            };
            var ignored = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            var changeAll = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            int at = 0;
            while (true)
            {
                WordSpan word = SpellEngine.Words(box.Text).FirstOrDefault(w => w.Start >= at && !ignored.Contains(w.Text) && !engine.IsCorrect(w.Text, options));
                if (word == null) break;
                string replacement;
                Answer answer;
                if (changeAll.TryGetValue(word.Text, out replacement))
                {
                    answer = Answer.Change;
                }
                else
                {
                    box.Select(word.Start, word.Text.Length);
                    box.ScrollToCaret();
                    answer = Ask(box, word.Text, engine.Suggest(word.Text), out replacement);
                }
                switch (answer)
                {
                    case Answer.Cancel:
                        return;
                    case Answer.Ignore:
                        at = word.Start + word.Text.Length;
                        break;
                    case Answer.IgnoreAll:
                        ignored.Add(word.Text);
                        break;
                    case Answer.Add:
                        engine.AddUserWord(word.Text);
                        break;
                    case Answer.ChangeAll:
                    case Answer.Change:
                        if (answer == Answer.ChangeAll) changeAll[word.Text] = replacement;
                        box.Select(word.Start, word.Text.Length);
                        box.SelectedText = replacement;
                        box.Select(word.Start + replacement.Length, 0);
                        at = word.Start + replacement.Length;
                        break;
                }
            }
            if (ShowFinishedBoxAtEnd)
                MessageBox.Show(box.FindForm(), Texts.CheckCompletePopUpText, Texts.CheckCompletePopUpTitle, MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        private Answer Ask(TextBoxBase box, string word, List<string> suggestions, out string replacement)
        {
            Answer answer = Answer.Cancel;
            using (var form = new Form())
            {
                form.Text = Texts.DialogTitleText;
                form.ControlBox = ControlBox;
                form.FormBorderStyle = FormBorderStyle;
                form.MinimizeBox = MinimizeBox;
                form.MaximizeBox = false;
                form.ShowInTaskbar = ShowInTaskbar;
                form.SizeGripStyle = SizeGripStyle;
                form.TopMost = TopMost;
                form.StartPosition = StartPosition;
                form.Location = Location;
                if (Icon != null) form.Icon = Icon;
                if (!BackColor.IsEmpty) form.BackColor = BackColor;
                if (!ForeColor.IsEmpty) form.ForeColor = ForeColor;
                form.ClientSize = new Size(420, 230);

                var notInDictionary = new Label { Text = Texts.NotInDictionaryLabelText, Location = new Point(10, 10), AutoSize = true };
                var query = new TextBox { Text = word, Location = new Point(10, 30), Width = 290 };
                var suggestionsLabel = new Label { Text = Texts.SuggestionsLabelText, Location = new Point(10, 60), AutoSize = true };
                var list = new ListBox { Location = new Point(10, 80), Size = new Size(290, 140) };
                if (suggestions.Count == 0) list.Items.Add(Texts.NoSuggestionsText);
                else list.Items.AddRange(suggestions.Cast<object>().ToArray());
                list.SelectedIndexChanged += (s, e) => { if (suggestions.Count > 0 && list.SelectedIndex >= 0) query.Text = suggestions[list.SelectedIndex]; };
                if (suggestions.Count > 0) list.SelectedIndex = 0;
                form.Controls.AddRange(new Control[] { notInDictionary, query, suggestionsLabel, list });

                int y = 10;
                Action<string, Answer> button = (text, result) =>
                {
                    var b = new Button { Text = text, Location = new Point(310, y), Width = 100 };
                    b.Click += (s, e) => { answer = result; form.Close(); };
                    form.Controls.Add(b);
                    y += 30;
                };
                button(Texts.IgnoreButtonText, Answer.Ignore);
                button(Texts.IgnoreAllButtonText, Answer.IgnoreAll);
                button(Texts.AddButtonText, Answer.Add);
                button(Texts.ChangeButtonText, Answer.Change);
                button(Texts.ChangeAllButtonText, Answer.ChangeAll);
                button(Texts.CancelButtonText, Answer.Cancel);

                form.ShowDialog(ModalOwner ?? box.FindForm());
                replacement = query.Text;
            }
            if ((answer == Answer.Change || answer == Answer.ChangeAll) && replacement == word) answer = Answer.Ignore;
            return answer;
        }
    }
}
