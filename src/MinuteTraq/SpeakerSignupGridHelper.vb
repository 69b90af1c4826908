Option Compare Text

Imports System.ComponentModel
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil.InfragisticsUtil
Imports MinuteTraq.MTCUtil.InfragistsDataUtil
Imports ElteVia.PresentationModels
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports M2Common
Imports EBoardroom

''' <summary>
''' This class encapsulates the logic for the speaker signup implementation, but it only deals with 
''' the grid's data (doesn't touch the tree).
''' </summary>
Class SpeakerSignupGridHelper
    Implements IEBMessageHandler

    ''' <summary>
    ''' Shared width for the Name, Phone, Address and Requested columns, and also the Position
    ''' column's width and minimum width.
    ''' </summary>
    Const CFixedColumnWidth As Integer = 120

    'Collections of data
    Private mForm As IFormWithOutline
    Private mSpeakerHandler As SpeakerSignupHandler
    Private mGetQueueHandler As Func(Of EBSpeakerQueueManager)

    'Grid reference
    Private mGrid As UltraGrid

    ''' <summary>
    ''' This is a function used to get the sync helper if it exists
    ''' </summary>
    Private mGetSyncHelper As Func(Of EBSpeakerQueueSyncHelper)

    'Determines if a row is in edit mode
    Private mEditRow As UltraGridRow

    ''' <summary>
    ''' These keys must match the tool keys in the form's ToolbarManager. Only CKeyAddToQueue is
    ''' checked with Exists before use, so every other key has to be present in the toolbar.
    ''' </summary>
    Private Const CKeyAutoFillAll As String = "SpeakerSignupAutoFillAll"
    Private Const CKeyAutoFillSingle As String = "SpeakerSignupAutoFillSpeaker"
    Private Const CKeyDelete As String = "SpeakerSignupDeleteSpeaker"
    Private Const CKeyEdit As String = "SpeakerSignupEdit"
    Private Const CKeyRefresh As String = "SpeakerSignupRefresh"
    Private Const CKeyCreate As String = "SpeakerSignupAdd"
    Private Const CKeyCreateItem As String = "SpeakerSignupAddItem"
    Private Const CKeyAddToQueue As String = "SpeakerSignupAddToQueue"


    ''' <summary>
    ''' Create a new instance of the speaker signup grid helper.
    ''' </summary>
    ''' <param name="speakerHandler">The speaker handler to use</param>
    ''' <param name="fnGetSyncHelper">
    ''' Optional function called when data is updated which would need to be synched.  if it returns nothing,
    ''' ignored.  if it returns a helper, sets the sync source to the data changed.
    ''' </param>
    Public Sub New(form As IFormWithOutline,
                   speakerHandler As SpeakerSignupHandler,
                   fnGetSyncHelper As Func(Of EBSpeakerQueueSyncHelper),
                   fnGetQueueHandler As Func(Of EBSpeakerQueueManager))
        ' mGrid stays unset until SetupGrid runs, so any member that touches the grid must not be
        ' called before that.
        Me.mForm = form
        mSpeakerHandler = speakerHandler
        mGetQueueHandler = fnGetQueueHandler
        mGetSyncHelper = fnGetSyncHelper

        'Let the handler know we are the grid helper
        mSpeakerHandler.GridHandler = Me

    End Sub

    ''' <summary>
    ''' Create a structure containing collections of speakers and speaker items for the grid.
    ''' </summary>
    ''' <param name="speakers">The speakers to use.  The items will be retrieved from each speaker.</param>
    ''' <returns>The filled collection of rows.</returns>
    Public Function CreateGridRows(speakers As IEnumerable(Of SpeakerSignupOutlineView)) As BindingList(Of SpeakerSignupGridRow)
        speakers = speakers.Ne()
        ' Speakers flagged WasDeleted never get a row. Each call builds new row objects, so a
        ' reload replaces every row the grid had bound before.
        Return New BindingList(Of SpeakerSignupGridRow)((From spk In speakers Where Not spk.WasDeleted
                                       Select New SpeakerSignupGridRow(spk, mForm)).ToList())
    End Function

    ''' <summary>
    ''' Retrieves the datasource for the grid with the correct type.
    ''' </summary>
    Private ReadOnly Property GridDataSource() As IList(Of SpeakerSignupGridRow)
        Get
            ' TryCast gives Nothing when the data source is not a list of SpeakerSignupGridRow.
            ' The add methods that call GridDataSource expect a list that ReloadGrid has bound.
            Return TryCast(mGrid.DataSource, IList(Of SpeakerSignupGridRow))
        End Get
    End Property

    ''' <summary>
    ''' Reload the contents of the grid.
    ''' </summary>
    Public Sub ReloadGrid()
        ' The data source is replaced, not refreshed in place, so any UltraGridRow held from
        ' before this call, mEditRow included, refers to the old binding.
        mGrid.DataSource = CreateGridRows(mSpeakerHandler.SpeakerCollection)
        mGrid.DataBind()

        'Refresh the treeitems
        RefreshTreeItemsValueList()
        'Reinitialize the layout
        Grid_ReInitializeAll(mGrid)
    End Sub

