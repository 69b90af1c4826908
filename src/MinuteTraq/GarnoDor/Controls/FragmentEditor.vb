' A rich-text box holds one document that lives in a work file on disk as txt, rtf or doc, and
' binds itself to the main window's shared toolbar while it has focus. LoadFile records the work
' path and its write time. RefreshEditorFromWorkFile then copies the file to a temp file, turns
' doc into an RTF preview through AsposeUtil, and loads it through SafeRTF. Changing format
' converts the work file on disk, through Word whenever doc is involved, and then reloads it. Text
' of the form "<<CLICK TO SELECT ...>>" becomes links tagged with hidden "#n" indexes, and
' clicking one swaps in a chosen template. Option Compare Text makes every string = and <> here
' case-insensitive.
Option Compare Text
Option Explicit On

Imports Microsoft.Office.Interop
Imports MinuteTraq.MTCUtil.DevUtil
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.MTCUtil.StandardUtil
Imports Keyoti.RapidSpell
Imports MinuteTraq.MTCUtil.InfragisticsUtil
Imports M2Common
Imports M2Common.Util
Imports M2Common.ExUtil
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports System.Text

Namespace GarnoDor.Controls
Partial Public Class FragmentEditor
    Inherits Keyoti.RapidSpell.AYTRichTextBox
    Implements FormValidator

#Region "Declarations"

#Region "Public Consts"
    ''' <summary>
    ''' Shown in place of content that is too big. ChangeFileFormat, CheckContentHeight and the size
    ''' timer compare Text against it to tell this placeholder from real content. It is also the
    ''' replacement text handed to the doc-to-RTF conversions, and RepairRTF falls back to it on
    ''' error.
    ''' </summary>
    Public Const CLargeFileText As String = "<< This document is too large to display in this window. You must open this document in Word to see its contents. >>"
    ''' <summary>
    ''' Cut-off marker passed, with the limit 2, to the doc-to-RTF preview conversion in
    ''' RefreshEditorFromWorkFile.
    ''' </summary>
    Public Const CRTFPreviewCutOffWarning As String = "END OF PREVIEW - PLEASE OPEN IN WORD TO VIEW FULL DOCUMENT"
#End Region

#Region "Private Consts"
    ''' <summary>
    ''' Background that RefreshReadOnly applies whenever the underlying box is locked. It is kept as
    ''' Object and cast back to Color there.
    ''' </summary>
    Private miDisabledColor As Object = Color.FromArgb(240, 240, 240)
#End Region

#Region "Private Variables"
    ''' <summary>
    ''' Current format: one of txt, rtf or doc when set through ChangeFileFormat. LoadFile stores
    ''' the lowercased caller value without checking it. It drives the stream type, the Word save
    ''' format, locking and the toolbar state.
    ''' </summary>
    Private msFileFormat As String
    ''' <summary>
    ''' Explicit dirty flag. HasChanges also reports True when the work file on disk is newer than
    ''' mdOriginalUpdated, so clearing this flag alone does not make the editor clean.
    ''' </summary>
    Private mHasChanges As Boolean
    ''' <summary>
    ''' Combined with IsEmpty in NewFile. It decides whether Word applies new-file or preserve-file
    ''' document defaults.
    ''' </summary>
    Private mfNewFile As Boolean

    ''' <summary>
    ''' True while this instance's ToolClick and ToolValueChanged handlers are attached to tbMain.
    ''' StartFormatHandling checks it so the handlers are attached only once.
    ''' </summary>
    Private mfHandlingToolbarEvents As Boolean
    ''' <summary>
    ''' True only during the blocking OpenEditWordDocument call in EditWordDocument. While it is
    ''' set, SaveFile routes a save of the same path through Word's document.
    ''' </summary>
    Private mfEditingWithWord As Boolean = False
    ''' <summary>
    ''' The caller's own read-only wish. The base box's ReadOnly is derived from it plus doc mode
    ''' and oversized content (see EditorShouldBeLocked).
    ''' </summary>
    Private mfReadOnly As Boolean = False

    ''' <summary>
    ''' Write time of the work file taken as the clean baseline. It is set at load, after a
    ''' cancelled Word session and after the oversize save. The HasChanges getter compares the
    ''' file's current write time against it.
    ''' </summary>
    Private mdOriginalUpdated As Date

    ''' <summary>
    ''' Caption handed to Word when the document is edited there.
    ''' </summary>
    Private msTitle As String
    ''' <summary>
    ''' Work file path. It is Nothing until a file is loaded, and most methods treat that as "no
    ''' document" and return early. LoadFile sets it and ChangeFileFormat replaces it.
    ''' </summary>
    Private msWorkPath As String

    ''' <summary>
    ''' Template type used to filter the template selector. The NoType value disables the
    ''' UseTemplate button.
    ''' </summary>
    Private miTemplateType As TemplateType

    ''' <summary>
    ''' When not Nothing, ChangeFileFormat throws and RefreshToolbar disables the format, font and
    ''' control tools.
    ''' </summary>
    Private moWordDoc As Word.Document

    'Set to the last known update time of the Editor file in work path to see if we need to re-load the editor
    Private mdEditorRefreshed As Date

    ''' <summary>
    ''' Shared because every editor drives the same toolbar. While RefreshToolbar is writing tool
    ''' values it stays True, so the change events those writes raise are ignored by all editors.
    ''' </summary>
    Private Shared mfRefreshingToolbar As Boolean
    ''' <summary>
    ''' Shared flag set while SetSelectionFont walks a selection character by character. It blocks
    ''' RefreshToolbar and link rescheduling for every per-character selection change.
    ''' </summary>
    Private Shared mfFontStyleChanging As Boolean
    Private miCheckDocumentDefaultsAlreadyPrompted As Microsoft.VisualBasic.MsgBoxResult

    ''' <summary>
    ''' Set by CheckContentHeight when the laid-out content is taller than MaxSafeHeight. It locks
    ''' the editor, and the size timer then swaps in the placeholder.
    ''' </summary>
    Private mContentSizeExceedsMax As Boolean
#End Region


#Region "CONTROLS"

    ''' <summary>
    ''' The main form's toolbar manager, shared by all editors. It stays Nothing when no main form
    ''' existed at construction, and RefreshToolbar then does nothing.
    ''' </summary>
    Private tbMain As ToolBarsManager

#End Region

    ''' <summary>
    ''' Preferred size measured at the current width, set only when a doc preview has been loaded.
    ''' </summary>
    Private _wordPreferredSize As Size?
    ''' <summary>
    ''' Lets the Open-in-Word button stay enabled when the editor is read-only.
    ''' </summary>
    Private mfEnableWordButtonWhenReadOnly As Boolean = False

    ''' <summary>
    ''' The editor currently bound to the shared toolbar. StartFormatHandling sets it, and
    ''' StopFormatHandling clears it only if it still points at this instance, so a newer editor's
    ''' binding survives.
    ''' </summary>
    Friend Shared CurrentEditor As FragmentEditor
    ''' <summary>
    ''' Set outside this class. While True, OnLeave keeps the toolbar handlers attached, so moving
    ''' focus onto the toolbar does not unbind the editor it is formatting.
    ''' </summary>
    Friend Shared EnteringFormatToolbar As Boolean

    Private mLastTextSize As Integer = -1

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Spell checking is registered, defaults are set, and the agency font and toolbar are bound
    ''' only when the application's main form already exists.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Registration is skipped when the control is sited in a designer. On Error Resume Next
        ' lets a failed registration leave the editor usable without spell checking.
        If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
            On Error Resume Next
            Main.App.RegisterSpellChecker(spellType)
            On Error GoTo 0
        End If

        ' Both setters raise their change events, so these events already fire during
        ' construction.
        RequiredField = False
        RequiredFieldText = "Required Field"
        ' Starts as plain text until LoadFile or ChangeFileFormat sets a real format.
        msFileFormat = "txt"
        miTemplateType = TemplateType.General

        ' tbMain is bound only here, so an editor created before the main form exists never
        ' touches the toolbar.
        If Not Me.DesignMode AndAlso Main.App IsNot Nothing AndAlso Main.App.MainForm IsNot Nothing Then
            Me.Font = New Font(M2Common.Main.Master.AgencySettings.DefaultFontName, M2Common.Main.Master.AgencySettings.DefaultFontSize, GraphicsUnit.Point)
            tbMain = Main.App.MainForm.tbMain
        End If

        ' Tab inserts a tab character instead of moving focus.
        AcceptsTab = True
        AutoWordSelection = True
        ShowCutCopyPasteContextMenu = True
    End Sub

#End Region

#Region "Word Editing Properties"

    ''' <summary>
    ''' True only while the blocking Word session in EditWordDocument is open.
    ''' </summary>
    Public ReadOnly Property IsEditingInWord() As Boolean
        Get
            Return mfEditingWithWord
        End Get
    End Property

    ''' <summary>
    ''' Nothing until a doc preview has been loaded.
    ''' </summary>
    Public ReadOnly Property WordPreferredSize() As Size?
        Get
            Return _wordPreferredSize
        End Get
    End Property

    ''' <summary>
    ''' Checked by RefreshToolbar when it enables the EditorOpenWord button.
    ''' </summary>
    Public Property EnableWordButtonWhenReadOnly() As Boolean
        Get
            Return mfEnableWordButtonWhenReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mfEnableWordButtonWhenReadOnly = Value
        End Set
    End Property

#End Region

#Region "Merge Fields Storage"

    'This is where you can add one, or all, merge fields that can be used in the language in dropdowns.
    'You can set it up as a pointer to a collection, so that as you add to the collection it refelcts in the editors
    'toolstrip
    'You can also just set the collection equal to the merge field tool strip item collection if you want it all hwere
    Public ReadOnly Property MergeFieldItems() As Infragistics.Win.UltraWinToolbars.ListToolItemsCollection
        Get
            ' Returns the live item list of the toolbar's MergeFields tool. Because the toolbar is
            ' shared, every editor sees and edits the same list.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return DirectCast(tbMain.Tools("MergeFields"), Infragistics.Win.UltraWinToolbars.ListTool).ListToolItems
            End If
        End Get
    End Property

    'Do this for ALL merge fields
    Public Sub ClearMergeFields()
        ' Clears the shared list, which affects every editor.
        MergeFieldItems.Clear()
    End Sub

    'Add a merge field tag.
    Public Function AddMergeField(ByVal Caption As String, ByVal Value As String) As Infragistics.Win.UltraWinToolbars.ListToolItem
        ' Value becomes the item key, which tbMain_ToolClick later passes to
        ' HandleInsertMergeField. Caption is the text the list displays.
        Return MergeFieldItems.Add(Value, Caption)
    End Function

    'Called from the toolstrip when you select from the list.
    Private Sub HandleInsertMergeField(ByVal Value As String)
        ' Replaces the selection with the key in braces. For example, key Chairman inserts
        ' "{Chairman}".
        MyBase.SelectedText = "{" + Value + "}"
    End Sub

#End Region

#Region "Properties"

