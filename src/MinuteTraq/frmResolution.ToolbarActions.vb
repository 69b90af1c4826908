' Drives the resolution form's state from the loaded record and the current user. It shows or
' enables the workflow toolbar tools and picks a default action for the ResolutionAction popup. It
' decides whether the form is read-only and pushes that state down the control tree by reflection.
' It also lines up header fields, grids and their links against one computed width, sets the
' caption, and fills the user-lookup combos from cached tables. RefreshReadOnly must set
' [ReadOnly] before it calls RefreshToolbar and MarkReadOnly, and OnLoad runs the base load before
' OneTimeLoad. With Option Compare Text, string comparisons here such as tagAction <>
' "ResolutionAddComment" ignore case.
Option Compare Text

Imports M2Common
Imports M2Common.Util
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.MTCUtil.InfragisticsUtil
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports ResolutionApprovalStatus = M2Common.ResolutionApprovalStatus
Imports UserType = M2Common.UserType

Partial Public Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region "Toolbar Actions"

    Private Sub RefreshToolbarActions()

        ' A record counts as new when none is loaded or its row has been added but not yet saved,
        ' so most tools below are disabled for it.
        Dim isNew As Boolean = moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Added
        ' ptDept is found only when the current user belongs to the department chosen in the
        ' combo, and that membership is what isPreparer means in this method.
        Dim ptDept As UserDepartmentRow = M2Common.Main.Master.CurrentUserDepartment(cboDepartmentID.SelectedValueLong)
        Dim isPreparer As Boolean = ptDept IsNot Nothing
        Dim approval As ResolutionApprovalRow = Me.MyApproval

        ' On Error Resume Next makes any failing line, such as a missing tool key, skip to the
        ' next one, so EndUpdate is still reached.
        On Error Resume Next
        '5.11.2 (6778)
        With tbForm
            .BeginUpdate()

            ' Submit is visible for new or not-yet-submitted records but enabled only for saved,
            ' unsubmitted ones with a preparer user; a new record shows Submit greyed out.
            .Tools("ResolutionSubmit").SharedProps.Visible = (isNew OrElse miOriginalStatus < ResolutionStatus.Submitted)
            .Tools("ResolutionSubmit").SharedProps.Enabled = If(isNew OrElse miOriginalStatus >= ResolutionStatus.Submitted, False, isPreparer)

            ' Reset is the mirror of Submit's visibility; it is enabled for submitted records
            ' still before Final, or in Hold or InformationOnly, and only for a preparer.
            .Tools("ResolutionReset").SharedProps.Visible = Not (isNew OrElse miOriginalStatus < ResolutionStatus.Submitted)
            .Tools("ResolutionReset").SharedProps.Enabled = If(isNew OrElse miOriginalStatus < ResolutionStatus.Submitted OrElse Not (miOriginalStatus < ResolutionStatus.Final Or miOriginalStatus = ResolutionStatus.Hold Or miOriginalStatus = ResolutionStatus.InformationOnly), False, isPreparer)

            .Tools("ResolutionChangeFileType").SharedProps.Visible = Not isNew AndAlso miOriginalStatus < ResolutionStatus.Final
            .Tools("ResolutionChangeFileType").SharedProps.Enabled = Not isNew AndAlso miOriginalStatus < ResolutionStatus.Final

            .Tools("ResolutionChangePreparer").SharedProps.Enabled = isNew OrElse miOriginalStatus = ResolutionStatus.Draft

            ' Abandon and Complete share one rule: the form can save, the record is saved and not
            ' yet Final, and the user is a preparer in the department or a clerk.
            .Tools("ResolutionAbandon").SharedProps.Enabled = CanSave AndAlso Not isNew AndAlso miOriginalStatus < ResolutionStatus.Final AndAlso (isPreparer Or M2Common.Main.Master.CurrentUser.Clerk)
            .Tools("ResolutionComplete").SharedProps.Enabled = CanSave AndAlso Not isNew AndAlso miOriginalStatus < ResolutionStatus.Final AndAlso (isPreparer Or M2Common.Main.Master.CurrentUser.Clerk)

            .Tools("ResolutionSaveAsRevision").SharedProps.Enabled = Not isNew AndAlso CanSave

            ' Delete is allowed only for a preparer, on a saved record that is unsubmitted, on
            ' Hold, or InformationOnly.
            .Tools("ResolutionDelete").SharedProps.Enabled = If(CanSave AndAlso Not isNew AndAlso (miOriginalStatus < ResolutionStatus.Submitted OrElse miOriginalStatus = ResolutionStatus.Hold OrElse miOriginalStatus = ResolutionStatus.InformationOnly) AndAlso isPreparer, True, False)

            ' AndAlso short-circuits, so CanUpdateStatus is never called with a new or missing
            ' record.
            .Tools("ResolutionApprove").SharedProps.Enabled = Not isNew AndAlso M2Common.Main.Master.CurrentUser.CanUpdateStatus(moRecord, ResolutionApprovalStatus.Approved)
            .Tools("ResolutionReject").SharedProps.Enabled = Not isNew AndAlso M2Common.Main.Master.CurrentUser.CanUpdateStatus(moRecord, ResolutionApprovalStatus.Rejected)

            .Tools("ResolutionApprove").SharedProps.Visible = True
            .Tools("ResolutionReject").SharedProps.Visible = True

            ' Determine the most important action to display in the drop down button.
            Dim tagAction As String
            ' The first enabled tool in this priority order becomes the button's default; for a
            ' submitted record the user may approve, Submit is disabled, so Approve is chosen.
            If .Tools("ResolutionSubmit").EnabledResolved Then
                tagAction = "ResolutionSubmit"
            ElseIf .Tools("ResolutionApprove").EnabledResolved Then
                tagAction = "ResolutionApprove"
            ElseIf .Tools("ResolutionAbandon").EnabledResolved Then
                tagAction = "ResolutionAbandon"
            ElseIf .Tools("ResolutionComplete").EnabledResolved Then
                tagAction = "ResolutionComplete"
            ElseIf .Tools("ResolutionAddComment").EnabledResolved Then
                tagAction = "ResolutionAddComment"
            ElseIf .Tools("EditDuplicate").EnabledResolved Then
                tagAction = "EditDuplicate"
            Else
                ' When nothing in the chain is enabled, AddComment is still used as the default.
                tagAction = "ResolutionAddComment"
            End If
            ' The popup copies the chosen tool's caption and small image, and its Tag keeps the
            ' chosen tool key.
            Dim be As PopupMenuTool = .Tools("ResolutionAction")
            be.Tag = tagAction
            be.SharedProps.Caption = .Tools(tagAction).SharedProps.Caption
            be.SharedProps.AppearancesSmall.Appearance.Image = .Tools(tagAction).SharedProps.AppearancesSmall.Appearance.Image
            ' AddComment is hidden from the tool list only while it is itself the button's
            ' default.
            .Tools("ResolutionAddComment").SharedProps.Visible = (tagAction <> "ResolutionAddComment")

            .EndUpdate()
        End With

    End Sub

