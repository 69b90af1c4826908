Imports Keyoti.RapidSpell

Namespace GarnoDor.Controls
Partial Class FragmentEditor

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents spellDialog As Keyoti.RapidSpell.RapidSpellDialog
    Friend WithEvents spellType As Keyoti.RapidSpell.RapidSpellAsYouType
    Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tmrReplaceLinks As System.Windows.Forms.Timer
    Friend WithEvents tmrFixSize As System.Windows.Forms.Timer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        StopFormatHandling()
        If Not spellDialog Is Nothing Then
            Main.App.UnregisterSpellChecker(spellType)
            spellDialog.Dispose()
            spellDialog = Nothing
            If Not spellType Is Nothing Then
                spellType.Dispose()
                spellType = Nothing
            End If
            If Not ofdBrowse Is Nothing Then
                ofdBrowse.Dispose()
                ofdBrowse = Nothing
            End If

        End If
        tbMain = Nothing
        If disposing Then MyBase.Clear() ' drops the text (Mono takes no Rtf of Nothing, nor any on the finalizer thread)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        spellDialog = New RapidSpellDialog(components)
        spellType = New Keyoti.RapidSpell.RapidSpellAsYouType(components)
        ofdBrowse = New OpenFileDialog
        Me.tmrReplaceLinks = New System.Windows.Forms.Timer(Me.components)
        Me.tmrFixSize = New System.Windows.Forms.Timer(Me.components)
        MyBase.SuspendLayout()
        '
        'spellDialog
        '
        spellDialog.AllOperationScope = CType(0, OperationScope)
        spellDialog.AllowAnyCase = False
        spellDialog.AllowMixedCase = False
        spellDialog.AlwaysShowDialog = False
        spellDialog.BackColor = System.Drawing.Color.Empty
        spellDialog.CheckCompoundWords = False
        spellDialog.CheckDisabledTextBoxes = False
        spellDialog.CheckFromStartOfTextOnMultiples = True
        spellDialog.CheckReadOnlyTextBoxes = False
        spellDialog.ConsiderationRange = 80
        spellDialog.ControlBox = True
        spellDialog.DictFilePath = Nothing
        spellDialog.FindCapitalizedSuggestions = False
        spellDialog.ForeColor = System.Drawing.Color.Empty
        spellDialog.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        spellDialog.GUILanguage = CType(0, LanguageType)
        spellDialog.Icon = Nothing
        spellDialog.IgnoreCapitalizedWords = False
        spellDialog.IgnoreIncorrectSentenceCapitalization = False
        spellDialog.IgnoreInEnglishLowerCaseI = False
        spellDialog.IgnoreURLsAndEmailAddresses = True
        spellDialog.IgnoreWordsWithDigits = True
        spellDialog.IgnoreXML = False
        spellDialog.IncludeUserDictionaryInSuggestions = False
        spellDialog.LanguageParser = CType(0, LanguageType)
        spellDialog.Location = New System.Drawing.Point(300, 200)
        spellDialog.LookIntoHyphenatedText = True
        spellDialog.MdiParent = Nothing
        spellDialog.MinimizeBox = True
        spellDialog.Modal = False
        spellDialog.ModalAutoDispose = True
        spellDialog.ModalOwner = Nothing
        spellDialog.OptionsEnabled = True
        spellDialog.OptionsFileName = "RapidSpell_UserSettings.xml"
        spellDialog.OptionsStorageLocation = CType(0, Keyoti.RapidSpell.Options.UserOptions.StorageType)
        spellDialog.QueryTextBoxMultiline = True
        spellDialog.SeparateHyphenWords = False
        spellDialog.ShowContextSentence = True
        spellDialog.ShowFinishedBoxAtEnd = True
        spellDialog.ShowInTaskbar = False
        spellDialog.ShowOptionForCheckAsYouType = False
        spellDialog.ShowOptionsButton = True
        spellDialog.ShowUndoButton = True
        spellDialog.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Auto
        spellDialog.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        spellDialog.SuggestionsMethod = CType(1, SuggestionsMethodType)
        spellDialog.SuggestSplitWords = True
        spellDialog.TextBoxBaseToCheck = Me
        spellDialog.Texts.AddButtonText = "Add"
        spellDialog.Texts.CancelButtonText = "Cancel"
        spellDialog.Texts.ChangeAllButtonText = "Change All"
        spellDialog.Texts.ChangeButtonText = "Change"
        spellDialog.Texts.CheckCompletePopUpText = "The spelling check is complete."
        spellDialog.Texts.CheckCompletePopUpTitle = "Spelling"
        spellDialog.Texts.CheckingSpellingText = "Checking Document..."
        spellDialog.Texts.DialogTitleText = "Spelling"
        spellDialog.Texts.FindingSuggestionsLabelText = "Finding Suggestions..."
        spellDialog.Texts.FindSuggestionsLabelText = "Find Suggestions?"
        spellDialog.Texts.FinishedCheckingSelectionPopUpText = "Finished checking selection, would you like to check the rest of the text?"
        spellDialog.Texts.FinishedCheckingSelectionPopUpTitle = "Finished Checking Selection"
        spellDialog.Texts.IgnoreAllButtonText = "Ignore All"
        spellDialog.Texts.IgnoreButtonText = "Ignore"
        spellDialog.Texts.InDictionaryLabelText = "In Dictionary:"
        spellDialog.Texts.LoadingDictionaryText = "Loading Dictionary..."
        spellDialog.Texts.NoSuggestionsText = "No Suggestions."
        spellDialog.Texts.NotInDictionaryLabelText = "Not In Dictionary:"
        spellDialog.Texts.OptionsButtonText = "Options..."
        spellDialog.Texts.OptionsFormAdvancedSettingsText = "Advanced Settings"
        spellDialog.Texts.OptionsFormAlwaysSuggestCorrectionsText = "Always suggest corrections"
        spellDialog.Texts.OptionsFormBasicSettingsText = "Basic Settings"
        spellDialog.Texts.OptionsFormCancelText = "Cancel"
        spellDialog.Texts.OptionsFormCheckAsYouTypeText = "Check spelling as you type"
        spellDialog.Texts.OptionsFormIgnoreImproperCaseText = "Ignore improper case (eg. ""australia"", ""tABle"")"
        spellDialog.Texts.OptionsFormIgnoreInternetAddressesText = "Ignore internet addresses and emails"
        spellDialog.Texts.OptionsFormIgnoreWordsInUppercaseText = "Ignore words in UPPERCASE"
        spellDialog.Texts.OptionsFormIgnoreWordsWithNumbersText = "Ignore words with numbers"
        spellDialog.Texts.OptionsFormOKText = "OK"
        spellDialog.Texts.OptionsFormRecheckTextText = "Recheck Text"
        spellDialog.Texts.OptionsFormSuggestFromMainDictionaryOnlyText = "Suggest from main dictionary only"
        spellDialog.Texts.OptionsFormTitleText = "Spelling"
        spellDialog.Texts.OptionsFormUserDictionaryEditText = "User Dictionary..."
        spellDialog.Texts.RemoveDuplicateWordText = "Remove duplicate word"
        spellDialog.Texts.ResumeButtonText = "Resume"
        spellDialog.Texts.SuggestionsLabelText = "Suggestions:"
        spellDialog.Texts.UndoButtonText = "Undo"
        spellDialog.Texts.UserDictionaryFormAddText = "Add"
        spellDialog.Texts.UserDictionaryFormCancelText = "Cancel"
        spellDialog.Texts.UserDictionaryFormContentsText = "User Dictionary Contents"
        spellDialog.Texts.UserDictionaryFormDeleteText = "Delete"
        spellDialog.Texts.UserDictionaryFormDictionaryLabelText = "Dictionary:"
        spellDialog.Texts.UserDictionaryFormOKText = "OK"
        spellDialog.Texts.UserDictionaryFormTitleText = "User Dictionary"
        spellDialog.Texts.UserDictionaryFormWordLabelText = "Word:"
        spellDialog.ThirdPartyTextComponentToCheck = Nothing
        spellDialog.TopLevel = True
        spellDialog.TopMost = False
        spellDialog.UserDictionaryFile = Nothing
        spellDialog.V2Parser = True
        spellDialog.WarnDuplicates = True
        '
        'spellType
        '
        spellType.AddMenuText = "Add"
        spellType.AllowAnyCase = False
        spellType.AllowMixedCase = False
        spellType.AutoCorrectEnabled = True
        spellType.CheckAsYouType = True
        spellType.CheckCompoundWords = False
        spellType.CheckDisabledTextBoxes = False
        spellType.CheckReadOnlyTextBoxes = False
        spellType.ConsiderationRange = 80
        spellType.ContextMenuStripEnabled = True
        spellType.DictFilePath = Nothing
        spellType.FindCapitalizedSuggestions = False
        spellType.GUILanguage = CType(0, LanguageType)
        spellType.IgnoreAllMenuText = "Ignore All"
        spellType.IgnoreCapitalizedWords = False
        spellType.IgnoreIncorrectSentenceCapitalization = False
        spellType.IgnoreInEnglishLowerCaseI = False
        spellType.IgnoreMenuText = "Ignore"
        spellType.IgnoreURLsAndEmailAddresses = True
        spellType.IgnoreWordsWithDigits = True
        spellType.IgnoreXML = False
        spellType.IncludeUserDictionaryInSuggestions = False
        spellType.LanguageParser = CType(0, LanguageType)
        spellType.LookIntoHyphenatedText = True
        spellType.OptionsEnabled = True
        spellType.OptionsFileName = "RapidSpell_UserSettings.xml"
        spellType.OptionsStorageLocation = CType(0, Keyoti.RapidSpell.Options.UserOptions.StorageType)
        spellType.RemoveDuplicateWordText = "Remove duplicate word"
        spellType.SeparateHyphenWords = False
        spellType.ShowAddMenuOption = True
        spellType.ShowCutCopyPasteMenuOnTextBoxBase = True
        spellType.ShowSuggestionsContextMenu = True
        spellType.ShowSuggestionsWhenTextIsSelected = False
        spellType.SuggestionsMethod = CType(1, SuggestionsMethodType)
        spellType.SuggestSplitWords = True
        spellType.TextBoxBase = Nothing
        spellType.TextComponent = Me
        spellType.UnderlineColor = System.Drawing.Color.Red
        spellType.UnderlineStyle = CType(3, UnderlineStyle)
        spellType.UpdateAllTextBoxes = True
        spellType.UserDictionaryFile = Nothing
        spellType.V2Parser = True
        spellType.WarnDuplicates = True
        '
        'ofdBrowse
        '
        ofdBrowse.DefaultExt = "txt"
        ofdBrowse.Filter = "Any Format|*.txt;*.rtf;*.doc;*.docx|Text Files (*.txt)|*.txt|Rich Text (*.r" & _
            "tf)|*.rtf|Microsoft Word Documents (*.doc;*.docx)|*.doc;*.docx"
        ofdBrowse.RestoreDirectory = True
        ofdBrowse.Title = "Open File"
        '
        'tmrReplaceLinks
        '
        Me.tmrReplaceLinks.Interval = 200
        '
        'FragmentEditor
        '
        MyBase.ResumeLayout(False)

    End Sub

End Class
End Namespace
