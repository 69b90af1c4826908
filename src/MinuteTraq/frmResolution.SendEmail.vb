' Backs the resolution editing form. It builds field security once, opens a record when
' constructed and asks to save before closing. It reacts to edits of the department, category,
' meeting and user pickers by refreshing dependent lists and routing. It also merges server
' results for approvals, attachments and e-signature folders into dsMain. The steps share moRecord
' (the current resolution row), dsMain, the mfLoading flag that mutes change handlers, and
' mESignatureRemoteFolderStatus, which maps attachment IDs to remote folders. RefreshAttachments
' fills that map before redrawing the grids that read it.
#Region "Imports"

Imports System.Drawing
Imports System.Reflection
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.GarnoDor.Data
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.TextObjectEditor
Imports MinuteTraq.GarnoDor.Report.Core
Imports MinuteTraq.GarnoDor.HTMLEditor
Imports MinuteTraq.Cloud
Imports MinuteTraq.GarnoDor.Admin
Imports MinuteTraq.GarnoDor.PDFUtilities
Imports MinuteTraq.GarnoDor.Integration.MTGP
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid
Imports ElteVia.RemoteClient
Imports ElteVia.Models.PresentationModels.WorkflowModels
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports IQMedia.WebExtensionPresentation.Models
Imports LM.Approve.Interfaces
Imports WorkItemTypes = M2Common.WorkItemType

#End Region

Partial Public Class frmResolution
    Inherits GarnoDor.Controls.Form
    Implements IDiagnosticScriptHandler

#Region "Declarations"

    ''' <summary>
    ''' Computed on first read and cached in mLegiFieldSecurity, so later changes to dsMain are not
    ''' re-evaluated. If the authorization lookup returns Nothing, a fallback result grants read and
    ''' write on body, comments and discussion for the current ResolutionID. moRecord must therefore
    ''' be set before this is first read.
    ''' </summary>
    Private ReadOnly Property LegiFieldSecurity As LM.Auth.Models.LegiFieldSecurityResult
        Get
            If mLegiFieldSecurity Is Nothing Then
                mLegiFieldSecurity = AuthorizationIntegration.GetLegiFieldSecurityResult(Me.dsMain)
                If mLegiFieldSecurity Is Nothing Then
                    mLegiFieldSecurity = New LM.Auth.Models.LegiFieldSecurityResult()
                    mLegiFieldSecurity.UserCanReadBody.Add(moRecord.ResolutionID, True)
                    mLegiFieldSecurity.UserCanReadComments.Add(moRecord.ResolutionID, True)
                    mLegiFieldSecurity.UserCanReadDiscussion.Add(moRecord.ResolutionID, True)
                    mLegiFieldSecurity.UserCanWriteBody.Add(moRecord.ResolutionID, True)
                    mLegiFieldSecurity.UserCanWriteComments.Add(moRecord.ResolutionID, True)
                    mLegiFieldSecurity.UserCanWriteDiscussion.Add(moRecord.ResolutionID, True)
                End If
            End If
            Return mLegiFieldSecurity
        End Get
    End Property

#End Region

#Region "Constructor/Destructors/Open/Close"

    ''' <summary>
    ''' Chains to the parameterless constructor, then runs OneTimeLoad before opening the record.
    ''' ResolutionID is narrowed with CInt, so an ID above the Integer range throws an overflow
    ''' exception here.
    ''' </summary>
    Public Sub New(ByVal ResolutionID As Long, Optional ByVal LegiFileTypeID As Integer = 0, Optional ByVal TemplateID As Integer = 0)

        Me.New()
        OneTimeLoad()

        OpenRecord(CInt(ResolutionID), LegiFileTypeID, TemplateID, Nothing, Nothing, False)

    End Sub

    ''' <summary>
    ''' The lock-info timer is paused during the save prompt so it cannot tick while a dialog is
    ''' open. If the user cancels, mfClosing and the timer are restored to their earlier state.
    ''' Otherwise the record is auto-unlocked when mfAutoUnlock is set. The base call comes last, so
    ''' Closing subscribers see the final e.Cancel.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        Dim fTimerWasEnabled As Boolean = timLockInfo.Enabled
        timLockInfo.Enabled = False
        mfClosing = True
        If Not mfQuietClose Then e.Cancel = (SaveRecord(True, False, False) = vbCancel)
        If e.Cancel Then
            mfClosing = False
            timLockInfo.Enabled = fTimerWasEnabled
        ElseIf mfAutoUnlock Then
            AutoUnlock()
        End If
        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' The flag set here is read by OnClosing. True skips the SaveRecord prompt entirely, and False
    ''' lets the user cancel the close.
    ''' </summary>
    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