#End Region

    ''' <summary>
    ''' Checks run in order and the first match decides [ReadOnly]; the toolbar and all child
    ''' controls are then refreshed to match.
    ''' </summary>
    Private Sub RefreshReadOnly()

        '5.6.2 (946)
        Dim isMine As Boolean = (M2Common.Main.Master.CurrentUser.UserID = moRecord.PreparerUserID)
        Dim isIgnorant As Boolean = (M2Common.Main.Master.CurrentUser.UserID = Util.Ne(moRecord.Item("InitiatorUserID"), 0))
        Dim isPreparer As Boolean = M2Common.Main.Master.CurrentUserIsPreparer(Util.Ne(moRecord.Item("DepartmentID"), 0))

        ' Or does not short-circuit, so every condition here is evaluated; any revision step, a
        ' lock by another user, or a clerk lock without clerk edit rights makes the form
        ' read-only.
        If miRevisionStep > 0 Or IsLockedByOther Or (IsClerkLocked AndAlso Not CanEditClerk) Then
            [ReadOnly] = True
            '5.8.6 (4225) Prevent reviewers from letting the Worfklow Limit Editable Flag have an effect
            'to set preparers to ReadOnly = true because their decision is going to come off the worksheet
            'and not legistar.
        ElseIf Not (isMine OrElse isIgnorant OrElse isPreparer OrElse M2Common.Main.Master.CurrentUserIsClerkInRouting(moRecord)) AndAlso Main.Data.AgencySettings.WorkflowLimitEditingToCurrentStage AndAlso Not M2Common.Main.Master.CurrentUser.CanUpdateStatus(moRecord, ResolutionApprovalStatus.Rejected) Then
            ' Users with no tie to the record (not preparer, initiator, department preparer or
            ' routing clerk) are locked out when the agency limits editing to the current stage,
            ' unless they may reject it.
            [ReadOnly] = True
        ElseIf ServerRecord Is Nothing Then
            ' With no server copy of the record, nothing restricts editing.
            [ReadOnly] = False
        ElseIf M2Common.Main.Master.CurrentUserIsPreparer(ServerRecord.MeetingGroupID) Then
            [ReadOnly] = False
        ElseIf M2Common.Main.Master.CurrentUserIsClerkInRouting(ServerRecord) Then
            ' A clerk in the routing may edit only when CanEditClerk allows it.
            [ReadOnly] = Not CanEditClerk
        Else
            [ReadOnly] = False
        End If

        ' Errors from the toolbar refresh or the cascade are swallowed, so [ReadOnly] keeps its
        ' new value even if the controls are not fully updated.
        Try
            RefreshToolbar(False)
            MarkReadOnly(Me, [ReadOnly])
        Catch ex As Exception
        End Try

    End Sub

    '<CodeImprovementFollow>3/28/2011: copied from frmRoutingType .MarkReadOnly.  
    ''' <summary>
    ''' Cascades ReadOnly appearance to applicable child controls.
    ''' </summary>
    ''' <param name="oControl">The control to cascade the ReadOnly value.</param>
    ''' <param name="ReadOnly">The status to set it to.</param>
    ''' <history>
    ''' 4.1.5 (2669) Moved code here from 100+ places in fill</history>
    Public Sub MarkReadOnly(ByVal oControl As Control, ByVal [ReadOnly] As Boolean)

        ' Each control is handled once and then its children by recursion, so one call on the form
        ' covers the whole tree.
        Dim oType As System.Type, sName As String, bValue As Boolean
        Dim pi As System.Reflection.PropertyInfo

        ' Guards the recursive calls as well as the first one.
        If oControl Is Nothing Then Return

        ' When locking, the approval grid is left as it is (children included) if the record is
        ' still the original revision, not locked by another user and not super-locked.
        If oControl Is Me.gridResolutionApproval AndAlso [ReadOnly] Then
            'not locked and cannot edit "past" routing steps
            If moRecord.RevisionNum = moOriginal.RevisionNum AndAlso Not IsLockedByOther AndAlso Not moRecord.SuperLocked Then Return
        End If

        'Preserve a WORD button if it is accessible
        If oControl.GetType Is GetType(MinuteTraq.GarnoDor.Controls.FragmentEditor) Then
            ' The exact-type test matches FragmentEditor only, not subclasses; its Word button
            ' stays usable while read-only unless another user holds the lock.
            CType(oControl, MinuteTraq.GarnoDor.Controls.FragmentEditor).EnableWordButtonWhenReadOnly = Not IsLockedByOther
        End If
        ' The attachment grid and all its children are skipped entirely.
        If oControl IsNot Me.gridAttachment Then

            oType = oControl.GetType

            ' Label and UltraLabel are skipped together with their children.
            If Not IsInCSV("Label,UltraLabel", oType.Name) Then
                'Structural Label is Fully Ignored
                sName = "ReadOnly"
                bValue = [ReadOnly]
                ' These types have no usable ReadOnly, so Enabled gets the inverse; a CheckBox on
                ' a read-only form ends up with Enabled = False.
                If IsInCSV("LinkLabel,CheckBox,Grid", oType.Name) Then
                    sName = "Enabled"
                    bValue = Not bValue
                End If

                ' The lookup asks for a Boolean property of that name; a control without one is
                ' left alone, but its children are still visited.
                pi = oControl.GetType.GetProperty(sName, GetType(Boolean))
                ' The property is written only when its current value differs.
                If Not pi Is Nothing AndAlso pi.CanRead AndAlso pi.CanWrite AndAlso CType(pi.GetValue(oControl, Nothing), Boolean) <> bValue Then
                    pi.SetValue(oControl, bValue, Nothing)
                End If
                ' Children get the same [ReadOnly] value as their parent.
                If oControl.HasChildren Then
                    For Each c As Control In oControl.Controls
                        MarkReadOnly(c, [ReadOnly])
                    Next
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gives the same width that RefreshFormWidths computes: body right margin plus the body
    ''' border's left and right padding, or 540 when autosizing is off.
    ''' </summary>
    Private Function GetFormWidth() As Integer

        If App.ResolutionAutosizeFormWidth Then
            Return Me.fragBody.RightMargin + Me.pnlBodyBorder.DockPadding.Left + Me.pnlBodyBorder.DockPadding.Right
        Else
            Return 540
        End If

    End Function

    Private Sub RefreshFormWidths()

        ' Despite its prefix this is a local, and every width and position below is derived from
        ' it.
        Dim miWindowWidth As Integer

        If App.ResolutionAutosizeFormWidth Then
            '5.11.1 (6556)
            Me.fragBody.RightMargin = InchesToPixels(8.5 - M2Common.Main.Master.AgencySettings.DefaultMargins * 2, StandardUtil.GetDpiX())
            Me.fragDiscussion.RightMargin = Me.fragBody.RightMargin
            Me.fragComments.RightMargin = Me.fragBody.RightMargin

            With Me.pnlBodyBorder
                miWindowWidth = Me.fragBody.RightMargin + .DockPadding.Left + .DockPadding.Right
            End With
        Else
            'Set to a default WIDTH
            Me.fragBody.RightMargin = 0
            Me.fragDiscussion.RightMargin = 0
            Me.fragComments.RightMargin = 0
            miWindowWidth = 540
        End If

        'Right-align ID
        Me.lblResolutionID.Left = miWindowWidth - Me.lblResolutionID.Width

        'Make room a Heading
        Me.lblHeading.Width = Me.lblResolutionID.Left

        'Shorten Revision Info
        Me.lblRevisionInfo.Width = miWindowWidth - Me.lblRevisionInfo.Left

        'Adjust Header Fields
        Me.pnlHeaderFields.Width = miWindowWidth
        '5.11.1 (6575) -14
        Me.cboMeetingID.Width = miWindowWidth - Me.cboMeetingID.Left - 14
        ' The 14-pixel deduction keeps these fields 14 pixels short of the right edge.
        Me.cboResolutionCategoryID.Width = miWindowWidth - Me.cboResolutionCategoryID.Left - 14
        Me.txtFunctions.Width = miWindowWidth - Me.txtFunctions.Left - 14

        'Adjust Warnings
        Me.pnlWarningsShading.Width = miWindowWidth

        'Adjust Grids to Max Size
        Me.gridResolutionApproval.Width = miWindowWidth
        ' All grids take the full width so their add links can be right-aligned to them below.
        Me.gridLink.Width = miWindowWidth
        Me.gridAttachment.Width = miWindowWidth
        Me.gridResolutionRecipient.Width = miWindowWidth
        Me.txtFinImpDescription.Width = miWindowWidth
        Me.gridResolutionBudgetLine.Width = miWindowWidth

        'Adjust Body
        Me.txtTitle.Width = miWindowWidth
        Me.pnlDiscussionBorder.Width = miWindowWidth
        Me.pnlCommentsBorder.Width = miWindowWidth
        Me.pnlBodyBorder.Width = miWindowWidth

        'User Fields
        Me.pnlUserFields.Width = miWindowWidth

        'Refresh Custom Fields
        LayoutCustomFields()

        'Update AutoScrollMinSize on InnerPanel
        Me.frmResolution_Fill_Panel.AutoScrollMinSize = New Size(miWindowWidth + Me.pnlBody.DockPadding.Left + Me.pnlBody.DockPadding.Right, 0)

        'Position Add Link
        Me.lnkResolutionApprovalAdd.Left = Me.gridResolutionApproval.Left + Me.gridResolutionApproval.Width - Me.lnkResolutionApprovalAdd.Width
        ' Both workflow view links take the same position, 28 pixels left of the Add link, using
        ' the normal-view link's width.
        Me.lnkWorkflowEditView.Left = Me.lnkResolutionApprovalAdd.Left - Me.lnkWorkflowNormalView.Width - 28
        Me.lnkWorkflowNormalView.Left = Me.lnkResolutionApprovalAdd.Left - Me.lnkWorkflowNormalView.Width - 28
        ' Sync Routing sits 28 pixels further left of the workflow view links.
        Me.lnkSynchRouting.Left = Me.lnkWorkflowNormalView.Left - Me.lnkSynchRouting.Width - 28
        ' The attachment links chain leftward from the grid's right edge: Add Note, then Add File
        ' 12 pixels to its left, then Sync Attachments 8 pixels further left.
        Me.lnkAttachmentAddNote.Left = Me.gridAttachment.Left + Me.gridAttachment.Width - Me.lnkAttachmentAddNote.Width
        Me.lnkAttachmentAddFile.Left = Me.lnkAttachmentAddNote.Left - Me.lnkAttachmentAddFile.Width - 12
        Me.lnkSelectRecipients.Left = Me.gridResolutionRecipient.Left + Me.gridResolutionRecipient.Width - Me.lnkSelectRecipients.Width
        ' The budget total label sits 12 pixels left of its Add link, which is right-aligned to
        ' the budget grid.
        Me.lnkResolutionBudgetLineAdd.Left = Me.gridResolutionBudgetLine.Left + Me.gridResolutionBudgetLine.Width - Me.lnkResolutionBudgetLineAdd.Width
        Me.lblResolutionBudgetLineTotal.Left = Me.lnkResolutionBudgetLineAdd.Left - Me.lblResolutionBudgetLineTotal.Width - 12
        Me.lnkResLinkAdd.Left = Me.gridLink.Left + Me.gridLink.Width - Me.lnkResLinkAdd.Width

        'Left Address Sync Attachments
        Me.lnkSyncAttachments.Left = Me.lnkAttachmentAddFile.Left - Me.lnkSyncAttachments.Width - 8
        'Top Address Sync Attachments
        Me.lnkSyncAttachments.Top = Me.lnkAttachmentAddFile.Top

    End Sub

    Private Sub RefreshWindowCaption()

        ' An untitled record is captioned with "New " and the file type, e.g. "New " & msFileType.
        If txtShortTitle.IsEmpty Then
            Me.Text = "New " & msFileType
        Else
            Me.Text = txtShortTitle.Text
        End If

    End Sub

    Private Sub MeetingGroupChanged(ByVal NewMeetingGroupID As Integer)

        ' Only forwards the value to the MeetingGroupID property.
        MeetingGroupID = NewMeetingGroupID

    End Sub

    ' 3.1.8e
    Private Sub RefreshUserLookups()
        ' sAdditional is shared by the user and department blocks, so each block sets it before
        ' use.
        Dim sAdditional As String = String.Empty, ptType As LegiFileTypeRow

        If moRecord Is Nothing Then Return
        ptType = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(moRecord.LegiFileTypeID)
        ' Without a record or a known file type no combo is filled.
        If ptType Is Nothing Then Return
        ' If the Legislative File Type is not defined, or at least one of the custom user-lookup labels 
        '	is not filled in, then there is no need for a customized list.
        If ptType IsNot Nothing Then
            ' A lookup combo is filled only when the file type names its label; the list holds
            ' that file type's active entries for the matching RefNum, sorted by name.
            If Not ptType.IsUserLookup1LabelNull Then
                TableToValueList(Me.cboUserLookup1, Main.Data.Cache.LegiLookup,
                    "LegiLookupName", "LegiFileTypeID=" & moRecord.LegiFileTypeID & " AND RefNum=1 AND Inactive=0", "LegiLookupName ASC", Nothing, False)
            End If
            If Not ptType.IsUserLookup2LabelNull Then
                TableToValueList(cboUserLookup2, Main.Data.Cache.LegiLookup, _
                    "LegiLookupName", "LegiFileTypeID=" & moRecord.LegiFileTypeID & " AND RefNum=2 AND Inactive=0", "LegiLookupName ASC", Nothing, False)
            End If
            If Not ptType.IsUserLookup3LabelNull Then
                TableToValueList(cboUserLookup3, Main.Data.Cache.LegiLookup, _
                    "LegiLookupName", "LegiFileTypeID=" & moRecord.LegiFileTypeID & " AND RefNum=3 AND Inactive=0", "LegiLookupName ASC", Nothing, False)
            End If
            If Not ptType.IsUserLookup4LabelNull Then
                TableToValueList(cboUserLookup4, Main.Data.Cache.LegiLookup, _
                    "LegiLookupName", "LegiFileTypeID=" & moRecord.LegiFileTypeID & " AND RefNum=4 AND Inactive=0", "LegiLookupName ASC", Nothing, False)
            End If
            ' User lists hold active Normal users plus the user already stored on the record; a
            ' stored value of 42 adds " OR (UserID=42)" so an inactive assignee still appears.
            If Not ptType.IsUserUser1LabelNull Then
                '3.2.9e
                If moRecord.IsUserUser1Null Then
                    sAdditional = String.Empty
                Else
                    sAdditional = " OR (UserID=" & moRecord.UserUser1 & ")"
                End If
                TableToValueList(cboUserUser1, Main.Data.Cache.UserAccount, _
                    "UserName", "(Inactive=False AND UserTypeID=" & UserType.Normal & ")" & sAdditional, Nothing, Nothing, False)
            End If
            If Not ptType.IsUserUser2LabelNull Then
                '3.2.9e
                If moRecord.IsUserUser2Null Then
                    sAdditional = String.Empty
                Else
                    sAdditional = " OR (UserID=" & moRecord.UserUser2 & ")"
                End If

                TableToValueList(cboUserUser2, Main.Data.Cache.UserAccount, _
                    "UserName", "(Inactive=False AND UserTypeID=" & UserType.Normal & ")" & sAdditional, Nothing, Nothing, False)
            End If

            'Load Dept values so that if inactive users are assigned to a department, that deptartment is shown.
            If Not ptType.IsUserDept1LabelNull Then
                'l-332
                If moRecord.IsUserDept1Null Then
                    ' Department lists hold active departments plus the department already stored
                    ' on the record, even if it is inactive.
                    sAdditional = String.Empty
                Else
                    sAdditional = " OR (DepartmentID=" & moRecord.UserDept1 & ")"
                End If

                TableToValueList(cboUserDept1, Main.Data.Cache.Department, _
                    "DepartmentName", "(Inactive=False)" & sAdditional, Nothing, Nothing, False)
            End If
            If Not ptType.IsUserDept2LabelNull Then
                'l-332
                If moRecord.IsUserDept2Null Then
                    sAdditional = String.Empty
                Else
                    sAdditional = " OR (DepartmentID=" & moRecord.UserDept2 & ")"
                End If

                TableToValueList(cboUserDept2, Main.Data.Cache.Department, _
                    "DepartmentName", "(Inactive=False)" & sAdditional, Nothing, Nothing, False)
            End If
        End If

    End Sub

#Region "Designer Events"

    ''' <summary>
    ''' The base load runs before OneTimeLoad, and the finance panel is hidden after both.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        OneTimeLoad()
        'CodeImprovement3.4: Hide obsolete fields
        'ENHS1892: To remove the Resolution Finance tab
        pnlFinImp.Visible = False
        ' The initiator label takes the agency's term for the initiator followed by a colon.
        lblInitiatorUserID.Text = App.Terminology.Initiator & ":"

    End Sub

#End Region

End Class
