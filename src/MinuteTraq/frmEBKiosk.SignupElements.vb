' Runs the kiosk's speaker signup flow. Clicking a meeting in either upcoming-meetings grid makes
' it the current meeting, starts an async fetch of its signup items when the meeting changed, and
' shows the Signup page. Taps in the item grid toggle rows in mSelectedItemRows. Next turns the
' selection into mSelectedItems through UpdateItemSelectionLookup and binds it to a two-band grid
' where a position and a comment are entered per item. Sign Up builds a SpeakerSignupCreateModel
' from the contact fields and each item's first speaker position, then shows the service's reply
' on the Message page. Touch panning shares mScrollBegin and mMaxScrollPosition, which are set
' when a pan begins and read on each pan step.
Option Compare Text

Imports System.Threading
Imports M2Common.Extensions
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinutetraqDataClient
Imports MinuteTraq.EBoardroom
Imports ElteVia.Requests.EBoardroom
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports MinuteTraqMisc.LookupModels
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing
Imports MinuteTraq.MTCUtil

Partial Public Class frmEBKiosk
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IUIElementDrawFilter

#Region "Constants and Fields"


#End Region


    ''' <summary>
    ''' Pages passed to SetPage; this file moves to Signup, PositionAndComments and Message.
    ''' </summary>
    Private Enum KioskPage
        Setup
        Signup
        Message
        ItemSelection
        PositionAndComments
        MeetingsSelection
    End Enum

#Region "Signup Elements"

    ''' <summary>
    ''' Unchecks every row and empties all selection state, so the next Next click starts from
    ''' nothing. mSelectedItems is left Nothing, so any reader of it relies on
    ''' UpdateItemSelectionLookup running first, as cmdNext_ItemSelection_Click does.
    ''' </summary>
    Private Sub ClearItemSelection()
        For Each row As UltraGridRow In gridItemSelection.Rows
            ToggleItemSelected(False, row)
        Next

        cmdClearSelection.Tag = True
        cmdClearSelection.Enabled = False
        mSelectedItems = Nothing
        mSelectedItemLookup.Clear()
        mSelectedItemRows.Clear()

        lblNumItemsSelected.Text = String.Format("Topics selected: {0}", mSelectedItemRows.Count)
    End Sub

    ''' <summary>
    ''' Keeps the hidden Selected flag and the checkbox image in step. Selected is the column
    ''' ApplyTextFilter matches, and gridItemSelection_ClickCell flips it by reading its current
    ''' value.
    ''' </summary>
    Private Sub ToggleItemSelected(isSelected As Boolean, row As UltraGridRow)
        row.Cells("Selected").Value = isSelected
        row.Cells("SelectedImage").Value = If(isSelected, mCheckBox_Checked, mCheckBox_Unchecked)
    End Sub

    Private Sub cmdNext_ItemSelection_Click(sender As Object, e As EventArgs) Handles cmdNext_ItemSelection.Click

        CheckReset = True

        ' This rebuilds mSelectedItems from the selection before anything below reads its Count.
        UpdateItemSelectionLookup()

        gridSpeakerPositionAndComments.BeginUpdate()

        ' Unbinding first makes the grid rebuild from the new item set. With zero items it stays
        ' unbound, and the single-topic comment panel is used instead.
        gridSpeakerPositionAndComments.DataSource = Nothing

        If mSelectedItems.Count > 0 Then
            gridSpeakerPositionAndComments.DataSource = mSelectedItems.Values
        End If

        gridSpeakerPositionAndComments.EndUpdate()

        ' Each item row's first child is its speaker-position row, which holds the Comment cell.
        ' That cell is refreshed once here, and after that on every edit through CellChange.
        For Each row As UltraGridRow In gridSpeakerPositionAndComments.Rows
            Dim childCommentRow As UltraGridRow = row.GetChild(ChildRow.First)
            If childCommentRow IsNot Nothing Then
                RefreshCommentField(childCommentRow.Cells("Comment"))
            End If
        Next

        ' Exactly one of the two is visible. cmdSignUp_Click checks the panel's visibility to
        ' decide whether its comment is sent.
        gridSpeakerPositionAndComments.Visible = mSelectedItems.Count > 0
        pnlSingleTopicComment.Visible = mSelectedItems.Count = 0

        SetPage(KioskPage.PositionAndComments)

    End Sub

    Private Sub cmdSignUp_Click(sender As Object, e As EventArgs) Handles cmdSignUp.Click
        ' On failed validation the form stays on the current page with CheckReset set, and nothing
        ' is sent.
        If Not ValidateAll() Then
            Me.CheckReset = True
            Exit Sub
        End If
        Me.CheckReset = False

        Dim newSignupItem As New SpeakerSignupCreateModel

        Dim sci As New SpeakerContactInfo
        sci.Name = Me.txtName.Text
        sci.Email = Me.txtEmail.Text
        sci.Phone = Me.txtPhone.Text
        sci.Address = Me.txtAddress.Text

        newSignupItem.Meeting = New Lookup(CLng(mKioskPresentationService.CurrentMeeting.Id), mKioskPresentationService.CurrentMeeting.Title)
        newSignupItem.ContactInfo = sci
        newSignupItem.Comment = Me.txtComments.Text

        Dim items As New List(Of SpeakerSignupItemDetail)

        ' Only the first speaker position of each item is used. Items whose first position is
        ' Nothing are left out of the request.
        For Each item As SpeakerSignupCreateItemDisplayModel In mSelectedItems.Values
            Dim speakerPosition As SpeakerPositionAndCommentDisplayModel = item.SpeakerPosition(0)

            If speakerPosition Is Nothing Then Continue For

            Dim itm As New SpeakerSignupItemDetail

            ' The ID goes into MinutesItem or AgendaItem depending on the item's table type; the
            ' other lookup is left unset.
            If item.CurrentAgendaOrItem.Item.TableType = M2Table.MinutesItems Then
                itm.MinutesItem = New Lookup(item.CurrentAgendaOrItem.Item.ID)
            Else
                itm.AgendaItem = New Lookup(item.CurrentAgendaOrItem.Item.ID)
            End If

            itm.Comments = speakerPosition.Comment
            itm.SpeakerApproves = speakerPosition.Opinion
            items.Add(itm)
        Next

        newSignupItem.Items = items.ToArray()

        ' The single-topic comment replaces the general comment only when no item was sent and the
        ' panel was the one shown.
        If items.Count = 0 AndAlso pnlSingleTopicComment.Visible Then
            newSignupItem.Comment = Me.txtSingleTopicComment.Text
        End If

        ' ClearAll and the switch to the Message page run whatever the result, so the reply's
        ' Message is the only feedback shown.
        Dim result = mKioskPresentationService.SignupToSpeak(newSignupItem)
        Me.lblSignupMessage.Text = result.Message

        ClearAll()

        SetPage(KioskPage.Message)
    End Sub

    Private Sub txtSearchItems_TextChanged(sender As Object, e As EventArgs) Handles txtSearchItems.TextChanged
        Me.CheckReset = True
        ApplyTextFilter()
        cmdClearFilter.Enabled = Not String.IsNullOrEmpty(txtSearchItems.Text.Trim())
    End Sub

    ''' <summary>
    ''' Rows pass if the Title contains the search text or Selected is True, because of the Or
    ''' operator. Checked rows therefore stay visible under any search. Filters are cleared first so
    ''' conditions don't pile up across keystrokes. An empty grid is left untouched.
    ''' </summary>
    Private Sub ApplyTextFilter()
        If gridItemSelection.Rows.Count > 0 Then

            Dim rcTitle = New FilterCondition(FilterComparisionOperator.Contains, txtSearchItems.Text)

            Dim rcItems = New FilterCondition(FilterComparisionOperator.Equals, True)

            gridItemSelection.BeginUpdate()
            gridItemSelection.Rows.ColumnFilters.LogicalOperator = FilterLogicalOperator.Or

            gridItemSelection.Rows.ColumnFilters.ClearAllFilters()

            gridItemSelection.Rows.ColumnFilters("Title").FilterConditions.Add(rcTitle)
            gridItemSelection.Rows.ColumnFilters("Selected").FilterConditions.Add(rcItems)
            gridItemSelection.EndUpdate()

            ' The count covers only selected rows that are not filtered out.
            lblNumItemsSelected.Text = String.Format("Topics selected: {0}", mSelectedItemRows.Where(Function(r) Not r.IsFilteredOut).Count())

        End If
    End Sub

    ''' <summary>
    ''' Shared by both meeting grids. The False argument is the descending flag, so meetings sort by
    ''' MeetingDate in ascending order.
    ''' </summary>
    Private Sub gridUpcomingMeetings_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles gridUpcomingMeetings.InitializeLayout, gridUpcomingLiveMeetings.InitializeLayout

        SetGridPresets(e.Layout.Grid, False, 20)
        LayoutStandardGrid(e.Layout.Grid, "Title")

        e.Layout.Grid.DisplayLayout.Bands(0).SortedColumns.Add("MeetingDate", False)

        ResizeMeetingGrids()

    End Sub

    ''' <summary>
    ''' The fetch runs only when the clicked meeting differs from the current one. Clicking the same
    ''' meeting again still clears the form and reopens the Signup page without refetching.
    ''' </summary>
    Private Sub gridUpcomingMeetings_ClickCell(sender As Object, e As ClickCellEventArgs) Handles gridUpcomingMeetings.ClickCell, gridUpcomingLiveMeetings.ClickCell

        Dim selectedMeeting = CType(e.Cell.Row.ListObject, MeetingsDisplayModel)

        If mKioskPresentationService.CurrentMeeting Is Nothing OrElse mKioskPresentationService.CurrentMeeting.Id <> selectedMeeting.Id Then

            mKioskPresentationService.CurrentMeeting = selectedMeeting

            ' Both ways forward are disabled before the fetch is started, gated by mRequestGate.
            Me.cmdNext_Signup.Enabled = False
            Me.cmdSignup_NoItems.Enabled = False

            Me.FetchSignupItemsAsync(Of Integer?, SpeakerSignupInfoModel())(AddressOf FetchSignupItemsSync, AddressOf OnSignupItemsReceived, mRequestGate, mKioskPresentationService.CurrentMeeting.Id, True)

        End If

        lblSignupMeetingTitle.Text = selectedMeeting.Title
        ClearAll()

        RefreshAgencyInfo()
        SetPage(KioskPage.Signup)
        CenterControls()

    End Sub

    ''' <summary>
    ''' Shows the checkbox image column, fixed at 40 px, beside the item title.
    ''' </summary>
    Private Sub gridItemSelection_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles gridItemSelection.InitializeLayout

        SetGridPresets(e.Layout.Grid, False, 20)
        LayoutStandardGrid(e.Layout.Grid, "SelectedImage", "Title")

        InfragisticsUtil.SetUltraGridColumn(Me.gridItemSelection, "SelectedImage", False, "SelectedImage", 40, -1, 0, 0).Width = 40
        InfragisticsUtil.SetUltraGridColumn(Me.gridItemSelection, "Title", False, "Item Title", 0, -1, 0, 0)
    End Sub

    ''' <summary>
    ''' Membership in mSelectedItemRows and the Selected cell are flipped together. They stay
    ''' consistent only while every change goes through this handler or ClearItemSelection.
    ''' </summary>
    Private Sub gridItemSelection_ClickCell(sender As Object, e As ClickCellEventArgs) Handles gridItemSelection.ClickCell
        CheckReset = True

        Dim row As UltraGridRow = e.Cell.Row

        If mSelectedItemRows.Contains(row) Then
            mSelectedItemRows.Remove(row)
        Else
            mSelectedItemRows.Add(row)
        End If

        ToggleItemSelected(Not row.Cells("Selected").Value, row)

        cmdClearSelection.Enabled = mSelectedItemRows.Count > 0

        lblNumItemsSelected.Text = String.Format("Topics selected: {0}", mSelectedItemRows.Where(Function(r) Not r.IsFilteredOut).Count())
    End Sub


    ''' <summary>
    ''' Band 0 is the agenda item and shows only its description. Band 1 is the speaker-position row
    ''' with Approve and Disapprove image cells and an editable comment. ExpandAll keeps every
    ''' position row visible without expansion indicators.
    ''' </summary>
    Private Sub gridSpeakerPositionAndComments_InitializeLayout(sender As Object, e As InitializeLayoutEventArgs) Handles gridSpeakerPositionAndComments.InitializeLayout

        SetGridPresets(e.Layout.Grid, False, 20)

        e.Layout.Override.RowSizing = RowSizing.AutoFree
        e.Layout.Rows.ExpandAll(True)
        e.Layout.InterBandSpacing = 0

        e.Layout.Override.BorderStyleCell = UIElementBorderStyle.None
        e.Layout.Override.BorderStyleRow = UIElementBorderStyle.None
        e.Layout.Override.SelectTypeRow = SelectType.None

        Dim agendaBand = e.Layout.Bands(0)
        For Each col As UltraGridColumn In agendaBand.Columns
            If col.Key <> "ItemDescription" Then
                col.Hidden = True
            End If
        Next
        agendaBand.Columns("ItemDescription").CellMultiLine = DefaultableBoolean.True

        Dim speakerPositionBand = e.Layout.Bands(1)
        speakerPositionBand.Override.BorderStyleRow = UIElementBorderStyle.None

        ' Hidden here but read by the click handler, which uses them to track and allow the
        ' position.
        speakerPositionBand.Columns("Opinion").Hidden = True
        speakerPositionBand.Columns("CanHavePosition").Hidden = True

        speakerPositionBand.Columns("Approve").Width = 80
        speakerPositionBand.Columns("Disapprove").Width = 100

        Dim comment = speakerPositionBand.Columns("Comment")
        ' SetGridPresets disabled every column, so Comment must be re-enabled after it for typing
        ' to work.
        comment.CellActivation = Activation.AllowEdit
        comment.CellAppearance.TextVAlign = VAlign.Middle
        comment.CellAppearance.FontData.SizeInPoints = 20



    End Sub

    ''' <summary>
    ''' A click on an item row moves focus to its comment and starts editing. Clicks inside the
    ''' position band fall through to the column cases below.
    ''' </summary>
    Private Sub gridSpeakerPositionAndComments_ClickCell(sender As Object, e As ClickCellEventArgs) Handles gridSpeakerPositionAndComments.ClickCell
        Me.CheckReset = True
        If e.Cell.Band.Key <> "SpeakerPosition" Then
            gridSpeakerPositionAndComments.ActiveCell = e.Cell.Row.ChildBands.FirstRow.Cells("Comment")
            Me.gridSpeakerPositionAndComments.PerformAction(UltraGridAction.EnterEditMode, False, False)
            Exit Sub
        End If

        Select Case e.Cell.Column.Key
            Case "Comment"

            Case "Approve", "Disapprove"
                ' Items that can't carry a position send approve and disapprove taps to the
                ' comment instead.
                If Not DirectCast(e.Cell.Row.Cells("CanHavePosition").Value, Boolean) Then
                    gridSpeakerPositionAndComments.ActiveCell = e.Cell.Row.Cells("Comment")
                    Me.gridSpeakerPositionAndComments.PerformAction(UltraGridAction.EnterEditMode, False, False)
                    Exit Sub
                End If

                ' Opinion is three-state, and cmdSignUp_Click sends it as SpeakerApproves. Approve
                ' on Nothing or False sets True; Approve on True resets it to Nothing. Disapprove
                ' on Nothing or True sets False; Disapprove on False resets it to Nothing.
                ' Choosing one side sets the other side's image to neutral.
                Dim isDisapprove As Boolean? = CType(e.Cell.Row.Cells("Opinion").Value, Boolean?)

                Dim otherCell As UltraGridCell = e.Cell.Row.Cells(If(e.Cell.Column.Key = "Approve", "Disapprove", "Approve"))

                If e.Cell.Column.Key = "Approve" Then
                    If isDisapprove Is Nothing OrElse isDisapprove = False Then
                        e.Cell.Value = mApproveImage_Selected
                        otherCell.Value = mDisapproveImage_Neutral
                        isDisapprove = True
                    Else
                        e.Cell.Value = mApproveImage_Neutral
                        isDisapprove = Nothing
                    End If
                ElseIf e.Cell.Column.Key = "Disapprove" Then
                    If isDisapprove Is Nothing OrElse isDisapprove = True Then
                        e.Cell.Value = mDisapproveImage_Selected
                        otherCell.Value = mApproveImage_Neutral
                        isDisapprove = False
                    Else
                        e.Cell.Value = mDisapproveImage_Neutral
                        isDisapprove = Nothing
                    End If
                End If

                e.Cell.Row.Cells("Opinion").Value = isDisapprove

        End Select

    End Sub

    ''' <summary>
    ''' Runs on each keystroke, so the comment field's display follows the text as it is typed.
    ''' </summary>
    Private Sub gridSpeakerPositionAndComments_CellChange(sender As Object, e As CellEventArgs) Handles gridSpeakerPositionAndComments.CellChange
        RefreshCommentField(e.Cell)
    End Sub


#End Region


    ''' <summary>
    ''' Disables every cell in every band and hides expansion indicators. Callers must re-enable any
    ''' editable column after calling this.
    ''' </summary>
    Private Sub SetGridPresets(ByVal grid As UltraGrid, ByVal showColHeaders As Boolean, ByVal fontSize As Integer)
        For Each band As UltraGridBand In grid.DisplayLayout.Bands
            For Each col As UltraGridColumn In band.Columns
                col.CellAppearance.FontData.SizeInPoints = fontSize
                col.CellActivation = Activation.Disabled
                col.Header.Appearance.FontData.SizeInPoints = fontSize
            Next

            band.Indentation = 0
            band.Override.ExpansionIndicator = ShowExpansionIndicator.Never
            band.ColHeadersVisible = showColHeaders
        Next

        grid.DisplayLayout.ScrollBounds = ScrollBounds.ScrollToLastItem
        grid.DisplayLayout.Appearance.BackColor = Color.White

        grid.DisplayLayout.RowConnectorStyle = RowConnectorStyle.None
        grid.DisplayLayout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
    End Sub


    Private Sub LayoutStandardGrid(grid As UltraGrid, ParamArray columns As String())

        'make a given grid show only the given columns with dynamic row heights, and set up alternating row color
        'just to keep things a bit more sane and consistent

        'hide all but the visible columns sent in
        MTCUtil.InfragisticsUtil.HideAllExcept(grid, columns)

        'add some default formatting
        grid.DisplayLayout.Override.DefaultRowHeight = 65
        grid.DisplayLayout.Override.RowSizing = RowSizing.AutoFixed
        grid.DisplayLayout.Override.RowAlternateAppearance.BackColor = ColorTranslator.FromHtml(ALTER_GRID_COLOR)

        grid.DisplayLayout.Override.BorderStyleCell = UIElementBorderStyle.None
        grid.DisplayLayout.Override.BorderStyleRow = UIElementBorderStyle.None

        ' Band 0 must have a Title column; both callers include it in the visible columns.
        grid.DisplayLayout.Bands(0).Columns("Title").CellMultiLine = DefaultableBoolean.True
        grid.DisplayLayout.Override.SelectTypeRow = SelectType.None


    End Sub

#Region "Scroll and Pan Grids"

    ''' <summary>
    ''' Scrolling counts as activity in mLastMeetingFetchTime, the same as panning the meetings
    ''' grid.
    ''' </summary>
    Private Sub gridUpcomingMeetings_AfterRowRegionScroll(sender As Object, e As RowScrollRegionEventArgs) Handles gridUpcomingMeetings.AfterRowRegionScroll
        mLastMeetingFetchTime = DateTime.Now
    End Sub


    Private Sub MeetingsBegin(sender As Object, args As Windows7.Multitouch.GestureEventArgs) Handles mMeetingsGestureHandler.PanBegin
        mLastMeetingFetchTime = DateTime.Now
        InitPan(gridUpcomingMeetings)
    End Sub

    Private Sub MeetingsPan(sender As Object, args As Windows7.Multitouch.GestureEventArgs) Handles mMeetingsGestureHandler.Pan
        mLastMeetingFetchTime = DateTime.Now
        PanGrid(gridUpcomingMeetings, args)
    End Sub

    Private Sub ItemSelectionPanBegin(sender As Object, args As Windows7.Multitouch.GestureEventArgs) Handles mItemSelectGestureHandler.PanBegin
        InitPan(gridItemSelection)
    End Sub

    Private Sub ItemSelectionPan(sender As Object, args As Windows7.Multitouch.GestureEventArgs) Handles mItemSelectGestureHandler.Pan
        PanGrid(gridItemSelection, args)
    End Sub

    ''' <summary>
    ''' Each item takes two scroll positions, its row and its comment child. The walk goes up from
    ''' the last item until the summed heights fill the grid. Example: 5 items with 65 px rows and
    ''' children in a 300 px grid stop at r = 1, so the maximum is Min(9, 5) = 5.
    ''' </summary>
    Private Sub PositionAndCommentsPanBegin(sender As Object, args As Windows7.Multitouch.GestureEventArgs) Handles mPositionGestureHandler.PanBegin
        mScrollBegin = gridSpeakerPositionAndComments.ActiveRowScrollRegion.ScrollPosition

        Dim i = 0
        Dim r = gridSpeakerPositionAndComments.Rows.Count - 1
        Do While i <= Me.gridSpeakerPositionAndComments.Height AndAlso r >= 0
            i += gridSpeakerPositionAndComments.Rows(r).Height
            i += gridSpeakerPositionAndComments.Rows(r).GetChild(ChildRow.First).Height
            r -= 1
        Loop
        mMaxScrollPosition = Math.Min((gridSpeakerPositionAndComments.Rows.Count * 2) - 1, (r + 1) * 2 + 1)
    End Sub


    Private Sub PositionAndCommentsPan(sender As Object, args As Windows7.Multitouch.GestureEventArgs) Handles mPositionGestureHandler.Pan
        PanGrid(gridSpeakerPositionAndComments, args)
    End Sub

    ''' <summary>
    ''' Records the starting scroll position and the furthest position that still fills the grid.
    ''' Example: 10 rows of 65 px in a 200 px grid stop the walk at r = 5, so the maximum is Min(9,
    ''' 7) = 7.
    ''' </summary>
    Private Sub InitPan(grid As UltraGrid)
        mScrollBegin = grid.ActiveRowScrollRegion.ScrollPosition

        Dim i = 0
        Dim r = grid.Rows.Count - 1
        Do While i <= grid.Height AndAlso r >= 0
            i += grid.Rows(r).Height
            r -= 1
        Loop
        mMaxScrollPosition = Math.Min(grid.Rows.Count - 1, r + 2)
    End Sub

    Private Sub PanGrid(grid As UltraGrid, args As Windows7.Multitouch.GestureEventArgs)
        ' Each pan step also counts as activity for the reset checks.
        Me.CheckReset = True
        Me.mLiveMeetingResetTimeStart = Date.Now
        Dim region = grid.ActiveRowScrollRegion
        ' Drag distance converted to whole rows using the first row's height; a grid with no
        ' rows has nothing to scroll. Example: a 130 px drag down with 65 px rows gives delta 2,
        ' scrolling back two rows.
        If grid.DisplayLayout.Rows.Count = 0 Then Return
        Dim delta = CInt((args.Location.Y - args.LastBeginEvent.Location.Y) / grid.DisplayLayout.Rows(0).Height)
        Dim newPos = mScrollBegin - delta
        ' The new position is clamped to 0 through mMaxScrollPosition from the last pan begin, so
        ' panning never scrolls past the top or beyond the point where the last rows fill the
        ' grid.
        newPos = Math.Max(0, newPos)
        newPos = Math.Min(mMaxScrollPosition, newPos)
        region.ScrollPosition = newPos
    End Sub

#End Region

#Region "IUIElementDrawFilter"

    ''' <summary>
    ''' Returning True tells Infragistics the element was drawn. Its default drawing is skipped for
    ''' the filtered phase, so no focus rectangles appear on controls that use this form as their
    ''' draw filter.
    ''' </summary>
    Function DrawElement(ByVal drawPhase As Infragistics.Win.DrawPhase, ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Boolean Implements Infragistics.Win.IUIElementDrawFilter.DrawElement
        Return True
    End Function


    ''' <summary>
    ''' Only the focus-drawing phase is filtered; every other phase draws normally.
    ''' </summary>
    Function GetPhasesToFilter(ByRef drawParams As Infragistics.Win.UIElementDrawParams) As Infragistics.Win.DrawPhase Implements Infragistics.Win.IUIElementDrawFilter.GetPhasesToFilter
        Return Infragistics.Win.DrawPhase.BeforeDrawFocus
    End Function

#End Region

End Class