#Region "Row<->Speaker/Item Translation and Disambiguation Functions"

    ''' <summary>
    ''' Retrieves the speaker for the given row.  If the row represents an item, returns nothing.
    ''' </summary>
    Private Function GetSpeakerFromRow(ByVal row As UltraGridRow) As SpeakerSignupOutlineView

        If row Is Nothing Then Return Nothing

        'Speaker and subspeaker rows have the SpeakerId cell (subspeakers aren't actually stored in the speaker object though!)
        If row.Band.Key = "Items" Then Return Nothing

        'Either way, try to get the speaker using the actual speaker which contains the row
        Dim speakerID As Integer = CInt(row.Cells("SpeakerID").Value)
        ' Looks up the speaker by the SpeakerID cell value. It returns whatever FindByID gives
        ' when no speaker in the collection has that ID.
        Return mSpeakerHandler.SpeakerCollection.FindByID(speakerID)
    End Function

    ''' <summary>
    ''' Retrieves the item for the given row.  If the row represents a speaker, returns nothing.
    ''' </summary>
    Private Function GetSpeakerItemFromRow(ByVal row As UltraGridRow) As SpeakerSignupItemOutlineView

        If row Is Nothing Then Return Nothing

        'This only works for subspeakers
        If row.Band.Key <> "Items" Then Return Nothing
        ' Items are matched by Details.ID across the outline items of every speaker. It returns
        ' Nothing when none matches, and the first match when more than one does.
        Dim itemId As Integer = CInt(row.Cells("ItemID").Value)
        Return (From oi As SpeakerSignupItemOutlineView In mSpeakerHandler.SpeakerCollection.GetOutlineItems() _
                                            Where oi.Details.ID = itemId).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Retrieves the currently selected speaker in the grid.
    ''' </summary>
    Private Function GetSelectedSpeaker() As SpeakerSignupOutlineView
        ' Gives Nothing when no row is active or when the active row is an item row.
        Return GetSpeakerFromRow(mGrid.ActiveRow)
    End Function

    ''' <summary>
    ''' Retrieves the currently selected speaker item in the grid.
    ''' </summary>
    Private Function GetSelectedSpeakerItem() As SpeakerSignupItemOutlineView
        Return GetSpeakerItemFromRow(mGrid.ActiveRow)
    End Function

#End Region

