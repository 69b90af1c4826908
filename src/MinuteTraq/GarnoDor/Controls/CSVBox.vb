' A text box that keeps a list of semicolon-separated values, parses them into items keyed by
' display text, and offers a drop-down checked list for adding or removing entries.
' ParseAndValidate does the core work. It runs on Validating, before the drop-down opens and after
' each check change. It rebuilds the item table, raises ValidateItem, UpdatedItem and DeletedItem,
' and rewrites Text in normalized form. OnValidate then checks that table against the count limits
' and validity. Option Compare Text makes the = and <> string comparisons below ignore case, but
' Hashtable key lookups stay case-sensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinEditors

Namespace GarnoDor.Controls

  Public Class CSVBox
    Inherits TextBoxBase

#Region "Private Data"
    Private miMinCount As Integer
    Private miMaxCount As Integer
    Private mfTrimValues As Boolean
    ''' <summary>
    ''' Parsed items keyed by DisplayText; each parse replaces this table with a new one.
    ''' </summary>
    Private moItems As New Hashtable
    ''' <summary>
    ''' Drop-down content whose entries callers fill through ListBox; its check marks mirror the
    ''' parsed items.
    ''' </summary>
    Private WithEvents moCheckedList As New CheckedListBox
    ''' <summary>
    ''' Stays Nothing in design mode, because OnEndInit only sets it at run time.
    ''' </summary>
    Private WithEvents moDropDownButton As DropDownEditorButton
#End Region

#Region "Delegates and Events"
    Public Delegate Sub DeletedItemEventHandler(ByVal sender As CSVBox, ByVal e As CSVBoxItem)
    Public Delegate Sub DelimitersChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub MaxCountChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub MinCountChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub TrimValuesChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Delegate Sub UpdatedItemEventHandler(ByVal sender As CSVBox, ByVal e As CSVBoxItem)
    Public Delegate Sub ValidateItemEventHandler(ByVal sender As CSVBox, ByVal e As CSVBoxItem)

    Public Event MinCountChanged As MinCountChangedEventHandler
    Public Event MaxCountChanged As MaxCountChangedEventHandler
    Public Event DelimitersChanged As DelimitersChangedEventHandler
    Public Event TrimValuesChanged As TrimValuesChangedEventHandler
    Public Event ValidateItem As ValidateItemEventHandler
    Public Event UpdatedItem As UpdatedItemEventHandler
    Public Event DeletedItem As DeletedItemEventHandler

#End Region

#Region "Constructor Region"

    Public Sub New()

      MyBase.New()

      ' These go through the property setters, so the change events fire during construction.
      Me.MinCount = 0
      Me.MaxCount = Integer.MaxValue
      Me.TrimValues = True

      moCheckedList.BorderStyle = BorderStyle.FixedSingle
      moCheckedList.CheckOnClick = True
    End Sub

#End Region

#Region "Initialize Component Stuff"

    ''' <summary>
    ''' At run time this reuses a right-side button keyed "DropDown" or adds one, then attaches the
    ''' checked list as its drop-down, before base initialization finishes.
    ''' </summary>
    Protected Overrides Sub OnEndInit()
      If Not Me.DesignMode Then
        If Me.ButtonsRight.Exists("DropDown") Then
          moDropDownButton = CType(Me.ButtonsRight("DropDown"), DropDownEditorButton)
        End If

        If moDropDownButton Is Nothing Then
          moDropDownButton = New DropDownEditorButton("DropDown")
          Me.ButtonsRight.Add(moDropDownButton)
        End If

        moDropDownButton.Control = moCheckedList
      End If

      MyBase.OnEndInit()
    End Sub

#End Region

