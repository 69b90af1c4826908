' Loads one resolution into the form's dataset, tracks unsaved edits and catches rich-text fields
' the user has emptied. OneTimeLoad runs once per form to subscribe to shared data-refresh events,
' fill grid lookups, apply agency terminology and settings, and build the remote service clients.
' OnClosed removes those same subscriptions. OpenRecord offers to save pending edits and clears
' the per-record tables, then either merges an existing resolution or builds a new row from
' department defaults, a template or a duplicated record. HasChanges, the rich-field deletion
' properties and AddRichFieldDeletionLog read the row and table change state that OpenRecord sets
' up, and UpdateAndRefreshResolutionRecord saves changes and merges the server's response back in.
#Region "Imports"

Imports System.IO
Imports System.Text
Imports System.Xml.Serialization

Imports MinuteTraq.GarnoDor.MODialogs
Imports MinuteTraq.MTCUtil
Imports M2Common
Imports MinuteTraq.Printing
Imports MinuteTraq.GarnoDor.Controls

Imports ceTe.BelleTor
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports MinuteTraq.GarnoDor.Util
Imports System.Linq
Imports System.Security.Cryptography
Imports ConstructSDKIntegration
Imports DigitalBoardroomProtocol
Imports PresentationLayer35
Imports MinuteTraqData
Imports LMClassicServiceClient
Imports MinuteTraqMisc
Imports MinuteTraqApp
Imports ElteVia
Imports ElteVia.RemoteClient
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports ElteVia.Services.Remote
Imports LM.Auth.Models

#End Region

Partial Public Class frmResolution : Inherits GarnoDor.Controls.Form : Implements IDiagnosticScriptHandler