#Region "Grid Manipulation Helpers"

    ''' <summary>
    ''' Reinitializes the display layout of the grid and refreshes
    ''' certain filters if necessary.  Tries to restore the current
    ''' row / cell.
    ''' </summary>
    Private Sub ReInitializeGrid()
        Grid_ReInitializeAll(mGrid)
    End Sub

    ''' <summary>
    ''' Enable edit mode after exiting current edit mode.  Does not exit edit mode if the
    ''' old row and new row are the same row.
    ''' </summary>
    ''' <param name="row">The row to enter edit mode.</param>
    Private Sub EnableEdit(row As UltraGridRow, Optional focusFirstCell As Boolean = False, Optional currentCell As UltraGridCell = Nothing)
        ' With no row there is nothing to edit, and the current edit row is left alone.
        If row Is Nothing Then Exit Sub

        'Setup the grid
        RefreshTreeItemsValueList()

        'Enable edit for the new row
        DisableEdit(mEditRow)
        ' Both the row and each of its cells are set, because the cells were disabled one by one
        ' in DisableEdit.
        row.Activation = Activation.AllowEdit

        For Each cell As UltraGridCell In row.Cells
            cell.Activation = Activation.AllowEdit
        Next

        ' A given cell wins over focusFirstCell. With neither one, the grid's current active cell
        ' is used as it is.
        If currentCell IsNot Nothing Then
            mGrid.ActiveCell = currentCell
            mGrid.Focus()


        ElseIf focusFirstCell Then
            'Focus the first editable cell
            mGrid.ActiveRow = row
            ' Picks the first cell in column order whose column is not hidden. If every column is
            ' hidden, ActiveCell keeps its old value.
            For cellIndex As Integer = 0 To row.Cells.Count - 1
                If Not row.Cells(cellIndex).Column.Hidden Then
                    mGrid.ActiveCell = row.Cells(cellIndex)
                    Exit For
                End If
            Next
            mGrid.Focus()
        End If


        ' EnterEditMode acts on the grid's active cell, so mEditRow is recorded only after edit
        ' mode has been entered for the row.
        mGrid.PerformAction(UltraGridAction.EnterEditMode)
        mEditRow = row
    End Sub

    ''' <summary>
    ''' Exits edit mode for the current row.
    ''' </summary>
    ''' <param name="row">The row to exit edit mode.</param>
    Private Sub DisableEdit(ByVal row As UltraGridRow)
        ' Every row that is not being edited is locked this way, because OnInitializeRow calls
        ' this for each of those rows.
        If row Is Nothing Then Exit Sub

        'Disable edit for the old row
        row.Activation = Activation.Disabled
        For Each cell As UltraGridCell In row.Cells
            cell.Activation = Activation.Disabled
        Next

        ' Grid edit mode is left and the tracking cleared only for the tracked edit row. Locking
        ' any other row leaves the current edit alone.
        If row.Equals(mEditRow) Then
            mGrid.PerformAction(UltraGridAction.ExitEditMode)
            mEditRow = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Queries mEditRow to verify that that's the only row in edit mode, chances
    ''' are that if mEditRow is Nothing then something else is in edit mode
    ''' and needs to be exited.
    ''' </summary>
    Private Sub DisableEditIfSelectedRowChanged()
        ' Also exits when no row is active, so edit mode never survives losing the active row.
        If mGrid.ActiveRow Is Nothing OrElse Not mGrid.ActiveRow.Equals(mEditRow) Then DisableEdit(mEditRow)
    End Sub

    ''' <summary>
    ''' Create a new speaker or item depending on the selected row.
    ''' </summary>
    Private Sub CreateNew()
        '2 cases:
        ' 1) No row is selected, or a speaker is selected - add a new speaker
        ' 2) an item is selected - add a new item to the selected speaker
        If mGrid.ActiveRow Is Nothing OrElse GetSelectedSpeaker() IsNot Nothing Then

            'Create a speaker
            GridDataSource.Add(New SpeakerSignupGridRow(mSpeakerHandler, mForm))

            ' The new speaker is appended to the binding list, so its grid row is taken to be the
            ' last root row.
            OnNewRowAdded(mGrid.Rows.Last())


        ElseIf GetSelectedSpeakerItem() IsNot Nothing Then
            'Create an item
            Dim speaker As SpeakerSignupOutlineView = GetSpeakerFromRow(mGrid.ActiveRow.ParentRow)
            ' The speaker comes from the parent row, because the active row here is an item row.
            Dim speakerRow As SpeakerSignupGridRow = GridDataSource.FindByID(speaker.ID)
            speakerRow.Items.Add(New SpeakerSignupGridSubRow(speaker, mSpeakerHandler, mForm))

            ' The new item row is the last row of the parent's first child band, which is the
            ' Items band.
            OnNewRowAdded(mGrid.ActiveRow.ParentRow.ChildBands(0).Rows.Last())
        End If
    End Sub


    ''' <summary>
    ''' Create a new item for the selected speaker.
    ''' </summary>
    Private Sub CreateNewItemForSpeaker()
        Dim speaker As SpeakerSignupOutlineView = GetSelectedSpeaker()

        ' Nothing is added when an item row is active or when no row is active.
        If speaker Is Nothing Then Exit Sub

        Dim speakerRow As SpeakerSignupGridRow = GridDataSource.FindByID(speaker.ID)
        speakerRow.Items.Add(New SpeakerSignupGridSubRow(speaker, mSpeakerHandler, mForm))

        ' ActiveRow is the speaker row here, so its first child band holds the new item.
        OnNewRowAdded(mGrid.ActiveRow.ChildBands(0).Rows.Last())
    End Sub

    ''' <summary>
    ''' Common code that runs when a new row of a speaker or speaker item has been added to the grid.
    ''' Enables editing, activates the row, selects it, etc.
    ''' </summary>
    Private Sub OnNewRowAdded(ByVal newItemRow As UltraGridRow)

        'Select the row that was added
        newItemRow.Activate()

        'Edit the row that was added
        EnableEdit(newItemRow, True)

    End Sub


#End Region


#Region "Grid Item and Event Registration"


    ''' <summary>
    ''' Hooks up the relevant events in the grid to the grid.
    ''' </summary>
    Public Sub SetupGrid(ByVal grid As UltraGrid)
        ' Every handler below and most members of this class use mGrid, so this must run once
        ' before the grid is shown.
        mGrid = grid

        'Register grid-specific events
        AddHandler grid.InitializeLayout, AddressOf OnInitializeLayout
        AddHandler grid.MouseDown, AddressOf OnMouseDown
        AddHandler grid.DoubleClickRow, AddressOf OnRowDoubleClick
        AddHandler grid.FilterRow, AddressOf OnFilterRow
        AddHandler grid.InitializeRow, AddressOf OnInitializeRow
        AddHandler grid.AfterRowUpdate, AddressOf OnRowUpdated
        AddHandler grid.BeforeExitEditMode, AddressOf OnExitEditMode
        AddHandler grid.AfterRowActivate, AddressOf OnRowActivated
        AddHandler grid.KeyUp, AddressOf OnKeyUp
        AddHandler grid.Error, AddressOf OnError
    End Sub

    ''' <summary>
    ''' Removes a speaker from the queue if their comment or position has been modified, but
    ''' only allows one instance of an item at the current time.  This ensures that a user doesn't accidentally
    ''' move a user from one item to another without taking them off the screen.
    ''' </summary>
    Private Sub CleanupDuplicateItemSelection(row As UltraGridRow)
        ' An item row has no speaker of its own, so its owner is found through the item's
        ' SpeakerID.
        Dim speaker As SpeakerSignupOutlineView = GetSpeakerFromRow(row)


        If speaker Is Nothing Then

            Dim speakerItem As SpeakerSignupItemOutlineView = GetSpeakerItemFromRow(row)

            If speakerItem IsNot Nothing Then
                speaker = mSpeakerHandler.SpeakerCollection.FindByID(speakerItem.SpeakerID)
            End If

        End If

        If speaker IsNot Nothing Then
            CleanupDuplicateItemSelection(speaker)
        End If
    End Sub

    ''' <summary>
    ''' Removes a speaker from the queue if their comment or position has been modified, but
    ''' only allows one instance of an item at the current time.  This ensures that a user doesn't accidentally
    ''' move a user from one item to another without taking them off the screen.
    ''' </summary>
    Private Sub CleanupDuplicateItemSelection(speaker As SpeakerSignupOutlineView)
        ' Keeps the first item linked to each outline ID and clears the link on later items. For
        ' example, items linked to 12, 7 and 12 keep 12 and 7, and the third item loses its link.
        Dim outlineNumbers As New List(Of Long)
        For Each item As SpeakerSignupItemOutlineView In speaker.Items
            Dim outlineId As Long = item.Details.AgendaOrMinutesItem(mForm.TableType).IDOrDefault(0)
            ' An ID of 0 or less means no item or section is linked, so unlinked items are never
            ' treated as duplicates.
            If outlineId > 0 Then
                If outlineNumbers.Contains(outlineId) Then
                    'Disable this item from the list
                    item.Details.SetAgendaOrMinutesItem(mForm.TableType, Nothing)
                Else
                    outlineNumbers.Add(outlineId)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Initializes the layout of the grid.
    ''' </summary>
    Private Sub OnInitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs)
        'Hide all the columns by default except whatever we specify
        HideAllExcept(mGrid)
        'Add each column to the grid seperately (tricky to code a loop for this!
        'Add Name column
        SetUltraGridColumn(mGrid, "Name", True, "", 0, -1, 0, CFixedColumnWidth).Nullable = Nullable.[Nothing]
        'Add Email column
        SetUltraGridColumn(mGrid, "Email", True, "", 0, -1, 0, CFixedColumnWidth).Nullable = Nullable.[Nothing]
        'Add Phone column
        SetUltraGridColumn(mGrid, "Phone", True, "", 0, -1, 0, CFixedColumnWidth).Nullable = Nullable.[Nothing]
        'Add Address column
        SetUltraGridColumn(mGrid, "Address", True, "", 0, -1, 0, CFixedColumnWidth).Nullable = Nullable.[Nothing]
        'Add Requested column
        SetUltraGridColumn(mGrid, "Requested", True, "", 0, -1, 0, CFixedColumnWidth).Nullable = Nullable.[Nothing]
        'Add Comment column
        Dim commentCol As UltraGridColumn = SetUltraGridColumn(mGrid, "Comment", True, "", 0, -1, 0, 0)
        commentCol.Nullable = Nullable.[Nothing]
        ' The width given is 0, so only this minimum constrains the Comment column.
        commentCol.MinWidth = 200
        'Add Item or section column, (unbound, combo)
        Dim itemCol As UltraGridColumn = SetUltraGridColumn(mGrid, "ItemOrSection", True, "Item or Section", 0, -1, 1, 0)
        ' The TreeItems and SpeakerPosition value lists must already exist in DisplayLayout.
        ' TreeItems is filled by RefreshTreeItemsValueList.
        itemCol.ValueList = mGrid.DisplayLayout.ValueLists("TreeItems")
        itemCol.Style = UltraWinGrid.ColumnStyle.DropDownList
        itemCol.Nullable = Nullable.[Nothing]
        'Add Subcomments column
        SetUltraGridColumn(mGrid, "Comments", True, "", 0, -1, 1, 0).Nullable = Nullable.[Nothing]
        'Add position column (unbound, combo)
        Dim posCol As UltraGridColumn = SetUltraGridColumn(mGrid, "Position", True, "", CFixedColumnWidth, -1, 1, CFixedColumnWidth)
        posCol.ValueList = mGrid.DisplayLayout.ValueLists("SpeakerPosition")
        posCol.Nullable = Nullable.[Nothing]

        'Set expandable indicator for the first band.
        mGrid.DisplayLayout.Bands(0).Override.ExpansionIndicator = ShowExpansionIndicator.CheckOnDisplay

    End Sub

    Private Sub RefreshTreeItemsValueList()
        Dim itemsValueList As ValueList = mGrid.DisplayLayout.ValueLists("TreeItems")
        ' The list is rebuilt from the current tree each time, so a removed outline item cannot
        ' linger as a choice.
        itemsValueList.ValueListItems.Clear()

        ' Entry 0 means no item or section is linked. It matches the 0 default that
        ' CleanupDuplicateItemSelection ignores.
        itemsValueList.ValueListItems.Add(0, "-")
        For Each item As IOutlineItem In mForm.GetTreeOutlineItems().Where(Function(o) o.CanSelectForSpeakerSignup())
            itemsValueList.ValueListItems.Add(item.ID, item.GetTitleWithOutlineNum(False))
        Next
    End Sub

    ''' <summary>
    ''' When double-clicked, selects all of the members of the selected row.
    ''' </summary>
    Private Sub OnRowDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        ' A row is either a speaker or an item, so only one fill runs. A speaker is filled with
        ' the True flag, and an item without it.
        If GetSelectedSpeaker() IsNot Nothing Then
            mSpeakerHandler.AutoFiller.Fill(GetSelectedSpeaker(), True)
        ElseIf GetSelectedSpeakerItem() IsNot Nothing Then
            mSpeakerHandler.AutoFiller.Fill(GetSelectedSpeakerItem())
        End If

        mForm.RefreshTree()
        SetNeededSync(EBSpeakerQueueSyncHelper.SyncSource.SpeakerList)
    End Sub

    ''' <summary>
    ''' When the mouse is pressed, tries to select the row that was right-clicked.
    ''' </summary>
    Private Sub OnMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Grid_MouseDown(mGrid, e, False)
    End Sub

    Private Sub OnFilterRow(ByVal sender As Object, ByVal e As FilterRowEventArgs)

        ' Speakers are hidden by Deleted here, while CreateGridRows leaves out rows flagged
        ' WasDeleted.
        If GetSpeakerFromRow(e.Row) IsNot Nothing Then
            e.RowFilteredOut = GetSpeakerFromRow(e.Row).Deleted
        ElseIf GetSpeakerItemFromRow(e.Row) IsNot Nothing Then
            ' Any table other than Agendas uses the minutes flag. A null flag counts as True here,
            ' so the row stays visible.
            If mForm.TableType = Enums.M2Table.Agendas Then
                e.RowFilteredOut = Not GetSpeakerItemFromRow(e.Row).AutofillAgenda.GetValueOrDefault(True)
            Else
                e.RowFilteredOut = Not GetSpeakerItemFromRow(e.Row).AutofillMinutes.GetValueOrDefault(True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set the correct background colors.
    ''' </summary>
    Private Sub OnInitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs)
        'Color if the row was filled
        Dim speaker As SpeakerSignupOutlineView = GetSpeakerFromRow(e.Row)
        If speaker IsNot Nothing Then
            ' Speaker rows are colored by whether the autofiller has filled that speaker.
            Dim wasFilled As Boolean = mSpeakerHandler.AutoFiller.WasItemFilled(speaker)
            UltraGrid_ColorAgendaOrMinutesItemRow(e.Row, True, wasFilled, True)
        End If

        'Color if the item corresponding to the row was autofilled before
        Dim speakerItem As SpeakerSignupItemOutlineView = GetSpeakerItemFromRow(e.Row)
        If speakerItem IsNot Nothing Then
            If mForm.TableType = Enums.M2Table.Agendas Then
                ' Here a null autofill flag counts as False, so an item that is visible by the
                ' filter rule is not colored as filled.
                UltraGrid_ColorAgendaOrMinutesItemRow(e.Row, True, speakerItem.AutofillAgenda.GetValueOrDefault(), True)
            Else
                UltraGrid_ColorAgendaOrMinutesItemRow(e.Row, True, speakerItem.AutofillMinutes.GetValueOrDefault(), True)
            End If
        End If

        'Make sure rows are not in edit mode unless they are supposed to be
        If mEditRow Is Nothing OrElse Not e.Row.Equals(mEditRow) Then DisableEdit(e.Row)

        'If a row is initially initialized to the add row, then place it into edit mode automatically (for when it is selected)
        If e.Row.IsAddRow Then EnableEdit(e.Row)
    End Sub

    ''' <summary>
    ''' When a row is updated from edit mode, make sure we update its record in the speaker (not important when updating from filter though)
    ''' </summary>
    Private Sub OnRowUpdated(ByVal sender As Object, ByVal e As RowEventArgs)
        ' Duplicate links are cleared before the form is told about the change, so the change
        ' covers the cleaned data.
        CleanupDuplicateItemSelection(e.Row)

        'Exit edit mode
        DisableEditIfSelectedRowChanged()

        ' Both tables are reported because the updated row may be either a speaker or an item.
        mForm.OnDataChanged(Enums.M2Table.GPSpeakerDetails, Enums.M2Table.GPSpeakerItemDetails)
    End Sub

    ''' <summary>
    ''' Exit edit mode if the exit is triggered by selecting another row.
    ''' </summary>
    Private Sub OnExitEditMode(ByVal sender As Object, ByVal e As BeforeExitEditModeEventArgs)
        DisableEditIfSelectedRowChanged()
    End Sub

    ''' <summary>
    ''' Exit edit mode if the row becomes activated.
    ''' </summary>
    Private Sub OnRowActivated(ByVal sender As Object, ByVal e As EventArgs)
        DisableEditIfSelectedRowChanged()
    End Sub

    ''' <summary>
    ''' Exit edit mode when the enter key is pressed.
    ''' </summary>
    Private Sub OnKeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Enter always ends the tracked edit, whatever row is active.
        If e.KeyCode = Keys.Enter Then
            DisableEdit(mEditRow)
        End If
    End Sub

    ''' <summary>
    ''' When the specific error of not having enough context is sent and there is no active
    ''' row to add to, just ignore it.
    ''' </summary>
    Private Sub OnError(ByVal sender As Object, ByVal args As ErrorEventArgs)
        ' The error is matched by its text. It is cancelled only when no row is active, and
        ' otherwise the grid handles it as usual.
        If args.ErrorText.Contains("Not enough context to add a new row") Then
            If mGrid.ActiveRow Is Nothing Then args.Cancel = True
        End If
    End Sub

    Private Function GetNewItemRow() As UltraGridRow
        For Each row As UltraGridRow In mGrid.Rows
            If row.IsAddRow Then Return row

            For Each subrow As UltraGridRow In row.ChildBands(0).Rows
                If subrow.IsAddRow Then Return subrow
            Next
        Next

        Return Nothing

    End Function

