' Builds a text box whose editor is replaced by a Keyoti as-you-type editor, so that spell
' checking can be switched on per instance. Turning EnableSpellChecking on builds and configures a
' RapidSpellAsYouType component and binds it to the embedded text box of that editor. Outside
' design mode, it then registers the component with Main.App and installs ctxMenu. Each time
' ctxMenu opens, the current suggestions are merged into it. Words added through the component are
' reported back to Main.App. The binding casts Me.Editor, so it depends on the
' CreateEditorWithText overrides having supplied an AYTEditorWithText.
Namespace GarnoDor.Controls
Public Class SpellCheckTextBox
    Inherits TextBox

    Private mfEnableSpellCheck As Boolean = False
    Private moEditor As Infragistics.Win.EditorWithText

    Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Enables or Disables the use of spell checking on the control
    ''' </summary>
    ''' <remarks>To set up spell checking at design time change this value to True
    ''' and then set it back to false. (Changing the the spelling changes the 
    ''' appearance of the control so you'll need to undo these changes too)
    ''' </remarks>
    <System.ComponentModel.Category("Behavior"), _
    System.ComponentModel.Description("Enable spell check as you type"), _
    System.ComponentModel.DefaultValue(False), _
    System.ComponentModel.Bindable(True)> _
    Public Property EnableSpellChecking() As Boolean
        Get
            Return mfEnableSpellCheck
        End Get
        Set(ByVal value As Boolean)
            ' Turning checking off disposes an existing component and drops the reference, so
            ' later handlers that test moSpellType for Nothing skip their work.
            If Not value And Not moSpellType Is Nothing Then
                moSpellType.Dispose()
                moSpellType = Nothing
            End If
            ' Creation runs only on a False-to-True change, so setting True twice does not build a
            ' second component.
            If value And Not mfEnableSpellCheck Then
                CreateSpellCheckerControl()
                ' Registration is skipped when the control is sited in a designer, so design-time
                ' instances never reach Main.App.
                If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
                    Main.App.RegisterSpellChecker(moSpellType)
                End If
                mfEnableSpellCheck = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The reference is kept in moEditor so that ForceRefresh can reach this editor later. The
    ''' owner overload below does not store its editor there.
    ''' </summary>
    Protected Overrides Function CreateEditorWithText() As Infragistics.Win.EditorWithText
        moEditor = New Keyoti.RapidSpell.AYTEditorWithText()
        Return moEditor

    End Function

    ''' <summary>
    ''' Leaves edit mode and copies the base Text into the editor's inner text box, so that both
    ''' show the same value. Errors are suppressed throughout, so calling this before moEditor is
    ''' set does nothing visible.
    ''' </summary>
    Public Sub ForceRefresh()
        On Error Resume Next
        moEditor.ExitEditMode(True, True)
        moEditor.TextBox.Text = MyBase.Text
        On Error GoTo 0
    End Sub

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' This overload also returns the Keyoti editor, so owner-based creation still yields a type
    ''' that CreateSpellCheckerControl can cast.
    ''' </summary>
    Protected Overrides Function CreateEditorWithText(ByVal owner As Infragistics.Win.EmbeddableEditorOwnerBase) As Infragistics.Win.EditorWithText

        Return New Keyoti.RapidSpell.AYTEditorWithText(owner)

    End Function
#End Region

    Friend WithEvents moSpellType As Keyoti.RapidSpell.RapidSpellAsYouType