#End Region

#Region "Properties"

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Passes False so a manual close always goes through the save prompt.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close(False)
    End Sub

    ''' <summary>
    ''' The warnings label, revision label and warnings panel all open the same history view.
    ''' </summary>
    Private Sub lblWarnings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWarnings.Click
        OpenHistory()
    End Sub

    Private Sub lblRevisionInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRevisionInfo.Click
        OpenHistory()
    End Sub

    Private Sub pnlWarningsShading_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlWarningsShading.Click
        OpenHistory()
    End Sub

    Private Sub txtShortTitle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShortTitle.TextChanged
        RefreshWindowCaption()
    End Sub

    ''' <summary>
    ''' Fills the full title from the short title only when the title is still blank, so an entered
    ''' title is never overwritten.
    ''' </summary>
    Private Sub txtShortTitle_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShortTitle.Validated
        If txtTitle.IsEmpty AndAlso Not txtShortTitle.IsEmpty Then txtTitle.Text = txtShortTitle.Text
    End Sub

    ''' <summary>
    ''' Ignored while loading. Otherwise the department is written to the record at once, then the
    ''' label, initiators and both category lists are rebuilt, because each is filtered by
    ''' department.
    ''' </summary>
    Private Sub cboDepartmentID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartmentID.ValueChanged
        If mfLoading Then Return
        moRecord.DepartmentID = CInt(cboDepartmentID.SelectedValueLong)
        RefreshDepartmentLabel()
        RefreshInitiators()
        RefreshResolutionCategories(MTDataAction.None, Nothing)
        RefreshFunctionalCategories(MTDataAction.None, Nothing)
    End Sub

    ''' <summary>
    ''' Routing is re-synced on Validated rather than ValueChanged, so it runs once per committed
    ''' edit instead of on every keystroke or scroll.
    ''' </summary>
    Private Sub cboDepartmentID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDepartmentID.Validated
        SynchRoutingAuto(False)
    End Sub

    Private Sub cboResolutionCategoryID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResolutionCategoryID.ValueChanged
        If mfLoading Then Exit Sub
        RefreshFunctionalCategories(MTDataAction.None, Nothing)

    End Sub

    ''' <summary>
    ''' Acts only for a new record or a real category change. Below QC status, a record already at
    ''' Routing or beyond asks for confirmation first. For example, at Routing, picking a new
    ''' category and pressing Cancel sets e.Cancel, keeps focus on the combo and skips both the
    ''' category-change handling and the financial-impact refresh.
    ''' </summary>
    Private Sub cboResolutionCategoryID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboResolutionCategoryID.Validating
        If mfLoading OrElse cboResolutionCategoryID.IsEmpty Then Exit Sub
        If moRecord.RowState = DataRowState.Added OrElse cboResolutionCategoryID.SelectedValueLong <> moRecord.ResolutionCategoryID Then
            If Me.ResolutionStatus < ResolutionStatus.QC Then
                'WARNING - WARNING - WARNING - WARNING - WARNING - WARNING - WARNING - WARNING
                If (Me.ResolutionStatus >= ResolutionStatus.Routing) AndAlso vbCancel = MsgBox("WARNING: Changing the Legislative Category will remove any approvals not in the new category." & ControlChars.NewLine & "Any approval data from those departments or users will be lost on the " & msFileType & "." _
                                                             , MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "Changing Legislative Category") Then
                    e.Cancel = True
                    Exit Sub
                End If
                HandleResolutionCategoryChange()
            End If
            RefreshFinImpArea()
        End If
    End Sub

    ''' <summary>
    ''' Applies to new records below Committee status only. If the chosen category has a default
    ''' functional category that is not yet linked, it is added without asking when no functions are
    ''' selected yet. Otherwise the user is asked, and anything but No adds it. RefreshFunctionCSV
    ''' then updates the displayed function list.
    ''' </summary>
    Private Sub cboResolutionCategoryID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResolutionCategoryID.Validated

        If mfLoading Then Exit Sub
        If moRecord.RowState = DataRowState.Added AndAlso Not cboResolutionCategoryID.IsEmpty Then
            Dim drCategory As ResolutionCategoryRow = Main.Data.Cache.ResolutionCategory.FindByResolutionCategoryID(CInt(cboResolutionCategoryID.SelectedValueLong))
            If Not drCategory Is Nothing AndAlso Not drCategory.IsFunctionalCategoryIDNull AndAlso Me.ResolutionStatus < ResolutionStatus.Committee Then
                If dsMain.ResolutionFunction.FindByResolutionIDFunctionID(moRecord.ResolutionID, drCategory.FunctionalCategoryID) Is Nothing Then
                    If txtFunctions.IsEmpty OrElse vbNo <> MsgBox("The selected Category has a default Function of '" & Main.Data.Cache.Util.GetFunctionalCategoryName(drCategory.FunctionalCategoryID, "Unknown") & "' which is not selected." & ControlChars.NewLine & _
                                                                 "Do you want to add this function to your selection?" _
                                                                 , MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Category Changed") Then
                        dsMain.ResolutionFunction.AddResolutionFunctionRow(moRecord, drCategory.FunctionalCategoryRow)
                        RefreshFunctionCSV()
                    End If
                End If
            End If


        End If
    End Sub

    Private Sub cboInitiatorUserID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboInitiatorUserID.Validated
        SynchRoutingAuto(False)
    End Sub

    ''' <summary>
    ''' Before Routing, the chosen meeting must belong to the current MeetingGroupID. A mismatch is
    ''' reported through e.SetError rather than by cancelling.
    ''' </summary>
    Private Sub cboMeetingID_Validate(ByVal sender As Object, ByVal e As GarnoDor.Controls.FormValidationEventArgs) Handles cboMeetingID.Validate
        If Me.ResolutionStatus < ResolutionStatus.Routing AndAlso Not cboMeetingID.IsEmpty Then
            If Main.Data.Cache.Meeting.FindByMeetingID(CInt(cboMeetingID.SelectedValueLong)).DepartmentID <> MeetingGroupID Then
                e.SetError("This Meeting is not for the selected Meeting Group.")
            End If
        End If
    End Sub

    Private Sub cboMeetingID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMeetingID.Validated
        SynchRoutingAuto(False)
    End Sub

    ''' <summary>
    ''' One handler serves all four custom user and department pickers. Custom field values are
    ''' copied from the editors first so that the routing sync sees the new values.
    ''' </summary>
    Private Sub cboUserUser1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUserUser1.Validated, cboUserUser2.Validated, cboUserDept1.Validated, cboUserDept2.Validated
        RefreshCustomFieldValuesFromEditors()
        SynchRoutingAuto(False)
    End Sub

    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
        MyBase.OnActivated(e)
    End Sub

    Protected Overrides Sub OnDeactivate(ByVal e As System.EventArgs)
        MyBase.OnDeactivate(e)
    End Sub

#End Region

#Region "Tool/Ultra Combo Events"

#End Region

#Region "Send Email"
    ''' <summary>
    ''' Takes only this resolution's approvals from the server result and does nothing when there
    ''' are none. Local unsaved approval edits are discarded before the merge. AcceptChanges then
    ''' marks the merged rows unchanged so they are not posted back. FireInitializeRow reapplies
    ''' per-row grid formatting after the rebind.
    ''' </summary>
    Private Sub RefreshApprovals(ByVal Action As MTDataAction, ByVal dsReturn As DB)
        ' Approvals (ResolutionApproval)
        Dim aStale As ResolutionApprovalRow() = DirectCast(dsReturn.ResolutionApproval.Select("ResolutionID=" & moRecord.ResolutionID), ResolutionApprovalRow())
        If aStale.Length = 0 Then Exit Sub
        dsMain.ResolutionApproval.RejectChanges()
        dsMain.Merge(aStale)
        dsMain.ResolutionApproval.AcceptChanges()
        gridResolutionApproval.DataBind()
        RefreshApprovalGrid()
        'Sort, Synch Approval Grid
        gridResolutionApproval.Rows.Refresh(RefreshRow.FireInitializeRow, True)
    End Sub

    ''' <summary>
    ''' Does nothing without a folder or without the e-signature license. The folder replaces any
    ''' earlier entry for its attachment ID, and an accompanying work item is folded into the
    ''' approvals before both grids redraw.
    ''' </summary>
    Private Sub RefreshESignatureFolder(folder As ESignatureFolderModel, workItem As ESignatureWorkItemUpdateModel)
        If folder Is Nothing Then Exit Sub
        If Not mAgencyService.StartupData.LicenseInfo.HasESignatures Then Exit Sub

        mESignatureRemoteFolderStatus(folder.Attachment.ID) = folder
        If workItem IsNot Nothing Then
            SyncESignatureWorkItemWithDataset(workItem)
        End If
        RefreshApprovalGrid()
        RefreshAttachmentGrid()
    End Sub

    ''' <summary>
    ''' Ignores work items for other resolutions. The approval row is found by the work item's ID or
    ''' created fresh, and its fields are overwritten from the work item. A Department approver
    ''' clears UserID, a User approver clears DepartmentID, and any other approver type leaves both
    ''' as they were. Updated mirrors StatusUpdated.
    ''' </summary>
    Private Sub SyncESignatureWorkItemWithDataset(workItemAddModel As ESignatureWorkItemUpdateModel)
        If workItemAddModel Is Nothing Then Exit Sub
        If workItemAddModel.WorkItem Is Nothing Then Exit Sub
        If workItemAddModel.WorkItem.Resolution.ID <> moRecord.ID Then Exit Sub

        Dim oRoute As ResolutionWorkStep = workItemAddModel.WorkItem
        Dim apr As ResolutionApprovalRow = dsMain.ResolutionApproval.FindByResolutionApprovalID(oRoute.ID)
        If apr Is Nothing Then
            apr = dsMain.ResolutionApproval.NewResolutionApprovalRow
        End If
        apr.WorkItemTypeID = WorkItemTypes.eSignature
        apr.AttachmentID = oRoute.Attachment.ID
        If oRoute.IntendedApprover IsNot Nothing Then
            If oRoute.IntendedApprover.TableType = MinuteTraqMisc.Enums.M2Table.Department Then
                apr.SetUserIDNull()
                apr.DepartmentID = oRoute.IntendedApprover.ID
            ElseIf oRoute.IntendedApprover.TableType = MinuteTraqMisc.Enums.M2Table.User Then
                apr.SetDepartmentIDNull()
                apr.UserID = oRoute.IntendedApprover.ID
            End If
        End If
        apr.StatusUpdated = oRoute.StatusUpdated
        apr.ResolutionApprovalStatusID = oRoute.Status
        apr.Description = oRoute.Description
        apr.ResolutionID = moRecord.ID
        apr.StageNum = oRoute.StageNum
        apr.Updated = apr.StatusUpdated
        apr.UpdatedUserID = Master.CurrentUser.UserID

        ' A freshly created row has an ID of zero or less. It takes the work item's ID and is
        ' added to the table, while a row found by ID keeps its own ID and is not added again.
        If apr.ResolutionApprovalID <= 0 Then
            apr.ResolutionApprovalID = oRoute.ID
            dsMain.ResolutionApproval.AddResolutionApprovalRow(apr)
        End If
        ' Accepting changes marks the row as already saved, so the later save does not send it
        ' back to the server.
        apr.AcceptChanges()
        ' StageMappings renumbers other approvals' stages by approval ID. IDs that are not loaded
        ' in dsMain are skipped.
        If workItemAddModel.StageMappings IsNot Nothing Then
            For Each aprID As Long In workItemAddModel.StageMappings.Keys
                Dim aprRow As ResolutionApprovalRow = dsMain.ResolutionApproval.FindByResolutionApprovalID(aprID)
                If aprRow IsNot Nothing Then
                    aprRow.StageNum = workItemAddModel.StageMappings(aprID)
                    aprRow.AcceptChanges()
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Looks up a remote folder for each attachment row. Duplicates, unsaved new resolutions
    ''' (revision step 0 with a missing or Added record) and non-positive attachment IDs get Nothing
    ''' without any remote call. A failed lookup is logged and stored as Nothing so the loop carries
    ''' on with the remaining rows. Without the license the whole map is cleared. The method always
    ''' returns True.
    ''' </summary>
    Private Function RefreshESignatureFolder(sender As GarnoDor.Controls.Form) As Boolean
        If dsMain.Attachment IsNot Nothing AndAlso mAgencyService.StartupData.LicenseInfo.HasESignatures Then
            For Each dr As DataRow In dsMain.Attachment.Rows
                Dim attachmentID = GetAttachmentIDFromRow(dr)
                Try
                    Dim isNewResolution As Boolean = miRevisionStep = 0 AndAlso (moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Added)
                    If _IsDuplicate OrElse isNewResolution OrElse attachmentID <= 0 Then
                        mESignatureRemoteFolderStatus(attachmentID) = Nothing
                        Continue For
                    Else
                        Dim folder = Me.mESignaturePresentation.GetESignatureFolder(attachmentID)
                        mESignatureRemoteFolderStatus(attachmentID) = folder
                    End If
                Catch ex As Exception
                    mESignatureRemoteFolderStatus(attachmentID) = Nothing
                    ExUtil.ExLog(ex, MTErrorLevel.Error, True)
                End Try
            Next
        Else
            mESignatureRemoteFolderStatus.Clear()
        End If


        Return True
    End Function

    ''' <summary>
    ''' Returns early if the form is already disposed, so the grid is not touched after close.
    ''' Otherwise it redraws the attachments and re-enables the attachment grid.
    ''' </summary>
    Private Sub RefreshESignatureFolderComplete(success As Boolean)
        If Me.IsDisposed Then
            Exit Sub
        End If
        RefreshAttachmentGrid()
        gridAttachment.Enabled = True
    End Sub

    ''' <summary>
    ''' With a server result, merges this resolution's attachments, approvals and log rows plus
    ''' reviews of the loaded attachments. Without one, the attachments are cleared and reloaded
    ''' from the cache. Folder statuses are refreshed before the grids that display them.
    ''' </summary>
    Private Sub RefreshAttachments(ByVal Action As MTDataAction, ByVal dsReturn As DB, ByVal DeletedAttachmentID As Long)
        Dim tbToolsEtc As StateButtonTool

        ' Attachments
        If Not dsReturn Is Nothing Then
            dsMain.Merge(dsReturn.Attachment.Select("ResolutionID=" & moRecord.ResolutionID))
            ' Runs after the attachment merge, so the review filter also covers attachments that
            ' were just merged.
            dsMain.Merge(dsReturn.AttachmentReview.Select(SQLIn(dsMain.Attachment)))
            dsMain.Merge(dsReturn.ResolutionApproval.Select("ResolutionID=" & moRecord.ResolutionID))
            dsMain.Merge(dsReturn.ResLog.Select("ResolutionID=" & moRecord.ResolutionID))
        Else
            dsMain.Attachment.Clear()
            dsMain.Merge(Main.Data.Cache.Attachment.Select("ResolutionID=" & moRecord.ResolutionID))
        End If
        RefreshESignatureFolder(Me)

        'Delete relevant WorkItemNotice rows. (This was moved from AllData's pre- deletion hook to ensure environment
        'change on client.
        If Action = MTDataAction.Delete And DeletedAttachmentID > 0 Then
            ' Notices are removed before the approvals because their filter is built from the
            ' approval rows tied to the deleted attachment. The row-state mask includes Added and
            ' Deleted rows, so unsaved and already-deleted approvals are matched too.
            DeleteAllRows(dsMain.WorkItemNotice, SQLIn("ResolutionApprovalID", dsMain.ResolutionApproval, "AttachmentID=" & DeletedAttachmentID, Nothing, DataViewRowState.Unchanged Or DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedCurrent), True, DataViewRowState.Unchanged Or DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedCurrent)
            DeleteAllRows(dsMain.ResolutionApproval, "AttachmentID=" & DeletedAttachmentID, True, DataViewRowState.Unchanged Or DataViewRowState.Added Or DataViewRowState.Deleted Or DataViewRowState.ModifiedCurrent)
        End If

        tbToolsEtc = InfragisticsUtil.GetCheckTool(tbForm, "ResolutionAttachments", False)
        ' Only switches the attachments panel on when attachments exist and never switches it off
        ' here.
        If Not tbToolsEtc.Checked Then tbToolsEtc.Checked = (dsMain.Attachment.Count > 0)

        ' Grid updates must run on the UI thread, so the call is marshalled through Invoke when
        ' this runs elsewhere.
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf RefreshAttachmentesEx))
        Else
            RefreshAttachmentesEx()
        End If
    End Sub

    Private Sub RefreshAttachmentesEx()
        RefreshAttachmentGrid()
        RefreshApprovalGrid()
        RefreshWarnings()
    End Sub

    ''' <summary>
    ''' Lists active departments the user may prepare for, plus the record's own department even if
    ''' it is inactive or outside that set. For example, with CSV "3,7" and department 12 the filter
    ''' is "((Inactive = False) AND (DepartmentID IN (3,7))) OR (DepartmentID = 12)".
    ''' </summary>
    Private Sub RefreshDepartments(Optional ByVal Action As MTDataAction = MTDataAction.GetByPage, Optional ByVal dsReturn As DB = Nothing)
        Dim nDepartmendID As Long
        If Not moRecord Is Nothing AndAlso Not moRecord.IsNull("DepartmentID") Then nDepartmendID = moRecord.DepartmentID
        Dim sql As String = "((Inactive = False) AND (DepartmentID IN (" & M2Common.Main.Master.CurrentUser.PreparerDepartmentsCSV & ")))"
        If nDepartmendID <> 0 Then sql &= " OR (DepartmentID = " & nDepartmendID & ")"

        InfragisticsUtil.TableToValueList(cboDepartmentID, Main.Data.Cache.Department, "DepartmentName", sql, "DepartmentName", Nothing, False)
    End Sub

    Private Sub RefreshDepartmentLabel()
        ' Uses the department's group type name, falling back to "Department", followed by a
        ' colon.
        lblDepartmentID.Text = Main.Data.Cache.Util.GetDepartmentGroupTypeName(CInt(cboDepartmentID.SelectedValueLong), "Department") & ":"
    End Sub

    ''' <summary>
    ''' With no action and no result, the whole category cache is merged. Otherwise only the
    ''' result's categories are merged, if a result exists. The list is then filtered by file type,
    ''' selected department and the record's current category, so the current category stays
    ''' selectable. Nothing is bound while there is no record.
    ''' </summary>
    Private Sub RefreshResolutionCategories(Optional ByVal Action As MTDataAction = MTDataAction.None, Optional ByVal dsReturn As DB = Nothing)
        If (Action = MTDataAction.None AndAlso dsReturn Is Nothing) Then
            dsMain.Merge(Main.Data.Cache.ResolutionCategory)
        Else
            If Not dsReturn Is Nothing Then dsMain.Merge(dsReturn.ResolutionCategory)
        End If


        If Not moRecord Is Nothing Then
            Dim nResolutionCategoryID As Long
            If Not moRecord Is Nothing AndAlso Not moRecord.IsNull("ResolutionCategoryID") Then nResolutionCategoryID = moRecord.ResolutionCategoryID
            Dim sqlCats As String = Main.Data.Cache.Util.SQLFilterCategory(CInt(moRecord.LegiFileTypeID), CInt(cboDepartmentID.SelectedValueLong), CInt(nResolutionCategoryID))
            InfragisticsUtil.TableToValueList(cboResolutionCategoryID, dsMain.ResolutionCategory, "ResolutionCategoryName", sqlCats, Nothing, Nothing, False)
        End If

    End Sub

#End Region

End Class
