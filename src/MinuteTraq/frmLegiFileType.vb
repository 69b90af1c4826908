' Edits a meeting document type record: SaveRecord copies every editor control into Record,
' including the custom field definitions via SaveUserFields, then stops early with Yes when
' nothing changed, or else prompts, validates, sends the record to the service and refreshes from
' the returned model. Custom field rows are grouped by kind in control lists that InitUserFields
' builds lazily and that LoadUserFields and SaveUserFields match to the record's fields by
' position. Label checkboxes enable a row's label box and its require checkbox together. Lookup
' and multiselect editor buttons pass a reference number to GoToLookup, and
' tabMain_SelectedTabChanged reads it back through miCurrentRefNum to title the lookup tab. Option
' Compare Text makes string comparisons here, such as the tab key check, case-insensitive.
Option Compare Text

Imports M2Common
Imports M2Common.ExUtil
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.GarnoDor.Controls

Partial Public Class frmLegiFileType ' AKA Meeting Document Type Definition
    Inherits GarnoDor.Controls.Form

#Region " Saving "


    ''' <summary >
    ''' Save The Record Information To The Database
    ''' </summary >
    ''' <param name="Prompt">Whether to prompt the user before saving</param>
    ''' <returns >The result of the save operation: [Yes] - Record saved successfully</returns >
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult

        ' Holds the save prompt's answer so that any answer other than Yes can be handed back to
        ' the caller unchanged.
        Dim resReturn As MsgBoxResult

        ' With no record loaded, or a read-only form, nothing is copied or saved, and callers such
        ' as lblDefineVoteResult_Click treat No as a reason to stop.
        If Me.Record Is Nothing OrElse Me.ReadOnly Then
            SaveRecord = MsgBoxResult.No
            Exit Function
        End If

        ' Every control is copied into Record before the HasChanges check below, so that check
        ' reflects the user's edits rather than the last loaded state.
        Me.Record.Name = txtLegiFileTypeName.Text
        Me.Record.PluralName = txtPluralName.Text

        ' An empty combo clears the reference to Nothing instead of building a lookup from an
        ' empty selection.
        If cboMeetingGroupID.IsEmpty Then
            Me.Record.MeetingGroup = Nothing
        Else
            Me.Record.MeetingGroup = New MinuteTraqMisc.LookupModels.Lookup(cboMeetingGroupID.SelectedValueLong)
        End If

        ' An empty prefix is stored as Nothing rather than as the text box's text.
        If txtNumPrefix.IsEmpty Then
            Me.Record.NumberFormatInfo.Prefix = Nothing
        Else
            Me.Record.NumberFormatInfo.Prefix = txtNumPrefix.Text
        End If

        If cboDiscussionTemplateID.IsEmpty Then
            Me.Record.DiscussionTemplate = Nothing
        Else
            Me.Record.DiscussionTemplate = New MinuteTraqMisc.LookupModels.Lookup(cboDiscussionTemplateID.SelectedValueLong)
        End If

        ' Unlike the other template combos, the printout template has no empty branch and is
        ' always assigned a lookup built from the combo's current long value.
        Dim printoutTemplate As New MinuteTraqMisc.LookupModels.Lookup(cboPrintoutTemplate.SelectedValueLong)
        Me.Record.PrintoutTemplate = printoutTemplate

        If cboAppendixTemplateID.IsEmpty Then
            Me.Record.AppendixTemplate = Nothing
        Else
            Me.Record.AppendixTemplate = New MinuteTraqMisc.LookupModels.Lookup(cboAppendixTemplateID.SelectedValueLong)
        End If

        ' Each requirement flag is taken directly from its checkbox, so an unchecked box always
        ' stores False.
        Me.Record.Requirements.Body = chkRequireBody.Checked
        Me.Record.Requirements.Sponsor = chkRequireSponsor.Checked
        Me.Record.Requirements.Project = chkRequireProject.Checked
        Me.Record.Requirements.FunctionalCategory = chkRequireFunctionalCategory.Checked
        Me.Record.Requirements.FinancialImpact = chkRequireFinancialImpact.Checked

        ' SelectedValue is converted to Byte first and then to the security enum, so each
        ' permissions combo's value must convert to Byte; a failed conversion here propagates to
        ' the caller because the Try block starts later.
        Me.Record.ResBodySecurity = CType(CType(cboResBodyPermissions.SelectedValue, Byte), LM.Auth.Models.LegiFileSecurity)
        Me.Record.ResDiscussionSecurity = CType(CType(cboResDiscussionPermissions.SelectedValue, Byte), LM.Auth.Models.LegiFileSecurity)
        Me.Record.ResCommentsSecurity = CType(CType(cboResCommentsPermissions.SelectedValue, Byte), LM.Auth.Models.LegiFileSecurity)
        ' The reset policy is the combo's long value cast to the enum, so the combo's values must
        ' match the enum's members.
        Me.Record.NumberFormatInfo.ResetPolicy = CType(cboFormalNumResetPolicy.SelectedValueLong, MinuteTraqMisc.Enums.FormalNumberResetPolicy)
        ' Both DBNull and Nothing count as no selection, and either one clears the vote pass
        ' basis.
        If IsDBNull(Me.cboVotePassBasisID.Value) OrElse Me.cboVotePassBasisID.Value Is Nothing Then
            Me.Record.VotePassBasis = Nothing
        Else
            Me.Record.VotePassBasis = New MinuteTraqMisc.LookupModels.Lookup(CType(Me.cboVotePassBasisID.Value, Long))
        End If

        Me.Record.NumberFormatInfo.Format = CStr(cboFullNumFormat.Value)

        ' Writes the custom field rows back into Record.CustomFields before the change check, so
        ' edits made only to custom fields still count as changes.
        Me.SaveUserFields()
        Me.Record.Inactive = Me.chkInactive.Checked

        ' An unchanged record returns Yes without prompting or calling the service, so callers go
        ' on as if a save had succeeded.
        If Not Me.mRecord.HasChanges Then Return MsgBoxResult.Yes

        ' The Prompt flag is passed on, and an answer of No or Cancel goes back to the caller as
        ' it is, so the caller can tell the two apart.
        resReturn = StandardUtil.PromptSave("Legislative File Type Record", Prompt)
        If resReturn <> MsgBoxResult.Yes Then Return resReturn

        ' Validation runs only after the user agrees to save; a failure returns Cancel and leaves
        ' the record unsaved, with its edits still in Record.
        If Not Me.ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            ' Blank custom field entries are removed from the record before it is sent, so they
            ' are not persisted.
            Me.Record.CustomFields.RemoveBlanks()
            ' The service returns the saved model, and everything that follows uses that model
            ' rather than the edited one.
            Dim newLFT As ElteVia.Models.PresentationModels.MeetingDocTypeModels.MeetingDocTypeModel = Me.mService.Update(Me.Record)

            ' Refreshing mRecord from the saved model resets the baseline for HasChanges, so an
            ' immediate second save finds no changes and returns Yes.
            Me.mRecord.Refresh(newLFT)
            ' Renumbering runs only after the update succeeded and is keyed by the record's ID; if
            ' it throws, the update is already persisted but the Catch still returns Cancel.
            If Me.chkRenumber.Checked Then
                Me.mLegiFileService.ReformatNumbers(New MinuteTraqMisc.LookupModels.Lookup(CommonUtil.ToLong(Me.Record.ID)),
                                                 False)
            End If

            ' Refresh The List Item
            Main.Data.LegiFileTypeGet(newLFT.ID)
            ' LoadFields runs after both the record refresh and the list refresh, so it works from
            ' the saved model.
            Me.LoadFields()

            ' The save sound plays only on the success path.
            StandardUtil.PlaySound(M2Common.ApplicationSound.Save)

            Return MsgBoxResult.Yes
        Catch ex As Exception
            ' Any exception from the update, the renumbering or the reload is shown to the user
            ' and reported to the caller as Cancel.
            ExBox(ex, MsgBoxStyle.Critical, "Error Saving Legislative File Type")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

    ''' <summary>
    ''' The vote result definitions are opened for this type by its ID, so the record must be saved
    ''' before the window is opened.
    ''' </summary>
    Private Sub lblDefineVoteResult_Click(sender As Object, e As EventArgs) Handles lblDefineVoteResult.Click
        Try
            If Not Me.ValidateAll(True) Then Return
            ' The save prompts the user, and any result other than Yes, including an unchanged
            ' record's early Yes being the only pass-through, decides whether to continue.
            If SaveRecord(True) <> MsgBoxResult.Yes Then Return
            Main.App.OpenVoteResult()

            ' OpenVoteResult may leave no window open, and the record may have been cleared, so
            ' both are checked before they are used.
            If Main.App.VoteResult Is Nothing Then Return
            If Me.Record Is Nothing Then Return

            ' Preselects this document type in the vote result window by item type and record ID.
            Main.App.VoteResult.UpdateSelectedValues(MinuteTraqMisc.Enums.MinutesItemType.LegiFileType, Me.Record.ID)
        Catch ex As Exception
            ' Errors here are shown as a plain exclamation message rather than through ExBox.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Opening Vote Result Definitions")
        End Try
    End Sub

    ''' <summary>
    ''' The order in which rows are added is the index mapping used by LoadUserFields and
    ''' SaveUserFields: index 0 of each CustomFields list pairs with row 1. There are 2 text, 4
    ''' lookup, 4 multiselect, 2 date, 2 user and 2 department rows, and a record list longer than
    ''' its row count makes the indexer throw.
    ''' </summary>
    Private Sub InitUserFields()
        mTextFields = New List(Of CustomFieldControls)
        mTextFields.Add(New CustomFieldControls With {.CheckRequire = chkUserText1LabelRequire,
                                                      .Label = txtUserText1Label,
                                                      .CheckLabel = chkUserText1Label})
        mTextFields.Add(New CustomFieldControls With {.CheckRequire = chkUserText2LabelRequire,
                                                      .Label = txtUserText2Label,
                                                      .CheckLabel = chkUserText2Label})

        mLookupFields = New List(Of CustomFieldControls)
        mLookupFields.Add(New CustomFieldControls With {.CheckRequire = chkUserLookup1LabelRequire,
                                                        .Label = txtUserLookup1Label,
                                                        .CheckLabel = chkUserLookup1Label})
        mLookupFields.Add(New CustomFieldControls With {.CheckRequire = chkUserLookup2LabelRequire,
                                                        .Label = txtUserLookup2Label,
                                                        .CheckLabel = chkUserLookup2Label})
        mLookupFields.Add(New CustomFieldControls With {.CheckRequire = chkUserLookup3LabelRequire,
                                                        .Label = txtUserLookup3Label,
                                                        .CheckLabel = chkUserLookup3Label})
        mLookupFields.Add(New CustomFieldControls With {.CheckRequire = chkUserLookup4LabelRequire,
                                                        .Label = txtUserLookup4Label,
                                                        .CheckLabel = chkUserLookup4Label})

        mMultiSelectFields = New List(Of CustomFieldControls)
        mMultiSelectFields.Add(New CustomFieldControls With {.CheckRequire = chkUserMultiSelect1LabelRequire,
                                                             .Label = txtUserMultiSelect1Label,
                                                             .CheckLabel = chkUserMultiSelect1Label})
        mMultiSelectFields.Add(New CustomFieldControls With {.CheckRequire = chkUserMultiSelect2LabelRequire,
                                                             .Label = txtUserMultiSelect2Label,
                                                             .CheckLabel = chkUserMultiSelect2Label})
        mMultiSelectFields.Add(New CustomFieldControls With {.CheckRequire = chkUserMultiSelect3LabelRequire,
                                                             .Label = txtUserMultiSelect3Label,
                                                             .CheckLabel = chkUserMultiSelect3Label})
        mMultiSelectFields.Add(New CustomFieldControls With {.CheckRequire = chkUserMultiSelect4LabelRequire,
                                                             .Label = txtUserMultiSelect4Label,
                                                             .CheckLabel = chkUserMultiSelect4Label})

        mDateFields = New List(Of CustomFieldControls)
        mDateFields.Add(New CustomFieldControls With {.CheckRequire = chkUserDate1LabelRequire,
                                                      .Label = txtUserDate1Label,
                                                      .CheckLabel = chkUserDate1Label})
        mDateFields.Add(New CustomFieldControls With {.CheckRequire = chkUserDate2LabelRequire,
                                                      .Label = txtUserDate2Label,
                                                      .CheckLabel = chkUserDate2Label})

        mUserFields = New List(Of CustomFieldControls)
        mUserFields.Add(New CustomFieldControls With {.CheckRequire = chkUserUser1Require,
                                                      .Label = txtUserUser1Label,
                                                      .CheckLabel = chkUserUser1Label})
        mUserFields.Add(New CustomFieldControls With {.CheckRequire = chkUserUser2Require,
                                                      .Label = txtUserUser2Label,
                                                      .CheckLabel = chkUserUser2Label})

        mDepartmentFields = New List(Of CustomFieldControls)
        mDepartmentFields.Add(New CustomFieldControls With {.CheckRequire = chkUserDept1Require,
                                                            .Label = txtUserDept1Label,
                                                            .CheckLabel = chkUserDept1Label})
        mDepartmentFields.Add(New CustomFieldControls With {.CheckRequire = chkUserDept2Require,
                                                            .Label = txtUserDept2Label,
                                                            .CheckLabel = chkUserDept2Label})
    End Sub

    ''' <summary>
    ''' mTextFields serves as the marker for all six lists, since InitUserFields fills them
    ''' together.
    ''' </summary>
    Private Sub LoadUserFields()
        If mTextFields Is Nothing Then Me.InitUserFields()

        ' Each lambda receives the field's position and the field itself; for example, the second
        ' text field (index 1) loads into the row built from chkUserText2Label and
        ' txtUserText2Label.
        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.Text, _
            Sub(index, f)
                Me.mTextFields(index).Load(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.Lookup, _
            Sub(index, f)
                Me.mLookupFields(index).Load(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.MultiSelect, _
            Sub(index, f)
                Me.mMultiSelectFields(index).Load(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.Date, _
            Sub(index, f)
                Me.mDateFields(index).Load(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.User, _
            Sub(index, f)
                Me.mUserFields(index).Load(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.Department, _
            Sub(index, f)
                Me.mDepartmentFields(index).Load(f)
            End Sub)
    End Sub

    ''' <summary>
    ''' Mirrors LoadUserFields with the same positional mapping, writing each row's controls back
    ''' into the matching field model in place.
    ''' </summary>
    Private Sub SaveUserFields()
        If mTextFields Is Nothing Then Me.InitUserFields()

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.Text, _
            Sub(index, f)
                Me.mTextFields(index).Save(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.Lookup, _
            Sub(index, f)
                Me.mLookupFields(index).Save(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.MultiSelect, _
            Sub(index, f)
                Me.mMultiSelectFields(index).Save(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.Date, _
            Sub(index, f)
                Me.mDateFields(index).Save(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.User, _
            Sub(index, f)
                Me.mUserFields(index).Save(f)
            End Sub)

        Util.ForEach(Of ElteVia.Models.PresentationModels.CustomFieldModels.MeetingDocCustomFieldEditModel)(Me.Record.CustomFields.Department, _
            Sub(index, f)
                Me.mDepartmentFields(index).Save(f)
            End Sub)
    End Sub

    ''' <summary>
    ''' Unchecking a row's label checkbox disables both its label box and its require checkbox, so a
    ''' required flag cannot be edited on a disabled field; each handler below follows the same
    ''' pattern.
    ''' </summary>
    Private Sub chkUserText1Label_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserText1Label.CheckedChanged
        txtUserText1Label.Enabled = chkUserText1Label.Checked
        chkUserText1LabelRequire.Enabled = chkUserText1Label.Checked
    End Sub

    Private Sub chkUserText2Label_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserText2Label.CheckedChanged
        txtUserText2Label.Enabled = chkUserText2Label.Checked
        chkUserText2LabelRequire.Enabled = chkUserText2Label.Checked
    End Sub

    Private Sub chkUserLookup1Label_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserLookup1Label.CheckedChanged
        txtUserLookup1Label.Enabled = chkUserLookup1Label.Checked
        chkUserLookup1LabelRequire.Enabled = chkUserLookup1Label.Checked
    End Sub

    Private Sub chkUserLookup2Label_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserLookup2Label.CheckedChanged
        txtUserLookup2Label.Enabled = chkUserLookup2Label.Checked
        chkUserLookup2LabelRequire.Enabled = chkUserLookup2Label.Checked
    End Sub

    Private Sub chkUserLookup3Label_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserLookup3Label.CheckedChanged
        txtUserLookup3Label.Enabled = chkUserLookup3Label.Checked
        chkUserLookup3LabelRequire.Enabled = chkUserLookup3Label.Checked
    End Sub

    Private Sub chkUserLookup4Label_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserLookup4Label.CheckedChanged
        txtUserLookup4Label.Enabled = chkUserLookup4Label.Checked
        chkUserLookup4LabelRequire.Enabled = chkUserLookup4Label.Checked
    End Sub

    Private Sub chkUserDate1Label_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserDate1Label.CheckedChanged
        txtUserDate1Label.Enabled = chkUserDate1Label.Checked
        chkUserDate1LabelRequire.Enabled = chkUserDate1Label.Checked
    End Sub

    Private Sub chkUserDate2Label_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserDate2Label.CheckedChanged
        txtUserDate2Label.Enabled = chkUserDate2Label.Checked
        chkUserDate2LabelRequire.Enabled = chkUserDate2Label.Checked
    End Sub

    Private Sub chkUserUser1Label_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserUser1Label.CheckedChanged
        txtUserUser1Label.Enabled = chkUserUser1Label.Checked
        chkUserUser1Require.Enabled = chkUserUser1Label.Checked
    End Sub

    Private Sub chkUserUser2Label_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserUser2Label.CheckedChanged
        txtUserUser2Label.Enabled = chkUserUser2Label.Checked
        chkUserUser2Require.Enabled = chkUserUser2Label.Checked
    End Sub

    Private Sub chkUserDept1Label_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserDept1Label.CheckedChanged
        txtUserDept1Label.Enabled = chkUserDept1Label.Checked
        chkUserDept1Require.Enabled = chkUserDept1Label.Checked
    End Sub

    Private Sub chkUserDept2Label_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserDept2Label.CheckedChanged
        txtUserDept2Label.Enabled = chkUserDept2Label.Checked
        chkUserDept2Require.Enabled = chkUserDept2Label.Checked
    End Sub

    ''' <summary>
    ''' Lookup rows use reference numbers 1 to 4 and multiselect rows use 101 to 104;
    ''' tabMain_SelectedTabChanged matches the same numbers when titling the lookup tab.
    ''' </summary>
    Private Sub txtUserLookup1_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtUserLookup1Label.EditorButtonClick
        GoToLookup(1)
    End Sub

    Private Sub txtUserLookup2_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtUserLookup2Label.EditorButtonClick
        GoToLookup(2)
    End Sub

    Private Sub txtUserLookup3_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtUserLookup3Label.EditorButtonClick
        GoToLookup(3)
    End Sub

    Private Sub txtUserLookup4_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtUserLookup4Label.EditorButtonClick
        GoToLookup(4)
    End Sub

    Private Sub txtUserMultiselect1_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtUserMultiSelect1Label.EditorButtonClick
        GoToLookup(101)
    End Sub

    Private Sub txtUserMultiselect2_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtUserMultiSelect2Label.EditorButtonClick
        GoToLookup(102)
    End Sub

    Private Sub txtUserMultiselect3_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtUserMultiSelect3Label.EditorButtonClick
        GoToLookup(103)
    End Sub

    Private Sub txtUserMultiselect4_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtUserMultiSelect4Label.EditorButtonClick
        GoToLookup(104)
    End Sub

    ''' <summary>
    ''' Returns from the lookup values view to the tab that lists the lookup fields.
    ''' </summary>
    Private Sub cmdLookupReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLookupReturn.Click
        Me.tabMain.SelectedTab = Me.tabMain.Tabs("LookupFields")
    End Sub

    Private Sub tabMain_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabMain.SelectedTabChanged
        ' The key comparison is case-insensitive because of Option Compare Text, and any other tab
        ' resets the header to User Fields.
        If Me.tabMain.SelectedTab.Key = "Lookup" Then

            Select Case miCurrentRefNum
                Case 1
                    ' For example, with miCurrentRefNum at 2 and an empty label, the header reads
                    ' "Lookup Values for Lookup Reference 2"; with a label, the label's text
                    ' replaces the default name.
                    Me.lblUserFieldsHeader.Text = "Lookup Values for " & IIf(txtUserLookup1Label.IsEmpty, "Lookup Reference 1", txtUserLookup1Label.Text)
                Case 2
                    Me.lblUserFieldsHeader.Text = "Lookup Values for " & IIf(txtUserLookup2Label.IsEmpty, "Lookup Reference 2", txtUserLookup2Label.Text)
                Case 3
                    Me.lblUserFieldsHeader.Text = "Lookup Values for " & IIf(txtUserLookup3Label.IsEmpty, "Lookup Reference 3", txtUserLookup3Label.Text)
                Case 4
                    Me.lblUserFieldsHeader.Text = "Lookup Values for " & IIf(txtUserLookup4Label.IsEmpty, "Lookup Reference 4", txtUserLookup4Label.Text)
                Case 101
                    ' For example, with miCurrentRefNum at 102 and an empty label, the header
                    ' reads "MultiSelect Values for MultiSelect Reference 2".
                    Me.lblUserFieldsHeader.Text = "MultiSelect Values for " & IIf(txtUserMultiSelect1Label.IsEmpty, "MultiSelect Reference 1", txtUserMultiSelect1Label.Text)
                Case 102
                    Me.lblUserFieldsHeader.Text = "MultiSelect Values for " & IIf(txtUserMultiSelect2Label.IsEmpty, "MultiSelect Reference 2", txtUserMultiSelect2Label.Text)
                Case 103
                    Me.lblUserFieldsHeader.Text = "MultiSelect Values for " & IIf(txtUserMultiSelect3Label.IsEmpty, "MultiSelect Reference 3", txtUserMultiSelect3Label.Text)
                Case 104
                    Me.lblUserFieldsHeader.Text = "MultiSelect Values for " & IIf(txtUserMultiSelect4Label.IsEmpty, "MultiSelect Reference 4", txtUserMultiSelect4Label.Text)
                Case Else
                    ' Any other number is appended as it is; for example, 7 gives "Lookup Values
                    ' for Lookup Reference 7".
                    Me.lblUserFieldsHeader.Text = "Lookup Values for Lookup Reference " & miCurrentRefNum
            End Select
        Else
            Me.lblUserFieldsHeader.Text = "User Fields"
        End If
    End Sub

    Private Sub chkRenumber_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRenumber.CheckedChanged
        ' When mfSuppressRenumberCheckMessage is set, AndAlso skips the message box entirely and
        ' goes straight to the warning text.
        If chkRenumber.Checked Then
            If Not mfSuppressRenumberCheckMessage AndAlso MsgBox("Warning!" & vbNewLine & vbCr &
                                                             "You are about to reformat all of your officially numbered " &
                                                             "documents. This may be an irreversible operation. Are you " &
                                                             "sure you want to proceed?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question) = MsgBoxResult.No Then

                ' Unchecking the box raises this handler again, and that call takes the unchecked
                ' branch, so the label then shows the message that existing numbers are
                ' unaffected.
                chkRenumber.Checked = False
            Else
                ' The label warns that SaveRecord will reformat existing document numbers while
                ' this box stays checked.
                Me.lblFormatWarning.Text = "Warning! All previously numbered documents will be changed."
            End If
        Else
            Me.lblFormatWarning.Text = "Changes to the format will not affect previously numbered documents."
        End If
    End Sub

    ''' <summary>
    ''' Opens the number format help page in the browser through StandardUtil.
    ''' </summary>
    Private Sub btnFormatHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFormatHelp.Click
        StandardUtil.LaunchURL("http://support.vendor.example/entries/22130573")
    End Sub
End Class
