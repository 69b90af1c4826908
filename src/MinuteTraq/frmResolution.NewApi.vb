' Backs the resolution editor form with several features: the attachment grid's link picker, a
' Word printout preview, an Accela attachment-sync check, e-signature voiding and opening, a
' budget dump for the diagnostic console, and user-defined custom fields loaded through remote
' presentation services. LoadDataFromNewAPI fills mLegiFileType and mCustomFields. It then calls
' InitCustomFields, which wraps each editor around its slot in CustomFields. LayoutCustomFields,
' RefreshCustomFieldValuesFromEditors and the editor event handlers all rely on those wrappers, so
' they only work after that load has run. Option Compare Text makes every string "=" in this file
' case-insensitive, including label and lookup-name matches.
Option Compare Text

Imports MinuteTraqMisc
Imports MinuteTraq.GarnoDor.Controls
Imports LM.Auth.Models
Imports ConstructSDKIntegration
Imports M2Common
Imports ElteVia
Imports ElteVia.Models.PresentationModels.CategoryWorkItemModels
Imports ElteVia.PresentationModels.MeetingDocModels
Imports ElteVia.RemoteClient
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports MinuteTraqMisc.LookupModels

#Region " Public Class frmResolution"

Partial Public Class frmResolution
    Inherits GarnoDor.Controls.Form
    Implements IDiagnosticScriptHandler

#Region "Handlers"

    ''' <summary>
    ''' When a Title dropdown closes, the value list maps the chosen display text back to its data
    ''' value. A positive value is written to both ToResolutionID and DocID; for example, picking an
    ''' item valued 42 sets both cells to 42. A value of zero or less leaves the row unchanged, and
    ''' so does any exception, such as text missing from the list or a value that isn't numeric.
    ''' </summary>
    Private Sub gridLink_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles gridLink.AfterCellListCloseUp
        If e.Cell.Column.Key = AttachmentGridColumns.Title.ToString() Then
            Try
                Dim list As Infragistics.Win.IValueList = e.Cell.Column.ValueList
                Dim newValue As Long = CLng(list.GetValue(e.Cell.Text, 0))
                If newValue > 0 Then
                    e.Cell.Row.Cells("ToResolutionID").Value = newValue
                    e.Cell.Row.Cells("DocID").Value = newValue
                End If
            Catch ex As Exception
            End Try

        End If
    End Sub

    Private Sub picClerkLock_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClerkLock.DoubleClick
        RequeryLockInfo()
    End Sub

#End Region

#Region "Preview Printout"

    ''' <summary>
    ''' WordPath is both the template input and the final output location. The printout is generated
    ''' to a separate path and converted. Only then is the template file deleted and the generated
    ''' file moved into its place, so the caller finds the result at the same path it supplied.
    ''' Custom field values reach the generator through GetNewAPIDataForGenerator.
    ''' </summary>
    Public Sub PreviewPrintout(WordPath As String, PDFPath As String)
        Dim generator As New AMClientGeneratorInterop(GetNewAPIDataForGenerator())
        generator.TemplateOverridePath = WordPath
        Dim newPath As String
        ' Generate the printout and save it in the specified location.
        newPath = TalraLix.M2Generator.GenerateResolutionPrintout(moRecord, generator, GenerateMode.Print, ResolutionTemplateSetting.Default, -1)
        WordUtil.TryConvertToDocx(newPath, "")
        IO.File.Delete(WordPath)
        IO.File.Move(newPath, WordPath)
    End Sub

#End Region