#Region "Property Region"

    <System.ComponentModel.Category("Behavior"), _
     System.ComponentModel.Description("Minimum number of values that must be present."), _
     System.ComponentModel.DefaultValue(0), System.ComponentModel.Bindable(True)> _
    Public Property MinCount() As Integer
      Get
        Return miMinCount
      End Get
      Set(ByVal value As Integer)
        miMinCount = value
        OnMinCountChanged()
      End Set
    End Property

    <System.ComponentModel.Category("Behavior"), _
     System.ComponentModel.Description("Maximum number of values that must be present."), _
     System.ComponentModel.DefaultValue(Integer.MaxValue), System.ComponentModel.Bindable(True)> _
    Public Property MaxCount() As Integer
      Get
        Return miMaxCount
      End Get
      Set(ByVal value As Integer)
        ' Zero or negative means unlimited, so setting 0 stores Integer.MaxValue.
        If value <= 0 Then value = Integer.MaxValue
        miMaxCount = value
        OnMaxCountChanged()
      End Set
    End Property

    Public ReadOnly Property Delimiters() As String
      Get
        Return ";"
      End Get
    End Property

    <System.ComponentModel.Category("Behavior"), _
     System.ComponentModel.Description("Trim the individual Parsed Values."), _
     System.ComponentModel.DefaultValue(True), System.ComponentModel.Bindable(True)> _
    Public Property TrimValues() As Boolean
      Get
        Return mfTrimValues
      End Get
      Set(ByVal value As Boolean)
        mfTrimValues = value
        OnTrimValuesChanged()
      End Set
    End Property

    <System.ComponentModel.Category("Data"), _
     System.ComponentModel.Description("Items that have been parsed."), _
     System.ComponentModel.ReadOnly(True), _
     System.ComponentModel.Bindable(False)> _
    Public ReadOnly Property Items() As ICollection
      Get
        ' Hashtable enumeration order, not text order; each item's Index holds its parse position.
        Return moItems.Values
      End Get
    End Property

    <System.ComponentModel.Category("Data"), _
     System.ComponentModel.Description("Items that have been parsed."), _
     System.ComponentModel.ReadOnly(True), _
     System.ComponentModel.Bindable(False)> _
    Default Public ReadOnly Property Item(ByVal DisplayText As String) As CSVBoxItem
      Get
        ' Exact key lookup on DisplayText; an unknown text returns Nothing.
        Return CType(moItems(DisplayText), CSVBoxItem)
      End Get
    End Property

    <System.ComponentModel.Category("Data"), _
     System.ComponentModel.Description("Checked List box that is displayed when drop down button is pressed."), _
     System.ComponentModel.Bindable(False)> _
    Public Overloads ReadOnly Property ListBox() As CheckedListBox
      Get
        Return moCheckedList
      End Get
    End Property

    <System.ComponentModel.Description("Returns a CSV of the parsed Values."), _
     System.ComponentModel.ReadOnly(True), _
     System.ComponentModel.Bindable(False)> _
    Public ReadOnly Property ValueCSV() As String
      Get
        ' Joins the Value of valid items, each prefixed by "; ", then strips the first prefix. For
        ' example, values 1 and 2 give "; 1; 2", then "1; 2".
        Dim lsCSV As String = String.Empty

        For Each loItem As CSVBoxItem In moItems.Values
          If loItem.Valid Then
            lsCSV &= DefaultDelimiter & CStr(loItem.Value)
          End If
        Next

        If lsCSV.Length > 0 Then lsCSV = lsCSV.Substring(DefaultDelimiter.Length)

        Return lsCSV
      End Get
    End Property

    Public ReadOnly Property DefaultDelimiter() As String
      Get
        ' First delimiter character plus a space, giving "; ".
        Return Delimiters.Substring(0, 1) & " "
      End Get
    End Property

#End Region

#Region "Event Handlers"

    Protected Sub OnMinCountChanged()
      RaiseEvent MinCountChanged(Me, New EventArgs)
    End Sub

    Protected Sub OnMaxCountChanged()
      RaiseEvent MaxCountChanged(Me, New EventArgs)
    End Sub

    Protected Sub OnDelimitersChanged()
      RaiseEvent DelimitersChanged(Me, New EventArgs)
    End Sub

    Protected Sub OnTrimValuesChanged()
      RaiseEvent TrimValuesChanged(Me, New EventArgs)
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
      ' Parsing runs first so Validating handlers and OnValidate see a table that matches the
      ' current text.
      ParseAndValidate()
      MyBase.OnValidating(e)
    End Sub

#End Region

