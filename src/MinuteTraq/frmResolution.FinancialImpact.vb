' Manages two areas of the resolution form: the record's lock state and its financial impact
' section. Lock actions (manual, automatic and clerk) call Main.Data, then redraw the lock
' picture, tooltip and toolbar buttons through RefreshLockInfo or RefreshLockAndReadOnly. The
' flags mfAutoUnlock and mfAutoLockChecking and the timer timLockInfo tie the automatic lock cycle
' together. The financial impact code shows or hides its panels from the agency's simple-mode
' setting, the file type, the category and the Affects Budget box, and keeps the budget line rows
' in dsMain sized, totalled, numbered and validated. Option Compare Text makes string comparisons
' in this file case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports log4net
Imports LMClassic = LegistarServiceClient.LMClassicServiceClient
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports MinuteTraq.MTCUtil
Imports DBDate = MinuteTraq.MTCUtil.StandardUtil.DBDate

Partial Public Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form

    ''' <summary>
    ''' Builds the lock indicator from two independent sources: the tooltip text comes from IsLocked
    ''' and IsServerModified, while the picture and caption come from ServerStatus, so each must be
    ''' kept in step when either changes.
    ''' </summary>
    Private Sub RefreshLockInfo()
        Dim oImage As Bitmap = Nothing
        Dim sTooltip As String = String.Empty
        Dim sLockInfo As String = String.Empty
        ' The caption stays "Locked" unless the Modified case below replaces it.
        Dim sCaption As String = msFileType & " Locked"
        ' The tooltip icon is a warning by default and becomes an error only when local unsaved
        ' edits meet a server-side modification.
        Dim iIcon As Infragistics.Win.ToolTipImage = Infragistics.Win.ToolTipImage.Warning
        Dim fLocked As Boolean = IsLocked
        Dim fModified As Boolean = IsServerModified
        ' A lock takes precedence over a modification for the text; a locked and modified record
        ' gets the " and modified" suffix instead of the refresh advice.
        If fLocked Then
            sLockInfo = msFileType & " has been " & IIf(mfAutoUnlock, "Auto-", String.Empty) & "Locked" & IIf(fModified, " and modified", String.Empty) & " by a user." & vbCrLf & vbCrLf & "Locked:  " & LockedDate.ToString("M/d/yyyy h:mm tt") & vbCrLf & "User:       " & Main.Data.Cache.Util.GetUserName(LockedUserID, "Unknown") & IIf(mfAutoUnlock, vbCrLf & vbCrLf & msFileType & " will Automatically be Unlocked when closed, or one minute after saving if no more changes are made.", String.Empty)
        ElseIf fModified Then
            sLockInfo = msFileType & " has been Modified by another user and" & vbCrLf & "should be refreshed before editing." & vbCrLf & vbCrLf & "Updated:  " & ServerUpdated.ToString("M/d/yyyy h:mm tt") & vbCrLf & "User:       " & Main.Data.Cache.Util.GetUserName(ServerUpdatedUserID, "Unknown")
        End If

        Select Case ServerStatus
            Case ServerRecordStatus.Locked
                ' An automatic lock gets its own picture, so the user can tell it will be released
                ' without action.
                If mfAutoUnlock Then
                    oImage = My.Resources.lock_new
                Else
                    oImage = My.Resources.lock_information
                End If
            Case ServerRecordStatus.LockedAndModified
                oImage = My.Resources.lock_edit
            Case ServerRecordStatus.Modified
                If moRecord.RowState = DataRowState.Added Then
                    oImage = Nothing
                ElseIf HasChanges Then
                    oImage = My.Resources.disk_blue_warning
                    iIcon = Infragistics.Win.ToolTipImage.Error
                Else
                    oImage = My.Resources.document_edit
                End If
                sCaption = msFileType & " Modified"
        End Select

        picLockInfo.Image = oImage
        ' Any status not handled in the Select Case leaves oImage Nothing, which hides the
        ' indicator.
        picLockInfo.Visible = (Not oImage Is Nothing)
        tipMain.SetUltraToolTip(picLockInfo, New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(sLockInfo, iIcon, sCaption, Infragistics.Win.DefaultableBoolean.Default))

        ' While locked, the button offers Unlock and is enabled from Main.Data.CanUnlock on the
        ' server row; otherwise it offers Lock and needs a saved record plus CanSave.
        With tbForm.Tools("ResolutionLock").SharedProps
            .Caption = IIf(fLocked, "Unlock ", "Lock ") & msFileType
            If fLocked Then
                .Enabled = Main.Data.CanUnlock(ServerRecord)
            Else
                .Enabled = (moRecord.RowState <> DataRowState.Added AndAlso CanSave)
            End If
            If fLocked Then
                .AppearancesSmall.Appearance.Image = My.Resources.lock_open
            Else
                .AppearancesSmall.Appearance.Image = My.Resources.Lock_Document
            End If
        End With

        'Code for ClerkLock for Resolution
        picClerkLock.Visible = IsClerkLocked
        ' The clerk lock tooltip is only set while the record is clerk-locked; otherwise the
        ' picture is hidden, so a stale tooltip is never seen.
        If IsClerkLocked Then

            Dim oClerkLockToolTip As Object
            oClerkLockToolTip = Main.Data.Cache.Util.GetClerkLockToolTip(moRecord)
            tipMain.SetUltraToolTip(picClerkLock, New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(oClerkLockToolTip, Infragistics.Win.ToolTipImage.Error, "Locked by Clerk", Infragistics.Win.DefaultableBoolean.Default))

        End If

        ' The clerk lock button toggles the same way as the lock button, using CanUnlockClerk or
        ' CanLockClerk for its enabled state.
        With tbForm.Tools("ResolutionClerkLock").SharedProps
            .Caption = IIf(IsClerkLocked, "Remove Clerk Lock", "Clerk Lock " & msFileType)
            If IsClerkLocked Then
                .Enabled = CanUnlockClerk
            Else
                .Enabled = CanLockClerk
            End If
            If IsClerkLocked Then
                .AppearancesSmall.Appearance.Image = My.Resources.clerk_unlock
            Else
                .AppearancesSmall.Appearance.Image = My.Resources.clerk_lock
            End If
        End With
    End Sub

    ''' <summary>
    ''' In simple mode the insert prompts for links, attachments, recipient tracking, financial
    ''' impact and approvals are hidden; comments and discussion visibility is always set to True.
    ''' </summary>
    Private Sub frmResolution_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fSimpleMode As Boolean = Main.Data.AgencySettings.ResolutionSimpleMode

        pnlResLinkInsert.Visible = Not fSimpleMode
        pnlAttachmentInsert.Visible = Not fSimpleMode
        pnlRecipientTrackingInsert.Visible = Not fSimpleMode
        pnlFinImpInsert.Visible = Not fSimpleMode
        pnlResolutionApprovalInsert.Visible = Not fSimpleMode
        SetCommentsVisibility(True)
        SetDiscussionVisibility(True)

        ' SetProjectsFunctionsVisible may still show these fields in simple mode when the record
        ' already has project or function rows.
        SetProjectsFunctionsVisible(Not fSimpleMode)
    End Sub

    ''' <summary>
    ''' The requested visibility is overridden to True when dsMain holds any project or function row
    ''' for the current resolution, so existing data is never hidden.
    ''' </summary>
    Private Sub SetProjectsFunctionsVisible(ByVal fVisible As Boolean)
        If Not moRecord Is Nothing AndAlso _
          dsMain.ResolutionProject.Select("ResolutionID=" & moRecord.ResolutionID).Length > 0 Then
            fVisible = True
        End If
        If Not moRecord Is Nothing AndAlso _
          dsMain.ResolutionFunction.Select("ResolutionID=" & moRecord.ResolutionID).Length > 0 Then
            fVisible = True
        End If

        lblFunctions.Visible = fVisible
        lblProjects.Visible = fVisible
        txtFunctions.Visible = fVisible
        txtProjects.Visible = fVisible

        ' iMargin keeps the gap between the dock panel and the fields panel constant; for example
        ' dock 120 and fields 100 give 20, so fields resized to 60 make the dock 80.
        Dim iMargin = pnlHeaderDock.Height - pnlHeaderFields.Height
        If Not fVisible Then
            ' Hiding ends the fields panel 8 pixels above the projects box, clipping that row;
            ' showing ends it 8 pixels below the box.
            pnlHeaderFields.Height = txtProjects.Top - 8
        Else
            pnlHeaderFields.Height = txtProjects.Top + txtProjects.Height + 8
        End If
        pnlHeaderDock.Height = pnlHeaderFields.Height + iMargin
    End Sub

    Private Sub frmResolution_ReadOnlyChanged(ByVal e As System.EventArgs) Handles Me.ReadOnlyChanged
        RefreshReadOnly()
    End Sub

    ''' <summary>
    ''' Returns True when the requested state is reached or already holds, and False on refusal,
    ''' cancel, closing or error; Auto suppresses all prompts and marks the lock for automatic
    ''' release.
    ''' </summary>
    Private Function LockUnlock(ByVal Lock As Boolean, Optional ByVal Auto As Boolean = False) As Boolean
        Dim sProc As String = IIf(Lock, "Lock", "Unlock")
        Try
            If Lock Then
                ' Already locked by this user, so there is nothing to do and no refresh or sound.
                If IsLockedByMe Then Return True
                ' No new lock is taken while the form is closing.
                If mfClosing Then
                    Return False
                End If
                If IsLockedByOther Then
                    If Not Auto Then MsgBox("You can not Lock a " & msFileType & " while it is locked by another user." & vbCrLf & "Please try back later or use the un-lock button first.", MsgBoxStyle.Exclamation, msFileType & " Already Locked")
                    Return False
                End If

                ' After an automatic lock, mfAutoUnlock lets AutoUnlock release it later and
                ' changes the picture and tooltip text.
                Main.Data.ResolutionLock(moRecord.ResolutionID)
                If Auto Then
                    mfAutoUnlock = True
                End If
            Else
                ' Nothing to unlock, which counts as success.
                If Not IsLocked Then Return True

                ' Breaking another user's lock needs confirmation; an automatic unlock never
                ' breaks it.
                If IsLockedByOther Then
                    If Auto Then Return False
                    If MsgBox("Warning: Unlocking this " & msFileType & " could cause another user to lose their work." & vbCrLf & "Are you sure you want to unlock this " & msFileType & "?" & vbCrLf & vbCrLf & "Note: If another user is currently working on this item, it may become locked again.", _
                      MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "Unlock " & msFileType) = MsgBoxResult.Cancel Then
                        Return False
                    End If
                End If

                Main.Data.ResolutionUnlock(moRecord.ResolutionID)
                ' Any unlock, manual or automatic, clears the automatic flag.
                mfAutoUnlock = False
            End If
            ' An automatic unlock returns here with only RefreshLockInfo, so it neither sets
            ' AutoLockDisabled, refreshes read-only state nor plays a sound.
            If Auto AndAlso Not Lock Then
                RefreshLockInfo()
                Return True
            End If

            ' Only a manual action sets AutoLockDisabled; an automatic lock reaches the refresh
            ' and sound without it.
            If Not Auto Then AutoLockDisabled = True
            RefreshLockAndReadOnly()

            MTCUtil.StandardUtil.PlaySound(IIf(Lock, M2Common.ApplicationSound.ItemLocked, M2Common.ApplicationSound.ItemUnlocked))
            Return True
        Catch ex As Exception
            ' Only unlock failures are logged, and the error box appears only for manual actions.
            If Not Lock Then M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Error, True)
            If Not Auto Then MsgBox(ex.Message, vbOKOnly Or MsgBoxStyle.Exclamation, "Error " & sProc & "ing " & msFileType)
            ' The message text is matched for "access denied" in lower case; on a match
            ' AutoLockDisabled is set, as for a manual action, and the lock state is requeried in
            ' every failure case.
            If ex.Message.ToLower.Contains("access denied") Then AutoLockDisabled = True
            RequeryLockInfo()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' timLockInfo is stopped while this runs and restarted in Finally, including after the early
    ''' Return that follows a reload.
    ''' </summary>
    Private Sub LockChanged()
        Dim oServer As ResolutionRow
        Try
            timLockInfo.Enabled = False
            If Not IsLocked Then
                oServer = ServerRecord
                ' A reload is offered only when both Updated stamps exist and differ; without
                ' local changes it reloads silently, with them it asks, and No keeps the edits and
                ' falls through to AutoLockCheck.
                If Not oServer Is Nothing AndAlso Not oServer.IsUpdatedNull AndAlso Not moRecord.IsUpdatedNull AndAlso moRecord.Updated <> oServer.Updated Then
                    If Not HasChanges OrElse MsgBox("This " & msFileType & " has been modified since you opened it." & " Would you like to reload the " & msFileType & "?" & vbCrLf & vbCrLf & "Updated " & oServer.Updated.ToString("M/d/yyyy h:mm:ss tt") & " by " & Main.Data.Cache.Util.GetUserName(oServer.UpdatedUserID, "Unknown"), _
                      MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Refresh " & msFileType) = MsgBoxResult.Yes Then
                        OpenRecord(moRecord.ResolutionID, 0, 0, Nothing, Nothing, True)
                        Return
                    End If
                End If
                ' Reached when the record is unlocked and was not reloaded, so an automatic lock
                ' may be taken.
                AutoLockCheck()
            End If
        Finally
            timLockInfo.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Each direction is guarded by CanLockClerk or CanUnlockClerk and exits silently when not
    ''' allowed; locking passes the server row's ClerkLockedMeetingID, and a failure shows an error
    ''' box and skips the refresh and sound.
    ''' </summary>
    Private Sub ClerkLockUnlock(ByVal fLock As Boolean)
        Try
            If fLock = True Then
                If Not CanLockClerk Then Exit Sub
                Main.Data.ResolutionClerkLock(moRecord.ResolutionID.ToString, ServerRecord.ClerkLockedMeetingID)
            Else
                If Not CanUnlockClerk Then Exit Sub
                Main.Data.ResolutionClerkUnlock(moRecord.ResolutionID.ToString, True)
            End If

            RefreshLockAndReadOnly()
            MTCUtil.StandardUtil.PlaySound(IIf(fLock, M2Common.ApplicationSound.ItemLocked, M2Common.ApplicationSound.ItemUnlocked))
        Catch ex As Exception
            M2Common.ExUtil.ExBox(ex, "Error Applying Clerk Lock")
        End Try
    End Sub

    ''' <summary>
    ''' Takes an automatic lock only once the user is actually editing, in Word or with unsaved
    ''' changes; the timer interval is set to CLockRefreshInterval before locking and any error is
    ''' swallowed.
    ''' </summary>
    Private Sub AutoLockCheck()
        Try
            mfAutoLockChecking = True
            ' No automatic lock when disabled, for unsaved new records, at Approved status or
            ' later, or when any lock already exists.
            If mfAutoLockDisabled OrElse moRecord.RowState = DataRowState.Added OrElse ResolutionStatus >= M2Common.ResolutionStatus.Approved OrElse IsLocked Then Exit Sub
            ' A server-modified record should be refreshed first, so it is not locked
            ' automatically.
            If IsServerModified Then Exit Sub
            If Main.App.IsEditingInWord OrElse HasChanges Then
                timLockInfo.Interval = CLockRefreshInterval
                LockUnlock(True, True)
            End If
        Catch
        Finally
            ' mfAutoLockChecking is true only for the duration of this check, including the early
            ' exits.
            mfAutoLockChecking = False
        End Try
    End Sub

    ''' <summary>
    ''' Releases only a lock this form took automatically, and leaves it alone once another user
    ''' holds the lock; errors are ignored by On Error Resume Next.
    ''' </summary>
    Private Sub AutoUnlock()
        On Error Resume Next
        If Not mfAutoUnlock OrElse IsLockedByOther Then Exit Sub
        LockUnlock(False, True)
    End Sub

    Private Sub fragDiscussion_ContentsResized(ByVal sender As Object, ByVal e As ContentsResizedEventArgs) Handles fragDiscussion.ContentsResized
        HandleFragEditorContentResized(e.NewRectangle, fragDiscussion, pnlDiscussion, pnlDiscussionBorder)
    End Sub

    ''' <summary>
    ''' Wheel movement scrolls the outer fill panel instead of the editor; AutoScrollPosition reads
    ''' back negative, hence the negation, so at offset 300 a wheel-down delta of -120 gives 420.
    ''' </summary>
    Private Sub fragDiscussion_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles fragDiscussion.MouseWheel
        frmResolution_Fill_Panel.AutoScrollPosition = New Point(frmResolution_Fill_Panel.AutoScrollPosition.X, -frmResolution_Fill_Panel.AutoScrollPosition.Y - e.Delta)
    End Sub

    ''' <summary>
    ''' Checking the toolbar state tool is the single place that drives this section's display.
    ''' </summary>
    Private Sub lblDiscussionInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDiscussionInsert.Click
        InfragisticsUtil.GetCheckTool(tbForm, "ResolutionDiscussion", False).Checked = True
    End Sub

    Private Sub fragComments_ContentsResized(ByVal sender As Object, ByVal e As ContentsResizedEventArgs) Handles fragComments.ContentsResized
        HandleFragEditorContentResized(e.NewRectangle, fragComments, pnlComments, pnlCommentsBorder)
    End Sub

    Private Sub fragComments_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles fragComments.MouseWheel
        frmResolution_Fill_Panel.AutoScrollPosition = New Point(frmResolution_Fill_Panel.AutoScrollPosition.X, -frmResolution_Fill_Panel.AutoScrollPosition.Y - e.Delta)
    End Sub

    Private Sub lblCommentsInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCommentsInsert.Click
        InfragisticsUtil.GetCheckTool(tbForm, "ResolutionComments", False).Checked = True
    End Sub

    Private Sub pnlCommentsInsert_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlCommentsInsert.VisibleChanged
        ' The prompt reads "insert" for empty comments and "view" once comments exist, using the
        ' agency's terminology.
        lblCommentsInsert.Text = IIf(fragComments.IsEmpty, "Click here to insert " & Main.App.Terminology.LegislativeFileComments & ".", "Click here to view the " & Main.App.Terminology.LegislativeFileComments & ".")
    End Sub

    Private Sub pnlComments_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlComments.VisibleChanged
        ' In simple mode the insert prompt is left as it is rather than mirroring the comments
        ' panel.
        If Main.Data.AgencySettings.ResolutionSimpleMode = False Then
            pnlCommentsInsert.Visible = Not pnlComments.Visible
        End If
    End Sub

    ''' <summary>
    ''' The file type's requirement wins first; otherwise the selected category decides, and a
    ''' missing record, type or category means not required.
    ''' </summary>
    Public ReadOnly Property RequireFiscalImpact() As Boolean
        Get
            If moRecord Is Nothing Then Return False
            Dim oFileType As LegiFileTypeRow = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(moRecord.LegiFileTypeID)
            If oFileType Is Nothing Then Return False
            If oFileType.RequireFinancialImpact Then Return True

            If cboResolutionCategoryID.IsEmpty Then
                Return False
            Else
                Dim oCategory As ResolutionCategoryRow = Main.Data.Cache.ResolutionCategory.FindByResolutionCategoryID(cboResolutionCategoryID.SelectedValueLong)
                If oCategory Is Nothing Then Return False
                If oCategory.RequireFinImp Then Return True
            End If
            Return False
        End Get
    End Property

    Private Sub lblFinImpInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFinImpInsert.Click
        ' Focus moves to the description after the section is shown so the user can type at once.
        InfragisticsUtil.GetCheckTool(tbForm, "ResolutionFinancialImpact", False).Checked = True
        txtFinImpDescription.Focus()
    End Sub

    Private Sub pnlFinImpInsert_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlFinImpInsert.VisibleChanged
        ' The prompt reads "insert" for an empty description and "view" when one exists.
        lblFinImpInsert.Text = IIf(txtFinImpDescription.IsEmpty, "Click here to insert the " & Main.App.Terminology.LegislativeFileFinancialImpact & ".", "Click here to view the " & Main.App.Terminology.LegislativeFileFinancialImpact & ".")
    End Sub

    ''' <summary>
    ''' Checking shows the financial impact panel if hidden and adds a first budget line when the
    ''' grid has none; unchecking deletes only newly added rows with no source, amount and memo,
    ''' keeping loaded or filled rows.
    ''' </summary>
    Private Sub chkFinImpAffectsBudget_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFinImpAffectsBudget.CheckStateChanged
        Dim fAffectsBudget As Boolean = chkFinImpAffectsBudget.Checked
        If pnlFinImp.Visible = False Then
            If fAffectsBudget Then
                pnlFinImp.Visible = True
            End If
        End If
        pnlFinImpDetails.Visible = fAffectsBudget
        If fAffectsBudget AndAlso gridResolutionBudgetLine.Rows.VisibleRowCount = 0 Then lnkResolutionBudgetLineAdd_LinkClicked(Nothing, Nothing)
        If Not fAffectsBudget AndAlso gridResolutionBudgetLine.Rows.VisibleRowCount > 0 Then
            For Each row As ResolutionBudgetLineRow In dsMain.ResolutionBudgetLine.Select("BudgetSourceID is null AND Amount is null AND Memo is null", "ResolutionBudgetLineID", DataViewRowState.Added)
                row.Delete()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checked only at the FormValidating stage, for statuses of 20 or more except tabled and
    ''' failed approval; at least one row with a BudgetSourceID must exist.
    ''' </summary>
    Private Sub chkFinImpAffectsBudget_Validate(ByVal sender As System.Object, ByVal e As MinuteTraq.GarnoDor.Controls.FormValidationEventArgs) Handles chkFinImpAffectsBudget.Validate
        If e.Stage = MinuteTraq.GarnoDor.Controls.FormValidationStage.FormValidating AndAlso Me.ResolutionStatus >= 20 AndAlso Me.ResolutionStatus <> M2Common.ResolutionStatus.TabledAtMeeting AndAlso Me.ResolutionStatus <> M2Common.ResolutionStatus.ApprovalFailed _
        AndAlso chkFinImpAffectsBudget.Checked AndAlso dsMain.ResolutionBudgetLine.Select("BudgetSourceID IS NOT NULL").Length = 0 Then
            e.SetError(msFileType & " that affect the budget must include at least one Budget Line.")
        End If
    End Sub

    Private Sub pnlFinImpDetails_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlFinImpDetails.VisibleChanged
        lnkResolutionBudgetLineAdd.Visible = pnlFinImpDetails.Visible
        lblResolutionBudgetLineTotal.Visible = pnlFinImpDetails.Visible
        lnkResolutionBudgetCopyDescription.Visible = pnlFinImpDetails.Visible
    End Sub

    ''' <summary>
    ''' In simple mode without a requirement the details stay hidden and the insert prompt is
    ''' untouched; otherwise the prompt is the opposite of the panel and details need both the panel
    ''' and a checked box.
    ''' </summary>
    Private Sub pnlFinImp_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlFinImp.VisibleChanged
        Dim fReqFinImp As Boolean = RequireFiscalImpact

        If Main.Data.AgencySettings.ResolutionSimpleMode And Not fReqFinImp Then
            pnlFinImpDetails.Visible = False
            ResizeResolutionBudgetLineGrid()
        Else
            pnlFinImpInsert.Visible = Not pnlFinImp.Visible

            pnlFinImpDetails.Visible = pnlFinImp.Visible AndAlso chkFinImpAffectsBudget.CheckState = CheckState.Checked
            ResizeResolutionBudgetLineGrid()
        End If
    End Sub

    ''' <summary>
    ''' Height is 19 pixels per visible row plus 22 for the header; three rows give 57 + 22 = 79,
    ''' and the details panel gets 16 more, 95.
    ''' </summary>
    Public Sub ResizeResolutionBudgetLineGrid()
        Dim iHeight As Integer = gridResolutionBudgetLine.Rows.VisibleRowCount * 19

        iHeight += 22
        iHeight = Math.Max(22, iHeight)
        gridResolutionBudgetLine.Height = iHeight
        pnlFinImpDetails.Height = iHeight + 16
    End Sub

    Public Sub RefreshFinImpArea()
        pnlFinImpInsert_VisibleChanged(Nothing, Nothing)
        ResizeResolutionBudgetLineGrid()

        ' ... only show FinImp as enabled if there's something already entered
        Dim fHasFinImp As Boolean = Not txtFinImpDescription.IsEmpty OrElse chkFinImpAffectsBudget.Checked
        Dim fReqFinImp As Boolean = RequireFiscalImpact
        ' In simple mode without a requirement the toolbar tool and required flag are left
        ' unchanged.
        If fReqFinImp OrElse Not Main.Data.AgencySettings.ResolutionSimpleMode Then

            ' The tool is checked when content exists, or when required and the status is still
            ' before Approved.
            InfragisticsUtil.GetCheckTool(tbForm, "ResolutionFinancialImpact", False).Checked = fHasFinImp OrElse (ResolutionStatus < M2Common.ResolutionStatus.Approved AndAlso fReqFinImp)
            ' ... if a resolution is approved then a FinImp description might not be required
            txtFinImpDescription.RequiredField = fReqFinImp AndAlso ResolutionStatus > M2Common.ResolutionStatus.Draft AndAlso (fHasFinImp OrElse ResolutionStatus < M2Common.ResolutionStatus.Approved)

        End If
    End Sub

    ''' <summary>
    ''' Deletion changes both the row count and the sum, so both the height and the total are
    ''' redone.
    ''' </summary>
    Private Sub gridResolutionBudgetLine_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridResolutionBudgetLine.AfterRowsDeleted
        frmDiagnosticConsole.AddLine("gridResolutionBudgetLine_AfterRowsDeleted")
        ResizeResolutionBudgetLineGrid()
        RefreshBudgetTotal()
    End Sub

    Private Sub gridResolutionBudgetLine_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles gridResolutionBudgetLine.AfterRowInsert
        frmDiagnosticConsole.AddLine("gridResolutionBudgetLine_AfterRowInsert")
        e.Row.Cells("LineNum").Value = Nz(dsMain.ResolutionBudgetLine.Compute("MAX(LineNum)", "ResolutionID=" & moRecord.ResolutionID), 0) + 1
        ResizeResolutionBudgetLineGrid()
    End Sub

    Private Sub gridResolutionBudgetLine_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridResolutionBudgetLine.AfterCellUpdate
        frmDiagnosticConsole.AddLine("gridResolutionBudgetLine_AfterCellUpdate")
        ' Only Amount affects the total, so other cell edits skip the recompute.
        If e.Cell.Column.Key = "Amount" Then RefreshBudgetTotal()
    End Sub

    Private Sub gridResolutionBudgetLine_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles gridResolutionBudgetLine.InitializeRow
        ' Timing defaults to the selected meeting's date only when a meeting is selected and found
        ' and the row has no Timing yet, so entered dates are kept.
        If IsDBNull(cboMeetingID.SelectedValue) Then Exit Sub
        Dim oMeeting As MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(cboMeetingID.SelectedValue)
        If oMeeting Is Nothing Then Exit Sub
        If Not IsDBNull(e.Row.Cells("Timing").Value) Then Exit Sub
        e.Row.Cells("Timing").Value = oMeeting.MeetingDate
    End Sub

    Private Sub gridResolutionBudgetLine_Validate(ByVal sender As Object, ByVal e As MinuteTraq.GarnoDor.Controls.FormValidationEventArgs) Handles gridResolutionBudgetLine.Validate
        frmDiagnosticConsole.AddLine("gridResolutionBudgetLine_Validate")
        frmDiagnosticConsole.AddLine("gridResolutionBudgetLine_Validate")
        ' Runs only at the FormValidating stage, and removes lines before checking so blank rows
        ' never trigger the required-field errors.
        If e.Stage <> MinuteTraq.GarnoDor.Controls.FormValidationStage.FormValidating Then Return

        RemoveEmptyBudgetSourceLines()
        If dsMain.ResolutionBudgetLine.Select("Amount IS NULL").Length > 0 Then
            e.SetError("Amount is a Required Field")
            Return
        End If
        If dsMain.ResolutionBudgetLine.Select("Timing IS NULL").Length > 0 Then
            e.SetError("Timing is a Required Field")
            Return
        End If

        ' Remaining lines are renumbered in LineNum order without gaps; 1, 3 and 4 become 1, 2 and
        ' 3.
        Dim arrBudgetLines() As ResolutionBudgetLineRow = dsMain.ResolutionBudgetLine.Select("ResolutionID=" & moRecord.ResolutionID, "LineNum")
        Dim iNextNum As Integer = 1
        For Each row As ResolutionBudgetLineRow In arrBudgetLines
            If row.IsNull("LineNum") OrElse row.LineNum <> iNextNum Then row.LineNum = iNextNum
            iNextNum += 1
        Next
    End Sub

    Private Sub RemoveEmptyBudgetSourceLines()
        ' Every row without a budget source is deleted, and the grid is resized only when
        ' something was removed.
        Dim arrBudgetLines() As ResolutionBudgetLineRow = dsMain.ResolutionBudgetLine.Select("BudgetSourceID IS NULL")
        For Each row As ResolutionBudgetLineRow In arrBudgetLines
            If row.IsNull("BudgetSourceID") Then row.Delete()
        Next
        If arrBudgetLines.Length > 0 Then ResizeResolutionBudgetLineGrid()
    End Sub

    Private Sub RefreshBudgetTotal()
        If chkFinImpAffectsBudget.Checked Then

            ' The sum covers this resolution's Amount values, with Nz giving 0 when there are
            ' none.
            Dim decChange As Decimal = Nz(dsMain.ResolutionBudgetLine.Compute("SUM(Amount)", "ResolutionID=" & moRecord.ResolutionID), 0)

            ' The sign chooses the wording and colour, with the amount in the current culture's
            ' currency format; -1500 shows as Decreased in dark red.
            If decChange = 0D Then
                lblResolutionBudgetLineTotal.Text = "No Change -- " & decChange.ToString("C")
                lblResolutionBudgetLineTotal.Appearance.ForeColor = Color.Black
            ElseIf decChange > 0D Then
                lblResolutionBudgetLineTotal.Text = "Increased -- " & decChange.ToString("C")
                lblResolutionBudgetLineTotal.Appearance.ForeColor = Color.DarkGreen
            Else
                lblResolutionBudgetLineTotal.Text = "Decreased -- " & decChange.ToString("C")
                lblResolutionBudgetLineTotal.Appearance.ForeColor = Color.DarkRed
            End If


        Else
            ' With the box unchecked the total label is cleared.
            lblResolutionBudgetLineTotal.Text = String.Empty
        End If

    End Sub


End Class