#Region " Context Menu Methods "
    ''' <summary>
    ''' Nothing happens at design time according to LicenseManager, so moSpellType stays Nothing
    ''' there.
    ''' </summary>
    Private Sub CreateSpellCheckerControl()
        If System.ComponentModel.LicenseManager.UsageMode <> System.ComponentModel.LicenseUsageMode.Designtime Then
            Try
                moSpellType = New Keyoti.RapidSpell.RapidSpellAsYouType
                moSpellType.AddMenuText = "Add"
                moSpellType.AllowAnyCase = False
                moSpellType.AllowMixedCase = False
                moSpellType.AutoCorrectEnabled = True
                moSpellType.CheckAsYouType = True
                moSpellType.CheckCompoundWords = False
                moSpellType.CheckDisabledTextBoxes = False
                moSpellType.CheckAsYouType = True
                moSpellType.CheckReadOnlyTextBoxes = False
                moSpellType.ConsiderationRange = 80
                moSpellType.ContextMenuStripEnabled = True
                moSpellType.DictFilePath = Nothing
                moSpellType.FindCapitalizedSuggestions = False
                moSpellType.GUILanguage = Keyoti.RapidSpell.LanguageType.English
                moSpellType.IgnoreAllMenuText = "Ignore All"
                moSpellType.IgnoreCapitalizedWords = False
                moSpellType.IgnoreURLsAndEmailAddresses = True
                moSpellType.IgnoreWordsWithDigits = True
                moSpellType.IgnoreXML = False
                moSpellType.IncludeUserDictionaryInSuggestions = False
                moSpellType.LanguageParser = Keyoti.RapidSpell.LanguageType.English
                moSpellType.LookIntoHyphenatedText = True
                moSpellType.OptionsEnabled = True
                moSpellType.OptionsFileName = "RapidSpell_UserSettings.xml"
                moSpellType.OptionsStorageLocation = Keyoti.RapidSpell.Options.UserOptions.StorageType.AppDirectory
                moSpellType.RemoveDuplicateWordText = "Remove duplicate word"
                moSpellType.SeparateHyphenWords = False
                moSpellType.ShowAddMenuOption = True
                moSpellType.ShowCutCopyPasteMenuOnTextBoxBase = True
                moSpellType.ShowSuggestionsContextMenu = True
                moSpellType.ShowSuggestionsWhenTextIsSelected = False
                moSpellType.SuggestionsMethod = Keyoti.RapidSpell.SuggestionsMethodType.HashingSuggestions
                moSpellType.SuggestSplitWords = True
                moSpellType.UnderlineColor = System.Drawing.Color.Red
                moSpellType.UnderlineStyle = Keyoti.RapidSpell.UnderlineStyle.Squiggle
                moSpellType.UpdateAllTextBoxes = True
                moSpellType.UserDictionaryFile = Nothing
                moSpellType.V2Parser = True
                moSpellType.WarnDuplicates = True

                'AYT only needs to bind to the control once, any other control 
                'that gains focus after the first one (assuming it is another AYT
                'aware control)  is attached when it receives focus.
                '
                'SpellType takes care of its own attachment, so we can call this 
                'as soon as all our required properties are set.  If other AYT things
                'take place (setting options etc...) then we just set the properties 
                'of SpellType, and they get propogated down to the component that has focus.

                Dim aytTextbox As Keyoti.RapidSpell.EmbeddableAYTTextBox

                ' This cast fails unless the editor came from one of the CreateEditorWithText
                ' overrides above. Any failure lands in the Catch below.
                aytTextbox = CType(CType(Me.Editor, Keyoti.RapidSpell.AYTEditorWithText).TextBox, Keyoti.RapidSpell.EmbeddableAYTTextBox)
                aytTextbox.AllowContextMenuOverride = True
                moSpellType.TextComponent = aytTextbox

                ' These menus were enabled during setup and are now turned off after binding,
                ' because ctxMenu supplies cut, copy and paste itself and adds the suggestions in
                ' ctxMenu_Opening.
                moSpellType.ShowSuggestionsContextMenu = False
                moSpellType.ShowCutCopyPasteMenuOnTextBoxBase = False

                ' The menu is built only when it does not exist yet, so enabling again reuses the
                ' same menu and its handlers.
                If Me.ctxMenu Is Nothing Then
                    Me.InitializeComponent()
                End If

                Me.ContextMenuStrip = Me.ctxMenu

            Catch ex As Exception
                ' On any failure the component is discarded and the error is logged. The call to
                ' the setter with False finds moSpellType already Nothing, so it disposes nothing.
                moSpellType = Nothing
                Me.EnableSpellChecking = False
                M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Normal, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each entry into edit mode re-checks the whole text, so that underlines match text that was
    ''' set while the editor was inactive.
    ''' </summary>
    Private Sub TextBox_AfterEnterEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.AfterEnterEditMode
        If Me.EnableSpellChecking AndAlso moSpellType IsNot Nothing Then
            moSpellType.ForceCheckAll()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Adding a word here calls Main.App.UpdateSpellCheckers, so the change reaches the
    ''' application-level handling of spell checkers and is not confined to this instance.
    ''' </summary>
    Private Sub moSpellType_WordAdded(ByVal sender As Object, ByVal e As Keyoti.RapidSpell.WordAddedEventArgs) Handles moSpellType.WordAdded
        Main.App.UpdateSpellCheckers()
    End Sub

    Private Sub ctxMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxMenu.Opening
        If Not moSpellType Is Nothing Then
            ' The first six items are kept, and everything from index six onward is removed, so
            ' suggestions from an earlier opening do not pile up. For example, ten items (six, a
            ' separator and three suggestions) shrink back to six.
            If Me.ctxMenu.Items.Count > 5 Then
                While (Me.ctxMenu.Items.Count > 6)
                    Me.ctxMenu.Items.RemoveAt(6)
                End While
            End If

            Dim ltoSuggestions As System.Windows.Forms.ToolStripItem() = moSpellType.GetSuggestionsToolStripItems()

            ' When the component returns no suggestion array, no separator is added either.
            If Not ltoSuggestions Is Nothing Then
                Me.ctxMenu.Items.Add(New ToolStripSeparator())
                Me.ctxMenu.Items.AddRange(ltoSuggestions)
            End If
        End If
    End Sub

    Private Sub ctxCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxCopy.Click
        MyBase.Copy()
    End Sub

    Private Sub ctxCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxCut.Click
        MyBase.Cut()
    End Sub

    Private Sub ctxDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxDelete.Click
        ' Replacing the selection with an empty string deletes it without touching the clipboard.
        MyBase.SelectedText = ""
    End Sub

    Private Sub ctxPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxPaste.Click
        MyBase.Paste()
    End Sub

    Private Sub ctxSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxSelectAll.Click
        ' Selecting from zero for the full length covers all text. With empty text the length is
        ' zero, so nothing is selected.
        MyBase.SelectionStart = 0
        MyBase.SelectionLength = MyBase.Text.Length
    End Sub
End Class
End Namespace
