' Saves the resolution being edited, reloads the form from the saved record, and saves or loads
' resolution templates. SaveRecord runs a fixed chain of gates: grid edits are flushed, then come
' the change check, the prompt, validation, the track-changes log entry and the lock prompt. It
' then pushes dsMain's changes through UpdateAndRefreshResolutionRecord, with a second pass that
' restores attachment sort order on duplicated records. After a successful save, the saved record
' and data set become the new baseline, and LoadFields refills every control, child-table default
' and document editor from moRecord. LoadTemplate reads an XML template into a fresh DB and hands
' its first resolution row to an overload, then copies its custom fields. Option Compare Text
' makes string comparisons in this file, such as the "doc" and "xml" format checks,
' case-insensitive.
Option Compare Text

Imports M2Common
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports MinutetraqDataClient
Imports MinuteTraqMisc

Partial Public Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form
    Implements IDiagnosticScriptHandler

    ''' <summary>
    ''' Returns Yes when the save succeeded or there was nothing to save, No when no record is
    ''' loaded, and Cancel or PromptSave's own answer when the save is abandoned. ForceTrackChanges
    ''' sends the save through the log-entry path even when the record's TrackChanges is off, and
    ''' skipValidation bypasses ValidateAll.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean, Optional ByVal ForceTrackChanges As Boolean = False, Optional ByVal skipValidation As Boolean = False) As MsgBoxResult
        ' No is returned here rather than Yes, so callers can tell that nothing was saved.
        If moRecord Is Nothing Then Return MsgBoxResult.No

        'Deal with changes in grids
        Grid_ExitEditMode(gridResolutionApproval, gridAttachment, gridLink, gridResolutionBudgetLine, gridResolutionRecipient)

        'Check to see if there is anything to save
        If HasChanges() = False Then Return MsgBoxResult.Yes


        'Give the user the option to save if Prompt is True
        Dim retVal As MsgBoxResult = PromptSave(msFileType, Prompt)
        ' Any answer other than Yes from the save prompt, such as No or Cancel, is passed back
        ' unchanged so the caller can decide whether to discard or stay.
        If retVal <> MsgBoxResult.Yes Then Return retVal

        'Validate
        If skipValidation = False AndAlso ValidateAll(True) = False Then
            Return MsgBoxResult.Cancel
        End If

        'Open Log Entry Screen if track changes
        If (ForceTrackChanges OrElse moRecord.TrackChanges) Then
            'Determine if user wishes to abort altogether
            If PromptUserToCancelFromRichFieldDeletion() Then
                ' Every cancel in this block returns before any data is written.
                Return MsgBoxResult.Cancel
            End If

            'Get result from log entry form
            If OpenLogEntry(ForceTrackChanges) = DialogResult.Cancel Then
                Return MsgBoxResult.Cancel
            Else
                'Add a Log for any rich fields being deleted
                AddRichFieldDeletionLog()
            End If
        End If

        ' The lock prompt is the last gate before writing; cancelling it stops the save after the
        ' log-entry steps have already run.
        If frmSuperLockPrompt.ShowPromptIfNeeded(moRecord) = DialogResult.Cancel Then
            Return MsgBoxResult.Cancel
        End If

        Try
            ' mfSaving stays True for the whole write and reload, and the Finally block clears it
            ' even when an exception is thrown.
            mfSaving = True
            Dim oChanged As DB
            ' When GetChanges yields Nothing, the update block is skipped, but custom fields, the
            ' baseline reset and LoadFields still run.
            oChanged = GetChanges(dsMain, moRecord)

            If oChanged IsNot Nothing Then
                ' Maps each attachment's hash to its Sort value so rows can be matched by content
                ' after the update rather than by row identity. Because the indexer overwrites,
                ' two attachments with the same hash and sorts 1 and 2 leave only 2 in the map.
                Dim attachmentHashCodeToSortMapping As New Dictionary(Of String, Short)
                'Before we save, if the record is a duplicated record, keep reference to all the files,
                'so we can mark them to the correct sort order later
                If _IsDuplicate AndAlso dsMain.Attachment IsNot Nothing AndAlso dsMain.Attachment.Count > 0 Then
                    ' for each attachment record, store attachment hash code along with sort order
                    For Each attachment As DB_1_0.AttachmentRow In dsMain.Attachment
                        Dim attachmentHashCode As String = GetAttachmentHashCode(attachment)
                        attachmentHashCodeToSortMapping(attachmentHashCode) = attachment.Sort
                    Next
                End If

                UpdateAndRefreshResolutionRecord(oChanged)

                'Set attachment sort order correctly
                If _IsDuplicate Then
                    Dim resolutionAttachmentRows As DB_1_0.AttachmentRow() = moRecord.GetAttachmentRows()
                    For Each attachment As DB_1_0.AttachmentRow In resolutionAttachmentRows
                        Try
                            ' A hash missing from the map makes the indexer throw; the catch logs
                            ' it and leaves that row's Sort unchanged, and the loop continues with
                            ' the remaining rows.
                            attachment.Sort = attachmentHashCodeToSortMapping(GetAttachmentHashCode(attachment))
                        Catch ex As Exception
                            ExLog(ex)
                        End Try
                    Next

                    ' A second GetChanges picks up only the Sort edits just made, and a second
                    ' update writes them. Clearing _IsDuplicate keeps later saves from repeating
                    ' this pass.
                    Dim changedB As DB = GetChanges(dsMain, moRecord)
                    UpdateAndRefreshResolutionRecord(changedB)
                    _IsDuplicate = False
                End If
            End If
            'end change for bug # 2141

            CustomFields.FillFromLegacyModel(moRecord, mLegiFileType.Item)
            ' ID is assigned after FillFromLegacyModel so the custom fields carry the ID of the
            ' record as it stands after the update.
            CustomFields.ID = moRecord.ID

            ' The call is asynchronous, so SaveRecord returns Yes without waiting for it. The
            ' custom-field changes are accepted only in the success callback, and any failure is
            ' reported through ExBox.
            MeetingDocService.UpdateCustomFieldsAsync(CustomFields,
                                        Sub(ByVal m As ElteVia.PresentationModels.MeetingDocModels.MeetingDocCustomFieldsModel)
                                            mCustomFields.Item.AcceptChanges()
                                        End Sub, AddressOf ExBox)

            ' Marks the DocRevision rows in dsMain as unchanged, so they no longer carry pending
            ' changes.
            dsMain.DocRevision.AcceptChanges()

            'mark this resolution form
            Main.App.RegisterResolutionForm(Me, moRecord.ResolutionID)

            ' The saved record and data set become the reference copies that later change checks
            ' compare against.
            moOriginal = moRecord
            dsOriginal = dsMain

            ' Reloading refreshes every control and re-applies the child-table defaults using the
            ' record's current ResolutionID.
            LoadFields()

            Main.App.AddMRU(moRecord)

            PlaySound(ApplicationSound.Save)
            ' Pushes the next auto-unlock check one minute past the save.
            mdAutoUnlockCheckTime = Date.Now.AddMinutes(1)

            Return MsgBoxResult.Yes
        Catch ex As Exception
            ' ToLower makes the match case-insensitive; errors whose message contains this code
            ' get a support line appended to the error dialog.
            If ex.Message.ToLower.Contains("lm-5046") Then
                'Usually this is when your trial account has expired.
                ExBox(ex, ex.Message + vbCrLf + vbCrLf + "Please call support for assistance: 555-555-0100", MsgBoxStyle.Critical, "Error Saving " & msFileType)
            Else
                ExBox(ex, MsgBoxStyle.Critical, "Error Saving " & msFileType)
            End If
            ' Any exception during the write or reload reports the error and returns Cancel.
            Return MsgBoxResult.Cancel
        Finally
            mfSaving = False
        End Try


    End Function
    ''' <summary>
    ''' Copies moRecord into the form's controls, sets column defaults for new rows, and loads the
    ''' body, discussion and comments editors. Lookup lists are refreshed before values are assigned
    ''' so the combos have items to match.
    ''' </summary>
    Private Sub LoadFields()
        ' Treated as new only at revision step 0 with an unsaved (Added) or missing record. For
        ' example, miRevisionStep = 2 gives False even for an Added row.
        Dim fNew As Boolean = (miRevisionStep = 0 AndAlso (moRecord Is Nothing OrElse moRecord.RowState = DataRowState.Added))

        'Fill the security for this record's fields into the access control arrays
        mLegiFieldSecurity = Nothing

        RefreshRevisionArrows()

        ' New rows in each child table default to this ResolutionID, and new resolution rows
        ' default to the current user as preparer.
        SetDefault(dsMain.Resolution, "PreparerUserID", M2Common.Main.Master.CurrentUser.UserID)
        SetDefault(dsMain.ResolutionApproval, "ResolutionID", moRecord.ResolutionID)
        SetDefault(dsMain.ResolutionSponsor, "ResolutionID", moRecord.ResolutionID)
        SetDefault(dsMain.ResolutionProject, "ResolutionID", moRecord.ResolutionID)
        SetDefault(dsMain.ResolutionFunction, "ResolutionID", moRecord.ResolutionID)
        SetDefault(dsMain.ResLog, "ResolutionID", moRecord.ResolutionID)
        SetDefault(dsMain.ResLink, "ResolutionID", moRecord.ResolutionID)
        SetDefault(dsMain.ResolutionRecipient, "ResolutionID", moRecord.ResolutionID)
        SetDefault(dsMain.ResolutionBudgetLine, "ResolutionID", moRecord.ResolutionID)
        SetDefault(dsMain.Attachment, "ResolutionID", moRecord.ResolutionID)

        RefreshFileType()
        RefreshDepartments()
        RefreshProjects()
        RefreshUserAccounts()
        RefreshMeetings()
        RefreshUserLookups()


        ' New record with no XML template loaded: fields are cleared, but the department keeps any
        ' value already on the record. When a template was loaded, its values are kept and the
        ' existing-record branch fills the form instead.
        If fNew AndAlso Not mfXMLTemplateLoaded Then
            ResolutionStatus = DB_1_0.ResolutionStatusCreated
            txtShortTitle.Value = String.Empty
            txtTitle.Value = String.Empty
            cboMeetingID.Value = String.Empty

            If moRecord.IsNull("DepartmentID") Then
                cboDepartmentID.Value = String.Empty
            Else
                cboDepartmentID.Value = moRecord.DepartmentID
            End If

            RefreshInitiators()
            cboResolutionCategoryID.Value = String.Empty
            txtSponsors.Text = String.Empty
            txtProjects.Text = String.Empty
            txtFunctions.Text = String.Empty
            lblRevisionInfo.Text = String.Empty

            txtFinImpDescription.Value = String.Empty
            chkFinImpAffectsBudget.Checked = False

            lblResolutionID.Text = String.Empty
            txtUserText1.Text = String.Empty
            txtUserText2.Text = String.Empty
            cboUserLookup1.SelectedIndex = -1
            cboUserLookup2.SelectedIndex = -1
            cboUserLookup3.SelectedIndex = -1
            cboUserLookup4.SelectedIndex = -1
            txtUserDate1.Value = String.Empty
            txtUserDate2.Value = String.Empty

            cboUserUser1.SelectedIndex = -1
            cboUserUser2.SelectedIndex = -1

            cboUserDept1.SelectedIndex = -1
            cboUserDept2.SelectedIndex = -1

            GetCheckTool(tbForm, "ResolutionTrackChanges", False).Checked = False


            RefreshConfidential()

            ' Mirrors the PreparerUserID default set at the top of the method.
            moRecord.PreparerUserID = M2Common.Main.Master.CurrentUser.UserID

        Else
            'Main fields and underlying form settings
            If moRecord.IsNull("ResolutionStatusID") Then
                ResolutionStatus = DB_1_0.ResolutionStatusCreated
            Else
                ResolutionStatus = moRecord.ResolutionStatusID
            End If
            If moRecord.IsNull("ShortTitle") Then
                txtShortTitle.Value = String.Empty
            Else
                txtShortTitle.Value = moRecord.ShortTitle
            End If
            If moRecord.IsNull(AttachmentGridColumns.Title.ToString) Then
                txtTitle.Value = String.Empty
            Else
                txtTitle.Value = moRecord.Title
            End If

            If moRecord.IsMeetingIDNull Then
                cboMeetingID.Value = String.Empty
            Else
                cboMeetingID.Value = moRecord.MeetingID
            End If
            If moRecord.IsNull("DepartmentID") Then
                cboDepartmentID.Value = String.Empty
            Else
                cboDepartmentID.Value = moRecord.DepartmentID
            End If

            If moRecord.IsNull("ResolutionCategoryID") Then
                cboResolutionCategoryID.Value = String.Empty
            Else
                cboResolutionCategoryID.Value = moRecord.ResolutionCategoryID
            End If
            If moRecord.IsNull("InitiatorUserID") Then
                cboInitiatorUserID.Value = String.Empty
            Else
                cboInitiatorUserID.Value = moRecord.InitiatorUserID
            End If

            'Budget Tab
            txtTitle.ForceRefresh()
            ' Each CSV list is rebuilt and then parsed again so the text box reflects the current
            ' child rows.
            RefreshSponsorCSV()
            txtSponsors.ParseAndValidate()
            RefreshProjectCSV()
            txtProjects.ParseAndValidate()
            RefreshFunctionCSV()
            txtFunctions.ParseAndValidate()


            'Form Design Tab
            If moRecord.IsUpdatedNull Then
                lblRevisionInfo.Text = String.Empty
            Else
                ' Formats the timestamp as month/day/year with 12-hour time and AM/PM.
                lblRevisionInfo.Text = "Updated " + moRecord.Updated.ToString("M/d/yyyy h:mm tt")
            End If
            ' RevisionNum 0 while stepping through revisions (miRevisionStep > 0) appends " -
            ' Original". RevisionNum 3 appends " - Revision " plus Util.RevisionNumToString(3).
            ' RevisionNum 0 at step 0 appends nothing.
            If moRecord.RevisionNum = 0 AndAlso miRevisionStep > 0 Then
                lblRevisionInfo.Text &= " - Original"
            ElseIf moRecord.RevisionNum > 0 Then
                lblRevisionInfo.Text &= " - Revision " + Util.RevisionNumToString(moRecord.RevisionNum)
            End If

            If moRecord.IsFinImpDescriptionNull Then
                txtFinImpDescription.Text = String.Empty
            Else
                txtFinImpDescription.Value = moRecord.FinImpDescription
            End If
            chkFinImpAffectsBudget.Checked = moRecord.FinImpAffectsBudget

            'Other Info Tab
            If fNew Then
                lblResolutionID.Text = String.Empty
            Else
                lblResolutionID.Text = "ID# " & moRecord.ResolutionID
            End If
            If moRecord.IsUserText1Null Then
                txtUserText1.Value = String.Empty
            Else
                txtUserText1.Value = moRecord.UserText1
            End If
            If moRecord.IsUserText2Null Then
                txtUserText2.Value = String.Empty
            Else
                txtUserText2.Value = moRecord.UserText2
            End If
            ' The lookup, user and department combos are set by SelectedValue; SelectedIndex -1
            ' clears the selection when the column is null.
            If moRecord.IsUserLookup1Null Then
                cboUserLookup1.SelectedIndex = -1
            Else
                cboUserLookup1.SelectedValue = moRecord.UserLookup1
            End If
            If moRecord.IsUserLookup2Null Then
                cboUserLookup2.SelectedIndex = -1
            Else
                cboUserLookup2.SelectedValue = moRecord.UserLookup2
            End If
            If moRecord.IsUserLookup3Null Then
                cboUserLookup3.SelectedIndex = -1
            Else
                cboUserLookup3.SelectedValue = moRecord.UserLookup3
            End If
            If moRecord.IsUserLookup4Null Then
                cboUserLookup4.SelectedIndex = -1
            Else
                cboUserLookup4.SelectedValue = moRecord.UserLookup4
            End If
            If moRecord.IsUserDate1Null Then
                txtUserDate1.Value = String.Empty
            Else
                txtUserDate1.Value = moRecord.UserDate1
            End If
            If moRecord.IsUserDate2Null Then
                txtUserDate2.Value = String.Empty
            Else
                txtUserDate2.Value = moRecord.UserDate2
            End If
            If moRecord.IsUserUser1Null Then
                cboUserUser1.SelectedIndex = -1
            Else
                cboUserUser1.SelectedValue = moRecord.UserUser1
            End If
            If moRecord.IsUserUser2Null Then
                cboUserUser2.SelectedIndex = -1
            Else
                cboUserUser2.SelectedValue = moRecord.UserUser2
            End If
            If moRecord.IsUserDept1Null Then
                cboUserDept1.SelectedIndex = -1
            Else
                cboUserDept1.SelectedValue = moRecord.UserDept1
            End If
            If moRecord.IsUserDept2Null Then
                cboUserDept2.SelectedIndex = -1
            Else
                cboUserDept2.SelectedValue = moRecord.UserDept2
            End If

            With GetCheckTool(tbForm, "ResolutionTrackChanges", False)
                .Checked = moRecord.TrackChanges
            End With


            RefreshConfidential()

            RefreshLockAndReadOnly()
            RefreshWarnings()
            RefreshBudgetTotal()
            ResizeResolutionRecipientGrid()
            ResizeLinkGrid()
            RefreshDepartmentLabel()

            RefreshInitiators()


            RefreshRecipients()
            RefreshBudgetSources()


            ' The attachment grid is disabled before the e-signature folder refresh starts in the
            ' background; RefreshESignatureFolderComplete is passed as the completion handler.
            gridAttachment.Enabled = False
            PerformBackgroundOperation(Of frmResolution, Boolean)(Me, Me, AddressOf RefreshESignatureFolder, AddressOf RefreshESignatureFolderComplete, False)
        End If


        ' IIf yields either "Sponsors:" or "Sponsors (Optional):", depending on RequireSponsor.
        lblSponsors.Text = "Sponsors" & IIf(RequireSponsor, String.Empty, " (Optional)") & ":"


        RefreshResolutionCategories()
        RefreshFunctionalCategories()


        ' The body is loaded in one of three ways. With no format, a new work file is created in
        ' the agency default format, which also becomes the column default. With a format but no
        ' data, it is loaded from the cached file. Otherwise it is loaded from the record's bytes.
        ' Math.Abs shows an ID of -5 as "New Legislative File 5".
        If moRecord.IsFileFormatNull Then
            moRecord.FileFormat = M2Common.Main.Master.AgencySettings.ResolutionDefaultFileFormat
            dsMain.Resolution.Columns.Item("FileFormat").DefaultValue = moRecord.FileFormat
            fragBody.LoadFile(Main.Data.CreateNewWorkFile(DataFileType.ResolutionDoc, moRecord.ResolutionID, moRecord.FileFormat),
                              moRecord.FileFormat, fNew)
            fragBody.Title = "New Legislative File " & Math.Abs(moRecord.ResolutionID)

        ElseIf moRecord.IsFileDataNull Then
            fragBody.LoadFile(Main.Data.CreateWorkFileFromCached(Main.Data.GetCachedResolutionPath(moRecord.ResolutionID), moRecord.FileFormat),
                                 moRecord.FileFormat, fNew)
            fragBody.Title = "Legislative File " & moRecord.ResolutionID

        Else
            fragBody.LoadFile(DataFileType.ResolutionDoc, moRecord.ResolutionID, moRecord.FileFormat, moRecord.FileData, fNew)
            fragBody.Title = "Legislative File " & moRecord.ResolutionID
        End If
        ' When the editor reports a preferred Word size, the body panel is resized to that height.
        If fragBody.WordPreferredSize IsNot Nothing Then
            HandleFragEditorContentResized(New Rectangle(fragBody.Left, fragBody.Top, fragBody.Width, fragBody.WordPreferredSize.Value.Height), fragBody, Me.pnlBody, pnlBodyBorder)
        End If

        ' The original template is applied only to new records with a nonzero template ID that did
        ' not come from an XML template.
        If fNew AndAlso miOriginalTemplateID <> 0 AndAlso Not mfXMLTemplateLoaded Then
            Me.fragBody.LoadTemplate(miOriginalTemplateID, True)
        End If

        ResizeTitle()

        ' A new record gets its file type's discussion template, and ResetHasChanges keeps that
        ' template content from counting as a user edit.
        If fNew Then
            Dim legiFileType As DB_1_0.LegiFileTypeRow = Main.Data.Cache.LegiFileType.FindByLegiFileTypeID(moRecord.LegiFileTypeID)
            If legiFileType IsNot Nothing AndAlso Not legiFileType.IsDiscussionTemplateIDNull Then
                fragDiscussion.LoadTemplate(legiFileType.DiscussionTemplateID, True)
                fragDiscussion.ResetHasChanges()
            End If
        End If
        ' Discussion uses the same three cases as the body. With data missing but a format set, it
        ' is loaded from the cache into the work-file path. With a missing format, it uses the
        ' agency default format and no data. Otherwise it uses the record's own format and bytes.
        If moRecord.IsFileDataDiscussionNull AndAlso Not moRecord.IsFileFormatDiscussionNull Then
            fragDiscussion.LoadFile(Main.Data.CreateWorkFileFromCached(Main.Data.GetCachedResolutionDiscussionPath(moRecord.ResolutionID), moRecord.FileFormatDiscussion, Main.Data.GetWorkFilePath(DataFileType.ResolutionDiscussion, moRecord.ResolutionID, moRecord.FileFormatDiscussion)), moRecord.FileFormatDiscussion, fNew)
        ElseIf moRecord.IsFileFormatDiscussionNull OrElse moRecord.IsFileDataDiscussionNull Then
            fragDiscussion.LoadFile(DataFileType.ResolutionDiscussion, moRecord.ResolutionID, M2Common.Main.Master.AgencySettings.ResolutionDefaultFileFormat, Nothing, fNew)
        Else
            fragDiscussion.LoadFile(DataFileType.ResolutionDiscussion, moRecord.ResolutionID, moRecord.FileFormatDiscussion, moRecord.FileDataDiscussion, fNew)
        End If
        ' Only doc-format discussions are resized; under Option Compare Text, "DOC" matches too.
        If fragDiscussion.FileFormat = "doc" Then
            If fragDiscussion.WordPreferredSize IsNot Nothing Then
                HandleFragEditorContentResized(New Rectangle(fragDiscussion.Left, fragDiscussion.Top, fragDiscussion.Width, fragDiscussion.WordPreferredSize.Value.Height), fragDiscussion, Me.pnlDiscussion, pnlDiscussionBorder)
            End If
        End If
        ' Comments follow the same three-way load as the discussion, using the comments cache and
        ' work-file paths.
        If moRecord.IsFileDataCommentsNull AndAlso Not moRecord.IsFileFormatCommentsNull Then
            fragComments.LoadFile(Main.Data.CreateWorkFileFromCached(Main.Data.GetCachedResolutionCommentsPath(moRecord.ResolutionID), moRecord.FileFormatComments, Main.Data.GetWorkFilePath(DataFileType.ResolutionComments, moRecord.ResolutionID, moRecord.FileFormatComments)), moRecord.FileFormatComments, fNew)
        ElseIf moRecord.IsFileFormatCommentsNull OrElse moRecord.IsFileDataCommentsNull Then
            fragComments.LoadFile(DataFileType.ResolutionComments, moRecord.ResolutionID, M2Common.Main.Master.AgencySettings.ResolutionDefaultFileFormat, Nothing, fNew)
        Else
            fragComments.LoadFile(DataFileType.ResolutionComments, moRecord.ResolutionID, moRecord.FileFormatComments, moRecord.FileDataComments, fNew)
        End If
        If fragComments.WordPreferredSize IsNot Nothing Then
            HandleFragEditorContentResized(New Rectangle(fragComments.Left, fragComments.Top, fragComments.Width, fragComments.WordPreferredSize.Value.Height), fragComments, Me.pnlComments, pnlCommentsBorder)
        End If


        RefreshMeetingGroupInfo()

        ' The status and routing hash are captured after loading so later changes can be compared
        ' against this state.
        miOriginalStatus = ResolutionStatus

        msSynchRoutingLastHash = RoutingParametersHash


        ' These defaults are set after the editors load so new rows take the formats the editors
        ' actually use, plus the department and initiator now selected.
        SetDefault(dsMain.Resolution, "FileFormat", fragBody.FileFormat)
        SetDefault(dsMain.Resolution, "FileFormatDiscussion", fragDiscussion.FileFormat)
        SetDefault(dsMain.Resolution, "FileFormatComments", fragComments.FileFormat)
        SetDefault(dsMain.Resolution, "DepartmentID", cboDepartmentID.SelectedValue)
        SetDefault(dsMain.Resolution, "InitiatorUserID", cboInitiatorUserID.SelectedValue)

        RefreshToolbar(True)
        cmdSetStatus.PopupItemKey = String.Empty
        cmdSetStatus.PopupItemProvider = Nothing

        ' The label texts are set only when a resolution row exists.
        If dsMain.Resolution.Count > 0 Then
            lblProjects.Text = "Projects" & IIf(RequireProject, String.Empty, " (Optional)") & ":"
            lblFunctions.Text = Main.App.Terminology.Function & IIf(RequireFunction, String.Empty, " (Optional)") & ":"
        End If
        frmResolution_Fill_Panel.AutoScrollPosition = New Point(0, 0)


        Grid_ReInitializeAll(gridResolutionApproval)

        SynchRoutingAuto(True)

        ' The filter is built by concatenation, for example "ResolutionID=42 AND
        ' OriginTargetMeeting=1 AND ResolutionApprovalStatusID=" followed by the enum's numeric
        ' value.
        Dim oApproval As DB_1_0.ResolutionApprovalRow = FindRow(dsMain.ResolutionApproval,
                                                                "ResolutionID=" & moRecord.ResolutionID _
                                                                & " AND OriginTargetMeeting=1 AND ResolutionApprovalStatusID=" & ResolutionApprovalStatus.AddedByReceiptOrMeeting)


        ' The meeting cannot be changed once an approval row exists that was added by receipt or
        ' meeting.
        cboMeetingID.Enabled = (oApproval Is Nothing)

        SetFileFieldUI()

    End Sub
    ''' <summary>
    ''' SaveFields runs before the dialog is created so frmSaveAsTemplate receives moRecord holding
    ''' the current control values. Any error is shown as a message and nothing is returned.
    ''' </summary>
    Private Sub SaveAsTemplate()
        Try
            SaveFields()

            Dim form As New frmSaveAsTemplate(miOriginalTemplateID, moRecord)
            form.ShowDialog(Me)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Saving as Template")
        End Try
    End Sub

    ''' <summary>
    ''' A missing or non-XML template is silently ignored. TemplateGet must run before ReadXml
    ''' because ReadXml reads the cached path, and InferSchema allows columns the typed DB does not
    ''' declare.
    ''' </summary>
    Private Sub LoadTemplate(TemplateID As Integer)
        Try
            Dim template As DB_1_0.TemplateRow = Main.Data.Cache.Template.FindByTemplateID(TemplateID)
            If template Is Nothing Then Exit Sub
            If template.FileFormat <> "xml" Then Exit Sub

            Main.Data.TemplateGet(TemplateID, String.Empty)
            Dim ds As New DB
            ds.ReadXml(Main.Data.GetCachedTemplatePath(TemplateID), XmlReadMode.InferSchema)

            ' A template with no resolution row loads nothing.
            If ds.Resolution.Count = 0 Then Exit Sub

            Dim oTemplate As DB_1_0.ResolutionRow = ds.Resolution.Item(0)

            Dim tid As Integer = oTemplate.ResolutionID

            ' The row overload copies the template's resolution values into the form.
            LoadTemplate(oTemplate)

            ' The template's custom fields are stored in the same data set under
            ' "ResolutionCustomFields", and a template without them skips this step.
            Dim model As ElteVia.PresentationModels.MeetingDocModels.MeetingDocCustomFieldsModel = _
             LegacyStorageHelper.RetrievePresentationModel(Of ElteVia.PresentationModels.MeetingDocModels.MeetingDocCustomFieldsModel)(ds, "ResolutionCustomFields")

            If model IsNot Nothing Then
                Me.CopyCustomFieldValues(model)
                'Forcibly fill out the multiselects, since the cached custom field lookup
                'may not contain them for this entity (they may have been created for
                'another doc type, AND have made an appearance only in the template for this one)
                For i As Integer = 0 To 3
                    FillMultiselectCustomFields(mMultiSelectControls(i), ElteVia.PresentationModels.MeetingDocModels.MeetingDocCustomFieldModule.FieldValueOrDefault(Of MinuteTraqMisc.LookupModels.Lookup())(model.MultiSelect(i)))
                Next
            End If
        Catch ex As Exception
            ' Loading errors are shown as a message and leave whatever has already been copied
            ' into the form.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Loading Template")

        End Try
    End Sub

 
End Class