#Region "Parse and Validate"

    Public Function FindValue(ByVal Value As Object) As CSVBoxItem
      For Each loItem As CSVBoxItem In moItems.Values
        ' Object equality, so string values compare ignoring case; the first match wins.
        If loItem.Value = Value Then Return loItem
      Next

      Return Nothing
    End Function

    Public Sub ParseAndValidate()
      Dim lsParts As String()
      Dim lsPart As String
      Dim liIndex As Integer = 0
      Dim loHash As Hashtable
      Dim loExists As CSVBoxItem
      Dim lfNew As Boolean
      Dim lsNewText As String = String.Empty

      ' For example, with trimming on, "a; b;;a ; c" splits into "a", " b", "", "a ", " c". This
      ' ends as Text "a; b; c" with Index 0, 1 and 2.
      lsParts = Me.Text.Split(Me.Delimiters.ToCharArray)
      loHash = New Hashtable(lsParts.Length)

      For Each lsPart In lsParts
        If Me.TrimValues Then
          lsPart = lsPart.Trim
        End If

        If lsPart.Length > 0 Then
          ' A repeated raw part is skipped here but still removed from the old table below.
          If Not loHash.ContainsKey(lsPart) Then
            ' Items from the previous parse are reused, so their validation result and identity
            ' carry over.
            loExists = CType(moItems(lsPart), CSVBoxItem)
            lfNew = (loExists Is Nothing)

            If lfNew Then
              loExists = New CSVBoxItem(lsPart, Me.ForeColor)
            End If

            loExists.Index = liIndex

            ' Items already validated skip the event. An item that fails is raised again on every
            ' parse until a handler marks it valid.
            If Not loExists.Validated Then
              RaiseEvent ValidateItem(Me, loExists)
              If loExists.Valid Then
                loExists.Validated = True
              End If
            End If

            ' A ValidateItem handler may change DisplayText, so duplicates are checked again by
            ' display text.
            If Not loHash.ContainsKey(loExists.DisplayText) Then
              ' A new valid item whose display text matches an existing item is replaced by that
              ' existing instance. lsPart is switched so the old entry is removed from moItems.
              If lfNew _
                  AndAlso loExists.Valid _
                  AndAlso moItems.ContainsKey(loExists.DisplayText) Then
                loExists = DirectCast(moItems(loExists.DisplayText), CSVBoxItem)
                lsPart = loExists.DisplayText
                lfNew = False
              End If
              loHash.Add(loExists.DisplayText, loExists)
              ' Index counts only kept items, so skipped duplicates leave no gaps.
              liIndex += 1

              If loExists.Valid Then
                ' Raised for every kept valid item on each parse, not only for changed ones.
                RaiseEvent UpdatedItem(Me, loExists)
              End If

              If lsNewText.Length > 0 Then lsNewText &= Me.DefaultDelimiter
              lsNewText &= loExists.DisplayText
            End If
          End If
          ' Anything still left in moItems after the loop was not found in the text this time.
          moItems.Remove(lsPart)
        End If
      Next

      For Each loExists In moItems.Values
        ' Only valid leftovers get DeletedItem; invalid ones are dropped silently.
        If loExists.Valid Then
          RaiseEvent DeletedItem(Me, loExists)
        End If
      Next
      moItems.Clear()
      moItems = loHash

      ' Text is rewritten with duplicates and empty parts gone, joined by "; ".
      Me.Text = lsNewText
    End Sub

    Private Function HasInvalidItems() As Boolean
      For Each loItem As CSVBoxItem In moItems.Values
        If Not loItem.Valid Then
          Return True
        End If
      Next

      Return False
    End Function

    Protected Overrides Sub OnValidate(ByVal e As FormValidationEventArgs)
      ' Checks run in order and only the first failure is reported. The minimum is skipped for an
      ' empty box, so with MinCount 2, "a" fails but "" passes. Both counts include invalid items.
      If Me.MinCount > 0 AndAlso Not Me.IsEmpty AndAlso moItems.Count < MinCount Then
        e.SetError("Must have at least " & MinCount & " values.")
      ElseIf Me.MaxCount > 0 AndAlso moItems.Count > MaxCount Then
        e.SetError("This field is limited to " & M2Common.Util.Plural(MaxCount, "item") & ".")
      ElseIf HasInvalidItems() Then
        e.SetError("This field has one or more invalid items.")
      Else
        ' The base check runs only when every count and validity check passed.
        MyBase.OnValidate(e)
      End If
    End Sub