#End Region

#Region "Toolbar Implementation"


    ''' <summary>
    ''' Enables and disables toolbar buttons based on the current selection
    ''' </summary>
    Function HandleBeforeToolDropdown(ByVal key As String) As Boolean

        Dim tm As ToolBarsManager = mForm.ToolbarManager

        Dim speaker As SpeakerSignupOutlineView = GetSelectedSpeaker()

        'Disable and enable the various controls
        Dim item As SpeakerSignupItemOutlineView = GetSelectedSpeakerItem()
        ' Edit and delete need a speaker or an item to be selected.
        Dim generalEdit As Boolean = speaker IsNot Nothing OrElse item IsNot Nothing
        Dim canAutoFill As Boolean = True
        ' Items can be auto-filled one at a time only when the autofiller allows adding items.
        If item IsNot Nothing AndAlso Not mSpeakerHandler.AutoFiller.AllowAddItems Then canAutoFill = False

        'Set visibility based on whether or not it says we can
        tm.Tools(CKeyCreate).SharedProps.Visible = True
        ' Auto-Fill All shows only when some speaker in the collection can still be auto-filled.
        tm.Tools(CKeyAutoFillAll).SharedProps.Visible = mSpeakerHandler.AutoFiller.CanAutofillAny(mSpeakerHandler.SpeakerCollection)
        tm.Tools(CKeyEdit).SharedProps.Visible = generalEdit
        tm.Tools(CKeyAutoFillSingle).SharedProps.Visible = generalEdit AndAlso canAutoFill
        tm.Tools(CKeyDelete).SharedProps.Visible = generalEdit

        If tm.Tools.Exists(CKeyAddToQueue) Then
            Dim canAddToQueue As Boolean = False
            ' Queueing is offered again for an item that has already spoken, or for a speaker
            ' whose tree section has a start time. CKeyAddToQueue then clears that start time.
            If item IsNot Nothing Then
                If item.HasSpoken Then canAddToQueue = True
            End If
            If speaker IsNot Nothing Then
                Dim correspondingSection As IOutlineItem = mForm.GetTreeOutlineItems().FirstOrDefault(Function(o) o.ChildType = Enums.M2Table.SpeakerSignup AndAlso o.ChildID = speaker.ID)
                If correspondingSection IsNot Nothing Then
                    If correspondingSection.StartTime IsNot Nothing Then canAddToQueue = True
                End If
            End If
            tm.Tools(CKeyAddToQueue).SharedProps.Visible = canAddToQueue
        End If

        'Disable adding items if selecting a speaker
        tm.Tools(CKeyCreateItem).SharedProps.Visible = (speaker IsNot Nothing AndAlso Not mSpeakerHandler.AutoFiller.CanAutofillAny(speaker.Items))


        ' The no-selection case gets the speaker captions, matching CreateNew, which adds a
        ' speaker when no row is active.
        If mGrid.ActiveRow Is Nothing OrElse speaker IsNot Nothing Then
            'Set control text
            tm.Tools(CKeyAutoFillSingle).SharedProps.Caption = "Auto-Fill Public Speaker"
            tm.Tools(CKeyDelete).SharedProps.Caption = "Delete Public Speaker"
            tm.Tools(CKeyCreate).SharedProps.Caption = "New"
            tm.Tools(CKeyEdit).SharedProps.Caption = "Edit Speaker"
        ElseIf item IsNot Nothing Then
            'Disable adding items on an item
            tm.Tools(CKeyCreateItem).SharedProps.Visible = False

            'Setup captions
            If mSpeakerHandler.AutoFiller.AllowAddItems Then
                tm.Tools(CKeyAutoFillSingle).SharedProps.Caption = "Auto-Fill This Item"
                tm.Tools(CKeyDelete).SharedProps.Caption = "Delete This Item"
                tm.Tools(CKeyCreate).SharedProps.Caption = "Add New Item or Section"
                tm.Tools(CKeyEdit).SharedProps.Caption = "Edit Item"
            Else
                ' Without AllowAddItems, an item row can only be edited or deleted.
                tm.Tools(CKeyAutoFillSingle).SharedProps.Visible = False
                tm.Tools(CKeyDelete).SharedProps.Visible = True
                tm.Tools(CKeyCreate).SharedProps.Visible = False
                tm.Tools(CKeyEdit).SharedProps.Visible = True
            End If

        End If

        ' Always returns False, whatever the selection.
        Return False
    End Function

    ''' <summary>
    ''' Executes the commands to execute on tool click.
    ''' </summary>
    Function HandleToolClick(ByVal key As String) As Boolean
        Dim tm As ToolBarsManager = mForm.ToolbarManager

        Select Case key
            Case CKeyRefresh
                'Refresh the data - reload from the table.
                mSpeakerHandler.ReloadData(False)
                ReloadGrid()

            Case CKeyAutoFillAll
                'Call the autofill functions and reinitialize the grid
                mSpeakerHandler.AutoFiller.FillAll()
                ' Filling changes data in place, so the layout is reinitialized and the rows are
                ' not rebuilt.
                ReInitializeGrid()
                'Refresh the tree and the speaker sync control
                mForm.RefreshTree()
                SetNeededSync(EBSpeakerQueueSyncHelper.SyncSource.Tree)

            Case CKeyAutoFillSingle

                If GetSelectedSpeaker() IsNot Nothing Then
                    mSpeakerHandler.AutoFiller.Fill(GetSelectedSpeaker(), True)
                ElseIf GetSelectedSpeakerItem() IsNot Nothing Then
                    mSpeakerHandler.AutoFiller.Fill(GetSelectedSpeakerItem())
                End If

                'Refresh the grid, treee, and speaker sync control
                ReInitializeGrid()
                mForm.RefreshTree()
                SetNeededSync(EBSpeakerQueueSyncHelper.SyncSource.Tree)

            Case CKeyCreate

                'Create a new item or speaker.
                CreateNew()
                ' CreateNew has already started an edit. Passing ActiveCell makes the cell branch
                ' win, keeping focus on the cell CreateNew picked.
                EnableEdit(mGrid.ActiveRow, True, mGrid.ActiveCell)

            Case CKeyCreateItem
                'Create a new item for the selected speaker.
                CreateNewItemForSpeaker()

            Case CKeyEdit

                'Edit the selected item or speaker.
                EnableEdit(mGrid.ActiveRow, True, mGrid.ActiveCell)

            Case CKeyDelete

                'Delete the selected item or speaker.
                mForm.GetTreeOutlineItems().BeginWork()
                Try
                    If GetSelectedSpeaker() IsNot Nothing Then
                        ' Answering No still returns True, so the caller treats the key as
                        ' handled.
                        If MsgBox("Are you sure you want to delete this speaker? This action cannot be undone.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question) = MsgBoxResult.No Then Return True

                        Dim speaker As SpeakerSignupOutlineView = GetSelectedSpeaker()
                        ' A deleted speaker is only flagged. Its autofill and queue entries are
                        ' removed, and ReloadGrid then drops it because CreateGridRows skips
                        ' WasDeleted.
                        speaker.WasDeleted = True
                        mSpeakerHandler.AutoFiller.Remove(speaker)
                        RemoveSpeakerFromQueue(speaker)

                    ElseIf GetSelectedSpeakerItem() IsNot Nothing Then
                        If MsgBox("Are you sure you want to delete this speaker item? This action cannot be undone.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question) = MsgBoxResult.No Then Return True

                        Dim speakerItem As SpeakerSignupItemOutlineView = GetSelectedSpeakerItem()
                        speakerItem.WasDeleted = True
                        mSpeakerHandler.AutoFiller.Remove(speakerItem)
                        RemoveSpeakerItemFromQueue(speakerItem)
                    End If

                Finally
                    mForm.GetTreeOutlineItems().EndWork()
                End Try

                'Refresh the grid filters so the item disappears from the screen
                RefreshGridFilters(mGrid)
                'Reload the information - probably not a good idea to try to just un-get it.
                ReInitializeGrid()
                ' Rows are rebuilt after the flags change so the deleted speaker or item is no
                ' longer bound.
                ReloadGrid()

                mForm.RefreshTree()
            Case CKeyAddToQueue
                If GetSelectedSpeakerItem() IsNot Nothing Then
                    ' Clearing the start time is what makes the item or speaker count as queueable
                    ' again.
                    GetSelectedSpeakerItem().StartTime = Nothing
                ElseIf GetSelectedSpeaker() IsNot Nothing Then
                    Dim tree As IOutlineItem = mForm.GetTreeOutlineItems().FirstOrDefault(Function(o) o.ChildType = Enums.M2Table.SpeakerSignup AndAlso o.ChildID = GetSelectedSpeaker().ID)
                    If tree IsNot Nothing Then
                        tree.StartTime = Nothing
                    End If
                End If

                SetNeededSync(EBSpeakerQueueSyncHelper.SyncSource.SpeakerList)
            Case Else
                ' False tells the caller the key is not a speaker signup tool. All handled keys
                ' return True.
                Return False
        End Select

        Return True
    End Function


#End Region

#Region "SynctBase"

    ''' <summary>
    ''' Let eBoardroom know that we changed ourselves.
    ''' </summary>
    Private Sub SetNeededSync(source As EBSpeakerQueueSyncHelper.SyncSource)
        ' Both the function and the helper it returns may be Nothing, and in either case no sync
        ' is requested.
        If mGetSyncHelper IsNot Nothing Then
            Dim syncHelper As EBSpeakerQueueSyncHelper = mGetSyncHelper.Invoke()
            If syncHelper IsNot Nothing Then syncHelper.SetNeededSync(source)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Removes all instances of the speaker to remove from the queue.  This deletes the record
    ''' however so any future cancellations of the deletion will not direct the querier to the previous
    ''' in place in the queue.
    ''' </summary>
    ''' <param name="speakerToRemove">The speaker to remove.</param>
    Private Sub RemoveSpeakerFromQueue(speakerToRemove As SpeakerSignupOutlineView)
        Dim mgr As EBSpeakerQueueManager
        If mGetQueueHandler IsNot Nothing Then
            mgr = mGetQueueHandler.Invoke()

            'New code for eb3
            If mgr IsNot Nothing Then
                ' Queue entries are keyed "S" plus the speaker ID, for example "S42" for speaker
                ' 42, and every matching entry is removed.
                For Each speaker In mgr.Queue.GetUnfilteredSpeakers().Where(Function(q) q.Key = "S" & speakerToRemove.ID)
                    mgr.RemoveSpeaker(speaker)
                Next
            End If


        End If
    End Sub

    ''' <summary>
    ''' Removes all instances of the speaker to remove from the queue.  This deletes the record
    ''' however so any future cancellations of the deletion will not direct the querier to the previous
    ''' in place in the queue.
    ''' </summary>
    ''' <param name="speakerItemToRemove">The speaker to remove.</param>
    Private Sub RemoveSpeakerItemFromQueue(speakerItemToRemove As SpeakerSignupItemOutlineView)
        Dim mgr As EBSpeakerQueueManager
        If mGetQueueHandler IsNot Nothing Then
            mgr = mGetQueueHandler.Invoke()

            If mgr IsNot Nothing Then

                ' Only entries for this speaker whose MinutesItemID equals the item's minutes item
                ' are removed. An item with no minutes item matches entries with ID 0.
                For Each speaker In (From q In mgr.Queue.GetUnfilteredSpeakers() _
                                    Where q.Key = "S" & speakerItemToRemove.SpeakerID _
                                    AndAlso q.MinutesItemID = speakerItemToRemove.Details.MinutesItem.IDOrDefault(0))
                    mgr.RemoveSpeaker(speaker)
                Next
            End If




        End If
    End Sub

    Private Sub MessageHandler(message As Global.EBoardroom.Messages.MessageWrapper) Implements Global.EBoardroom.IEBMessageHandler.HandleMessage
        ' Only TreeChanged messages are acted on, and all others are ignored.
        If message.MessageType = Global.EBoardroom.EBMessageType.TreeChanged Then
            'Refresh the grid
            ReloadGrid()
        End If
    End Sub

    Public Sub OnTreeChanged()
        ' The edit row is captured before ReloadGrid replaces every row, because only its being
        ' non-Nothing matters afterward.
        Dim currentEditRow As UltraGridRow = mEditRow

        'We can disable current edit row since it's about to change
        'Note though that its reference data will be maintained, even if 
        'the speaker cell is replaced it will trigger the update methods
        ReloadGrid()

        If currentEditRow IsNot Nothing Then
            'Enable edit on the last row which contains an ID value < 0 (which is the newly added row)
            Dim newRow As UltraGridRow = mGrid.Rows.LastOrDefault(Function(r) DirectCast(r.Cells("SpeakerId").Value, Integer) < 0)
            If newRow IsNot Nothing Then EnableEdit(newRow, True)

        End If
    End Sub


#Region "Old Index-Mgmt Methods"


    ''' <summary>
    ''' Returns the number of rows that have been filled, or the number of rows that have not been filled.
    ''' </summary>
    ''' <param name="inverse"></param>
    Public Function GetFilledRows(ByVal inverse As Boolean) As Integer
        ' Only root rows whose speaker the autofiller filled are counted. Item rows are not
        ' counted.
        Dim filledAmount As Integer = mGrid.Rows.Where(Function(r As UltraGridRow)
                                                           Dim speaker As SpeakerSignupOutlineView = GetSpeakerFromRow(r)
                                                           Return speaker IsNot Nothing AndAlso mSpeakerHandler.AutoFiller.WasItemFilled(speaker)
                                                       End Function).Count()

        If Not inverse Then Return filledAmount

        ' For example, with 10 root rows and 3 of them filled, the inverse count is 7.
        Return mGrid.Rows.Count - filledAmount
    End Function

#End Region

End Class