#Region "Form Subs and Functions"

    ''' <summary>
    ''' Runs its body only once per form instance, guarded by mfOneTimeLoaded, so handlers are never
    ''' subscribed twice however often records are opened in the same form.
    ''' </summary>
    Private Sub OneTimeLoad()

        If Not mfOneTimeLoaded Then

            ' The flag is set before any work, so if a later step throws, the block is still not
            ' repeated on the next call.
            mfOneTimeLoaded = True

            ' Merge the data to fill object lookups
            dsMain.Merge(Main.Data.Cache.ProjectType)

            ' Each of these twelve subscriptions has a matching RemoveHandler in OnClosed, because
            ' the shared Main objects would otherwise keep delegates pointing at the closed form;
            ' keep the two lists in step when adding an event.
            AddHandler Main.Data.RefreshDepartments, AddressOf RefreshDepartments
            AddHandler Main.Data.RefreshUserAccounts, AddressOf RefreshUserAccounts
            AddHandler Main.Data.RefreshResolutionCategories, AddressOf RefreshResolutionCategories
            AddHandler Main.Data.RefreshFunctionalCategories, AddressOf RefreshFunctionalCategories
            AddHandler Main.Data.RefreshMeetings, AddressOf RefreshMeetings
            AddHandler Main.Data.RefreshRecipients, AddressOf RefreshRecipients
            AddHandler Main.Data.RefreshBudgetSources, AddressOf RefreshBudgetSources
            AddHandler Main.Data.RefreshProjects, AddressOf RefreshProjects
            AddHandler Main.Data.RefreshAttachments, AddressOf RefreshAttachments
            AddHandler Main.ClientMasterData.MeetingGroupChanged, AddressOf MeetingGroupChanged
            AddHandler Main.Data.RefreshResolutionApprovals, AddressOf RefreshApprovals
            AddHandler Main.App.RefreshESignature, AddressOf RefreshESignatureFolder

            TableToValueList(gridLink.DisplayLayout.ValueLists("LinkType"), Main.Data.Cache.ResLinkType, "ResLinkTypeName", Nothing, Nothing)

            ' The approval status list is built from the cached status table, with the "Sort"
            ' argument given where the link-type list passes Nothing, and is then bound to the
            ' ResolutionApprovalStatusID column of the approval grid.
            TableToValueList(gridResolutionApproval.DisplayLayout.ValueLists("ResolutionApprovalStatus"), Main.Data.Cache.ResolutionApprovalStatus, "ResolutionApprovalStatusName", Nothing, "Sort")
            Grid_AssignValueList(gridResolutionApproval, "ResolutionApprovalStatusID", "ResolutionApprovalStatus")

            ' Called directly with action 0 and no data so the budget-source lookup is filled now
            ' instead of waiting for the first refresh event.
            RefreshBudgetSources(CType(0, MTDataAction), Nothing)

            ' Budget lines are kept in ascending LineNum order; the False argument means not
            ' descending.
            gridResolutionBudgetLine.DisplayLayout.Bands(0).SortedColumns.Clear()
            gridResolutionBudgetLine.DisplayLayout.Bands(0).SortedColumns.Add("LineNum", False)

            ' Approval rows with a null StageNum are filtered out of the grid, and the rest are
            ' ordered by stage, then by due-date meeting, both ascending.
            gridResolutionApproval.DisplayLayout.Bands(0).ColumnFilters("StageNum").FilterConditions.Add(FilterComparisionOperator.NotEquals, DBNull.Value)
            gridResolutionApproval.DisplayLayout.Bands(0).SortedColumns.Clear()
            gridResolutionApproval.DisplayLayout.Bands(0).SortedColumns.Add("StageNum", False)
            gridResolutionApproval.DisplayLayout.Bands(0).SortedColumns.Add("DueDateMeeting", False)


            ' The EDMS link button is shown only when the agency has a non-empty URL; its caption
            ' falls back to "EDMS Link" when the configured name is missing or only whitespace.
            If Main.Data.AgencySettings.EDMSLinkURL IsNot Nothing AndAlso Main.Data.AgencySettings.EDMSLinkURL.Length > 0 Then
                tbForm.Tools("AttachEDMSLink").SharedProps.Visible = True
                If Main.Data.AgencySettings.EDMSLinkName Is Nothing OrElse Main.Data.AgencySettings.EDMSLinkName.Trim.Length = 0 Then
                    tbForm.Tools("AttachEDMSLink").SharedProps.Caption = "EDMS Link"
                Else
                    tbForm.Tools("AttachEDMSLink").SharedProps.Caption = Main.Data.AgencySettings.EDMSLinkName
                End If
            Else
                tbForm.Tools("AttachEDMSLink").SharedProps.Visible = False
            End If

            ' IIf returns Object, so CInt converts its result: 1 when the agency limits functions
            ' to a single selection, otherwise 0.
            txtFunctions.MaxCount = CInt(IIf(Main.Master.AgencySettings.ResolutionLimitFunctionToSingleSelection, 1, 0))

            ' Set the resolution labels that can be customized by the agency.
            lblTitle.Text = Main.App.Terminology.LegiFileFormalTitle & ":"
            ' Field labels get a trailing colon while the matching toolbar captions use the bare
            ' agency term.
            lblBody.Text = Main.App.Terminology.LegislativeFileBody & ":"
            lblDiscussion.Text = Main.App.Terminology.LegislativeFileDiscussion & ":"
            lblComments.Text = Main.App.Terminology.LegislativeFileComments & ":"
            tbForm.Tools("ResolutionDiscussion").SharedProps.Caption = Main.App.Terminology.LegislativeFileDiscussion
            tbForm.Tools("ResolutionComments").SharedProps.Caption = Main.App.Terminology.LegislativeFileComments
            lblFinImpInsert.Text = "Click here to insert the " & App.Terminology.LegislativeFileFinancialImpact
            lblFinImpDescription.Text = App.Terminology.LegislativeFileFinancialImpact
            tbForm.Tools("ResolutionFinancialImpact").SharedProps.Caption = Main.App.Terminology.LegislativeFileFinancialImpact

            ' Global settings are read here, before the e-signature client is built, because that
            ' client takes its server URI and API version from settings.AllSettings.
            mGlobalSettingsService = New GlobalSettingsPresentationServiceRemote(Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            Dim settings = mGlobalSettingsService.GetGlobalSettings()

            mAgencyService = New AgencyPresentationServiceRemote(Main.Master.ConnectionInfo, Function() Main.Data.Connected)

            Dim attachmentService As New AttachmentPresentationServiceRemote(Main.Master.ConnectionInfo, Function() True)
            ' One attachment service object is stored in both fields, so e-signature and
            ' attachment calls share the same instance.
            mESignaturePresentation = attachmentService
            mAttachmentPresentation = attachmentService
            ' The e-signature client is configured with the current user's name and email, the
            ' connection info, the encrypted access token from the agency's startup license data
            ' and the legacy authorization header.
            mESignatureRemote = New ESignatureServiceRemoteClient(New ESignatureServiceRemoteClient.ESignatureServiceRemoteParameters With {
                .CurrentUserName = Main.Master.CurrentUser.UserName,
                .CurrentUserEmail = Main.Master.CurrentUserAccount.FieldValueSafe(Of String)("Email"),
                .MTConnection = Main.Master.ConnectionInfo,
                .ESignatureServer = settings.AllSettings(My.Resources.eSignatureServiceUri),
                .ApiVersion = settings.AllSettings(My.Resources.eSignatureServiceVersion),
                .EncryptedAccessTokens = mAgencyService.StartupData().LicenseInfo.EncryptedESignatureAccessToken,
                .LegacyAuthHeader = Main.Data.AuthorizationHeaderText
            })

            mLegiFileService = New LegiFileServiceRemoteClient(Main.Master.ConnectionInfo, Function() Main.Data.Connected)
        End If
    End Sub

    ''' <summary>
    ''' Calls the base first, then removes exactly the handlers OneTimeLoad added; removing a
    ''' handler that was never added does nothing in VB, so this is harmless if no record was ever
    ''' opened.
    ''' </summary>
    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)

        MyBase.OnClosed(e)

        RemoveHandler Main.Data.RefreshDepartments, AddressOf RefreshDepartments
        RemoveHandler Main.Data.RefreshUserAccounts, AddressOf RefreshUserAccounts
        RemoveHandler Main.Data.RefreshResolutionCategories, AddressOf RefreshResolutionCategories
        RemoveHandler Main.Data.RefreshFunctionalCategories, AddressOf RefreshFunctionalCategories
        RemoveHandler Main.Data.RefreshMeetings, AddressOf RefreshMeetings
        RemoveHandler Main.Data.RefreshRecipients, AddressOf RefreshRecipients
        RemoveHandler Main.Data.RefreshBudgetSources, AddressOf RefreshBudgetSources
        RemoveHandler Main.Data.RefreshProjects, AddressOf RefreshProjects
        RemoveHandler Main.Data.RefreshAttachments, AddressOf RefreshAttachments
        RemoveHandler Main.ClientMasterData.MeetingGroupChanged, AddressOf MeetingGroupChanged
        RemoveHandler Main.Data.RefreshResolutionApprovals, AddressOf RefreshApprovals
        RemoveHandler Main.App.RefreshESignature, AddressOf RefreshESignatureFolder

    End Sub

    ''' <summary>
    ''' ResolutionID 0 creates a new record; otherwise the record is fetched, either synchronously
    ''' or by completing an earlier asynchronous fetch passed as oResult. DiscardChanges skips the
    ''' save prompt for the current record.
    ''' </summary>
    Public Sub OpenRecord(ByVal ResolutionID As Integer, _
                          Optional ByVal LegiFileTypeID As Integer = 0, _
                          Optional ByVal TemplateID As Integer = 0, _
                          Optional ByVal Duplicate As DB_1_0.ResolutionRow = Nothing, _
                          Optional ByVal oResult As System.IAsyncResult = Nothing, _
                          Optional ByVal DiscardChanges As Boolean = False)
        Dim legiFileCustomFieldsModel As PresentationModels.MeetingDocModels.MeetingDocCustomFieldsModel = Nothing
        ' For a duplicate, the source's custom-field model is read from its dataset under
        ' "DuplicatedCustomFields" and its ID is cleared before it is given to LoadDataFromNewAPI
        ' for the new row.
        If Duplicate IsNot Nothing Then
            legiFileCustomFieldsModel = LegacyStorageHelper.RetrievePresentationModel(Of PresentationModels.MeetingDocModels.MeetingDocCustomFieldsModel)(Duplicate.DS, "DuplicatedCustomFields")
            legiFileCustomFieldsModel.ID = Nothing
        End If

        ' Reset on every call; only the Duplicate branch below sets it back to True.
        _IsDuplicate = False
        ' OrElse short-circuits, so SaveRecord is not called when DiscardChanges is True; if the
        ' user cancels the save prompt, nothing is cleared and the current record stays loaded.
        If DiscardChanges OrElse SaveRecord(True, False, False) <> MsgBoxResult.Cancel Then
            Try
                App.MainForm.ProgressTimedStart("Loading Document")
                ' mfLoading stays True for the whole load, and the Finally block resets it and
                ' stops the progress indicator even on the Exit Sub paths below.
                mfLoading = True

                ' Only the per-record tables are cleared; lookup data merged in OneTimeLoad, such
                ' as ProjectType, stays in dsMain.
                dsMain.Resolution.Clear()
                dsMain.ResolutionApproval.Clear()
                dsMain.WorkItemNotice.Clear()
                dsMain.ResolutionSponsor.Clear()
                dsMain.ResolutionProject.Clear()
                dsMain.ResolutionFunction.Clear()
                dsMain.ResLog.Clear()
                dsMain.Attachment.Clear()
                dsMain.AttachmentReview.Clear()
                dsMain.ResolutionBudgetLine.Clear()
                dsMain.Document.Clear()
                dsMain.LegiFileType.Clear()
                dsMain.DocRevision.Clear()

                If ResolutionID <> 0 Then

                    Try
                        ' The synchronous path also merges the default legislative file type (ID
                        ' 0); the asynchronous path only ends the pending fetch.
                        If oResult Is Nothing Then
                            dsMain.Merge(Main.Data.ResolutionGet(ResolutionID, True))
                            dsMain.Merge(Main.Data.LegiFileTypeGet(0))
                        Else
                            dsMain.Merge(Main.Data.EndResolutionGet(oResult))
                        End If
                    Catch ex As Exception
                        ' Any failure to fetch shows the error and closes the form, without trying
                        ' to show a partial record.
                        ExBox(ex)
                        MyBase.Close()
                        Exit Sub
                    End Try

                    ' LoadDataFromNewAPI runs before the not-found check; a missing row means the
                    ' record is gone, so it is dropped from the most-recently-used list under key
                    ' "R" and the form closes.
                    moRecord = dsMain.Resolution.FindByResolutionID(ResolutionID)
                    LoadDataFromNewAPI(Nothing)

                    If moRecord Is Nothing Then
                        MsgBox(msFileType & " " & ResolutionID & " was not found in the database and was most likely deleted.", MsgBoxStyle.Exclamation, msFileType & " Not Found")
                        App.RemoveMRU("R", ResolutionID)
                        Close(True)
                        Exit Sub
                    End If

                    ' Accepting changes makes the loaded values the unchanged baseline that
                    ' HasChanges and the deletion checks compare against.
                    moRecord.AcceptChanges()

                    ' These are reference assignments, so moOriginal and dsOriginal point to the
                    ' same row and dataset as moRecord and dsMain rather than to copies.
                    moOriginal = moRecord
                    dsOriginal = dsMain

                    App.AddMRU(moRecord)

                    App.RefreshTaskPaneDetails()

                Else 'New Resolution

                    moRecord = dsMain.Resolution.NewResolutionRow
                    ' CShort narrows the type ID and throws an overflow exception for values
                    ' outside the Short range.
                    moRecord.LegiFileTypeID = CShort(LegiFileTypeID)
                    MeetingGroupID = Main.Master.CurrentMeetingGroupID
                    moRecord.PreparerUserID = Main.Master.CurrentUser.UserID
                    moRecord.TrackChanges = False
                    ' Take the department from the prime department and use it.
                    Dim prime As DB_1_0.DepartmentRow = Main.Data.Cache.Department.FindByDepartmentID(Main.Master.CurrentUserPrimeDepartmentID())
                    ' Department choice: the user's prime department if it is cached and active;
                    ' otherwise the first active one from the preparer CSV; otherwise none.
                    ' Example: prime inactive, CSV "4,9" with 4 inactive, so the filter returns
                    ' only 9, and 9 is used.
                    If prime IsNot Nothing AndAlso Not prime.Inactive Then
                        moRecord.DepartmentID = Main.Master.CurrentUserPrimeDepartmentID()
                    Else
                        If Not Util.Empty(Main.Master.CurrentUser.PreparerDepartmentsCSV) Then
                            Dim arrActive As DB_1_0.DepartmentRow() = Main.Data.Cache.Department.Select(String.Format("DepartmentID in ({0}) AND Inactive = false", Main.Master.CurrentUser.PreparerDepartmentsCSV))
                            If arrActive.Length > 0 Then
                                moRecord.DepartmentID = arrActive(0).DepartmentID
                            End If
                        End If
                    End If

                    ' The row is added to the table before the template or duplicate is loaded, so
                    ' those loaders find it in dsMain.Resolution.
                    dsMain.Resolution.AddResolutionRow(moRecord)

                    ' LegiFiles at this point only have the default type, so merge that in.
                    dsMain.Merge(Main.Data.LegiFileTypeGet(0))

                    miOriginalTemplateID = TemplateID

                    LoadDataFromNewAPI(legiFileCustomFieldsModel)

                    ' A template takes priority: when both TemplateID and Duplicate are given, the
                    ' duplicate is ignored, and _IsDuplicate stays False.
                    If TemplateID <> 0 Then
                        ' Load the context for all LegiFile implementations.
                        LoadTemplate(TemplateID)
                    ElseIf Duplicate IsNot Nothing Then
                        ' Load the additional template object for all subclass implementations
                        _IsDuplicate = True
                        LoadTemplate(Duplicate)
                    End If

                    ' Now set the defaults for the main object.
                    Util.CopyRowValuesToDefaults(moRecord)
                End If

                ' Both branches meet here; LoadFields pushes the prepared row and tables into the
                ' controls.
                AutoLockDisabled = Main.Master.AgencySettings.ResolutionDisableAutoLocking
                LoadFields()

                SetProjectsFunctionsVisible(Not Main.Master.AgencySettings.ResolutionSimpleMode)

                ' The print-preview menu is rebuilt on each open because the template filter
                ' depends on this record's LegiFileTypeID; it keeps active, non-predefined
                ' templates whose type is null or matches.
                Dim tbPopup As PopupMenuTool = GetPopupTool(tbForm, "FilePrintPreviewResolution", False)
                tbPopup.Tools.Clear()
                For Each oRow As DB_1_0.TemplateRow In Main.Data.Cache.Util.GetTemplatesByType(TemplateType.Resolution, "PredefinedTemplate=0 and InActive=0 and (LegiFileTypeID is null or LegiFileTypeID=" & moRecord.LegiFileTypeID & ")")

                    ' A department-specific template is listed only if the current user belongs to
                    ' that department; templates with no department are shown to everyone.
                    If oRow.IsDepartmentIDNull OrElse Main.Master.CurrentUserDepartment(oRow.DepartmentID) IsNot Nothing Then
                        Dim lsToolName As String = "PrintPreviewTemplate" & oRow.TemplateID
                        ' An existing button with the same template-based name is reused, so
                        ' reopening records does not add duplicate tools; & is doubled so it shows
                        ' literally, and "Budget & Finance" does not turn into a mnemonic.
                        Dim tbInstantiated As ButtonTool = GetButtonTool(tbForm, lsToolName, True)
                        If tbInstantiated Is Nothing Then
                            tbInstantiated = New ButtonTool(lsToolName)
                            tbInstantiated.SharedProps.Caption = oRow.TemplateName.Replace("&", "&&")
                            tbForm.Tools.Add(tbInstantiated)
                        End If
                        tbPopup.Tools.AddTool(lsToolName)

                    End If
                Next
                tbForm.RefreshMerge()


                ' The attachment sync check is started in the background for this record's ID;
                ' CheckAttachmentSync does the work and OnAttachmentSyncDetermined receives the
                ' result.
                PerformBackgroundOperation(Me, _
                                           moRecord.ID, _
                                           AddressOf CheckAttachmentSync, _
                                           AddressOf OnAttachmentSyncDetermined, _
                                           False)

            Finally
                mfLoading = False
                App.MainForm.ProgressTimedStop()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The getter calls SaveFields first, so reading it copies control values into the rows as a
    ''' side effect. It returns False while custom fields or the dataset are not set up, and
    ''' custom-field changes are tested first.
    ''' </summary>
    Public ReadOnly Property HasChanges() As Boolean
        Get

            SaveFields()

            If mCustomFields Is Nothing OrElse mCustomFields.Item Is Nothing OrElse dsMain Is Nothing Then
                Return False
            End If

            If mCustomFields.Item.HasChanges Then
                Return True
            End If

            ' OrElse stops at the first table with changes; the body fragment is asked directly
            ' because its content is not held in these tables.
            Return Util.HasChanges(dsMain.Resolution, Nothing) OrElse _
                   fragBody.HasChanges OrElse _
                   Util.HasChanges(dsMain.Document, Nothing) OrElse _
                   Util.HasChanges(dsMain.ResolutionApproval, Nothing) OrElse _
                   Util.HasChanges(dsMain.ResolutionSponsor, Nothing) OrElse _
                   Util.HasChanges(dsMain.ResolutionProject, Nothing) OrElse _
                   Util.HasChanges(dsMain.ResolutionFunction, Nothing) OrElse _
                   Util.HasChanges(dsMain.ResLog, Nothing) OrElse _
                   Util.HasChanges(dsMain.ResLink, Nothing) OrElse _
                   Util.HasChanges(dsMain.ResolutionRecipient, Nothing) OrElse _
                   Util.HasChanges(dsMain.ResolutionBudgetLine, Nothing) OrElse _
                   Util.HasChanges(dsMain.Attachment.SortColumn) OrElse _
                   Util.HasChanges(dsMain.WorkItemNotice, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Counts as deleted only when an existing row was modified, its FileUpdated value changed, and
    ''' it is now null; a new, Added row therefore never reports a deleted body.
    ''' </summary>
    Public ReadOnly Property IsBodyFieldDeleted() As Boolean
        Get
            Return (moRecord.RowState = DataRowState.Modified AndAlso _
                    Util.HasChanges(dsMain.Resolution.FileUpdatedColumn) AndAlso _
                    moRecord.IsFileUpdatedNull)
        End Get
    End Property

    Public ReadOnly Property IsCommentsFieldDeleted() As Boolean
        Get
            Return (moRecord.RowState = DataRowState.Modified AndAlso _
                    Util.HasChanges(dsMain.Resolution.FileUpdatedCommentsColumn) AndAlso _
                    moRecord.IsFileUpdatedCommentsNull)
        End Get
    End Property

    Public ReadOnly Property IsDiscussionFieldDeleted() As Boolean
        Get
            Return (moRecord.RowState = DataRowState.Modified AndAlso _
                    Util.HasChanges(dsMain.Resolution.FileUpdatedDiscussionColumn) AndAlso _
                    moRecord.IsFileUpdatedDiscussionNull)
        End Get
    End Property

    'True if any large text field has been deleted
    Public ReadOnly Property IsRichFieldDeleted() As Boolean
        Get
            Return (IsBodyFieldDeleted OrElse IsCommentsFieldDeleted OrElse IsDiscussionFieldDeleted)
        End Get
    End Property

    ''' <summary>
    ''' Names the deleted fields in a fixed order of body, comments, then discussion, using agency
    ''' terms; for example, body and discussion deleted gives "Body, Discussion".
    ''' </summary>
    Public ReadOnly Property DeletedRichFields() As String
        Get
            Dim sbDeleted As New StringBuilder
            If IsBodyFieldDeleted Then
                sbDeleted.Append(App.Terminology.LegislativeFileBody)
            End If
            If IsCommentsFieldDeleted Then
                If sbDeleted.Length > 0 Then sbDeleted.Append(", ")
                sbDeleted.Append(App.Terminology.LegislativeFileComments)
            End If
            If IsDiscussionFieldDeleted Then
                If sbDeleted.Length > 0 Then sbDeleted.Append(", ")
                sbDeleted.Append(App.Terminology.LegislativeFileDiscussion)
            End If

            Return sbDeleted.ToString
        End Get
    End Property

    'Returns true if the user declines the deletion
    Public Function PromptUserToCancelFromRichFieldDeletion() As Boolean
        ' Returns False without prompting when no rich field was deleted; only an explicit No sets
        ' the cancel result.
        Dim fCancel As Boolean = False
        If IsRichFieldDeleted Then
            Dim sbPrompt As New StringBuilder
            Dim csvDeleted As String = DeletedRichFields
            sbPrompt.AppendLine("Are you sure that you want to delete these fields?")
            sbPrompt.AppendLine()
            sbPrompt.AppendLine(csvDeleted)

            Dim sTitle As String = String.Format("Delete: {0}?", csvDeleted)
            If MsgBox(sbPrompt.ToString, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, sTitle.ToString) = MsgBoxResult.No Then
                fCancel = True
            End If
        End If
        Return fCancel
    End Function

    ''' <summary>
    ''' The check depends on the row still being Modified, so this log entry can only be added
    ''' before the changes are saved and the row's state is reset; the comment records the field
    ''' names at that moment.
    ''' </summary>
    Public Sub AddRichFieldDeletionLog()
        If Me.IsRichFieldDeleted Then
            Dim delLogRow As DB_1_0.ResLogRow = Me.dsMain.ResLog.NewResLogRow
            delLogRow.ResolutionID = Me.moRecord.ResolutionID
            delLogRow.Created = Now
            delLogRow.UserID = Main.Master.CurrentUser.UserID
            delLogRow.Comment = String.Format("Confirmed deletion of {0}", Me.DeletedRichFields)
            dsMain.ResLog.AddResLogRow(delLogRow)
        End If
    End Sub

    Public Sub SaveAsRevision()
        SaveRecord(False, True, False)
    End Sub


    ''' <summary>
    ''' Given a dataset of changes to a resolution, save the changes and refresh the DataSets on the form
    ''' </summary>
    ''' <param name="changes">Changes to save</param>
    Private Sub UpdateAndRefreshResolutionRecord(ByVal changes As DB)
        ' The server's response replaces the local resolution row and the cached e-signature
        ' folder statuses.
        Dim response As DB = Main.Data.ResolutionUpdate(changes)

        dsMain.Resolution.Clear()
        mESignatureRemoteFolderStatus.Clear()

        ' Remove added and deleted rows from the form.
        RemoveAddedAndDeletedRows(dsMain.ResolutionApproval)
        ' Locally added and deleted child rows are dropped so the merged response supplies the
        ' saved versions, rather than leaving the local copies next to them.
        RemoveAddedAndDeletedRows(dsMain.ResolutionSponsor)
        RemoveAddedAndDeletedRows(dsMain.ResolutionProject)
        RemoveAddedAndDeletedRows(dsMain.ResolutionFunction)
        RemoveAddedAndDeletedRows(dsMain.ResLink)
        RemoveAddedAndDeletedRows(dsMain.ResLog)
        RemoveAddedAndDeletedRows(dsMain.Document)
        RemoveAddedAndDeletedRows(dsMain.ResolutionRecipient)
        RemoveAddedAndDeletedRows(dsMain.ResolutionBudgetLine)
        RemoveAddedAndDeletedRows(dsMain.Attachment)
        RemoveAddedAndDeletedRows(dsMain.AttachmentReview)
        RemoveAddedAndDeletedRows(dsMain.WorkItemNotice)
        RemoveAddedAndDeletedRows(dsMain.DocRevision)

        dsMain.Merge(response)

        ' moRecord is pointed at the first resolution row of the merged response, since the old
        ' row was cleared above.
        moRecord = dsMain.Resolution(0)
    End Sub

    ''' <summary>
    ''' Build a key string from the input attachment's type, title, format and path
    ''' </summary>
    ''' <param name="attachmentRow">the attachment to extract the values from</param>
    ''' <returns>The combined key string</returns>
    Private Function GetAttachmentHashCode(ByVal attachmentRow As DB_1_0.AttachmentRow) As String

        ' Fields are concatenated with no separators and null fields are skipped; for example,
        ' type 3, title "A", format "pdf" and a null path give "3Apdf".
        Dim stringBuilder As New StringBuilder()
        stringBuilder.Append(attachmentRow.AttachmentTypeID.ToString())

        If Not attachmentRow.IsTitleNull Then
            stringBuilder.Append(attachmentRow.Title)
        End If

        If Not attachmentRow.IsFileFormatNull Then
            stringBuilder.Append(attachmentRow.FileFormat)
        End If

        If Not attachmentRow.IsPathNull Then
            stringBuilder.Append(attachmentRow.Path)
        End If

        Return stringBuilder.ToString

    End Function

#End Region

End Class