#Region "Accela"

    ''' <summary>
    ''' Returns Nothing when integration credentials are missing or the record is unsaved (ID zero
    ''' or negative), so a new resolution never queries the integration. Otherwise it looks up the
    ''' imported record for this ID and asks for its attachments.
    ''' </summary>
    Private Function CheckAttachmentSync(ByVal resolutionID As Long) As DocumentToAttachment()
        If Not Main.App.IntegrationHelper.HasCredentials Then Return Nothing
        If resolutionID <= 0 Then Return Nothing
        Dim recordToCheck As RecordToLegiFile = Main.App.IntegrationHelper.GetImportedRecord(resolutionID)
        Return Main.App.IntegrationHelper.GetAttachmentsForImport(recordToCheck, True)
    End Function

    ''' <summary>
    ''' An empty or Nothing array leaves the link's visibility as it was rather than hiding it.
    ''' Otherwise the link shows when at least one attachment passes AttachmentShouldBeSynced.
    ''' </summary>
    Private Sub OnAttachmentSyncDetermined(attachments As DocumentToAttachment())
        If Util.IsEmpty(attachments) Then
            Return
        End If
        Dim shouldShowSyncLink = attachments.Any(AddressOf AttachmentShouldBeSynced)
        Me.lnkSyncAttachments.Visible = shouldShowSyncLink
    End Sub

    ''' <summary>
    ''' An attachment qualifies unless it is already imported or it has a valid upload date on or
    ''' before the record's Created date. For example, an upload dated the day before Created is
    ''' skipped. An invalid upload date does not exclude the attachment.
    ''' </summary>
    Private Function AttachmentShouldBeSynced(attachment As DocumentToAttachment) As Boolean
        If attachment.AlreadyImported Then Return False
        If Util.IsValidDate(attachment.DocumentUploadedDate) AndAlso attachment.DocumentUploadedDate <= moRecord.Created Then Return False
        Return True
    End Function

    Private Sub lnkSyncAttachments_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSyncAttachments.LinkClicked
        ShowAccelaAttachmentSync()
    End Sub

    ''' <summary>
    ''' Syncing is refused while the form has unsaved changes, so that reopening the record
    ''' afterwards cannot discard edits. On OK the record is reopened by its ID to reload the synced
    ''' attachments.
    ''' </summary>
    Private Sub ShowAccelaAttachmentSync()
        If HasChanges Then
            MsgBox("You must save any changes to this " & msFileType & " before syncing attachments.", MsgBoxStyle.Exclamation)
            Return
        End If
        If frmAccelaAttachmentSync.ShowForm(moRecord.ResolutionID) = DialogResult.OK Then
            OpenRecord(moRecord.ResolutionID, 0, 0, Nothing, Nothing, False)
        End If
    End Sub

#End Region

#Region "ESignature"

    ''' <summary>
    ''' Button2 makes No the default answer. On Yes, the active row's attachment ID is passed to
    ''' SubmitFolderToBeVoided through the loading screen.
    ''' </summary>
    Private Sub VoidESignatureDocument()
        If Me.gridAttachment.ActiveRow Is Nothing Then
            Return
        End If

        Dim dr As DialogResult = MessageBox.Show(Me, "Are you sure you wish to void this attachment?", "Void document confirmation",
                         MessageBoxButtons.YesNo,
                         MessageBoxIcon.Asterisk,
                         MessageBoxDefaultButton.Button2)

        If dr = DialogResult.Yes Then
            Dim attachmentId As Integer = GetAttachmentIDFromRow(Me.gridAttachment.ActiveRow)
            Main.App.OpenLoading("Voiding...", AddressOf SubmitFolderToBeVoided, attachmentId)
        End If
    End Sub

    ''' <summary>
    ''' Only attachments with an entry in mESignatureRemoteFolderStatus are voided. That cache entry
    ''' is then replaced with the folder returned by the void, so later status checks see the new
    ''' state. The Finally block closes the loading screen whether the void succeeds, fails, or is
    ''' skipped.
    ''' </summary>
    Private Sub SubmitFolderToBeVoided(ByVal attachmentId As Integer)
        Try
            Dim attachment As ESignatureFolderModel = Nothing
            If Me.mESignatureRemoteFolderStatus.TryGetValue(attachmentId, attachment) AndAlso attachment IsNot Nothing Then
                Dim result As ESignatureVoidHelper.ESigVoidResult = ESignatureVoidHelper.VoidAttachment(Me.mESignatureRemote, Me.mESignaturePresentation, Me.mAttachmentPresentation, Me.dsMain.Attachment.FindByAttachmentID(attachmentId), attachment)
                Me.mESignatureRemoteFolderStatus(attachmentId) = result.UpdatedFolder
            End If
        Catch ex As Exception
            ' The error box goes through Invoke when this runs off the UI thread, so the dialog is
            ' created on the form's thread.
            If Me.InvokeRequired Then
                Me.Invoke(New MethodInvoker(Sub()
                                                Windows.Forms.MessageBox.Show(ex.Message, "There was a problem voiding the folder", MessageBoxButtons.OK)
                                            End Sub))
            End If
        Finally
            MinuteTraqApp.CloseLoading(Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Returns silently when no row is active or the row's attachment ID is not in dsMain. The
    ''' access token comes from the license info, while the service URI and version are read from
    ''' global settings under keys held in resources.
    ''' </summary>
    Private Sub ShowESignatureSync()
        Dim activeRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.gridAttachment.ActiveRow
        If activeRow Is Nothing Then Return

        Dim attachmentId As Integer = GetAttachmentIDFromRow(activeRow)
        Dim attachment As DB_1_0.AttachmentRow = dsMain.Attachment.FindByAttachmentID(attachmentId)
        If attachment Is Nothing Then Return

        Dim serviceSettings = mGlobalSettingsService.GetGlobalSettings()

        Dim args As New MinuteTraq.Args.frmEsignatureOpenArgs()
        args.AttachmentID = attachment.AttachmentID
        args.LockAndEdit = True ' edit mode
        args.OpenReadOnly = False
        args.EncryptedESignatureAccessToken = Me.mAgencyService.StartupData.LicenseInfo.EncryptedESignatureAccessToken
        args.ESignatureServiceURI = serviceSettings.AllSettings(My.Resources.eSignatureServiceUri)
        args.ESignatureServiceVersion = serviceSettings.AllSettings(My.Resources.eSignatureServiceVersion)
        Main.App.OpenESignature(args)
    End Sub

#End Region

#Region "Diagnostic Script"

    ''' <summary>
    ''' Only OutputBudgetInfo is handled: one console line per budget line of the current
    ''' resolution, showing ID, amount, and memo (empty when the memo is null). Returning True tells
    ''' the caller the command was handled, and any other command returns False.
    ''' </summary>
    Private Function ExecuteCommand(sCommand As DiagnosticScriptCommand, sArgs() As String) As Boolean Implements IDiagnosticScriptHandler.ExecuteCommand
        If sCommand = DiagnosticScriptCommand.OutputBudgetInfo Then
            For Each drBudgetLine As DataRow In dsMain.ResolutionBudgetLine.Select("ResolutionID=" & moRecord.ResolutionID)
                With CType(drBudgetLine, M2Common.DB_1_0.ResolutionBudgetLineRow)
                    frmDiagnosticConsole.AddLine(New String() {.ResolutionBudgetLineID, .Amount, .FieldValueSafe("Memo", "")})
                End With
            Next
            Return True
        End If
        Return False
    End Function

#End Region

#Region "Migration"

    ''' <summary>
    ''' Leaves only five columns visible, whatever the grid's data source adds.
    ''' </summary>
    Private Sub gridAttachment_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles gridAttachment.InitializeLayout
        MTCUtil.InfragisticsUtil.HideAllExcept(Me.gridAttachment, AttachmentGridColumns.AttachmentType.ToString(),
                                               AttachmentGridColumns.Title.ToString(),
                                               AttachmentGridColumns.Visibility.ToString(),
                                               AttachmentGridColumns.ReviewStatus.ToString(),
                                               AttachmentGridColumns.Revision.ToString())
    End Sub

#Region "NEW API"

    'We now force work items to display only if they have a filter to lookup and multiselect. These will continue to
    'be used for auto-routing because we want to mimic the legacy behavior and only populate auto-routing based on lookup and multi-select.
    Private ReadOnly Property LookupAndMultiselectDefaultWorkItems() As CategoryWorkItemModel()
        Get
            ' Reads CustomFields on every access, so ShouldBeInWorkflow is judged against the
            ' current values. The result is only complete once the asynchronous work-item load
            ' started in LoadDataFromNewAPI has delivered mWorkItems.
            Return mWorkItems.Item.Where(Function(w) w.Filter.TableType = Enums.M2Table.LookupCustomField AndAlso w.ShouldBeInWorkflow(CustomFields)).ToArray()
        End Get
    End Property

    'Some sort of wrapper for mCustomFields.Item
    Private ReadOnly Property CustomFields As MeetingDocCustomFieldsModel
        Get
            ' When nothing is loaded, a fresh model is built from the document type on every read.
            ' Values written to that fallback are therefore not kept between reads.
            Dim customFieldsValue = mCustomFields.Item
            If customFieldsValue Is Nothing Then
                Return New MeetingDocCustomFieldsModel(mLegiFileType.Item) 'user fields will be null so mostly empty object.
            End If
            Return customFieldsValue.Value
        End Get
    End Property

    ''' <summary>
    ''' Created once and then reused. The connected check is passed as a lambda, so it is evaluated
    ''' at each call rather than at construction.
    ''' </summary>
    Private ReadOnly Property CategoryWorkItemService As CategoryWorkItemPresentationServiceRemote
        Get
            If mCategoryWorkItemService Is Nothing Then
                mCategoryWorkItemService = New CategoryWorkItemPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            End If
            Return mCategoryWorkItemService
        End Get
    End Property

    ''' <summary>
    ''' Backed by the field mLegiFileTypeService, created lazily on first read like the other
    ''' service properties.
    ''' </summary>
    Private ReadOnly Property MeetingDocTypeService As MeetingDocTypePresentationServiceRemote
        Get
            If mLegiFileTypeService Is Nothing Then
                mLegiFileTypeService = New MeetingDocTypePresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            End If
            Return mLegiFileTypeService
        End Get
    End Property

    ''' <summary>
    ''' Backed by the field mResolutionService, created lazily on first read.
    ''' </summary>
    Private ReadOnly Property MeetingDocService As MeetingDocPresentationServiceRemote
        Get
            If mResolutionService Is Nothing Then
                mResolutionService = New MeetingDocPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
            End If
            Return mResolutionService
        End Get
    End Property


    ''' <summary>
    ''' Work items are requested asynchronously before the null-record check, so they load even
    ''' without a record; errors go to ExBox. The document type is loaded next, because a blank
    ''' custom-field model is built from mLegiFileType.Item. Custom fields are then taken from the
    ''' first source that applies: duplicated fields, the server copy for a saved record (ID &gt;
    ''' 0), or a blank model. If a fetch fails, the error is shown and the previous data stays in
    ''' place.
    ''' </summary>
    Private Sub LoadDataFromNewAPI(Optional ByVal duplicatedCustomFields As MeetingDocCustomFieldsModel = Nothing)
        'If these async operations prove too slow, we can move them up to LoadData(RecLoadMode) instead
        'so the load time of the form is not impacted. By putting them here, we are ensuring the data is
        'available before we start evaluating the filters.
        CategoryWorkItemService.GetCategoryWorkItemsAsync(AddressOf mWorkItems.SetData, AddressOf ExUtil.ExBox)

        If moRecord Is Nothing Then Return

        Try
            mLegiFileType.SetData(MeetingDocTypeService.GetByID(moRecord.LegiFileTypeID))
        Catch ex As Exception
            ExUtil.ExBox(ex)
        End Try


        If duplicatedCustomFields IsNot Nothing Then
            mCustomFields.SetData(New ChangeTracked(Of MeetingDocCustomFieldsModel)(duplicatedCustomFields))
        ElseIf moRecord.ID > 0 Then
            Try
                mCustomFields.SetData(New ChangeTracked(Of MeetingDocCustomFieldsModel)(MeetingDocService.GetCustomFields(moRecord.ID)))
            Catch ex As Exception
                ExUtil.ExBox(ex)
            End Try
        Else
            mCustomFields.SetData(New ChangeTracked(Of MeetingDocCustomFieldsModel)(New MeetingDocCustomFieldsModel(mLegiFileType.Item)))
        End If

        ' Wrappers must be rebuilt after mCustomFields changes, because each binds to a field
        ' object obtained from CustomFields at construction.
        InitCustomFields()

        ' Assumes exactly four multiselect slots and four wrappers. Slot i fills the list of
        ' mMultiSelectControls(i); for example, slot 2 feeds txtUserMultiSelect3.
        For i = 0 To 3
            FillMultiselectCustomFields(mMultiSelectControls(i), MeetingDocCustomFieldModule.FieldValueOrDefault(CustomFields.MultiSelect(i)))
        Next
    End Sub

    ''' <summary>
    ''' Replaces any earlier wrappers, and the insertion order here is the order LayoutCustomFields
    ''' places them. That order is two text, four lookup, four multiselect, two date, two department
    ''' and two user fields: sixteen in all. The multiselect wrappers are also kept in their own
    ''' list, so CSVBox handlers can find them by control.
    ''' </summary>
    Private Sub InitCustomFields()
        mCustomFieldControls = New List(Of ICustomFieldControl)

        mCustomFieldControls.Add(New CustomFieldControl(Of String, TextBox)(CustomFields.Text(0), txtUserText1, lblUserText1))
        mCustomFieldControls.Add(New CustomFieldControl(Of String, TextBox)(CustomFields.Text(1), txtUserText2, lblUserText2))

        mCustomFieldControls.Add(New LookupCustomFieldControl(CustomFields.Lookup(0), cboUserLookup1, lblUserLookup1))
        mCustomFieldControls.Add(New LookupCustomFieldControl(CustomFields.Lookup(1), cboUserLookup2, lblUserLookup2))
        mCustomFieldControls.Add(New LookupCustomFieldControl(CustomFields.Lookup(2), cboUserLookup3, lblUserLookup3))
        mCustomFieldControls.Add(New LookupCustomFieldControl(CustomFields.Lookup(3), cboUserLookup4, lblUserLookup4))

        mMultiSelectControls = New List(Of MultiselectCustomFieldControl)
        mMultiSelectControls.Add(New MultiselectCustomFieldControl(CustomFields.MultiSelect(0), txtUserMultiSelect1, lblUserMultiSelect1))
        mMultiSelectControls.Add(New MultiselectCustomFieldControl(CustomFields.MultiSelect(1), txtUserMultiSelect2, lblUserMultiSelect2))
        mMultiSelectControls.Add(New MultiselectCustomFieldControl(CustomFields.MultiSelect(2), txtUserMultiSelect3, lblUserMultiSelect3))
        mMultiSelectControls.Add(New MultiselectCustomFieldControl(CustomFields.MultiSelect(3), txtUserMultiSelect4, lblUserMultiSelect4))
        mCustomFieldControls.AddRange(mMultiSelectControls.OfType(Of ICustomFieldControl))

        mCustomFieldControls.Add(New CustomFieldControl(Of Date?, DateBox)(CustomFields.Date(0), txtUserDate1, lblUserDate1))
        mCustomFieldControls.Add(New CustomFieldControl(Of Date?, DateBox)(CustomFields.Date(1), txtUserDate2, lblUserDate2))

        mCustomFieldControls.Add(New LookupCustomFieldControl(CustomFields.Dept(0), cboUserDept1, lblUserDept1))
        mCustomFieldControls.Add(New LookupCustomFieldControl(CustomFields.Dept(1), cboUserDept2, lblUserDept2))

        mCustomFieldControls.Add(New LookupCustomFieldControl(CustomFields.User(0), cboUserUser1, lblUserUser1))
        mCustomFieldControls.Add(New LookupCustomFieldControl(CustomFields.User(1), cboUserUser2, lblUserUser2))
    End Sub

    ''' <summary>
    ''' Copies slot by slot for indexes 0 to 3. A value is copied only when both models have that
    ''' slot, neither entry is Nothing, and their labels match. Under Option Compare Text, a source
    ''' label "Ward" matches a target "ward", while differing labels leave the target value
    ''' untouched. The Length checks let arrays with fewer than four slots pass without an index
    ''' error.
    ''' </summary>
    Private Sub CopyCustomFieldValues(ByVal fields As MeetingDocCustomFieldsModel)
        If fields Is Nothing OrElse CustomFields Is Nothing Then
            Return
        End If

        For i As Integer = 0 To 3
            If CustomFields.Text.Length > i AndAlso fields.Text.Length > i AndAlso CustomFields.Text(i) IsNot Nothing AndAlso fields.Text(i) IsNot Nothing AndAlso (CustomFields.Text(i).Field.Label = fields.Text(i).Field.Label) Then
                CustomFields.Text(i).Value = fields.Text(i).Value
            End If

            If CustomFields.Lookup.Length > i AndAlso fields.Lookup.Length > i AndAlso CustomFields.Lookup(i) IsNot Nothing AndAlso fields.Lookup(i) IsNot Nothing AndAlso CustomFields.Lookup(i).Field.Label = fields.Lookup(i).Field.Label Then
                CustomFields.Lookup(i).Value = fields.Lookup(i).Value
            End If

            If CustomFields.MultiSelect.Length > i AndAlso fields.MultiSelect.Length > i AndAlso CustomFields.MultiSelect(i) IsNot Nothing AndAlso fields.MultiSelect(i) IsNot Nothing AndAlso CustomFields.MultiSelect(i).Field.Label = fields.MultiSelect(i).Field.Label Then
                CustomFields.MultiSelect(i).Value = fields.MultiSelect(i).Value
            End If

            If CustomFields.Date.Length > i AndAlso fields.Date.Length > i AndAlso CustomFields.Date(i) IsNot Nothing AndAlso fields.Date(i) IsNot Nothing AndAlso CustomFields.Date(i).Field.Label = fields.Date(i).Field.Label Then
                CustomFields.Date(i).Value = fields.Date(i).Value
            End If

            If CustomFields.Dept.Length > i AndAlso fields.Dept.Length > i AndAlso CustomFields.Dept(i) IsNot Nothing AndAlso fields.Dept(i) IsNot Nothing AndAlso CustomFields.Dept(i).Field.Label = fields.Dept(i).Field.Label Then
                CustomFields.Dept(i).Value = fields.Dept(i).Value
            End If

            If CustomFields.User.Length > i AndAlso fields.User.Length > i AndAlso CustomFields.User(i) IsNot Nothing AndAlso fields.User(i) IsNot Nothing AndAlso CustomFields.User(i).Field.Label = fields.User(i).Field.Label Then
                CustomFields.User(i).Value = fields.User(i).Value
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Flows visible fields left to right from lblUserText1's position, skipping wrappers whose
    ''' Field is null. The first field in a row keeps txtUserText1's original width. Later fields
    ''' get the form width minus that width minus 34, and wrap to a new row at the original width if
    ''' they would overflow. For example, with a form width of 600, a field width of 250 and a start
    ''' at X=10, the second field sits at 268 with width 316. The third would reach 592+316 &gt;
    ''' 600, so it wraps.
    ''' </summary>
    Private Sub LayoutCustomFields()
        If mCustomFieldControls Is Nothing Then
            Return
        End If

        Dim marginTop As Integer = 8
        Dim marginRight As Integer = 8

        Dim resetX As Integer = lblUserText1.Location.X
        Dim originalWidth As Integer = txtUserText1.Width

        Dim layoutPos As Point = lblUserText1.Location
        Dim heightOfLayout As Integer = 0
        Dim hasVisibleFields As Boolean = False
        Dim formWidth = GetFormWidth()
        For Each cf As ICustomFieldControl In Me.mCustomFieldControls
            ' Fields that are not configured are neither positioned nor counted toward the panel
            ' height.
            If cf Is Nothing OrElse cf.Field.IsNull Then Continue For

            If Not hasVisibleFields Then
                ' The first visible field accounts for the first row's height, and each wrap below
                ' adds one more row.
                heightOfLayout += cf.Label.Height + cf.Control.Height + marginTop
                hasVisibleFields = True
            End If

            Dim itemWidth As Integer = originalWidth
            If layoutPos.X <> resetX Then
                itemWidth = (formWidth - txtUserText1.Width - 34)
            End If

            If layoutPos.X + itemWidth > formWidth Then
                layoutPos.X = resetX
                itemWidth = originalWidth
                Dim dHeight = (cf.Label.Height + cf.Control.Height + marginTop)
                layoutPos.Y = layoutPos.Y + dHeight
                heightOfLayout = heightOfLayout + dHeight
            End If

            cf.Label.SetBounds(layoutPos.X, layoutPos.Y, itemWidth, cf.Label.Height)
            cf.Control.SetBounds(layoutPos.X, layoutPos.Y + cf.Label.Height + 4, itemWidth, cf.Control.Height)
            ' Advances by the control's width plus the 8-pixel right margin.
            layoutPos.X = layoutPos.X + (cf.Control.Width + marginRight)
        Next

        If hasVisibleFields Then
            ' The panel is sized to its heading plus all rows plus a bottom margin, and hidden
            ' entirely when no field is configured.
            Me.pnlUserFields.Height = Me.lblPnlUserFieldsHeading.Bottom + heightOfLayout + marginTop

            pnlUserFields.Visible = True
        Else
            pnlUserFields.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the checklist from scratch. Names are trimmed, and an item is checked when its ID
    ''' appears among the selected values. Only entries returned by LookupUtil.ActiveValues are
    ''' listed.
    ''' </summary>
    Private Sub FillMultiselectCustomFields(ByVal control As CustomFieldControl(Of LookupModels.Lookup(), CSVBox), ByVal values As LookupModels.Lookup())
        Dim csvBox As CSVBox = control.EditControl
        csvBox.ListBox.Items.Clear()

        For Each lookup As LookupModels.LookupWithInactive In LookupUtil.ActiveValues(control.Field.LookupValues)
            csvBox.ListBox.Items.Add(lookup.Name.Trim(), Util.Ne(values).Any(Function(l) l.ID = lookup.ID))
        Next
    End Sub

    Private Function GetMultiSelectControl(ByVal csvBox As CSVBox) As MultiselectCustomFieldControl
        ' Matches by reference on the edit control and returns Nothing when no wrapper owns the
        ' box.
        Return mMultiSelectControls.FirstOrDefault(Function(l) DirectCast(l.EditControl, Object) Is csvBox)
    End Function

    Private Function GetLookupControl(ByVal ctl As ComboTextBox) As CustomFieldControl(Of LookupModels.Lookup, ComboTextBox)
        ' Matches by reference on the edit control among wrappers of exactly this generic type,
        ' and returns Nothing when none matches.
        Return mCustomFieldControls.OfType(Of CustomFieldControl(Of LookupModels.Lookup, ComboTextBox)).FirstOrDefault(Function(l) CType(l.EditControl, Object) Is ctl)
    End Function

    ''' <summary>
    ''' Typed text is matched by name against Field.LookupValues directly, not against the
    ''' ActiveValues filter used to fill the list. Under Option Compare Text the match ignores case.
    ''' Unknown text marks the item invalid. Auto-routing is resynced only when AddItem reports that
    ''' it added the value.
    ''' </summary>
    Private Sub txtUserMultiSelect_ValidateItem(sender As CSVBox, e As CSVBoxItem) Handles txtUserMultiSelect4.ValidateItem, txtUserMultiSelect4.UpdatedItem, txtUserMultiSelect2.ValidateItem, txtUserMultiSelect2.UpdatedItem, txtUserMultiSelect3.ValidateItem, txtUserMultiSelect3.UpdatedItem, txtUserMultiSelect1.ValidateItem, txtUserMultiSelect1.UpdatedItem
        Dim ctl As MultiselectCustomFieldControl = GetMultiSelectControl(sender)
        Dim newValue As LookupWithInactive = ctl.Field.LookupValues.FirstOrDefault(Function(l) l.Name = e.DisplayText)
        If newValue Is Nothing Then
            e.Valid = False
            Return
        End If
        e.Valid = True
        e.Value = newValue
        If ctl.AddItem(newValue) Then 'sync the auto-routing logic.
            SynchRoutingAuto(False)
        End If
    End Sub

    ''' <summary>
    ''' Routing is resynced only when the deleted text matches a known lookup value; otherwise the
    ''' wrapper's value is untouched.
    ''' </summary>
    Private Sub txtUserMultiSelect_DeletedItem(sender As CSVBox, e As CSVBoxItem) Handles txtUserMultiSelect4.DeletedItem, txtUserMultiSelect2.DeletedItem, txtUserMultiSelect3.DeletedItem, txtUserMultiSelect1.DeletedItem
        Dim ctl As MultiselectCustomFieldControl = GetMultiSelectControl(sender)
        Dim existing As LookupWithInactive = ctl.Field.LookupValues.FirstOrDefault(Function(r) r.Name = e.DisplayText)
        If Not existing Is Nothing Then
            ctl.RemoveItem(existing)
            SynchRoutingAuto(False)
        End If
    End Sub

#Region "Custom Fields"

    ''' <summary>
    ''' All lookup, user and department combo boxes funnel into SyncCustomLookupComboBoxes. TryCast
    ''' yields Nothing if the sender is not a ComboTextBox.
    ''' </summary>
    Private Sub cboUserLookup_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUserLookup1.ValueChanged, cboUserLookup2.ValueChanged, cboUserLookup4.ValueChanged, cboUserLookup3.ValueChanged
        Dim changedBox As ComboTextBox = TryCast(sender, ComboTextBox)
        SyncCustomLookupComboBoxes(changedBox)
    End Sub

    Private Sub cboUserUser1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUserUser2.ValueChanged, cboUserUser1.ValueChanged
        Dim changedBox As ComboTextBox = TryCast(sender, ComboTextBox)
        SyncCustomLookupComboBoxes(changedBox)
    End Sub

    Private Sub cboUserDept1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUserDept2.ValueChanged, cboUserDept1.ValueChanged
        Dim changedBox As ComboTextBox = TryCast(sender, ComboTextBox)
        SyncCustomLookupComboBoxes(changedBox)
    End Sub

    ''' <summary>
    ''' Snapshots the current custom field values into the older generator's model. PreviewPrintout
    ''' uses it, so editor values reach the printout only if they were pushed into CustomFields
    ''' first.
    ''' </summary>
    Private Function GetNewAPIDataForGenerator() As MinuteTraqMisc.NewApiModelsForOldGenerator
        Dim data As New MinuteTraqMisc.NewApiModelsForOldGenerator()
        CustomFields.FillInto(data)
        Return data
    End Function

#End Region

    ''' <summary>
    ''' Pushes each editor's current value into its bound field model. This needs InitCustomFields
    ''' to have built mCustomFieldControls, or the loop has nothing to iterate.
    ''' </summary>
    Private Sub RefreshCustomFieldValuesFromEditors()
        For Each ctl As ICustomFieldControl In Me.mCustomFieldControls
            ctl.UpdateValueFromControl()
        Next
    End Sub
#End Region
#End Region

End Class
#End Region