#End Region

#Region "Paint Region"
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
      MyBase.OnPaint(e)
    End Sub
#End Region

#Region "Column Map Dropdown Stuff"

    Protected Overrides Sub OnBeforeEditorButtonDropDown(ByVal e As Infragistics.Win.UltraWinEditors.BeforeEditorButtonDropDownEventArgs)
      ' A read-only box cancels the drop-down, so the list cannot be used to edit it.
      If Me.ReadOnly Then
        e.Cancel = True
        Return
      End If

      ParseAndValidate()
      moCheckedList.Width = Me.Width
      ' Shows at most 8 rows: 12 entries give 8 × ItemHeight, and no entries give height 0.
      moCheckedList.Height = moCheckedList.ItemHeight * Math.Min(moCheckedList.Items.Count, 8)

      ' Suppresses the ItemCheck handler so syncing the marks does not rewrite Text.
      mfRefreshingChecks = True
      For i As Integer = 0 To moCheckedList.Items.Count - 1
        Dim lsItem As String = CStr(moCheckedList.Items(i))
        ' An entry is checked when a parsed item with this text, compared ignoring case, exists.
        Dim lfChecked As Boolean = False
        For Each lsKey As String In moItems.Keys
          If lsKey = lsItem Then lfChecked = True
        Next
        If moCheckedList.GetItemChecked(i) <> lfChecked Then
          moCheckedList.SetItemChecked(i, lfChecked)
        End If
      Next
      mfRefreshingChecks = False

      MyBase.OnBeforeEditorButtonDropDown(e)
    End Sub

#Region "CheckedList Events"

    ''' <summary>
    ''' True only while the drop-down syncs its check marks from the parsed items.
    ''' </summary>
    Private mfRefreshingChecks As Boolean

    ''' <summary>
    ''' ItemCheck fires before the state changes, so e.NewValue gives the intended state. Checking
    ''' appends the entry unless a part already matches, ignoring case. Unchecking rebuilds the text
    ''' without the matching parts. Empty parts are carried along and dropped by the parse that
    ''' follows.
    ''' </summary>
    Private Sub moCheckedList_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) _
        Handles moCheckedList.ItemCheck
      Dim lsText As String = String.Empty
      If Not mfRefreshingChecks Then
        Dim lsItemText As String = CStr(moCheckedList.Items(e.Index))
        Dim lsParts As String() = Me.Text.Split(Me.Delimiters.ToCharArray)
        Dim lsPart As String

        If e.NewValue = CheckState.Checked Then
          For Each lsPart In lsParts
            If Me.TrimValues Then lsPart = lsPart.Trim
            If lsPart = lsItemText Then Exit Sub
          Next
          If Not Me.IsEmpty Then
            lsText = Me.Text & DefaultDelimiter & lsItemText
          Else
            lsText = lsItemText
          End If
        ElseIf e.NewValue = CheckState.Unchecked Then
          For Each lsPart In lsParts
            If Me.TrimValues Then lsPart = lsPart.Trim
            If lsPart <> lsItemText Then
              If lsText.Length = 0 Then
                lsText = lsPart
              Else
                lsText &= DefaultDelimiter & lsPart
              End If
            End If
          Next
        End If
        Me.Text = lsText

        ParseAndValidate()
      End If
    End Sub

    Private Sub moCheckedList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles moCheckedList.KeyDown
      ' Escape or Enter closes an open drop-down.
      If e.KeyCode = Keys.Escape OrElse e.KeyCode = Keys.Enter Then
        If moDropDownButton.IsDroppedDown Then
          moDropDownButton.CloseUp()
        End If
      End If
    End Sub

    Private Sub moCheckedList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles moCheckedList.KeyUp
      If e.KeyCode = Keys.Tab AndAlso moDropDownButton.IsDroppedDown Then
        moDropDownButton.CloseUp()
        ' Tab closes the list and moves focus to the next control; with Shift held, focus moves
        ' backward.
        Me.SetFocusToNextControl(Not e.Shift)
      End If
    End Sub

#End Region

#End Region

  End Class


End Namespace
