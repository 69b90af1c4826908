' Event handlers for the settings dialog. Saving is allowed only for admins and only after
' validation passes. The handlers keep dependent controls enabled or cleared to match their
' checkboxes, preview fonts and the agency logo, and test integration credentials by swapping them
' into the shared agency settings for a moment. Platform view choices load on a background worker
' into combos that stay disabled until the load finishes, and each choice is tracked in
' moGPSettingsTable until cmdOK_Click calls SaveGPSettings. Option Compare Text makes plain string
' comparisons here case-insensitive, so "civic streaming" matches the node key test in
' treeMain_AfterSelect.
Option Compare Text

Imports MinuteTraq.Notifications
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports System.Drawing.Drawing2D
Imports Infragistics.Win.UltraWinTree
Imports ConstructSDKIntegration
Imports System.IO
Imports TallerioPlatformClient
Imports System.ComponentModel
Imports Tallerio.MediaManager.SDK

Imports MTO = MinuteTraq.Objects
Imports M2Common.Model.Abstraction
Imports M2Common.Util
Imports AttachmentVis = MinuteTraq.AttachmentVisibility

Partial Public Class frmSettings
    Inherits GarnoDor.Controls.Form

	''' <summary>
	''' Non-admins get a read-only form, and the security label explains why. OK is enabled
	''' according to CanSave.
	''' </summary>
	Private Sub RefreshForm()

		[ReadOnly] = Not Main.Master.CurrentUser.Admin
		lblSecurity.Visible = [ReadOnly]
		cmdOK.Enabled = CanSave

	End Sub


	''' <summary>
	''' The steps run in a fixed order: guard, validate, write the fields, push platform settings,
	''' persist agency and user options, refresh the main window, check for updates. Any exception
	''' shows a message and leaves DialogResult unset, so the dialog stays open.
	''' </summary>
	Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		Try

			' Read-only users can still click if OK was enabled; leaving here writes nothing.
			If [ReadOnly] Then Exit Sub

			If Not ValidateAll() Then Exit Sub


			SaveFields()

            SaveGPSettings()

            Main.App.SaveAgencySettings()
			Main.App.SaveUserOptions()

			Main.App.MainForm.RefreshControls()

			Main.App.MainForm.CheckForUpdates()

			' This is set last, so the dialog closes with OK only after every save step has
			' succeeded.
			DialogResult = Windows.Forms.DialogResult.OK
		Catch ex As Exception
			MsgBox(ex.Message, vbCritical, "Error Saving Settings")
		End Try
	End Sub

	Private Sub cboAgendaRollCallFormat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgendaRollCallFormat.ValueChanged
		' The extra-rows label and box appear only for the SingleRollCallMinuteEntry and
		' AgendaRCMinutes formats; any other format hides both.
		lblAgendaRollCallExtraRows.Visible = (cboAgendaRollCallFormat.SelectedValueLong = M2Common.TemplateType.SingleRollCallMinuteEntry Or cboAgendaRollCallFormat.SelectedValueLong = M2Common.TemplateType.AgendaRCMinutes)
		txtAgendaRollCallExtraRows.Visible = (cboAgendaRollCallFormat.SelectedValueLong = M2Common.TemplateType.SingleRollCallMinuteEntry Or cboAgendaRollCallFormat.SelectedValueLong = M2Common.TemplateType.AgendaRCMinutes)
	End Sub

	Private Sub chkResolutionsReadOnlyWhenFinal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub


	''' <summary>
	''' Tests the typed run-as user name and password directly, before they are saved.
	''' </summary>
	Private Sub lnkAutoUpdateRunAsTest_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAutoUpdateRunAsTest.LinkClicked
		Impersonator.Test(txtAutoUpdateRunAsUserName.Text, txtAutoUpdateRunAsPassword.Text, True)
	End Sub

	Private Sub lnkAgencyLogoBrowse_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAgencyLogoBrowse.LinkClicked
		ofdBrowse.Title = "Select Logo Image"
		If ofdBrowse.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
		' The previous image is captured only if a logo was already browsed in this session. On
		' the first browse, the image shown from the stored settings is not disposed.
		Dim oOldLogo As Image = If(Not M2Common.Util.Empty(msAgencyLogoNewPath), pbAgencyLogo.Image, Nothing)
		LoadAgencyLogo(ofdBrowse.FileName)
		msAgencyLogoNewPath = ofdBrowse.FileName
		' The identity check matters when LoadAgencyLogo exits early, for example because the file
		' vanished. The box still shows the old image, and disposing it would break the display.
		If oOldLogo IsNot Nothing AndAlso oOldLogo IsNot pbAgencyLogo.Image Then oOldLogo.Dispose()
	End Sub

	''' <summary>
	''' Nothing or a missing file is ignored, leaving the current image and info boxes unchanged.
	''' The format comes from the extension, so "logo.PNG" gives "PNG". Reading the bytes first
	''' means the image is built from memory rather than holding the file open.
	''' </summary>
	Private Sub LoadAgencyLogo(ByVal sPath As String)
		If sPath Is Nothing Then Exit Sub
		If Not IO.File.Exists(sPath) Then Exit Sub

		Dim sFormat As String = IO.Path.GetExtension(sPath).Replace(".", "")
		Dim oImage As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(sPath)))

		LoadAgencyLogo(oImage, sFormat)
	End Sub

	''' <summary>
	''' Passing Nothing clears the picture and all four info boxes. Otherwise the boxes describe the
	''' given image.
	''' </summary>
	Private Sub LoadAgencyLogo(ByVal oImage As Image, ByVal sFormat As String)

		pbAgencyLogo.Image = oImage

		If oImage Is Nothing Then
			txtAgencyLogoSize.Text = String.Empty
			txtAgencyLogoResolution.Text = String.Empty
			txtAgencyLogoFormat.Text = String.Empty
			txtAgencyLogoColors.Text = String.Empty
		Else
			txtAgencyLogoSize.Text = oImage.Width & " x " & oImage.Height & " pixels"
			' When both resolutions round to the same integer, one value is shown, e.g. "96 dpi".
			' Otherwise both are shown, e.g. 72 and 96 give "72 x 96 dpi".
			txtAgencyLogoResolution.Text = IIf(CInt(oImage.HorizontalResolution) = CInt(oImage.VerticalResolution), _
											   Math.Round(oImage.HorizontalResolution), _
											   Math.Round(oImage.HorizontalResolution) & " x " & Math.Round(oImage.VerticalResolution)) & " dpi"
			txtAgencyLogoFormat.Text = sFormat
			' Bits per pixel of the pixel format, e.g. a 32bpp ARGB image shows "32-bit".
			txtAgencyLogoColors.Text = Image.GetPixelFormatSize(oImage.PixelFormat) & "-bit"
		End If

	End Sub

	Private Sub cboDefaultFont_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDefaultFontName.ValueChanged
		RefreshFontPreview(cboDefaultFontName, cboDefaultFontSize, lblFontPreview)
	End Sub

	Private Sub cboDefaultFontSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDefaultFontSize.ValueChanged
		RefreshFontPreview(cboDefaultFontName, cboDefaultFontSize, lblFontPreview)
	End Sub

	''' <summary>
	''' Shared by the default font and the signature font previews. A non-numeric size exits early.
	''' Any other error while building the font is skipped by On Error Resume Next, so the label
	''' keeps its previous font. A size of "10.5" becomes a 10.5 point font.
	''' </summary>
	Private Sub RefreshFontPreview(ByVal cboName As Infragistics.Win.UltraWinEditors.UltraFontNameEditor, ByVal cboSize As Infragistics.Win.UltraWinEditors.UltraComboEditor, ByVal lblPreview As Infragistics.Win.Misc.UltraLabel)
		On Error Resume Next

		If Not IsNumeric(cboSize.Text) Then Exit Sub
		lblPreview.Font = New Font(CStr(cboName.SelectedItem.DisplayText), CSng(CDec(cboSize.Text)), GraphicsUnit.Point)

	End Sub

	''' <summary>
	''' Each tree node's DataKey is used as a tab key. Nodes without a key, and keys with no
	''' matching tab, leave the current tab selected.
	''' </summary>
	Private Sub treeMain_AfterSelect(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles treeMain.AfterSelect
		Dim treeNode As UltraTreeNode = treeMain.ActiveNode

		If treeNode Is Nothing Then Exit Sub
		If treeNode.DataKey Is Nothing Then Exit Sub

		Dim sKey As String = CStr(treeNode.DataKey)
		' With platform integration enabled, the "Civic Streaming" node opens the TallerioVideo
		' tab.
		If (sKey = "Civic Streaming") AndAlso (Main.App.TallerioPlatformIntegrationEnabled) Then
			sKey = "TallerioVideo"
		End If


		' Only a key that exists in tabMain changes the selection, and an already selected tab is
		' not reselected.
		If tabMain.Tabs.Exists(sKey) Then

			Dim tab As Infragistics.Win.UltraWinTabControl.UltraTab = tabMain.Tabs(sKey)
			If Not tab Is Nothing Then
				If Not tab.Selected Then tab.Selected = True
			End If

		End If

	End Sub

	''' <summary>
	''' The title and URL fields, with their labels, are usable only while custom help is checked;
	''' their text is kept when unchecked.
	''' </summary>
	Private Sub chkCustomHelp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCustomHelp.CheckedChanged
		lblCustomHelpTitle.Enabled = chkCustomHelp.Checked
		txtCustomHelpTitle.Enabled = chkCustomHelp.Checked
		lblCustomHelpURL.Enabled = chkCustomHelp.Checked
		txtCustomHelpURL.Enabled = chkCustomHelp.Checked
	End Sub

	Private Sub cboDefaultAttachmentVisibility_Validate(ByVal sender As System.Object, ByVal e As GarnoDor.Controls.FormValidationEventArgs) Handles cboDefaultAttachmentVisibility.Validate

		' Relies on the numeric order of the visibility values. Any value below Confidential is
		' rejected while the include option is IncludeInAgenda. With any other include option,
		' every visibility passes.
		If cboDefaultAttachmentVisibility.SelectedValueLong < AttachmentVis.Confidential AndAlso cboDefaultAttachmentIncludeOption.SelectedValueLong = AttachmentIncludeOption.IncludeInAgenda Then
			e.SetError("Visibility must be Confidential, Internal or Public for Attachments that are Included in the Agenda Packet.")
		End If

	End Sub

	Private Sub CboPasswordStrength_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSecurityPasswordStrength.ValueChanged

		' The combo value is converted to the enum. Values not listed below fall to the prompt
		' text.
		Dim oStrength As PasswordStrength = cboSecurityPasswordStrength.Value
		Select Case oStrength
			Case PasswordStrength.None
				lblPWStrengthDesc.Text = "None  -  Any Password of minimum length is Accepted."
			Case PasswordStrength.Low
				lblPWStrengthDesc.Text = "Low   -  Passwords must contain Alpha and at least one Numeric or Special Character"
			Case PasswordStrength.Medium
				lblPWStrengthDesc.Text = "Medium - Passwords must contain Alpha, at least one Numeric and at least one Special Character." & vbNewLine & vbNewLine & _
				"Password must not contain the Username.  Passwords must not have more then 3 consecutive Characters."
			Case PasswordStrength.High
				lblPWStrengthDesc.Text = "High  -  Passwords must contain upper and lower case Alpha, at least one Numeric and one Special Character." & vbNewLine & vbNewLine & _
				"Password must not contain the Username.  Passwords must not have more then 2 consecutive Characters."
			Case Else
				lblPWStrengthDesc.Text = "Select the Required Password Strength."
		End Select

	End Sub

	''' <summary>
	''' Unchecking clears the attempt limit as well as disabling it, so no stale limit stays behind
	''' the disabled box.
	''' </summary>
	Private Sub chkDisableAfterFails_AfterCheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSecurityDisableAfterFails.AfterCheckStateChanged

		txtSecurityFailedLoginAttemptLimit.Enabled = chkSecurityDisableAfterFails.Checked
		If Not chkSecurityDisableAfterFails.Checked Then txtSecurityFailedLoginAttemptLimit.Value = Nothing

	End Sub

	''' <summary>
	''' This handler also runs when the fail-limit checkbox changes. It reads only the days
	''' checkbox, so that extra call just reapplies the same state.
	''' </summary>
	Private Sub chkDisableAfterDays_AfterCheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSecurityDisableAfterFails.AfterCheckStateChanged, chkSecurityDisableAfterDays.AfterCheckStateChanged
		txtSecurityDisableAfterDays.Enabled = chkSecurityDisableAfterDays.Checked
		If Not chkSecurityDisableAfterDays.Checked Then txtSecurityDisableAfterDays.Value = Nothing
	End Sub

	''' <summary>
	''' Unchecking disables and clears the remembered-password count.
	''' </summary>
	Private Sub chkRememberPWs_AfterCheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSecurityRememberPWs.AfterCheckStateChanged
		txtSecurityRememberedPasswords.Enabled = chkSecurityRememberPWs.Checked
		If Not chkSecurityRememberPWs.Checked Then txtSecurityRememberedPasswords.Value = Nothing
	End Sub

	''' <summary>
	''' Expiration and notification share one checkbox; unchecking clears both values.
	''' </summary>
	Private Sub chkPWExpire_AfterCheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSecurityPWExpire.AfterCheckStateChanged
		txtSecurityPasswordExpiration.Enabled = chkSecurityPWExpire.Checked
		txtSecurityUserNotification.Enabled = chkSecurityPWExpire.Checked
		If Not chkSecurityPWExpire.Checked Then
			txtSecurityPasswordExpiration.Value = Nothing
			txtSecurityUserNotification.Value = Nothing
		End If
	End Sub

	Private Sub cboSignatureFontName_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSignatureFontName.ValueChanged
		RefreshFontPreview(cboSignatureFontName, cboSignatureFontSize, lblFontPreviewSignature)
	End Sub

	Private Sub cboSignatureFontSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSignatureFontSize.ValueChanged
		RefreshFontPreview(cboSignatureFontName, cboSignatureFontSize, lblFontPreviewSignature)
	End Sub

	''' <summary>
	''' Both deadline labels and the due field follow the speaker signup checkbox.
	''' </summary>
	Private Sub chkWebPortalAllowSpeakerSignup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWebPortalAllowSpeakerSignup.CheckedChanged
		lblSpeakerDeadline1.Enabled = chkWebPortalAllowSpeakerSignup.Checked
		lblSpeakerDeadline2.Enabled = chkWebPortalAllowSpeakerSignup.Checked
		txtWebPortalSpeakerSignupDue.Enabled = chkWebPortalAllowSpeakerSignup.Checked
	End Sub

	''' <summary>
	''' Shared by the three spacing combos. e.Control identifies which one is being checked, and its
	''' value must parse as a number, so "1.5" passes and "double" fails.
	''' </summary>
	Private Sub DefaultSpacingVadliate(ByVal sender As Object, ByVal e As MinuteTraq.GarnoDor.Controls.FormValidationEventArgs) _
	Handles cboDefaultLineSpacing.Validate, _
			cboDefaultParagraphSpacingBefore.Validate, _
			cboDefaultParagraphSpacingAfter.Validate
		If Not IsNumeric(CType(e.Control, GarnoDor.Controls.ComboTextBox).Value) Then
			e.Valid = False
			e.SetError("Value must be a number")
		End If


	End Sub

	''' <summary>
	''' An empty box passes, meaning no override. System.Version needs two to four numeric parts, so
	''' "5" or "5.x" throws and reaches the format message. Any other exception in this block shows
	''' the same message. Comparing against a Nothing minimum returns a positive result, so the
	''' check passes.
	''' </summary>
	Private Sub txtAutoUpdateMinimumOverride_Validate(sender As Object, e As MinuteTraq.GarnoDor.Controls.FormValidationEventArgs) Handles txtAutoUpdateMinimumOverride.Validate
		Try

			If M2Common.Util.Empty(txtAutoUpdateMinimumOverride.Text) Then Exit Sub
			Dim oVersion As New System.Version(txtAutoUpdateMinimumOverride.Text)

			'' Make sure the version is greater than the minimum
			If oVersion.CompareTo(Main.App.AutoUpdateMinimumVersion(False, False)) < 0 Then
				e.SetError("Auto update version can not be less than the Server Minimum.")
			End If

		Catch ex As Exception
			e.SetError("Invalid version. Version should be in the format #.#.#.#")
		End Try


	End Sub

	Private Sub txtMinutesExtraBackupFolder_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles txtMinutesExtraBackupFolder.EditorButtonClick
		' A Nothing result leaves the box unchanged. Otherwise a trailing backslash is ensured, so
		' "D:\Backups" becomes "D:\Backups\".
		Dim sPath As String = MTCUtil.StandardUtil.BrowseFolder("Backup Location", "", "", txtMinutesExtraBackupFolder.Text)
		If sPath IsNot Nothing AndAlso Not sPath.EndsWith("\") Then sPath &= "\"
		If sPath IsNot Nothing Then txtMinutesExtraBackupFolder.Text = sPath
	End Sub

	Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click


		Dim oColorDlg As New ColorDialog
		' Any result other than Cancel stores the chosen colour as a hex string.
		If oColorDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then txtAttachmentWatermarkColor.Text = MTUtil.ColorToHexString(oColorDlg.Color)
	End Sub

	Private Sub txtAutoUpdateRunAsUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAutoUpdateRunAsUserName.TextChanged
		lblNoDomain.Visible = Not M2Common.Util.Empty(txtAutoUpdateRunAsUserName.Text) AndAlso Not txtAutoUpdateRunAsUserName.Text.Contains("\")
	End Sub

	Private Sub txtClerkSecurityPasswordConfirm_Validate(ByVal sender As System.Object, ByVal e As MinuteTraq.GarnoDor.Controls.FormValidationEventArgs) Handles txtClerkSecurityPasswordConfirm.Validate
		' Ordinal comparison keeps this check case-sensitive despite Option Compare Text, so "Abc"
		' and "abc" do not match.
		If Not String.Equals(txtClerkSecurityPasswordConfirm.Text, txtClerkSecurityPassword.Text, StringComparison.Ordinal) Then
			e.SetError("Passwords do not match")
		End If
	End Sub

	Private Sub chkWorkflowEnforceOrder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWorkflowEnforceOrder.CheckedChanged
		' Limiting edits to the current stage is only offered when stage order is enforced.
		' Turning enforcement off also unchecks it.
		chkLimitEditingtoCurrentStage.Enabled = chkWorkflowEnforceOrder.Checked
		If Not chkWorkflowEnforceOrder.Checked Then chkLimitEditingtoCurrentStage.Checked = False
	End Sub

	Private Sub txtClerkSecurityPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClerkSecurityPassword.TextChanged
		' The confirm field appears once the password is edited. Nothing in these handlers hides
		' it again.
		lblSecurityPasswordConfirm.Visible = True
		txtClerkSecurityPasswordConfirm.Visible = True
	End Sub

	Private Sub chkStickyNotPurge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStickyNotPurge.CheckedChanged
		' Only the enabled state changes; the day count is kept when unchecked.
		txtStickyNotePurgeDays.Enabled = chkStickyNotPurge.Checked
	End Sub

	Private Sub cboWatermarkAlignment_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWatermarkAlignment.SelectionChanged
		' Both sides are read from the same alignment string. A side not matched below leaves its
		' label text as it was.
		Dim oVert As Side = GetVerticalSide(cboWatermarkAlignment.SelectedValueString)
		Dim oHor As Side = GetHorizontalSide(cboWatermarkAlignment.SelectedValueString)
		Select Case oVert
			Case Side.Top
				lblWatermarkV.Text = "Inches from Top"
			Case Side.Bottom
				lblWatermarkV.Text = "Inches from Bottom"
			Case Side.Offset
				lblWatermarkV.Text = "Inches to Offset"
		End Select
		Select Case oHor
			Case Side.Left
				lblWaterMarkH.Text = "Inches from Left"
			Case Side.Right
				lblWaterMarkH.Text = "Inches from Right"
			Case Side.Offset
				lblWaterMarkH.Text = "Inches to Offset"
		End Select


	End Sub

	Private Sub chkCloseMeetingsAfterFinalized_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCloseMeetingsAfterFinalized.CheckedChanged
		txtCloseMeetingAfterFinalizedDays.Enabled = chkCloseMeetingsAfterFinalized.Checked
		' Checking fills an empty day count with 90. An existing value is kept, and unchecking
		' only disables the box.
		If txtCloseMeetingAfterFinalizedDays.Enabled AndAlso txtCloseMeetingAfterFinalizedDays.IsEmpty Then txtCloseMeetingAfterFinalizedDays.Value = 90
	End Sub


	Private Sub chkCloseMeetingsAfterAccepted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCloseMeetingsAfterAccepted.CheckedChanged
		txtCloseMeetingAfterMinutesAcceptedDays.Enabled = chkCloseMeetingsAfterAccepted.Checked
		' Same rule as the finalized case: an empty count becomes 90 when enabled.
		If txtCloseMeetingAfterMinutesAcceptedDays.Enabled AndAlso txtCloseMeetingAfterMinutesAcceptedDays.IsEmpty Then txtCloseMeetingAfterMinutesAcceptedDays.Value = 90
	End Sub

	Private Sub chkRevisionPurge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRevisionPurge.CheckedChanged
		' The purge value is kept when disabled; only its editability changes.
		txtRevisionPurge.Enabled = chkRevisionPurge.Checked
	End Sub

	Private Sub lnkDeletePriorToLive_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDeletePriorToLive.LinkClicked
		' The dialog receives the live date currently in the picker, saved or not.
		Dim oForm As New frmDeleteItemsPriorToLive(dtApplicationLiveDate.ValueDateTime)
		oForm.ShowDialog()
	End Sub

	Private Sub tabMain_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabMain.SelectedTabChanged

	End Sub

	Private Sub lnkTestCivicID_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTestCivicID.LinkClicked

		' The stored credentials are kept here. The typed values are then written into the shared
		' AgencySettings, because IntegrationConfig is built from that object. The Finally block
		' restores the kept values whatever happens, so a test never leaves unsaved credentials in
		' the settings.
		Dim accelaIntegrationUserName As String = Main.Master.AgencySettings.AccelaIntegrationUserName
		Dim accelaIntegrationPassword As String = Main.Master.AgencySettings.AccelaIntegrationPassword
		Dim accelaIntegrationAgency As String = Main.Master.AgencySettings.AccelaIntegrationAgency
		Dim accelaIntegrationEnvironment As String = Main.Master.AgencySettings.AccelaIntegrationEnvironment
		Try
			Main.Master.AgencySettings.AccelaIntegrationUserName = txtAccelaIntegrationUserName.Text
			Main.Master.AgencySettings.AccelaIntegrationPassword = txtAccelaIntegrationPassword.Text
			Main.Master.AgencySettings.AccelaIntegrationAgency = txtAccelaIntegrationAgency.Text
			Main.Master.AgencySettings.AccelaIntegrationEnvironment = cbEnvironment.SelectedItem.ToString()

			Dim civicId As New ConstructSDKIntegration.IntegrationConfig(Main.Master.AgencySettings, New MinuteTraqMisc.LookupModels.Lookup(Main.Master.CurrentUser.PrimeDepartmentID), New MinuteTraqMisc.LookupModels.Lookup(Main.Master.CurrentUser.UserID))
			Dim tokenManager As New ConstructSDKIntegration.TokenManager(civicId)


			Try
				' Any exception from requesting the token counts as a failed test, and its message
				' is shown.
				tokenManager.GetAccessToken(True)
				MsgBox("Valid Credentials", vbInformation, "Success")
			Catch ex As Exception
				MsgBox("Unable to connect using these credentials" + vbCrLf + vbCrLf + ex.Message, vbExclamation, "Unable to connect")
			End Try

		Finally

			Main.Master.AgencySettings.AccelaIntegrationUserName = accelaIntegrationUserName
			Main.Master.AgencySettings.AccelaIntegrationPassword = accelaIntegrationPassword
			Main.Master.AgencySettings.AccelaIntegrationAgency = accelaIntegrationAgency
			Main.Master.AgencySettings.AccelaIntegrationEnvironment = accelaIntegrationEnvironment
		End Try

	End Sub

	Private Sub cboAccelaIntegrationDefaultFileType_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboAccelaIntegrationDefaultFileType.ValueChanged


		' The template list is rebuilt for the chosen file type from the Cover-type templates,
		' remembering the old selection. For example, if template 12 was selected and is still
		' offered, it is reselected. If not, the "(none)" entry inserted at index 0 with value 0
		' is chosen.
		Dim initialValue As Long = cboAccelaIntegrationDefaultTemplate.SelectedValueLong
		cboAccelaIntegrationDefaultTemplate.Items.Clear()

		Dim oTemplateUsage = New TemplateUsage(M2Common.TemplateType.Cover)

		oTemplateUsage.LegiFileType = New LegiFileTypeLookup With {.ID = cboAccelaIntegrationDefaultFileType.SelectedValueLong, .Name = cboAccelaIntegrationDefaultFileType.Text}
		For Each oTemp In oTemplateUsage.GetTemplatesForUsage(Main.Data.Cache.Template.GetITemplates())
			cboAccelaIntegrationDefaultTemplate.Items.Add(oTemp.ID, oTemp.Name)
			If oTemp.ID = initialValue Then Me.cboAccelaIntegrationDefaultTemplate.SelectedValue = initialValue
		Next
		cboAccelaIntegrationDefaultTemplate.Items.Insert(0, 0, "(none)")
		If cboAccelaIntegrationDefaultTemplate.SelectedIndex < 0 Then cboAccelaIntegrationDefaultTemplate.SelectedIndex = 0


	End Sub

	Private Sub cbWebPortalBoardsDetail_ValueChanged(sender As Object, e As EventArgs) Handles cbWebPortalBoardsDetail.ValueChanged

		' Disabling the member detail page disables the attendance, bio and votes options without
		' changing their values.
		If cbWebPortalBoardsDetail.Value = M2Common.WebPortalBoardMemberDetailPage.Disabled Then
			cbWebPortalBoardsAttendance.Enabled = False
			cbWebPortalBoardsBio.Enabled = False
			cbWebPortalBoardsVotes.Enabled = False
		Else
			cbWebPortalBoardsAttendance.Enabled = True
			cbWebPortalBoardsBio.Enabled = True
			cbWebPortalBoardsVotes.Enabled = True
		End If
	End Sub

    Private Sub userAccountSalutationCheckbox_CheckedChanged(sender As Object, e As EventArgs) Handles userAccountSalutationCheckbox.CheckedChanged
    End Sub

#Region "TallerioSettings"

    Private Sub cboGPHomePageView_ValueChanged(sender As Object, e As EventArgs) _
    Handles cboGPHomePageView.ValueChanged
        ' Records the choice locally. SaveGPSettings pushes it when OK is pressed.
        SetGPSettingLocal(GPSettingName.HomePageView, cboGPHomePageView.SelectedValue)
    End Sub

    Private Sub cboGPMeetingListView_ValueChanged(sender As Object, e As EventArgs) _
    Handles cboGPMeetingListView.ValueChanged
        SetGPSettingLocal(GPSettingName.MeetingListView, cboGPMeetingListView.SelectedValue)
    End Sub

    Private Sub btnGPSyncLogs_Click(sender As Object, e As EventArgs) Handles btnGPSyncLogs.Click
        ' Using disposes the log form once the modal dialog closes.
        Using gpLogForm As New frmGPActionLogs
            gpLogForm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Loads GP Platform info for fields in the Tallerio Video Tab
    ''' </summary>
    Private Sub LoadGPFieldData()
        ' The view combos start disabled and are re-enabled only by a successful background load.
        ' With integration off they stay disabled.
        cboGPHomePageView.Enabled = False
        cboGPMeetingListView.Enabled = False

        If Main.App.TallerioPlatformIntegrationEnabled Then
            Dim worker As New BackgroundWorker
            AddHandler worker.DoWork, AddressOf DoWorkLoadGPData
            AddHandler worker.RunWorkerCompleted, AddressOf RunWorkerCompleteLoadGPData
            worker.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches no controls. It connects the client if needed and
    ''' returns the views and saved view IDs in e.Result. Exceptions, including a misconfiguration
    ''' from ConnectGPClient, arrive in e.Error on completion.
    ''' </summary>
    Private Sub DoWorkLoadGPData(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        ConnectGPClient()
        Dim response As New LoadDPDataResult()

        'Get views for View Template selector fields
        response.GPViews = moGPClient.GetViews

        'Get & Settled values in Media Manager > Portals > Settings (for system settings / all portals)
        Dim settings As ElteVia.Models.PresentationModels.TallerioModels.SystemSettingsModel =
        moGPIntegration.GetSettingsSystem()
        response.WebPortalHomePageViewID = settings.WebPortalHomePageViewID
        response.WebPortalMeetingListViewID = settings.WebPortalMeetingListViewID

        'send back to UI
        e.Result = response
    End Sub

    Private Sub RunWorkerCompleteLoadGPData(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        ' On error the message is shown and the combos stay disabled.
        If e IsNot Nothing AndAlso e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, vbExclamation, "Error Loading Settings")
            Exit Sub
        End If
        If e IsNot Nothing Then
            If e.Result IsNot Nothing AndAlso TypeOf e.Result Is LoadDPDataResult Then

                Dim result As LoadDPDataResult = DirectCast(e.Result, LoadDPDataResult)
                'add "no view" option in dropdown
                Dim gpViews As New Dictionary(Of Long, ViewData)
                ' Key 0 is the "(No View Chosen)" entry. Duplicate IDs keep the first view, so a
                ' returned view with ID 0 is skipped in favour of this entry.
                gpViews.Add(0, New ViewData With {.Name = "(No View Chosen)"})

                For Each view In result.GPViews
                    If Not gpViews.ContainsKey(view.ID) Then gpViews.Add(view.ID, view)
                Next

                cboGPHomePageView.Enabled = True
                cboGPMeetingListView.Enabled = True
                'Set drop down data
                MTCUtil.InfragisticsUtil.DictionaryToValueList(Of Long, ViewData)(cboGPHomePageView, gpViews, Function(x) x.Name)
                MTCUtil.InfragisticsUtil.DictionaryToValueList(Of Long, ViewData)(cboGPMeetingListView, gpViews, Function(x) x.Name)

                'Set selected field values AFTER binding data
                cboGPHomePageView.SelectedValue = result.WebPortalHomePageViewID
                cboGPMeetingListView.SelectedValue = result.WebPortalMeetingListViewID

                'update tracked values for full-blown SaveGPSettings (BL to push to GP Media Manager portal) later
                SetGPSettingLocal(GPSettingName.HomePageView, cboGPHomePageView.SelectedValue)
                SetGPSettingLocal(GPSettingName.MeetingListView, cboGPMeetingListView.SelectedValue)

                'Commits original values so we can detect changes later.  Specifically so no GP updates sucessful update message unless it
                'actually is needed
                moGPSettingsTable.AcceptChanges()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Connects lazily and reuses an existing client. A missing settings object or an empty host
    ''' throws msMisconfigurationError instead of connecting.
    ''' </summary>
    Public Sub ConnectGPClient()
        If moGPClient Is Nothing Then
            If (Main.App.TallerioSystemSettings IsNot Nothing AndAlso Not M2Common.Util.Empty(Main.App.TallerioSystemSettings.TallerioPlatformHost)) Then
                moGPClient = GPDataClient.CreateAndConnect(Main.App.TallerioSystemSettings.TallerioPlatformHost,
                                                           Main.App.TallerioSystemSettings.MemaPresharedKey,
                                                           Main.App.TallerioSystemSettings.MemaPresharedKeyType)
            Else
                Throw New Exception(msMisconfigurationError)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Initializes datatable for local-only trackeing of GP config fields
    ''' </summary>
    Private Sub SetUpGPSettingsTable()
        ' Two string columns, setting name and value. The table is what SetGPSettingLocal writes
        ' to and AcceptChanges commits.
        moGPSettingsTable.Columns.Add(msGPSettingNameCol, GetType(String))
        moGPSettingsTable.Columns.Add(msGPSettingValueCol, GetType(String))
    End Sub

#End Region

#Region "Classes"
    ' (LoadDPDataResult is declared in frmSettings.GP.vb, with the same fields; this repeat is left as a comment)
    ' Private Class LoadDPDataResult
    '
    '     Public GPViews As ViewData()
    '     Public WebPortalHomePageViewID As Long
    '     Public WebPortalMeetingListViewID As Long
    '
    ' End Class
#End Region

End Class