#Region "Templates"

    Public Property TemplateType() As TemplateType
        Get
            Return miTemplateType
        End Get
        Set(ByVal Value As TemplateType)
            ' Assigning the same type again does nothing.
            If Value = miTemplateType Then Exit Property

            ' The toolbar is refreshed only when switching into or out of NoType, because only the
            ' UseTemplate button depends on that distinction.
            Dim fRefreshTemplateButton As Boolean = ((Value = TemplateType.NoType) OrElse (miTemplateType = TemplateType.NoType))
            miTemplateType = Value

            If fRefreshTemplateButton Then RefreshToolbar()
        End Set
    End Property

    ''' <summary>
    ''' ID 0 empties the current work file and reloads it as plain text. Any other ID fetches the
    ''' template, skips xml, turns docx into rtf, then either replaces the document or inserts at
    ''' the selection.
    ''' </summary>
    Public Sub LoadTemplate(ByVal TemplateID As Integer, ByVal Overwrite As Boolean, Optional ByVal RemoveTrailingLineFeed As Boolean = False)
        If TemplateID = 0 Then
            ' Emptying the work file and then loading it gives a blank plain-text document at the
            ' same path.
            ClearFile(WorkPath)
            LoadFile(WorkPath, "txt", True)
            Exit Sub
        End If

        ' The returned dataset is searched for the row by ID. A missing row throws instead of
        ' leaving the editor half loaded.
        With CType(Main.Data.TemplateGet(TemplateID, String.Empty), DB_1_0)
            Dim oTemplateRow As DB_1_0.TemplateRow = .Template.FindByTemplateID(TemplateID)
            If oTemplateRow Is Nothing Then Throw New Exception("The selected template could not be retrieved from the database.")
            ' xml templates are left out: the method returns with the editor unchanged.
            If oTemplateRow.FileFormat = "xml" Then Exit Sub

            ' Builds a fresh work copy of the cached template. With Overwrite, LoadFile adopts
            ' this copy as the editor's work path, so later saves and format changes act on it.
            Dim sWorkPath As String = Main.Data.CreateWorkFileFromCached(Main.Data.GetCachedTemplatePath(oTemplateRow.TemplateID), oTemplateRow.FileFormat, "")
            Dim sFileFormat As String = oTemplateRow.FileFormat
            If sFileFormat = "docx" Then
                ' docx is no editor format (txt, rtf, doc): a Word template is edited as rich text.
                Dim sRtfPath As String = IO.Path.ChangeExtension(sWorkPath, "rtf")
                ' The rtf file sits next to the docx copy with only its extension changed.
                AsposeUtil.ConvertToRTF(sWorkPath, sRtfPath)
                sWorkPath = sRtfPath
                sFileFormat = "rtf"
            End If

            ' Overwrite loads the template as the whole document. Otherwise it is pasted at the
            ' selection.
            If Overwrite Then
                LoadFile(sWorkPath, sFileFormat, False)
            Else
                InsertFile(sWorkPath, RemoveTrailingLineFeed)
            End If
            ' Set after loading because LoadFile resets the flag, and a newly applied template
            ' must count as an edit.
            HasChanges = True
        End With
    End Sub

    ''' <summary>
    ''' Opens the selector filtered by this editor's template type. Passing False keeps any trailing
    ''' paragraph of the inserted template.
    ''' </summary>
    Private Sub HandleUseTemplate()
        Dim choice = frmTemplateSelect.ShowSelector(New M2Common.Model.Abstraction.TemplateUsage() With {.TemplateType = miTemplateType})
        If Not choice.Cancelled Then
            ' A template ID of 0 from the selector clears the document (see LoadTemplate).
            LoadTemplate(choice.TemplateID, choice.OverwriteAllText, False)
        End If
    End Sub

#End Region

#Region "File Format"

    ''' <summary>
    ''' Pastes a file at the selection according to its own extension. txt goes in as plain text,
    ''' rtf as RTF, and doc is converted to RTF with the large-file placeholder.
    ''' </summary>
    Public Sub InsertFile(ByVal sPath As String, removeTrailingLinefeeds As Boolean)
        ' In doc mode the box only shows a locked preview, so nothing can be inserted.
        If FileFormat = "doc" Then Throw New Exception("You cannot insert a file when the editor's format is in Word mode.")
        Dim sFileFormat As String = GetFileFormat(sPath)
        ' txt content goes in as plain text.
        If sFileFormat = "txt" Then
            SelectedText = ReadTextFile(sPath)
        ElseIf sFileFormat = "rtf" Then
            Dim textToInsert = ReadTextFile(sPath)
            If removeTrailingLinefeeds Then
                ' newly processed word templates were having an empty line added, because they typically don't end in '\par' but {*\bkmkstart
                Dim parIdx = textToInsert.LastIndexOf("\par")
                If parIdx > -1 Then
                    Dim lastChars = textToInsert.Substring(parIdx)
                    Dim lastCharsCleaned = Regex.Replace(lastChars, "\s", String.Empty)
                    If lastCharsCleaned = "\par}" Then
                        textToInsert = textToInsert.Substring(0, parIdx) + "}"
                    End If
                End If
            End If
            SelectedRtf = textToInsert
        ElseIf sFileFormat = "doc" Then
            ' The Word file is converted straight to RTF. The placeholder text stands in when it
            ' is too large.
            SelectedRtf = AsposeUtil.ConvertToRTF(sPath, New AsposeUtil.ReplacementText(CLargeFileText))
        Else
            ' Any other extension is rejected.
            Throw New Exception("Only Text, Rich Text and Word documents can be inserted into the editor.")
        End If
        ' Reassigning Text in plain-text mode drops the formatting that an RTF or doc insert just
        ' brought in.
        If FileFormat = "txt" Then Text = Text
    End Sub


#End Region

#End Region

#Region "Toolbar Events"

    ''' <summary>
    ''' The toolbar follows the caret, showing the font, style and alignment at the new selection.
    ''' </summary>
    Protected Overrides Sub OnSelectionChanged(e As EventArgs)
        MyBase.OnSelectionChanged(e)
        RefreshToolbar()
    End Sub

    ''' <summary>
    ''' Gaining focus binds the shared toolbar to this editor.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        MyBase.OnEnter(e)
        StartFormatHandling()
    End Sub

    ''' <summary>
    ''' Losing focus unbinds, unless focus is moving onto the format toolbar.
    ''' </summary>
    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        MyBase.OnLeave(e)
        If Not EnteringFormatToolbar Then StopFormatHandling()
    End Sub

    'Starts The Control Handling Toolstrip Events.
    Public Sub StartFormatHandling()
        ' Any error while binding, such as a missing toolbar, is passed over.
        On Error Resume Next
        ' Attaching twice would make every toolbar click run twice against this editor.
        If mfHandlingToolbarEvents Then Exit Sub
        ' Clicks and value changes on the shared toolbar now reach this editor.
        AddHandler tbMain.ToolClick, AddressOf tbMain_ToolClick
        AddHandler tbMain.ToolValueChanged, AddressOf tbMain_ToolValueChanged
        CurrentEditor = Me
        mfHandlingToolbarEvents = True
        RefreshToolbar()
    End Sub

    'Stops The Control from Handling Toolstrip Events.
    Public Sub StopFormatHandling()
        On Error Resume Next
        ' The handlers are removed before the flag check, so a leftover binding is always
        ' detached. Removing a handler that was never attached has no effect.
        RemoveHandler tbMain.ToolClick, AddressOf tbMain_ToolClick
        RemoveHandler tbMain.ToolValueChanged, AddressOf tbMain_ToolValueChanged

        ' Cleared only if no other editor has taken over the toolbar since.
        If CurrentEditor Is Me Then CurrentEditor = Nothing

        If Not mfHandlingToolbarEvents Then Exit Sub
        mfHandlingToolbarEvents = False
        ' Refreshes so the toolbar shows the unbound, disabled state.
        RefreshToolbar()
    End Sub


    'This Refreshes the selection CommandBar to show the selected state.
    Public Sub RefreshToolbar()
        If IsDisposed Then Exit Sub
        ' Link rebuilding rewrites the text and selection many times; refreshing on each step
        ' would be wasted work.
        If mIsReplacingHyperlinks Then Exit Sub
        If tbMain Is Nothing Then Exit Sub
        ' Prevents re-entry, since writing tool values raises toolbar events. During a
        ' per-character restyle, the refresh runs once at the end instead.
        If mfRefreshingToolbar Or mfFontStyleChanging Then Exit Sub

        Try
            mfRefreshingToolbar = True
            ' BeginUpdate and the EndUpdate in Finally batch all the tool changes below into one
            ' redraw.
            tbMain.BeginUpdate()
            Dim oForm As Form = MyBase.FindForm()
            ' Tools are live only when this editor is the focused control of the active MDI child.
            ' Otherwise every tool below is disabled, so a background editor cannot drive the
            ' shared toolbar.
            Dim fIsLoaded As Boolean = ((oForm IsNot Nothing) AndAlso (Main.App.MainForm IsNot Nothing) AndAlso (Main.App.MainForm.ActiveMdiChild Is oForm) AndAlso (oForm.ActiveControl Is Me))
            ' True in doc mode, where the box holds a locked preview.
            Dim fFileTypeRichText = (FileFormat = "doc")
            ' Font and alignment tools work only on editable rtf content.
            Dim fFormatFontEnabled = ((fIsLoaded) AndAlso (Not [ReadOnly]) AndAlso (FileFormat = "rtf") AndAlso (moWordDoc Is Nothing))
            ' Merge fields, templates and spell check work in editable txt and rtf.
            Dim fControlEnabled = ((fIsLoaded) AndAlso (Not [ReadOnly]) AndAlso (Not fFileTypeRichText) AndAlso (moWordDoc Is Nothing))

            ' Checks the option for the current format. The popup below copies that option's
            ' caption and image.
            Select Case FileFormat
                Case "txt"
                    GetCheckTool(tbMain, "FileFormatText", False).Checked = True
                Case "rtf"
                    GetCheckTool(tbMain, "FileFormatRichText", False).Checked = True
                Case "doc"
                    GetCheckTool(tbMain, "FileFormatWord", False).Checked = True
            End Select


            With GetPopupTool(tbMain, "FileFormat", False)
                .SharedProps.Enabled = ((fIsLoaded) AndAlso (Not [ReadOnly]) AndAlso (moWordDoc Is Nothing))
                .SharedProps.Caption = tbMain.OptionSets("FileFormat").SelectedTool.SharedProps.Caption
                .SharedProps.AppearancesSmall.Appearance.Image = tbMain.OptionSets("FileFormat").SelectedTool.SharedProps.AppearancesSmall.Appearance.Image
            End With

            ' Not binds tighter than Or, so the button is enabled for editable content or when
            ' EnableWordButtonWhenReadOnly is set, and only if Word is available.
            tbMain.Tools("EditorOpenWord").SharedProps.Enabled = ((fIsLoaded) AndAlso (Not [ReadOnly] Or EnableWordButtonWhenReadOnly) AndAlso Main.App.IsWordAvailable)

            ' A doc cannot be converted without Word, because ChangeFileFormat opens it in Word.
            ' In that case every format option is disabled.
            If fIsLoaded = False OrElse (fFileTypeRichText AndAlso (Not Main.App.IsWordAvailable)) Then
                tbMain.Tools("FileFormatText").SharedProps.Enabled = False
                tbMain.Tools("FileFormatRichText").SharedProps.Enabled = False
                tbMain.Tools("FileFormatWord").SharedProps.Enabled = False
            Else
                tbMain.Tools("FileFormatText").SharedProps.Enabled = True
                tbMain.Tools("FileFormatRichText").SharedProps.Enabled = True
                tbMain.Tools("FileFormatWord").SharedProps.Enabled = Main.App.IsWordAvailable
            End If


            tbMain.Tools("FormatFont").SharedProps.Enabled = fFormatFontEnabled
            tbMain.Tools("FormatFontSize").SharedProps.Enabled = fFormatFontEnabled
            tbMain.Tools("FormatFontColor").SharedProps.Enabled = fFormatFontEnabled
            tbMain.Tools("FormatFontBold").SharedProps.Enabled = fFormatFontEnabled
            tbMain.Tools("FormatFontItalic").SharedProps.Enabled = fFormatFontEnabled
            tbMain.Tools("FormatFontUnderline").SharedProps.Enabled = fFormatFontEnabled
            tbMain.Tools("FormatFontStrike").SharedProps.Enabled = fFormatFontEnabled

            tbMain.Tools("FormatAlignLeft").SharedProps.Enabled = fFormatFontEnabled
            tbMain.Tools("FormatAlignCenter").SharedProps.Enabled = fFormatFontEnabled
            tbMain.Tools("FormatAlignRight").SharedProps.Enabled = fFormatFontEnabled

            tbMain.Tools("FormatIndentIncrease").SharedProps.Enabled = fFormatFontEnabled
            tbMain.Tools("FormatIndentDecrease").SharedProps.Enabled = fFormatFontEnabled

            tbMain.Tools("FormatMergeFields").SharedProps.Enabled = fControlEnabled
            tbMain.Tools("MergeFields").SharedProps.Enabled = fControlEnabled

            ' UseTemplate also needs a template type other than NoType.
            tbMain.Tools("UseTemplate").SharedProps.Enabled = (fControlEnabled AndAlso (miTemplateType <> TemplateType.NoType))

            tbMain.Tools("SpellCheck").SharedProps.Enabled = fControlEnabled
            ' Underlining as you type is switched off wherever the text cannot be edited.
            If Not spellType Is Nothing Then
                spellType.CheckAsYouType = ((Not [ReadOnly]) AndAlso (Not fFileTypeRichText) AndAlso (moWordDoc Is Nothing))
            End If


            ' Highlights the alignment button matching the selection; any other value leaves none
            ' selected.
            Select Case MyBase.SelectionAlignment
                Case HorizontalAlignment.Left
                    tbMain.OptionSets("TextAlign").SelectedTool = DirectCast(tbMain.Tools("FormatAlignLeft"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
                Case HorizontalAlignment.Center
                    tbMain.OptionSets("TextAlign").SelectedTool = DirectCast(tbMain.Tools("FormatAlignCenter"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
                Case HorizontalAlignment.Right
                    tbMain.OptionSets("TextAlign").SelectedTool = DirectCast(tbMain.Tools("FormatAlignRight"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
                Case Else
                    tbMain.OptionSets("TextAlign").SelectedTool = Nothing
            End Select

            Dim oSelFont As Font = MyBase.SelectionFont
            ' SelectionFont is Nothing when the selection mixes fonts. The font tools are then
            ' blanked rather than showing one font.
            If oSelFont Is Nothing Then
                GetFontListTool(tbMain, "FormatFont", False).Value = Nothing
                GetComboTool(tbMain, "FormatFontSize", False).Text = String.Empty
                GetCheckTool(tbMain, "FormatFontBold", False).Checked = False
                GetCheckTool(tbMain, "FormatFontItalic", False).Checked = False
                GetCheckTool(tbMain, "FormatFontUnderline", False).Checked = False
                GetCheckTool(tbMain, "FormatFontStrike", False).Checked = False
            Else
                GetFontListTool(tbMain, "FormatFont", False).Value = oSelFont.Name
                ' The size shows in points, for example "10.5".
                GetComboTool(tbMain, "FormatFontSize", False).Text = CStr(oSelFont.SizeInPoints)

                GetCheckTool(tbMain, "FormatFontBold", False).Checked = oSelFont.Bold
                GetCheckTool(tbMain, "FormatFontItalic", False).Checked = oSelFont.Italic
                GetCheckTool(tbMain, "FormatFontUnderline", False).Checked = oSelFont.Underline
                GetCheckTool(tbMain, "FormatFontStrike", False).Checked = oSelFont.Strikeout
            End If

            ' The colour picker follows the selection colour.
            GetColorPickerTool(tbMain, "FormatFontColor", False).SelectedColor = MyBase.SelectionColor

        Finally
            ' Finally clears the flag and balances BeginUpdate even if a tool key lookup throws.
            mfRefreshingToolbar = False
            tbMain.EndUpdate()
        End Try

    End Sub

    Private Sub tbMain_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs)
        ' Ignores clicks raised while RefreshToolbar is setting tool state.
        If mfRefreshingToolbar Then Exit Sub

        Select Case e.Tool.Key
            Case "FileFormatText"
                FileFormat = "txt"
            Case "FileFormatRichText"
                FileFormat = "rtf"
            Case "FileFormatWord"
                FileFormat = "doc"
            Case "FileFormatOpen"
                OpenFile()
            Case "EditorOpenWord"
                ' Word opens read-only whenever the editor is read-only.
                EditWordDocument([ReadOnly])
            Case "FileFormat"
                ' Clicking the popup itself in doc mode opens the document in Word for editing.
                If (FileFormat = "doc") AndAlso (Main.App.IsWordAvailable) Then
                    EditWordDocument(False)
                End If
            Case "FormatIndentIncrease"
                ' Indent moves 25 pixels per click.
                SelectionIndent += 25
            Case "FormatIndentDecrease"
                SelectionIndent -= 25
            Case "FormatFontColor"
                'Change Font Color.
                MyBase.SelectionColor = GetColorPickerTool(tbMain, "FormatFontColor", False).SelectedColor
            Case "FormatAlignLeft"
                MyBase.SelectionAlignment = HorizontalAlignment.Left
            Case "FormatAlignCenter"
                MyBase.SelectionAlignment = HorizontalAlignment.Center
            Case "FormatAlignRight"
                MyBase.SelectionAlignment = HorizontalAlignment.Right
            ' All font tools go through HandleFontStyleChange, which reads every tool's state at
            ' once.
            Case "FormatFont", "FormatFontSize", "FormatFontBold", "FormatFontItalic", "FormatFontUnderline", "FormatFontStrike"
                HandleFontStyleChange()
            Case "SpellCheck"
                spellDialog.Check()
            Case "MergeFields"
                ' The item key, such as Chairman, is what gets inserted in braces.
                HandleInsertMergeField(e.ListToolItem.Key)
            Case "UseTemplate"
                HandleUseTemplate()
        End Select
    End Sub

    ''' <summary>
    ''' The font name and size combos and the colour picker report through value changes rather than
    ''' clicks.
    ''' </summary>
    Private Sub tbMain_ToolValueChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolEventArgs)
        If mfRefreshingToolbar Then Exit Sub
        Select Case e.Tool.Key
            Case "FormatFont", "FormatFontSize"
                HandleFontStyleChange()
            Case "FormatFontColor"
                MyBase.SelectionColor = GetColorPickerTool(tbMain, "FormatFontColor", False).SelectedColor
        End Select
    End Sub

#Region "Font Style"
    ''' <summary>
    ''' With no selection, this sets the insertion font. Otherwise it restyles one character at a
    ''' time, so each keeps its own name, size and style except for the bits being changed. For
    ''' example, "ab" with a bold and b italic, bold unset: a becomes regular and b stays italic.
    ''' </summary>
    Private Sub SetSelectionFont(ByVal Name As String, ByVal Size As Single, ByVal NewStyle As FontStyle, ByVal ChangedBits As FontStyle)
        If mfRefreshingToolbar Then Exit Sub ' this occurs after a click on font name selector, which then calls selectionchanged, invoking refreshtoolbar, which sets combo text with a pointfont that loses the oldfonttype

        Try
            ' Stops RefreshToolbar and link scheduling from reacting to each per-character
            ' selection.
            mfFontStyleChanging = True

            With Me
                Dim iSelStart As Integer = .SelectionStart
                Dim iSelLength As Integer = .SelectionLength

                If iSelLength = 0 Then
                    .SelectionFont = CreateMergedFont(.SelectionFont, Name, Size, NewStyle, ChangedBits)
                Else

                    ' Hides the one-character selections that flash as the loop walks the text.
                    .HideSelection = True
                    Dim forcedLastSelectionSpace = False
                    ' There is a strange behavior with the selection font when you double-click on a word. It seems to include the following space but not a case of one word.
                    ' If this space has a different font style, it will set the next word entered behind that word to the space's font style even if that word is the first of the editor.
                    ' Therefore, if the last char is a space, we will not rely on the last selection byte-step as the loop will even set the last char with the given font even if it's different from the following space.
                    Dim isLastCharSpace = Me.SelectedText.Trim().Length = 0

                    ' For a double-clicked "word " at 0 with length 5, indices 0 to 3 are
                    ' restyled. Index 4 is a single space, so it is skipped and the selection is
                    ' restored as (0, 4).
                    For i As Integer = iSelStart To iSelStart + iSelLength - 1
                        Me.Select(i, 1)
                        If i = (iSelStart + iSelLength - 1) AndAlso (Not isLastCharSpace) AndAlso Me.SelectedText = " " Then
                            forcedLastSelectionSpace = True
                            Exit For
                        End If
                        ' Each character's own font is the base, so mixed fonts survive the
                        ' change.
                        .SelectionFont = CreateMergedFont(.SelectionFont, Name, Size, NewStyle, ChangedBits)
                    Next

                    If forcedLastSelectionSpace Then
                        ' The trailing space is left out of the restored selection, matching what
                        ' was restyled.
                        .Select(iSelStart, iSelLength - 1)
                    Else
                        .Select(iSelStart, iSelLength)
                    End If
                    .HideSelection = False
                End If
            End With

        Finally
            ' Cleared before the refresh, otherwise RefreshToolbar would exit at its guard.
            mfFontStyleChanging = False
            RefreshToolbar()
        End Try
    End Sub

    ''' <summary>
    ''' Name comparison ignores case under Option Compare Text. Size and style must match exactly.
    ''' </summary>
    Private Function SameFonts(ByVal First As Font, ByVal Second As Font) As Boolean
        If First.Name <> Second.Name Then
            Return False
        ElseIf First.Size <> Second.Size Then
            Return False
        ElseIf First.Style <> Second.Style Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A blank name keeps the original name, and a size of 0 keeps the original size in points.
    ''' Only the ChangedBits of the style are taken from NewStyle.
    ''' </summary>
    Private Function CreateMergedFont(ByVal OriginalFont As Font, ByVal NewName As String, ByVal NewSize As Single, ByVal NewStyle As FontStyle, ByVal ChangedBits As FontStyle) As Font
        Dim sFontName As String
        If (NewName Is Nothing) OrElse (NewName.Trim.Length = 0) Then
            sFontName = OriginalFont.Name
        Else
            sFontName = NewName
        End If

        Dim fFontSize As Single
        If NewSize = 0 Then
            fFontSize = OriginalFont.SizeInPoints
        Else
            fFontSize = NewSize
        End If

        ' And binds tighter than Or. For original Bold|Italic, ChangedBits Italic and NewStyle 0:
        ' (Bold|Italic) And Not Italic = Bold, Or (0 And Italic) = 0, giving Bold.
        Dim oStyle As FontStyle = CType(OriginalFont.Style And (Not ChangedBits) Or (NewStyle And ChangedBits), FontStyle)

        Return New Font(sFontName, fFontSize, oStyle, GraphicsUnit.Point)
    End Function

    'Changes the font style for the selection.
    Private Sub HandleFontStyleChange()
        ' Builds the wanted style from the four check tools. It marks as changed only the bits
        ' that differ from the current selection font, so a click on one button leaves the other
        ' styles of each character alone.
        If mfRefreshingToolbar Then Exit Sub
        Dim oNewStyle As FontStyle
        Dim oChangedBits As FontStyle
        Dim oOldStyle As FontStyle

        ' Each flag is added at most once, so += gives the same result as Or.
        If GetCheckTool(tbMain, "FormatFontBold", False).Checked Then oNewStyle += FontStyle.Bold
        If GetCheckTool(tbMain, "FormatFontItalic", False).Checked Then oNewStyle += FontStyle.Italic
        If GetCheckTool(tbMain, "FormatFontUnderline", False).Checked Then oNewStyle += FontStyle.Underline
        If GetCheckTool(tbMain, "FormatFontStrike", False).Checked Then oNewStyle += FontStyle.Strikeout

        ' With a mixed selection SelectionFont is Nothing, the old style stays Regular, and every
        ' checked style counts as changed.
        If Not MyBase.SelectionFont Is Nothing Then oOldStyle = MyBase.SelectionFont.Style
        ' Selection Bold, with Bold and Italic checked: new Bold|Italic Xor old Bold gives changed
        ' Italic. The applied style is Italic And new, which is Italic.
        oChangedBits = oNewStyle Xor oOldStyle
        Dim oAppliedStyle As FontStyle = CType(oChangedBits And oNewStyle, FontStyle)

        ' The size text goes through Ez with 0, and a size of 0 tells CreateMergedFont to keep
        ' each character's own size.
        SetSelectionFont(CType(GetFontListTool(tbMain, "FormatFont", False).Value, String), Ez(GetComboTool(tbMain, "FormatFontSize", False).Text, 0), oAppliedStyle, oChangedBits)
        ' OnTextChanged does not schedule link rebuilding during a restyle, so links are rebuilt
        ' here directly.
        SetupHyperlinks()
    End Sub
#End Region

#End Region

#Region "READ ONLY"

#Region "Properties"

    ''' <summary>
    ''' Shadows the base property, so code holding a base-type reference bypasses this logic.
    ''' Setting it relocks the box and refreshes the toolbar.
    ''' </summary>
    Public Shadows Property [ReadOnly]() As Boolean
        Get
            Return mfReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mfReadOnly = Value
            RefreshReadOnly()
            RefreshToolbar()
        End Set
    End Property

    Private ReadOnly Property EditorShouldBeLocked() As Boolean
        Get
            ' doc mode is always locked because the box only holds a converted preview. So is
            ' content above the height limit.
            Return mfReadOnly OrElse (FileFormat = "doc") OrElse (mContentSizeExceedsMax)
        End Get
    End Property

#End Region

    Public Sub RefreshReadOnly()
        ' Applies the combined lock to the base box and shows it through the background colour.
        MyBase.ReadOnly = (mfReadOnly OrElse EditorShouldBeLocked)
        MyBase.BackColor = CType(IIf(MyBase.ReadOnly, miDisabledColor, Color.White), Color)
    End Sub


#End Region

#Region "Properties"

#Region "Public Properties"

#Region "Data Storage"
    Public Property FileFormat() As String
        Get
            Return msFileFormat
        End Get
        Set(ByVal Value As String)
            ' Converting through the property first saves the editor's current content when
            ' switching to doc.
            ChangeFileFormat(Value, True)
        End Set
    End Property

    ''' <summary>
    ''' Converts the work file on disk to the new format, deletes the old file, reloads the editor
    ''' and relocks it. It throws while Word holds the document or for a format other than txt, rtf
    ''' or doc.
    ''' </summary>
    Private Sub ChangeFileFormat(ByVal sFormat As String, ByVal fSaveEditorFirst As Boolean)
        If msFileFormat <> sFormat Then
            If Not moWordDoc Is Nothing Then
                Throw New Exception("You cannot change the file format while Microsoft Word is editing the file.")
            End If

            Select Case sFormat
                Case "txt", "rtf", "doc"
                Case Else
                    Throw New Exception("Invalid File Format assigned to Fragment editor.")
            End Select

            ' While the placeholder is shown, saving the box would overwrite the real document
            ' with that message.
            If Text.Equals(CLargeFileText) Then fSaveEditorFirst = False

            'Convert Original Work File To New Work Path
            If Not WorkPath Is Nothing Then
                ' The extension is swapped in the path text: "work.rtf" becomes "work.doc".
                Dim sNewPath As String = WorkPath.Replace("." + msFileFormat, "." + sFormat)
                ' Leaving doc: Word reopens the file and saves it as text or RTF.
                If msFileFormat = "doc" Then
                    Dim oDoc As Word.Document = Main.App.WordOpenDocument(WorkPath, "MinuteTraq Conversion Document", True, False)
                    oDoc.SaveAs(sNewPath, IIf(sFormat = "txt", Word.WdSaveFormat.wdFormatText, Word.WdSaveFormat.wdFormatRTF), , , False)
                    oDoc.Close()
                    Main.App.WordOnDocumentClosed()
                ElseIf sFormat = "doc" Then
                    ' Entering doc: the box content is written to the current file first. Word
                    ' then applies document defaults and saves it as a Word document.
                    If fSaveEditorFirst Then MyBase.SaveFile(WorkPath, FileFormatEditor)
                    Dim oDoc As Word.Document = Main.App.WordOpenDocument(WorkPath, "MinuteTraq Conversion Document", True, False)
                    WordUtil.Word_CheckDocumentDefaults(oDoc, msFileFormat, NewFile)
                    ' Set the name of the new file
                    oDoc.SaveAs(sNewPath, Word.WdSaveFormat.wdFormatDocument, , , False)
                    oDoc.Close()
                    Main.App.WordOnDocumentClosed()
                ElseIf sFormat = "txt" Then
                    ' Between txt and rtf the box saves itself. Saving as plain text drops
                    ' formatting.
                    SaveFile(sNewPath, RichTextBoxStreamType.PlainText)
                ElseIf sFormat = "rtf" Then
                    SaveFile(sNewPath, RichTextBoxStreamType.RichText)
                End If

                'Delete Old File
                IO.File.Delete(msWorkPath)
                ' The old file has been deleted, and the new one becomes the work file.
                msWorkPath = sNewPath
            End If

            HasChanges = True
            msFileFormat = sFormat
            ' Reloads only if the new file's write time is later than the last refresh.
            RefreshEditorFromWorkFile(False)
            RefreshReadOnly()
            RefreshToolbar()
        End If
    End Sub

    ''' <summary>
    ''' doc maps to RichText because the box shows a doc as its RTF conversion.
    ''' </summary>
    Public Shared Function FileFormatToRichTextBoxStreamType(ByVal FileFormat As String) As RichTextBoxStreamType
        Select Case FileFormat
            Case "txt"
                Return RichTextBoxStreamType.PlainText
            Case "rtf"
                Return RichTextBoxStreamType.RichText
            Case "doc"
                Return RichTextBoxStreamType.RichText
        End Select
    End Function

    Public ReadOnly Property FileFormatEditor() As RichTextBoxStreamType
        Get
            Return FileFormatToRichTextBoxStreamType(FileFormat)
        End Get
    End Property

    Public Property Title() As String
        Get
            Return msTitle
        End Get
        Set(ByVal Value As String)
            msTitle = Value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            ' Dirty if the flag is set or the work file was written after the recorded baseline,
            ' for example by Word.
            Return (mHasChanges OrElse ((Not WorkPath Is Nothing) AndAlso (IO.File.GetLastWriteTime(WorkPath) > mdOriginalUpdated)))
        End Get
        Private Set(Value As Boolean)
            mHasChanges = Value
        End Set
    End Property

    Public Property NewFile() As Boolean
        Get
            ' An emptied document also counts as new, so Word applies new-file defaults to it.
            Return (mfNewFile OrElse IsEmpty)
        End Get
        Set(ByVal Value As Boolean)
            mfNewFile = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter is private, so other classes in the assembly reset or force the state through
    ''' these two methods.
    ''' </summary>
    Friend Sub ResetHasChanges()
        HasChanges = False
    End Sub

    Friend Sub ForceHasChanges()
        HasChanges = True
    End Sub

    ''' <summary>
    ''' Each edit restarts the link timer, so links are rebuilt only once typing pauses. Changes
    ''' made by link rebuilding do not mark the document dirty.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)
        If LanguageGuideLinksEnabled Then
            If Not mIsReplacingHyperlinks AndAlso Not mfFontStyleChanging Then
                ' Disabling and then re-enabling restarts the timer's interval.
                tmrReplaceLinks.Enabled = False
                tmrReplaceLinks.Enabled = True
            End If
        End If

        If mIsReplacingHyperlinks = False Then
            HasChanges = True
        End If
    End Sub

    Public ReadOnly Property WorkPath() As String
        Get
            Return msWorkPath
        End Get
    End Property

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Writes the given bytes to a new work file, then loads it.
    ''' </summary>
    Public Sub LoadFile(ByVal FileType As DataFileType, ByVal ID As Long, ByVal FileFormat As String, ByVal FileData() As Byte, ByVal NewFile As Boolean)
        Dim sPath As String = Main.Data.CreateWorkFile(FileType, ID, FileFormat, FileData)
        LoadFile(sPath, FileFormat, NewFile)
    End Sub

    ''' <summary>
    ''' Empties the file at Path, so loading it afterwards gives a blank document.
    ''' </summary>
    Private Sub ClearFile(ByVal Path As String)
        ' Creates the file if it is missing, or truncates it.
        IO.File.WriteAllBytes(Path, New Byte() {})
    End Sub

    Public Sub LoadFile(ByVal Path As String, ByVal FileFormat As String, ByVal NewFile As Boolean)
        ' Errors are shown in a message box rather than thrown, so callers cannot tell that
        ' loading failed.
        Try
            FileFormat = FileFormat.ToLower
            msWorkPath = Path
            ' The write time at load is the clean baseline for HasChanges.
            mdOriginalUpdated = IO.File.GetLastWriteTime(msWorkPath)
            mfNewFile = NewFile
            ' Resetting the refresh stamp makes the next refresh reload, whatever the file's write
            ' time.
            mdEditorRefreshed = Nothing
            msFileFormat = FileFormat

            ' Loading raises OnTextChanged, which sets the dirty flag. That is why ResetHasChanges
            ' comes last.
            RefreshEditorFromWorkFile(False)
            RefreshToolbar()
            RefreshReadOnly()
            ResetHasChanges()
        Catch ex As Exception
            MsgBox(Main.ProgramName + " was unable to load the file into the editor." + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Error Loading File")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the document bytes. Content whose size reaches iBigFileMinSize is instead routed
    ''' through BigFileDataFromPath. The default Long.MaxValue means nothing counts as big.
    ''' </summary>
    Public ReadOnly Property FileData(Optional ByVal iBigFileMinSize As Long = Long.MaxValue) As Byte()
        Get

            Dim abData As Byte() = Nothing
            Dim iSize As Long
            Select Case FileFormat
                Case "txt"
                    ' Plain text is encoded with the system default encoding.
                    abData = System.Text.Encoding.Default.GetBytes(MyBase.Text)
                    iSize = abData.Length
                Case "rtf"
                    ' A locked rtf box holds a placeholder or trimmed content, so the bytes come
                    ' from the file on disk. The file is not read when it is too big.
                    If EditorShouldBeLocked Then
                        iSize = (New IO.FileInfo(WorkPath)).Length
                        If iSize < iBigFileMinSize Then abData = ReadBinaryFile(WorkPath, 10)
                    Else
                        ' Editable rtf is taken from the box's current RTF.
                        abData = System.Text.ASCIIEncoding.ASCII.GetBytes(Me.Rtf)
                        iSize = abData.Length
                    End If
                Case "doc"
                    ' doc content is always read from the work file, because the box holds only a
                    ' preview.
                    iSize = (New IO.FileInfo(WorkPath)).Length
                    If iSize < iBigFileMinSize Then abData = ReadBinaryFile(WorkPath, 10)
            End Select

            ' With threshold 1000: editable RTF of 1500 bytes is written to a temp file first,
            ' while a 5000-byte doc was never read, so the work path itself is passed on.
            If iSize >= iBigFileMinSize Then
                Dim sWorkPath As String = WorkPath
                If Not abData Is Nothing Then
                    sWorkPath = Main.Data.CreateTempFile()
                    IO.File.WriteAllBytes(sWorkPath, abData)
                End If
                Return MinuteTraqData.BigFileDataFromPath(sWorkPath)
            Else
                Return abData
            End If

        End Get
    End Property

    Public Function OpenFile() As DialogResult
        ' Without a work file there is nothing to replace.
        If WorkPath Is Nothing Then Return DialogResult.Cancel

        ' A work file held open by another program cannot be overwritten.
        If (Not msWorkPath Is Nothing) AndAlso IsFileOpen(msWorkPath) Then
            MsgBox("The Work file is already open and cannot be overwritten." + vbCrLf + "Please close the file and then try to select again.", MsgBoxStyle.Exclamation, "File Already Open")
            Return DialogResult.Cancel
        End If

        If ofdBrowse.ShowDialog(Me) = System.Windows.Forms.DialogResult.Cancel Then Return DialogResult.Cancel

        Dim sPath As String = ofdBrowse.FileName

        ' ".DOCX" becomes "docx".
        Dim sFileFormat As String = IO.Path.GetExtension(sPath).ToLower()
        If sFileFormat.Length > 0 Then sFileFormat = sFileFormat.Substring(1)

        'If this is a docx, convert it to doc
        If sFileFormat.ToLower() = "docx" Then
            ' A docx is first converted to a doc in a temp file, and loading then continues with
            ' that doc.
            Dim docxConvertedPath = Main.Data.CreateTempFile("doc", "converted")
            AsposeUtil.ConvertToDoc(sPath, docxConvertedPath)
            sPath = docxConvertedPath
            sFileFormat = "doc"
        End If

        If Not IsInCSV("txt,rtf,doc,docx", sFileFormat) Then
            MsgBox("The file extension is not recognized by MinuteTraq and can NOT be used in the editor.", MsgBoxStyle.Exclamation, "Invalid File Extension")

            Return DialogResult.Cancel
        End If

        ' The chosen file replaces the work file under the new extension. For example, work
        ' "x.rtf" and chosen "y.txt" give "x.txt" in txt mode.
        Dim sNewPath As String = IO.Path.ChangeExtension(WorkPath, sFileFormat)
        IO.File.Copy(sPath, sNewPath, True)

        LoadFile(sNewPath, sFileFormat, False)
        ' Set after loading because LoadFile resets the flag.
        HasChanges = True
        Return DialogResult.OK
    End Function

    Public Overloads Sub SaveFile(ByVal Path As String)
        ' While Word is editing this same path, the save goes through Word's open document.
        If mfEditingWithWord AndAlso (Not Main.App.EditWordDocument Is Nothing) AndAlso (Main.App.EditWordDocument.OriginalPath = Path) Then
            Main.App.EditWordDocument.SaveFile()
            Exit Sub
        End If
        ' Locked content (doc preview, read-only, placeholder) is not written back. The
        ' one-argument base SaveFile writes RTF.
        If EditorShouldBeLocked = False Then MyBase.SaveFile(Path)
    End Sub

    Private Sub spellType_WordAdded(ByVal sender As Object, ByVal e As Keyoti.RapidSpell.WordAddedEventArgs) Handles spellType.WordAdded
        ' A word added to the dictionary here is made known to every other spell checker.
        Main.App.UpdateSpellCheckers()
    End Sub

    Public ReadOnly Property WordSaveFormat() As Word.WdSaveFormat
        Get
            ' Maps the editor format to Word's save format. An unknown format falls back to text.
            Select Case FileFormat
                Case "txt"
                    Return Word.WdSaveFormat.wdFormatText
                Case "rtf"
                    Return Word.WdSaveFormat.wdFormatRTF
                Case "doc"
                    Return Word.WdSaveFormat.wdFormatDocument
                Case Else
                    Return Word.WdSaveFormat.wdFormatText
            End Select
        End Get
    End Property

    Public ReadOnly Property WordSaveFormatRefresh() As Word.WdSaveFormat
        Get
            ' Same as WordSaveFormat except doc maps to RTF, matching the RTF preview shown in the
            ' box.
            Select Case FileFormat
                Case "txt"
                    Return Word.WdSaveFormat.wdFormatText
                Case "rtf"
                    Return Word.WdSaveFormat.wdFormatRTF
                Case "doc"
                    Return Word.WdSaveFormat.wdFormatRTF
                Case Else
                    Return Word.WdSaveFormat.wdFormatText
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Saves pending edits, opens the work file in Word (blocking until it closes), then reloads
    ''' the box unless read-only. A cancelled session on a clean document stays clean.
    ''' </summary>
    Public Sub EditWordDocument(Optional ByVal fOpenReadOnly As Boolean = False)
        If WorkPath Is Nothing Then Exit Sub
        Main.App.DebugLog("Editing Word Document: " + WorkPath)

        'Save the current file before launching word.
        Try
            ' Unsaved edits are written first so Word opens the current text. A failure shows an
            ' error and leaves Word closed.
            If Not EditorShouldBeLocked AndAlso HasChanges Then MyBase.SaveFile(WorkPath, Me.FileFormatEditor)
        Catch ex As Exception
            ExBox(ex, "Error Editing Word Document")
            Exit Sub
        End Try

        If fOpenReadOnly Then
            Try
                ' The file attribute keeps Word from saving over the work file. Failures here are
                ' ignored.
                If IO.File.Exists(WorkPath) Then IO.File.SetAttributes(WorkPath, IO.FileAttributes.ReadOnly)
            Catch ex As Exception
            End Try
        End If

        Dim fNeedsSave As Boolean = False
        Dim uResult As DialogResult = DialogResult.OK
        Try
            mfEditingWithWord = True
            ' Records whether the editor was clean before the session. HasChanges is forced True
            ' for its duration.
            fNeedsSave = (Not HasChanges)
            HasChanges = True
            ' NewFile decides whether Word applies new-file or preserve-file defaults.
            uResult = Main.App.OpenEditWordDocument(WorkPath, msTitle, True, Me.ReadOnly, CType(IIf(Me.NewFile, CheckDocDefaultsEnum.NewFile, CheckDocDefaultsEnum.PreserveFile), CheckDocDefaultsEnum), Nothing)
        Finally
            mfEditingWithWord = False
        End Try
        Main.App.DebugLog("Finished editing word document")

        ' Lets pending window messages run before checking whether the control was disposed while
        ' Word was open.
        Application.DoEvents()
        If MyBase.IsDisposed Then
            RefreshReadOnly()
            Exit Sub
        End If

        If Not Me.ReadOnly Then
            'If the document is not readonly, we need to reload the editor from the file as the file is refreshed.
            RefreshEditorFromWorkFile(True)
        End If


        ' If the editor was clean and Word returned Cancel, the file's current time becomes the
        ' baseline, so the session does not leave the document dirty.
        If fNeedsSave AndAlso (uResult = DialogResult.Cancel) Then
            mdOriginalUpdated = IO.File.GetLastWriteTime(WorkPath)
            HasChanges = False
        End If
        Main.App.DebugLog("Refreshing Toolbar")
        RefreshToolbar()
        RefreshReadOnly()
    End Sub

    ''' <summary>
    ''' When thread logging is on, each run starts with an empty big-file log. Failure to delete it
    ''' is ignored.
    ''' </summary>
    Public Shared Sub StartBigFileLogging()
        If Main.App.LogThreading = True Then
            Try
                If IO.File.Exists(GetBigFileLogFilePath()) Then
                    IO.File.Delete(GetBigFileLogFilePath())
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Shared Function GetBigFileLogFilePath() As String
        ' The log sits in the same folder as the debug log.
        Return IO.Path.Combine(IO.Path.GetDirectoryName(MinuteTraqApp.PathDebugLog), "BigFileLogging.txt")
    End Function

#End Region

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Reloads the box from the work file when the file is newer than the last refresh, or always
    ''' when forced. doc is shown as an RTF preview, and missing files give an empty document.
    ''' </summary>
    Private Sub RefreshEditorFromWorkFile(Optional ByVal ForceRefresh As Boolean = False)
        Try
            If WorkPath Is Nothing Then Exit Sub
            Main.App.DebugLog("Refreshing Editor: " + WorkPath)
            Dim dLastUpdated As Date = IO.File.GetLastWriteTime(WorkPath)
            'If the records last update time is less than or equal to the last know refresh of the file, leave.
            If Not ForceRefresh AndAlso dLastUpdated <= mdEditorRefreshed Then Exit Sub

            ' Without Word a doc cannot be previewed, so only a notice is shown.
            If FileFormat = "doc" AndAlso Not Main.App.IsWordAvailable Then
                Me.Text = "Microsoft Word is currently not installed." + vbCrLf + "You will not be able to edit or view this document."
            ElseIf Not IO.File.Exists(WorkPath) Then
                ' No work file (a body stored empty has no cached file): an empty document
                MyBase.Clear()
            Else

                'Turn a Doc File Into RTF if that is what it is, and put the result into a temp name that is not the same as the existing file
                Dim sTemp As String = Main.Data.CreateTempFile()

                ' When a separate data file exists, the content is read from there instead of the
                ' work path.
                Dim sDataPath As String = Main.Data.GetBigDataFilePath(WorkPath)

                ' Diagnostic text, written only to the big-file log just before a doc conversion.
                Dim sPathInfo As New System.Text.StringBuilder
                sPathInfo.Append("local workPath= " + IIf(sDataPath = Nothing, "Nothing", sDataPath).ToString() + vbCrLf)
                sPathInfo.Append("global workPath= " + WorkPath + vbCrLf)
                sPathInfo.Append("sTemp= " + sTemp + vbCrLf)
                sPathInfo.Append("File Format= " + FileFormat + vbCrLf)
                sPathInfo.Append("StackTrace= " + Environment.StackTrace + vbCrLf)

                'If there is no data path, we are a 'small file' either way, the data is here in the path.
                If sDataPath Is Nothing Then sDataPath = WorkPath
                ' Working on a temp copy keeps the conversion and loading from touching the work
                ' file.
                IO.File.Copy(sDataPath, sTemp, True)
                If FileFormat = "doc" Then
                    sPathInfo.Append("Before ConvertToRtf" + vbCrLf)
                    If Main.App.LogThreading = True Then
                        IO.File.AppendAllText(GetBigFileLogFilePath(), sPathInfo.ToString())
                    End If
                    ' Converts the copy in place to a truncated RTF preview with the placeholder
                    ' and cut-off marker.
                    AsposeUtil.ConvertToRTF(sTemp, sTemp, New AsposeUtil.ReplacementText(CLargeFileText), 2, CRTFPreviewCutOffWarning)
                    If Main.App.LogThreading = True Then
                        IO.File.AppendAllText(GetBigFileLogFilePath(), "After ConvertToRtf" + vbCrLf)
                    End If
                End If

                Main.App.DebugLog("Loading file into editor: " + sTemp)
                ' May switch the format to doc if the content is too large for the box.
                SetRTFFromFile(sTemp)
                RepairRTF()
                Main.App.DebugLog("Finished loading file into editor")

                'Clean up temp file in case it exists
                IO.File.Delete(sTemp)
            End If

            ' Plain text, and an empty rtf document, are reset to the agency font. Plain text is
            ' also set to black.
            If FileFormat = "txt" OrElse (FileFormat = "rtf" AndAlso IsEmpty) Then
                Me.ResetFont()
                Me.Font = New Font(M2Common.Main.Master.AgencySettings.DefaultFontName, M2Common.Main.Master.AgencySettings.DefaultFontSize, GraphicsUnit.Point)
                MyBase.SelectAll()
                'Set Color of selected text to black
                If FileFormat = "txt" Then MyBase.SelectionColor = Color.Black
                'Set font to teh agency defaults.
                MyBase.SelectionFont = New Font(M2Common.Main.Master.AgencySettings.DefaultFontName, M2Common.Main.Master.AgencySettings.DefaultFontSize, GraphicsUnit.Point)
            ElseIf FileFormat = "doc" Then
                ' Lets the layout settle before measuring the preview's preferred size at the
                ' current width.
                Application.DoEvents()
                _wordPreferredSize = GetPreferredSize(New Size(Width, 0))
            End If

            ' The stamp is recorded only on success, so a failed load is retried at the next
            ' refresh.
            mdEditorRefreshed = dLastUpdated
        Catch ex As Exception
            ExLog(ex, MTErrorLevel.Critical, True)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Refreshing Editor")
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every font switch placed directly before \par, \bullet or \tab to font 0, keeping
    ''' any size switch. Any error replaces the content with the placeholder.
    ''' </summary>
    Private Sub RepairRTF()
        Try
            Dim oExprs As String() = New String() {"par", "bullet", "tab"}
            Dim i As Integer
            For i = 0 To oExprs.Length - 1
                Dim sSuffix As String = oExprs(i)
                ' The lazy ?? tries the match without the size switch first. "\f3\tab" becomes
                ' "\f0\tab", and "\f3\fs20\par" becomes "\f0\fs20\par".
                SetRTF(Regex.Replace(MyBase.Rtf, "\\f[0-9]+(\\fs[0-9]*)??\\" & sSuffix, Function(oMatch As Match) RepairRTF_Regex(oMatch, sSuffix)))
            Next
        Catch ex As Exception
            MyBase.Rtf = TextToRTF(CLargeFileText)
        End Try
    End Sub

    ''' <summary>
    ''' SafeRTF trims content that is too large for the box. Trimmed content loads as is; in txt or
    ''' rtf mode the user is told and the format switches to doc.
    ''' </summary>
    Public Sub SetRTFFromFile(ByVal sFile As String)
        Dim oSafeRTF As New SafeRTF(sFile, True)
        If oSafeRTF.NeededTrim Then
            Me.Rtf = oSafeRTF.SafeContents
            If Me.FileFormat = "doc" Then Exit Sub

            MsgBox("This document is too large to store as Rich Text. The format will be changed to Word.")
            ' False skips saving the box, which now holds only the trimmed content.
            ChangeFileFormat("doc", False)
        Else
            ' Normal loads use the stream type of the current format, then rebuild links and check
            ' the content height.
            MyBase.LoadFile(sFile, FileFormatEditor)
            If LanguageGuideLinksEnabled Then SetupHyperlinks()
            CheckContentHeight(MyBase.PreferredSize.Height)
        End If
    End Sub

    Public Overloads Sub SetRTF(ByVal sText As String)
        ' Content passes through SafeRTF before it reaches the box.
        Dim oSafeRtf As New SafeRTF(sText, False)
        Me.Rtf = oSafeRtf.SafeContents

        If LanguageGuideLinksEnabled Then SetupHyperlinks()
    End Sub

    Private Function RepairRTF_Regex(ByVal oMatch As Match, ByVal suffix As String) As String
        Dim sResult As String = oMatch.Value

        ' "\f12\fs24\par" becomes "\f0\fs24\par". Keeping the text from "\fs" on also keeps the
        ' suffix. Without a size switch, the result is "\f0\" plus the suffix.
        If sResult.Contains("\fs") Then
            sResult = "\f0" + sResult.Substring(sResult.IndexOf("\fs"))
        Else
            Return "\f0\" + suffix
        End If

        Return sResult
    End Function

#End Region

#Region "Form Validation"

#Region "Events"

    Public Event RequiredFieldChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event RequiredFieldTextChanged(ByVal sender As Object, ByVal e As EventArgs)

    'Raised when the control is asked to validate.
    Public Event Validate As FormValidator.ValidateEventHandler Implements FormValidator.Validate

#End Region

#Region "Properties"

    'Determines if the field is blank.
    <Description("Determines if the field is blank. This is used for turning Empty to Null.")> _
    <Category("Data")> _
    <Bindable(False)> _
    <Browsable(False)> _
    Public ReadOnly Property IsEmpty() As Boolean Implements FormValidator.IsEmpty
        Get
            ' Pictures count as content even when there is no text.
            Return ((Me.Text.Trim.Length = 0) AndAlso Not Me.Rtf.Contains("{\pict"))
        End Get
    End Property

    'The required start out as false so you have to make sure you set them as required
    Private mfRequiredField As Boolean

    'If this control's value cannot be Null, set to true. It is required. Then it will be used to determine if
    'either a default needs to be set or an error needs to be thrown if the field is the focus field.
    <Description("Used to determine if this is a Required Field when calling ValidateRequired of the GarnoDor Form.")> _
    <Category("Behavior")> _
    <Bindable(True)> _
    <DefaultValue(False)> _
    Public Property RequiredField() As Boolean Implements FormValidator.RequiredField
        Get
            Return mfRequiredField
        End Get
        Set(ByVal Value As Boolean)
            ' Raises RequiredFieldChanged so the form rechecks its validity.
            mfRequiredField = Value
            'Raise the event so the forms knows to check the validity of the form.
            OnRequiredFieldChanged()
        End Set
    End Property

    Private msRequiredFieldText As String

    ' ------------------------------------------------------------------------
    ' Property   : RequiredFieldText
    ' Description: Text displayed when the field is invalid and required.
    ' ------------------------------------------------------------------------
    <Description("Text displayed when the Required Fields are validated and this field IsEmpty.")> _
    <Category("Behavior")> _
    <Bindable(True)> _
    <DefaultValue("Required Field")> _
    Public Property RequiredFieldText() As String Implements FormValidator.RequiredFieldText
        Get
            Return msRequiredFieldText
        End Get
        Set(ByVal Value As String)
            ' A blank value falls back to the default message.
            If (Value Is Nothing) OrElse (Value.Trim.Length = 0) Then
                Value = "Required Field"
            End If
            msRequiredFieldText = Value
            OnRequiredFieldTextChanged()
        End Set
    End Property

    Private moErrorProvider As System.Windows.Forms.ErrorProvider
    <Description("The Error Provider used during the Required Field and Control related validation during the Validate event or ReValidate method.")> _
    <Browsable(False)> _
    <Bindable(False)> _
    Public Property ErrorProvider() As System.Windows.Forms.ErrorProvider Implements FormValidator.ErrorProvider
        Get
            ' Found lazily from the parent chain. A standalone provider is created when none
            ' exists.
            If moErrorProvider Is Nothing Then moErrorProvider = GetParentErrorProvider(Me)
            If moErrorProvider Is Nothing Then moErrorProvider = New ErrorProvider
            Return moErrorProvider
        End Get
        Set(ByVal Value As System.Windows.Forms.ErrorProvider)
            moErrorProvider = Value
        End Set
    End Property
#End Region

#Region "Public Methods"

    Public Function ReValidate() As Boolean Implements FormValidator.ReValidate
        ' A plain revalidation runs at the ControlRefresh stage.
        Return ReValidate(FormValidationStage.ControlRefresh)
    End Function

    Friend Function ReValidate(ByVal Stage As FormValidationStage) As Boolean Implements FormValidator.ReValidate
        ' The args carry the stage and provider, and handlers of Validate mark them invalid.
        Dim oArgs As New FormValidationEventArgs(Me, Stage, ErrorProvider)
        OnValidate(oArgs)
        Return oArgs.Valid
    End Function

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnValidating(e)
        ' Skipped when the base validation already cancelled. The result does not cancel the focus
        ' change.
        If e.Cancel Then Exit Sub
        ReValidate(FormValidationStage.LeavingControl)
    End Sub

#End Region

#Region "Protected OnEvent"

    Protected Overridable Sub OnRequiredFieldChanged()
        RaiseEvent RequiredFieldChanged(Me, New EventArgs())
    End Sub

    Protected Overridable Sub OnRequiredFieldTextChanged()
        RaiseEvent RequiredFieldTextChanged(Me, New EventArgs())
    End Sub

    Protected Overridable Sub OnValidate(ByVal e As FormValidationEventArgs)
        ' An empty required field sets its message only at the FormValidating stage, and the
        ' Validate event is not raised for it.
        If RequiredField AndAlso IsEmpty Then
            'If required and the field is empty, set the message.
            If e.Stage = FormValidationStage.FormValidating Then e.SetError(RequiredFieldText)
        Else
            RaiseEvent Validate(Me, e)
        End If

        'If we now have a valid control, remove any errors previously set.
        If e.Valid Then e.ErrorProvider.SetError(Me, String.Empty)

    End Sub

#End Region
#End Region

#Region "Language Guide Links"

    ''' <summary>
    ''' When True, "&lt;&lt;CLICK TO SELECT ...&gt;&gt;" text becomes clickable links that are
    ''' replaced by templates.
    ''' </summary>
    Public Property LanguageGuideLinksEnabled() As Boolean

    Private Sub SetupHyperlinks()
        ' The flag also stops OnTextChanged from marking the document dirty, and stops
        ' RefreshToolbar, while the links are rewritten.
        If mIsReplacingHyperlinks Then Exit Sub

        Try
            mIsReplacingHyperlinks = True
            ' Runs with screen updates locked, so the many selection changes do not flicker.
            NonFlickeringAction(AddressOf SetupHyperlinksInternal, False)

        Finally
            mIsReplacingHyperlinks = False
        End Try
    End Sub

    ''' <summary>
    ''' Selects a range and returns its text. If the control reports a different selection than
    ''' requested, it widens the range to cover any hidden "&gt;#n" marker cut by its end.
    ''' </summary>
    Public Function SelectAndReturn(ByVal start As Integer, ByVal length As Integer) As String
        'handles replacement fields (ie {Chairman}) but can add skewing to selection
        length = Math.Min(Text.Length - start, length)
        Me.Select(start, length)
        Dim extraSelect = 0
        ' start 0, length 10, marker ">#3 " at 8 with length 4: end 0+8+4-1 = 11 > 10 and 8 < 10,
        ' so 1 is added and 11 characters are selected.
        If SelectionStart <> start Or SelectionLength <> length Then
            'start by selecting everything from selection start to end
            Me.Select(start, Text.Length - start)
            For Each x As Match In System.Text.RegularExpressions.Regex.Matches(SelectedText, ">#\d+\D")
                Dim partEndIndex As Integer = start + x.Index + x.Length - 1 '-1 because last char is separater, not index
                If partEndIndex > start + length And x.Index < start + length Then
                    extraSelect += partEndIndex - (start + length)
                End If
            Next
            Me.Select(start, length + extraSelect)
        End If
        Return SelectedText
    End Function

    Private Sub SetupHyperlinksInternal()
        ' The caret is remembered, together with the text before it, so it can be put back after
        ' markers are inserted ahead of it.
        Dim origSelectionStart = SelectionStart
        Dim origSelectionlength = SelectionLength
        Dim prevText As String = SelectAndReturn(0, origSelectionStart)
        Dim newText As String

        Try
            'get next link startIndex and endIndex
            Dim linkRegion As TextRegion = GetNextHyperlinkRegion(0)

            'step 1) add hidden indexes sequentially to identify individual links
            Dim index As Integer = 0
            While linkRegion IsNot Nothing
                ' Links are numbered 0, 1, 2 in text order, so an existing index is replaced
                ' rather than duplicated.
                InsertHiddenIndex(linkRegion, index)
                linkRegion = GetNextHyperlinkRegion(linkRegion.EndIndex + 1)
                index = index + 1
            End While

            'step 2) turn selection between hidden indexes to hyperlinks
            linkRegion = GetNextHyperlinkRegion(0)
            While linkRegion IsNot Nothing
                ' A second pass is needed because inserting indexes shifts the positions found in
                ' the first pass.
                CreateHyperlink(linkRegion)
                linkRegion = GetNextHyperlinkRegion(linkRegion.EndIndex + 1)
            End While

            'step 3) delete any orphaned indexes; ie: a link was modified or deleted so it's extra index should no longer be there
            RemoveOrphanedIndexes()

        Finally
            'restore selection after replacing links
            newText = SelectAndReturn(0, origSelectionStart)
            ' The hidden characters added before the caret shift the restored selection. Three
            ' characters added give start + 3.
            Dim addedIndexLength = GetAddedIndexLength(prevText, newText)
            Me.Select(origSelectionStart + addedIndexLength, origSelectionlength)
        End Try

    End Sub

    Private Function GetAddedIndexLength(originalText As String, newText As String) As Integer
        ' Difference between the marker characters before and after the rewrite.
        Return GetAddedIndexLength(newText) - GetAddedIndexLength(originalText)
    End Function

    Private Function GetAddedIndexLength(sText As String) As Integer
        Dim addedIndex As Integer
        For Each m As Match In Regex.Matches(sText, ">#\d+\D")
            ' ">#12 " has length 5 and adds 3, leaving out ">" and the following character. At the
            ' end of the text, ">#12" has length 4 and also adds 3.
            addedIndex += m.Length - 2
        Next
        For Each m As Match In Regex.Matches(sText, ">#\d+\z")
            addedIndex += m.Length - 1
        Next
        Return addedIndex
    End Function

    ''' <summary>
    ''' EndIndex is exclusive (one past the closing "&gt;&gt;"), so Length is End minus Start.
    ''' </summary>
    Private Class TextRegion
        Public StartIndex As Integer
        Public EndIndex As Integer
        Public Text As String

        Public ReadOnly Property Length() As Integer
            Get
                Return EndIndex - StartIndex
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Finds the next "&lt;&lt;CLICK TO SELECT ... &gt;&gt;" at or after searchStart, or returns
    ''' Nothing. Errors are logged and also return Nothing, which ends the callers' loops.
    ''' </summary>
    Private Function GetNextHyperlinkRegion(searchStart As Integer) As TextRegion

        Try
            Dim oRegion As New TextRegion
            Dim StartSep As String = "<<CLICK TO SELECT"
            Dim EndSep As String = ">>"
            ' For "<<CLICK TO SELECT A>>" at 0: ">>" is at 19, End is 21 and Length is 21.
            oRegion.StartIndex = Text.IndexOf(StartSep, searchStart)
            If oRegion.StartIndex = -1 Then Return Nothing
            oRegion.EndIndex = Text.IndexOf(EndSep, oRegion.StartIndex)
            If oRegion.EndIndex = -1 Then Return Nothing
            oRegion.EndIndex += EndSep.Length
            'skip nested links (when they first modify the start sep)
            Dim nestIndex As Integer = Text.IndexOf(StartSep, oRegion.StartIndex + 1)
            ' When another start marker begins inside the region, the inner one is used, so the
            ' link ends at the first ">>".
            If nestIndex > -1 AndAlso nestIndex < oRegion.EndIndex Then
                oRegion.StartIndex = nestIndex
            End If

            'check for empty link; may occur momentarily whenever a quick change has been made 
            If (oRegion.EndIndex + EndSep.Length - oRegion.StartIndex) <= 0 Then Return Nothing

            ' Text is the region exactly as shown, including both markers.
            oRegion.Text = Text.Substring(oRegion.StartIndex, oRegion.Length)
            Return oRegion
        Catch ex As Exception
            ExLog(ex, MTErrorLevel.Information, True)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Replaces the region, plus any index already behind it, with its text followed by hidden
    ''' "#index". Index 2 appends a hidden "#2".
    ''' </summary>
    Private Sub InsertHiddenIndex(region As TextRegion, index As Integer)
        'insert a hidden, increasing index after each link so each link can be identified
        Me.Select(region.StartIndex, region.Length)
        Dim sSelected As String = SelectedText
        SelectFollowingIndex()

        SelectedRtf = "{\rtf1\ansi " & sSelected & "\v #" & index.ToString & "\v0}"

    End Sub

    ''' <summary>
    ''' Marks the region and its hidden index as a link, so the box raises LinkClicked with both.
    ''' </summary>
    Private Sub CreateHyperlink(region As TextRegion)
        'step 2) get next selection between separater & create hyperlink 
        Me.Select(region.StartIndex, region.Length)
        Dim sSelected As String = SelectedText
        Dim iStart = SelectionStart
        Dim iLength = SelectionLength

        'get linkindex
        SelectFollowingIndex()

        SetSelectionLink(True)
    End Sub


    ''' <summary>
    ''' Extends the selection over the hidden "#digits" right after it and returns the number. It
    ''' returns -1 when the end is out of range, the next character is not "#", or no digits follow.
    ''' </summary>
    Private Function SelectFollowingIndex() As Integer
        If SelectionStart + SelectionLength < 0 OrElse SelectionStart + SelectionLength > Text.Length - 1 Then Return -1
        'exit if next index not hidden
        If Not Text.Substring(SelectionStart + SelectionLength, 1) = "#" Then
            Return -1
        End If
        'select all following numbers until separater
        Dim indexSearchStart = SelectionStart + SelectionLength + 1
        Dim i = 0
        ' Selection ending at 21 with "#12" there: i becomes 2, the length grows by 3, and 12 is
        ' returned.
        While indexSearchStart + i < Text.Length AndAlso Char.IsNumber(Text(indexSearchStart + i))
            i = i + 1
        End While
        If i = 0 Then Return -1
        Dim index = Integer.Parse(Text.Substring(indexSearchStart, i))
        Dim iOrigStart = SelectionStart
        Dim iOrigLength = SelectionLength
        'temp selection increase to stretch to last number
        SelectionLength = SelectionLength + i + 1
        ' If widening moved the start, the original selection is put back, but the number is still
        ' returned.
        If Not iOrigStart = SelectionStart Then
            SelectionStart = iOrigStart
            SelectionLength = iOrigLength
        End If
        Return index
    End Function

    Private Sub RemoveOrphanedIndexes()
        ' Each hidden run "\v ... \v0" without a backslash inside is checked by
        ' CleanupOrphanedIndexes.
        Rtf = Regex.Replace(Rtf, "\\v[^\\]*\\v0", AddressOf CleanupOrphanedIndexes)
    End Sub

    Private Function CleanupOrphanedIndexes(oMatch As Match) As String
        Dim i As Integer = oMatch.Value.IndexOf("#")
        ' A second "#" means two indexes ended up together. "\v #1#3\v0" is cut to "\v #1\v0".
        i = oMatch.Value.IndexOf("#", i + 1)
        If i > -1 Then
            Return oMatch.Value.Substring(0, i) + "\v0"
        End If

        ' A hidden index not directly after ">>" no longer belongs to a link and is removed.
        If Not Rtf.Substring(0, oMatch.Index).Trim.EndsWith(">>") Then
            Return String.Empty
        End If

        Return oMatch.Value

    End Function

#Region "ContentHeightIssue"

    ''' <summary>
    ''' The box locks its content when its laid-out height passes this value.
    ''' </summary>
    Public Const MaxSafeHeight As Integer = 22937

    Private Sub CheckContentHeight(bestKnownHeight As Integer)

        ' While the placeholder is shown its small height must not clear the flag.
        If Not Text = CLargeFileText Then
            Me.mContentSizeExceedsMax = bestKnownHeight > MaxSafeHeight

            If mContentSizeExceedsMax Then
                ' The swap to the placeholder is deferred to the timer, outside this layout event.
                tmrFixSize.Enabled = True
            End If
        End If
    End Sub

    Private Sub FragmentEditor_ContentsResized(sender As Object, e As ContentsResizedEventArgs) Handles MyBase.ContentsResized
        ' Every layout change rechecks the content height.
        CheckContentHeight(e.NewRectangle.Height)
    End Sub

    Private Sub tmrFixSize_Tick(sender As Object, e As EventArgs) Handles tmrFixSize.Tick
        If mContentSizeExceedsMax AndAlso Not Text = CLargeFileText Then
            Dim fHadChanges As Boolean = HasChanges
            ' Saves the real content first, and takes the new write time as the baseline so this
            ' save is not counted as an edit.
            MyBase.SaveFile(WorkPath, Me.FileFormatEditor)
            mdOriginalUpdated = IO.File.GetLastWriteTime(WorkPath)
            Text = CLargeFileText
            ' Setting Text raises OnTextChanged, so the previous dirty state is restored
            ' afterwards.
            HasChanges = fHadChanges
        End If
        tmrFixSize.Enabled = False
        RefreshReadOnly()
    End Sub
#End Region

#Region "InsertLink"

    ''' <summary>
    ''' Reads the number after the first "#" in the clicked link and asks for a template. It then
    ''' replaces the link whose hidden index matches with that template, inserted at the same place.
    ''' </summary>
    Private Sub FragmentEditor_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles MyBase.LinkClicked
        If LanguageGuideLinksEnabled Then
            Dim choice = frmTemplateSelect.ShowSelector(New M2Common.Model.Abstraction.TemplateUsage(TemplateType, e.LinkText))
            If Not choice.Cancelled Then
                Dim sNumberStart As Integer = e.LinkText.IndexOf("#") + 1
                Dim sNumberEnd As Integer = 0
                ' For link text "<<CLICK TO SELECT Motion>>#4", the digits "4" give index 4.
                While sNumberStart + sNumberEnd < e.LinkText.Length AndAlso Char.IsNumber(e.LinkText(sNumberStart + sNumberEnd))
                    sNumberEnd = sNumberEnd + 1
                End While
                Dim NumberIndex As Integer = CInt(e.LinkText.Substring(sNumberStart, sNumberEnd))
                SelectionStart = 0
                SelectionLength = 0
                Dim ss As Integer = 0
                Dim oRegion As TextRegion = GetNextHyperlinkRegion(ss)
                Do
                    Me.Select(oRegion.StartIndex, oRegion.Length)
                    If SelectFollowingIndex() = NumberIndex Then
                        'remove the line
                        SelectedText = ""
                        LoadTemplate(choice.TemplateID, False, True)
                    End If
                    ' The search continues after the old region to find any further matches.
                    ss = oRegion.EndIndex
                    oRegion = GetNextHyperlinkRegion(ss)
                Loop While oRegion IsNot Nothing
            End If
        End If
    End Sub


    Private Sub InsertLink(ByVal sText As String)
        ' Inserts at the caret.
        InsertLink(sText, SelectionStart)
    End Sub
    Private Sub InsertLink(ByVal sText As String, ByVal position As Integer)
        ' Positions from 0 to the text length are valid; the end of the text is allowed.
        If position < 0 OrElse position > Me.Text.Length Then
            Throw New ArgumentOutOfRangeException("position")
        End If
        SelectionStart = position
        SelectedText = sText
        Me.Select(position, sText.Length)
        ' Only the inserted text is made a link, and the caret then moves after it.
        SetSelectionLink(True)
        'remove selection
        Me.Select(position + sText.Length, 0)
    End Sub

    Private Sub InsertLink(ByVal sText As String, ByVal hyperlink As String)
        InsertLink(sText, hyperlink, SelectionStart)
    End Sub
    Private Sub InsertLink(ByVal sText As String, ByVal hyperlink As String, ByVal position As Integer)
        If position < 0 OrElse position > Me.Text.Length Then
            Throw New ArgumentOutOfRangeException("position")
        End If
        SelectionStart = position
        ' The text is followed by a hidden "#hyperlink" index in the same form that
        ' SetupHyperlinks produces.
        SelectedRtf = "{\rtf1\ansi " & sText & "\v #" & hyperlink & "\v0}"
        ' "Go" with "7" at 5: the "#" counts one, so 5..8 (4 characters) is linked and the caret
        ' lands at 9.
        Me.Select(position, sText.Length + hyperlink.Length + 1)
        SetSelectionLink(True)
        'remove selection
        Me.Select(position + sText.Length + hyperlink.Length + 1, 0)
    End Sub

#Region "SelectionStyle"
    Private Sub SetSelectionLink(ByVal link As Boolean)
        ' With the link mask, the link effect is set or cleared without touching other attributes.
        SetSelectionStyle(CFM_LINK, If(link, CFE_LINK, 0))
    End Sub
    Private Function GetSelectionLink() As Integer
        ' Returns 1 if the whole selection is a link, 0 if none of it is, or -1 if mixed.
        Return GetSelectionStyle(CFM_LINK, CFE_LINK)
    End Function

    Private Sub SetSelectionStyle(ByVal mask As Integer, ByVal effect As Integer)
        Dim cf As CHARFORMAT2_STRUCT
        cf = New CHARFORMAT2_STRUCT()
        ' cbSize must be the marshalled size, so the control knows which structure version it
        ' received.
        cf.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(cf)
        cf.dwMask = mask
        cf.dwEffects = effect

        Dim wpar As New IntPtr(SCF_SELECTION)
        ' The message needs a pointer, so the structure is copied to unmanaged memory, which is
        ' freed after the call.
        Dim lpar As IntPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(cf))
        Marshal.StructureToPtr(cf, lpar, False)

        ' SCF_SELECTION applies only the masked attributes to the current selection.
        SendMessage(Me.Handle, EM_SETCHARFORMAT, wpar, lpar)

        Marshal.FreeCoTaskMem(lpar)
    End Sub

    Private Function GetSelectionStyle(ByVal mask As Integer, ByVal effect As Integer) As Integer
        Dim cf As CHARFORMAT2_STRUCT
        cf = New CHARFORMAT2_STRUCT()
        cf.cbSize = System.Runtime.InteropServices.Marshal.SizeOf(cf)
        ' The face-name array must hold exactly 32 characters to match SizeConst before it is
        ' marshalled.
        cf.szFaceName = New Char(31) {}

        Dim wpar As New IntPtr(SCF_SELECTION)
        Dim lpar As IntPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(cf))
        Marshal.StructureToPtr(cf, lpar, False)

        SendMessage(Me.Handle, EM_GETCHARFORMAT, wpar, lpar)

        ' The control writes back into the same memory, so the structure is read back from there.
        cf = CType(Marshal.PtrToStructure(lpar, GetType(CHARFORMAT2_STRUCT)), CHARFORMAT2_STRUCT)
        Dim state As Integer
        ' On return, a mask bit is set only when that attribute is uniform across the selection,
        ' which is how -1 (mixed) is detected.
        If (cf.dwMask And mask) = mask Then
            If (cf.dwEffects And effect) = effect Then
                state = 1
            Else
                state = 0
            End If
        Else
            state = -1
        End If
        Marshal.FreeCoTaskMem(lpar)

        Return state
    End Function

    '''''''''''''''''''''''''''''''''''''''''''
    ' CONSTANTS AND STRUCTS
    '''''''''''''''''''''''''''''''''''''''''''

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure CHARFORMAT2_STRUCT
        ''' <summary>
        ''' The fields mirror the Win32 CHARFORMAT2 layout in order; changing or reordering them
        ''' would corrupt every message that uses the structure.
        ''' </summary>
        Public cbSize As Integer
        Public dwMask As Integer
        Public dwEffects As Integer
        Public yHeight As Int32
        Public yOffset As Int32
        Public crTextColor As Int32
        Public bCharSet As Byte
        Public bPitchAndFamily As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> _
        Public szFaceName() As Char
        Public wWeight As Short
        Public sSpacing As Short
        Public crBackColor As Integer ' Color.ToArgb() -> int
        Public lcid As Integer
        Public dwReserved As Integer
        Public sStyle As Int16
        Public wKerning As Int16
        Public bUnderlineType As Byte
        Public bAnimation As Byte
        Public bRevAuthor As Byte
        Public bReserved1 As Byte
    End Structure


    ''' <summary>
    ''' Used for the rich-edit character format messages.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Int32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Locks drawing of one window at a time; IntPtr.Zero releases the lock.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
    Private Shared Function LockWindowUpdate(ByVal hWnd As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Rich-edit messages are numbered from WM_USER.
    ''' </summary>
    Private Const WM_USER As Int32 = 1024
    Private Const EM_GETCHARFORMAT As Int32 = WM_USER + 58
    Private Const EM_SETCHARFORMAT As Int32 = WM_USER + 68

    ''' <summary>
    ''' Scope flags for EM_SETCHARFORMAT; only the selection scope is used.
    ''' </summary>
    Private Const SCF_SELECTION As Int32 = &H1
    Private Const SCF_WORD As Int32 = &H2
    Private Const SCF_ALL As Int32 = &H4

    ''' <summary>
    ''' CFE values go into dwEffects, and the matching CFM values in dwMask say which effects are
    ''' valid.
    ''' </summary>
    Private Const CFE_BOLD As Int32 = &H1
    Private Const CFE_ITALIC As Int32 = &H2
    Private Const CFE_UNDERLINE As Int32 = &H4
    Private Const CFE_STRIKEOUT As Int32 = &H8
    Private Const CFE_PROTECTED As Int32 = &H10
    Private Const CFE_LINK As Int32 = &H20
    Private Const CFE_AUTOCOLOR As Int32 = &H40000000
    Private Const CFE_SUBSCRIPT As Int32 = &H10000
    Private Const CFE_SUPERSCRIPT As Int32 = &H20000

    Private Const CFM_SMALLCAPS As Int32 = &H40
    Private Const CFM_ALLCAPS As Int32 = &H80
    Private Const CFM_HIDDEN As Int32 = &H100
    Private Const CFM_OUTLINE As Int32 = &H200
    Private Const CFM_SHADOW As Int32 = &H400
    Private Const CFM_EMBOSS As Int32 = &H800
    Private Const CFM_IMPRINT As Int32 = &H1000
    Private Const CFM_DISABLED As Int32 = &H2000
    Private Const CFM_REVISED As Int32 = &H4000

    Private Const CFM_BACKCOLOR As Int32 = &H4000000
    Private Const CFM_LCID As Int32 = &H2000000
    Private Const CFM_UNDERLINETYPE As Int32 = &H800000
    Private Const CFM_WEIGHT As Int32 = &H400000
    Private Const CFM_SPACING As Int32 = &H200000
    Private Const CFM_KERNING As Int32 = &H100000
    Private Const CFM_STYLE As Int32 = &H80000
    Private Const CFM_ANIMATION As Int32 = &H40000

    Private Const CFM_REVAUTHOR As Int32 = &H8000
    Private Const CFM_BOLD As Int32 = &H1
    Private Const CFM_ITALIC As Int32 = &H2
    Private Const CFM_UNDERLINE As Int32 = &H4
    Private Const CFM_STRIKEOUT As Int32 = &H8
    Private Const CFM_PROTECTED As Int32 = &H10
    Private Const CFM_LINK As Int32 = &H20
    Private Const CFM_SIZE As Int32 = &H80000000
    Private Const CFM_COLOR As Int32 = &H40000000
    Private Const CFM_FACE As Int32 = &H20000000
    Private Const CFM_OFFSET As Int32 = &H10000000
    Private Const CFM_CHARSET As Int32 = &H8000000

    ''' <summary>
    ''' One mask covers both subscript and superscript, since they share a field.
    ''' </summary>
    Private Const CFM_SUBSCRIPT As Int32 = CFE_SUBSCRIPT Or CFE_SUPERSCRIPT
    Private Const CFM_SUPERSCRIPT As Int32 = CFM_SUBSCRIPT

    ''' <summary>
    ''' Values for bUnderlineType.
    ''' </summary>
    Private Const CFU_UNDERLINENONE As Byte = &H0
    Private Const CFU_UNDERLINE As Byte = &H1
    Private Const CFU_UNDERLINEWORD As Byte = &H2 ' (* don't individually underline spaces between words *)
    Private Const CFU_UNDERLINEDOUBLE As Byte = &H3 ' (* double underline *)
    Private Const CFU_UNDERLINEDOTTED As Byte = &H4
    Private Const CFU_UNDERLINEDASH As Byte = &H5
    Private Const CFU_UNDERLINEDASHDOT As Byte = &H6
    Private Const CFU_UNDERLINEDASHDOTDOT As Byte = &H7
    Private Const CFU_UNDERLINEWAVE As Byte = &H8
    Private Const CFU_UNDERLINETHICK As Byte = &H9
    Private Const CFU_UNDERLINEHAIRLINE As Byte = &HA ' (* (*really* thin) *)

#End Region


#Region "Non Flickering"
    ''' <summary>
    ''' LockWindowUpdate where Windows has it; elsewhere (user32 without it, as under Mono) screen
    ''' updates are simply not suppressed.
    ''' </summary>
    Private Sub LockUpdates(ByVal hWnd As IntPtr)
        ' A missing entry point or library leaves screen updates unlocked rather than failing.
        Try
            LockWindowUpdate(hWnd)
        Catch ex As EntryPointNotFoundException
        Catch ex As DllNotFoundException
        End Try
    End Sub
    ''' <summary>
    ''' Locks drawing, runs the action against this editor, optionally repaints, and always releases
    ''' the lock in Finally, even if the action throws.
    ''' </summary>
    Public Sub NonFlickeringAction(action As Action(Of FragmentEditor), Optional refreshAfter As Boolean = False)
        Try
            ' Begin suppresion of screen updates.
            LockUpdates(Me.Handle)

            action.Invoke(Me)
            If refreshAfter = True Then
                Refresh()
            End If
        Finally
            ' End suppresion of screen updates.
            LockUpdates(IntPtr.Zero)
        End Try
    End Sub
#End Region

#Region "Timer"
    ''' <summary>
    ''' True while SetupHyperlinks is rewriting the text.
    ''' </summary>
    Private mIsReplacingHyperlinks As Boolean

    Private Sub tmrReplaceLinks_Tick(sender As Object, e As EventArgs) Handles tmrReplaceLinks.Tick
        ' Disabled first so the timer fires once per typing pause.
        tmrReplaceLinks.Enabled = False
        SetupHyperlinks()
    End Sub
#End Region

#Region "v115 Conversion"
    ''' <summary>
    ''' Snapshot of the document with its format and the current time. The Long.MaxValue threshold
    ''' means the full bytes are always returned.
    ''' </summary>
    Public Function ToDataFile(fileType As DataFileType) As MinuteTraqMisc.DataFile
        Return New MinuteTraqMisc.DataFile With {.Format = FileFormat, _
                                  .Updated = Date.Now, _
                                  .FileDataForLegacyUse = Me.FileData(Long.MaxValue), _
                                  .DataFileType = fileType}
    End Function
#End Region

#End Region

#End Region

#End Region

End Class
End Namespace
