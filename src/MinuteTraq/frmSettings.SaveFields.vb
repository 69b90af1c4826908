' Copies the values on the settings form's pages into the agency and application settings objects
' when the form is saved. SaveFields does nothing on a read-only form. Otherwise it goes through
' the pages in a fixed order and reads a page's controls only when that page's tab is visible, so
' settings behind a hidden tab keep the value they already had. Each value goes to
' Master.AgencySettings, Data.AgencySettings or App, depending on the setting. Several steps
' convert text or combo values and can throw on bad input, and because this method never rolls
' back, the assignments made before such a throw stay in place.
Option Compare Text

Imports MinuteTraq.M2
Imports MinuteTraq.Util
Imports M2Common.Util
Imports MinuteTraq.GarnoDor.Windows.Forms
Imports MinuteTraq.MTCUtil
Imports M2Common
Imports MinuteTraq.GarnoDor.ComponentModel
Imports System.ComponentModel
Imports System.Net.Mail
Imports Microsoft.Office.Interop.Word

Partial Public Class frmSettings
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region " Methods "

#Region " Save Fields "
    ''' <summary>
    ''' Writes each page's control values into the settings objects, page by page, in the order
    ''' below. Each page block is independent, except that a conversion that throws in one block
    ''' stops every block after it.
    ''' </summary>
    Private Sub SaveFields()
        ' On a read-only form every control is skipped, so no setting is written.
        If Not Me.ReadOnly Then


            ' Both custom-field helpers are called only when the custom fields page is shown. The
            ' user account helper runs first and the department helper second.
            If Me.pgeCustomFields.Tab.Visible Then
                moUserAccountCustomFieldsHelper.SaveFieldNamesAndRequired()
                moDepartmentCustomFieldsHelper.SaveFieldNamesAndRequired()
            End If

            'Agency Logo
            If pgeAgencyLogo.Tab.Visible AndAlso msAgencyLogoNewPath IsNot Nothing Then
                ' Only a non-Nothing new path is applied, so the stored logo path is left alone
                ' unless a new logo path was set on this form.
                App.AgencyLogoPath = msAgencyLogoNewPath
            End If


            'Agenda Settings
            If pgeAgendaSettings.Tab.Visible Then
                ' SelectedValueLong is stored as it is, with no check that the combo has a
                ' selection.
                Master.AgencySettings.AgendaRollCallFormat = cboAgendaRollCallFormat.SelectedValueLong
                Master.AgencySettings.AgendaRollCallExtraRows = txtAgendaRollCallExtraRows.ValueInt32
                Master.AgencySettings.AgendaTemplateCallToOrder = cboAgendaTemplateCallToOrder.SelectedValueLong
                Master.AgencySettings.AgendaIncludableFileFormats = txtAgendaIncludableFileFormats.Text
                ' The combo's Value is cast straight to MinutesAutoFillOption. CType to an enum
                ' does not check that the number is a defined member.
                Master.AgencySettings.AgendaAutoFillMinutesAcceptanceInclude = CType(cboAgendaAutoFillMinutesAcceptance.Value, M2Common.MinutesAutoFillOption)
                Master.AgencySettings.AgendaAutoFillMinutesAcceptanceSameMeetingType = chkAgendaAutoFillMinutesAcceptanceSameMeetingType.Checked
                Master.AgencySettings.AgendaLockFinalized = chkAgendaLockFinalized.Checked
                Data.AgencySettings.AgendaMaintainAttachmentOrder = chkAgendaMaintainAttachmentOrder.Checked
                Master.AgencySettings.AgendaStatusForBoardMemberViewing = cboAgendaStatusForBoardMemberViewing.SelectedValueLong
                Master.AgencySettings.AgendaStatusForInternalUserViewing = cboAgendaStatusForInternalUserViewing.SelectedValueLong
            End If


            'Background Tab
            If pgeWatermark.Tab.Visible Then
                ' The alignment is taken from SelectedValue of the combo, not from its display
                ' text.
                Data.AgencySettings.AttachmentWatermarkAlignment = cboWatermarkAlignment.SelectedValue
                Data.AgencySettings.AttachmentWatermarkStatusList = txtAttachmentWatermarkStatus.Text
                Data.AgencySettings.AttachmentWatermarkDetailLine1List = txtAttachmentWatermarkDetailLine1.Text
                Data.AgencySettings.AttachmentWatermarkDetailLine2List = txtAttachmentWatermarkDetailLine2.Text
                ' CSng throws InvalidCastException on empty or non-numeric text. The agenda and
                ' logo settings above stay written, and nothing from this page onward is saved.
                Data.AgencySettings.AttachmentWatermarkXPosition = CSng(txtAttachmentWatermarkXPos.Text)
                Data.AgencySettings.AttachmentWatermarkYPosition = CSng(txtAttachmentWatermarkYPos.Text)
                Data.AgencySettings.AttachmentWatermarkFontSize = CSng(txtAttachmentWatermarkFont.Text)
                ' CInt rounds halves to even, so text "45.5" stores 46 and "44.5" stores 44. Text
                ' that is not a number throws.
                Data.AgencySettings.AttachmentWatermarkRotation = CInt(txtAttachmentWatermarkRotation.Text)
                Data.AgencySettings.AttachmentWatermarkColor = MTUtil.ColorFromString(txtAttachmentWatermarkColor.Text)
                Data.AgencySettings.AttachmentWatermarkShowAbove = chkAttachmentWatermarkShowAbove.Checked
            End If


            'Admin Tab.
            If Me.pgeAdmin.Tab.Visible Then
                ' The auto-update run-as name and password below are written to App, while the
                ' other values on this page go to the agency settings.
                Master.AgencySettings.AutoUpdateEnabled = chkAutoUpdateEnabled.Checked
                App.AutoUpdateRunAsUserName = txtAutoUpdateRunAsUserName.Text
                App.AutoUpdateRunAsPassword = txtAutoUpdateRunAsPassword.Text
                Master.AgencySettings.RemoteAssistancePhone = txtRemoteAssistancePhone.Text

                ' Clearing the checkbox sets both the title and the URL to empty strings, so old
                ' text in the hidden boxes is not saved.
                If Me.chkCustomHelp.Checked Then
                    Master.AgencySettings.CustomHelpTitle = Me.txtCustomHelpTitle.Text
                    Master.AgencySettings.CustomHelpURL = Me.txtCustomHelpURL.Text
                Else
                    Master.AgencySettings.CustomHelpTitle = String.Empty
                    Master.AgencySettings.CustomHelpURL = String.Empty
                End If
                Master.AgencySettings.DisableBetaEnhancements = Me.chkDisableBetaEnhancements.Checked
                Master.AgencySettings.EnableFastGeneration = Me.chkEnableFastGeneration.Checked
                Master.AgencySettings.GenerateInDocx = chkEnableDocx.Checked

                ' An empty override box, as judged by Util.Empty, clears the override to Nothing
                ' instead of trying to parse it.
                If (Util.Empty(Me.txtAutoUpdateMinimumOverride.Text)) Then
                    Data.AgencySettings.AutoUpdateMinimumVersionOverride = Nothing
                Else
                    ' System.Version needs at least two dot-separated numeric parts. For example,
                    ' "2.5" gives major 2 and minor 5, while "2" or "abc" throws.
                    Data.AgencySettings.AutoUpdateMinimumVersionOverride = New Version(Me.txtAutoUpdateMinimumOverride.Text)
                End If
            End If


            'Agency Info
            If pgeAgency.Tab.Visible Then
                Data.AgencySettings.AgencyName = Me.txtAgencyName.Text
                Data.AgencySettings.AgencyAddress1 = Me.txtAgencyAddress1.Text
                Data.AgencySettings.AgencyAddress2 = Me.txtAgencyAddress2.Text
                Data.AgencySettings.AgencyAddressCity = Me.txtAgencyAddressCity.Text
                Data.AgencySettings.AgencyAddressState = Me.txtAgencyAddressState.Text
                Data.AgencySettings.AgencyAddressPostal = Me.txtAgencyAddressPostal.Text
                Data.AgencySettings.AgencyPhone = Me.txtAgencyPhone.Text
                Data.AgencySettings.AgencyWebsite = Me.txtAgencyWebsite.Text
                Data.AgencySettings.OperatingYearMonth = Me.cboOperatingYearMonth.SelectedValue

                ' The StickyNotePurgeDays, MeetingCloseAfterAcceptedDays,
                ' MeetingCloseAfterFinalizedDays and RevisionPurgeDays settings on this page store
                ' -1 when their checkbox is cleared, in place of whatever the days box holds.
                If chkStickyNotPurge.Checked Then
                    Data.AgencySettings.StickyNotePurgeDays = Me.txtStickyNotePurgeDays.ValueInt16
                Else
                    Data.AgencySettings.StickyNotePurgeDays = -1
                End If
                If chkCloseMeetingsAfterAccepted.Checked Then
                    Data.AgencySettings.MeetingCloseAfterAcceptedDays = txtCloseMeetingAfterMinutesAcceptedDays.ValueInt32
                Else
                    Data.AgencySettings.MeetingCloseAfterAcceptedDays = -1
                End If
                If chkCloseMeetingsAfterFinalized.Checked Then
                    Data.AgencySettings.MeetingCloseAfterFinalizedDays = txtCloseMeetingAfterFinalizedDays.ValueInt32
                Else
                    Data.AgencySettings.MeetingCloseAfterFinalizedDays = -1
                End If

                If chkRevisionPurge.Checked Then
                    ' CShort throws OverflowException above 32767, so a box value of 40000 stops
                    ' the save at this line.
                    Data.AgencySettings.RevisionPurgeDays = CShort(txtRevisionPurge.ValueInt32)
                Else
                    Data.AgencySettings.RevisionPurgeDays = -1
                End If

            End If


            'General Tab.
            If Me.pgeApplication.Tab.Visible Then
                App.DisableProperCasingGlobal = Me.chkDisableProperCasingGlobal.Checked
                Master.AgencySettings.EmailDashboardEnabled = Me.chkEmailDashboardEnabled.Checked

                ' CType to Int16 throws if the combo's Value is Nothing, not numeric, or outside
                ' the Int16 range.
                Data.AgencySettings.PDFCompressionLevel = CType(Me.cboPDFCompressionLevel.Value, Int16)

                Data.AgencySettings.ApplicationLiveDate = Me.dtApplicationLiveDate.ValueDateTime

                Data.AgencySettings.CommunicationsEnabledOnlyForClerks = Me.chkCommunicationsEnabledOnlyForClerks.Checked

                Data.AgencySettings.DefaultSearchLimit = Me.txtDefaultSearchLimit.ValueInt32

                ' There are three cases for this password. An empty box clears the stored value.
                ' Text equal to PasswordPlaceholder leaves the stored value unchanged. Any other
                ' text is passed through Util.HashMD5BinHex, and the result is stored in place of
                ' the typed text.
                If MTCUtil.StandardUtil.ControlEmpty(txtClerkSecurityPassword) Then
                    Data.AgencySettings.ClerkSecurityPassword = ""
                Else
                    ' The placeholder text stands for an unchanged password, so it is never hashed
                    ' or stored.
                    If (Me.txtClerkSecurityPassword.Text <> PasswordPlaceholder) Then
                        Data.AgencySettings.ClerkSecurityPassword = Util.HashMD5BinHex(Me.txtClerkSecurityPassword.Text)
                    End If
                End If

            End If


            'Document Defaults Tab.
            If Me.pgeDocumentDefaults.Tab.Visible Then
                ' With no font selected (SelectedIndex -1), the current default font name is kept
                ' and SelectedItem is never read.
                If Me.cboDefaultFontName.SelectedIndex >= 0 Then
                    Master.AgencySettings.DefaultFontName = cboDefaultFontName.SelectedItem.DisplayText
                End If
                ' AndAlso stops before CDec when the value is not numeric. For example, "10" is
                ' saved, while "3" or "abc" leaves the current size unchanged.
                If IsNumeric(Me.cboDefaultFontSize.Value) AndAlso (CDec(cboDefaultFontSize.Value) >= 4) Then
                    Master.AgencySettings.DefaultFontSize = Me.cboDefaultFontSize.Value
                End If

                Master.AgencySettings.DefaultMargins = Me.txtDefaultMargins.ValueSingle
                Master.AgencySettings.DefaultLineSpacing = Me.cboDefaultLineSpacing.Value
                Master.AgencySettings.DefaultParagraphSpacingBefore = Me.cboDefaultParagraphSpacingBefore.Value
                Master.AgencySettings.DefaultParagraphSpacingAfter = Me.cboDefaultParagraphSpacingAfter.Value
                Master.AgencySettings.DisableGlobalMarginsForDocuments = chkUseMarginsForDocuments.Checked
                Master.AgencySettings.ResolutionDefaultFileFormat = Me.cboResolutionDefaultFileFormat.SelectedValueString
                ' The Long is cast to the enum without a range check. The same holds for the
                ' visibility, reject-to and email-method casts below.
                Master.AgencySettings.DefaultAttachmentIncludeOption = CType(Me.cboDefaultAttachmentIncludeOption.SelectedValueLong, AttachmentIncludeOptionX)
                Master.AgencySettings.DefaultAttachmentVisibility = CType(Me.cboDefaultAttachmentVisibility.SelectedValueLong, AttachmentVisibilityX)
                Master.AgencySettings.AttachmentIncludeInternalInFullPacket = chkAttachmentIncludeInternalInFull.Checked
            End If

            'Integration Tab.
            If Me.pgeIntegration.Tab.Visible Then
                Data.AgencySettings.EDMSLinkName = Me.txtEDMSLinkName.Text
                Data.AgencySettings.EDMSLinkURL = Me.txtEDMSLinkURL.Text
                Data.AgencySettings.EDMSLocalCopyFolder = Me.txtEDMSLocalCopyFolder.Text
            End If

            'Minutes Resolutions Tab.
            If Me.pgeResolutions.Tab.Visible Then

                Data.AgencySettings.ResolutionsAllowClerksToEditDraftDocs = Me.chkResolutionsAllowClerksToEditDraftDocs.Checked
                Master.AgencySettings.ResolutionAllowAnyBoardToPublish = Me.chkAllowAnyBoardtoPublish.Checked


                ' The radio buttons are checked in order and the first checked one wins. If none
                ' is checked, the current ResolutionsAllowClerksInRoutingToEdit setting is kept.
                If (Me.rdoResolutionClerksInRoutingEditAlways.Checked) Then
                    Master.AgencySettings.ResolutionsAllowClerksInRoutingToEdit = ClerkInRoutingEditPermissions.Always
                ElseIf (Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther.Checked) Then
                    Master.AgencySettings.ResolutionsAllowClerksInRoutingToEdit = ClerkInRoutingEditPermissions.IfNotLockedByOther
                ElseIf (Me.rdoResolutionClerksInRoutingEditNever.Checked) Then
                    Master.AgencySettings.ResolutionsAllowClerksInRoutingToEdit = ClerkInRoutingEditPermissions.Never
                End If
                Master.AgencySettings.ResolutionsEditUntilMinutesFinalized = Me.chkResolutionsEditUntilMinutesFinalized.Checked

                Master.AgencySettings.ResolutionHideDiscussion = Me.chkResolutionHideDiscussion.Checked
                Master.AgencySettings.ResolutionHideBlankTemplates = Me.chkResolutionHideBlankTemplates.Checked
                Master.AgencySettings.ResolutionLimitFunctionToSingleSelection = Me.chkResolutionLimitFunctionToSingleSelection.Checked
                Master.AgencySettings.ResolutionDisableAutoLocking = Me.chkResolutionDisableAutoLocking.Checked
                Data.AgencySettings.ResolutionSimpleMode = Me.chkResolutionSimpleMode.Checked
                Data.AgencySettings.ResolutionOnlyControllingBoardCanUpdateThroughVoteResult = Me.chkResolutionOnlyControllingBoardCanUpdate.Checked
                Data.AgencySettings.ResolutionOnlyControllingBoardCanUpdateToScheduled = Me.chkResolutionOnlyControllingBoardCanUpdateToScheduled.Checked
                Data.AgencySettings.ResolutionHideIDFromPublic = Me.chkResolutionHideIDFromPublic.Checked
                Data.AgencySettings.PreviewInPDF = chkPreviewInPDF.Checked
                Data.AgencySettings.PassingVoteRequiredToAssignDocNum = Me.chkPassingVoteRequiredToAssignDocNum.Checked

            End If
            'Workflow Tab.
            If Me.pgeWorkflow.Tab.Visible Then
                Data.AgencySettings.WorkflowEnforceOrder = Me.chkWorkflowEnforceOrder.Checked
                Master.AgencySettings.WorkItemDescriptions = Me.txtWorkItemDescriptions.Text
                Master.AgencySettings.WorkflowEnforceDueDate = Me.chkWorkflowEnforceDueDate.Checked
                Master.AgencySettings.WorkflowUseHierarchy = Me.chkWorkflowUseHierarchy.Checked
                Master.AgencySettings.WorkflowDefaultRejectTo = CType(Me.cboWorkflowDefaultRejectTo.SelectedValueLong, DefaultRejectTo)
                Master.AgencySettings.WorkflowEmailMethod = CType(Me.cboWorkflowEmailMethod.SelectedValueLong, EmailNotificationMethod)
                Master.AgencySettings.WorkflowEmailPrefix = Me.txtWorkFlowEmailPrefix.Text

                Master.AgencySettings.WorkflowEnableTrackChangesOnSubmit = Me.chkWorkflowEnableTrackChangesOnSubmit.Checked
                ' The same guard as the default font: a font is saved only when one is selected,
                ' and a size is saved only when it is numeric and at least 4.
                If (Me.cboSignatureFontName.SelectedIndex >= 0) Then
                    Master.AgencySettings.SignatureFontName = cboSignatureFontName.SelectedItem.DisplayText
                End If
                If IsNumeric(Me.cboSignatureFontSize.Value) AndAlso (CDec(cboSignatureFontSize.Value) >= 4) Then
                    Master.AgencySettings.SignatureFontSize = Me.cboSignatureFontSize.Value
                End If

                Data.AgencySettings.ResolutionRequirePlacement = Me.chkLegislativeFileRequirePlacement.Checked

                Data.AgencySettings.WorkflowAllowDeleteInDraft = Me.chkWorkflowAllowDeleteInDraft.Checked
                Data.AgencySettings.WorkflowLimitEditingToCurrentStage = Me.chkLimitEditingtoCurrentStage.Checked
            End If

            'Letters Email Tab.
            If Me.pgeLettersEmail.Tab.Visible Then
                Master.AgencySettings.LetterEmailBody = Me.txtLetterEmailBody.Text
                Master.AgencySettings.LetterReadReceipt = Me.chkLetterReadReceipt.Checked
            End If


            'Minutes Tab.
            If Me.pgeMinutesOther.Tab.Visible Then
                Master.AgencySettings.MinutesArchiveIndexTemplate = Me.cboMinutesArchiveIndexTemplate.SelectedValueLong

                ' The Long from the combo becomes a RollCallFormat value through CType, and any
                ' number is accepted.
                Master.AgencySettings.MinutesRollCallFormat = CType(Me.cboMinutesRollCallFormat.SelectedValueLong, RollCallFormat)
                Master.AgencySettings.MinutesErrorOnMissingPublicHearing = Me.chkMinutesErrorOnMissingPublicHearing.Checked
                Master.AgencySettings.MinutesErrorOnMissingLegalNotice = Me.chkMinutesErrorOnMissingLeaglNotice.Checked
                ' Unlike the other minutes combos, this setting takes the selected value as a
                ' string.
                Master.AgencySettings.MinutesErrorOnMissingResolutionNumber = Me.cboMinutesErrorOnMissingResolutionNumber.SelectedValueString
                Master.AgencySettings.MinutesAcceptanceInclude = CType(Me.cboMinutesAcceptanceInclude.SelectedValueLong, M2Common.MinutesAcceptanceInclude)
                Master.AgencySettings.MinutesLockFinalized = Me.chkMinutesLockFinalized.Checked
                Master.AgencySettings.MinutesUnanimousVote = CType(Me.cboMinutesUnanimousVote.SelectedValueLong, UnanimousVoteOption)
                Master.AgencySettings.MinutesAllowDuplicateItems = Me.chkMinutesAllowDuplicateItems.Checked
                Master.AgencySettings.MinutesStatusForBoardMemberViewing = cboMinutesStatusForBoardMemberViewing.SelectedValueLong
                Master.AgencySettings.MinutesStatusForInternalUserViewing = cboMinutesStatusForInternalUserViewing.SelectedValueLong

                Data.AgencySettings.FootSwitchLeftFooted = chkFootSwitchLeftFooted.Checked
                Data.AgencySettings.MinutesExtraBackupFolder = txtMinutesExtraBackupFolder.Text
                Data.AgencySettings.MinutesSetInitiatorAndSeconderFromSponsors = Me.chkMinutesSetInitiatorAndSeconderFromSponsors.Checked
                Data.AgencySettings.MinutesConfidentialUntilPublished = Me.chkMinutesConfidentialUntilPublished.Checked

                Data.AgencySettings.AutoFillCommentsFromAgenda = Me.chkAutoFillCommentsFromAgenda.Checked
            End If

            'MediaTraq Tab.
            If Me.pgeMediaTraq.Tab.Visible Then
                Data.AgencySettings.MediaEnableDownload = Me.chkMediaEnableDownload.Checked
                Data.AgencySettings.EnableJWPlayer = Me.chkEnableJWPlayer.Checked
                Data.AgencySettings.EnableG3AutoUpdates = Me.chkEnableG3AutoUpdates.Checked
                ' CType to Integer throws if the preset combo's Value is Nothing or cannot be
                ' converted.
                Data.AgencySettings.MediaEncoderDefaultPreset = CType(Me.cboEncoderPreset.Value, Integer)
                Data.AgencySettings.EnableLiveMeetingDVR = Me.chkEnableLiveMeetingDVR.Checked
                Data.AgencySettings.EnableLiveMeetingLevels = Me.chkEnableLiveMeetingLevels.Checked
                Data.AgencySettings.Enable24x7DVR = Me.chkEnable24x7DVR.Checked
                Data.AgencySettings.Enable24x7Levels = Me.chkEnable24x7Levels.Checked
                Data.AgencySettings.MediaEnableAutoPointSync = Me.chkEnableAutoPointSync.Checked
            End If

            'Web Portal Tab
            If Me.pgeWebPortal.Tab.Visible Then
                Data.AgencySettings.WebPortalTheme = Me.cboWebPortalTheme.Value
                ' Enum.Parse needs the combo's Value to be a WebPortalMeetingGroupPortraitType
                ' member name, or a number given as text. It matches case-sensitively despite
                ' Option Compare Text, and it throws on any other text.
                Data.AgencySettings.WebPortalMeetingGroupPortrait = [Enum].Parse(GetType(WebPortalMeetingGroupPortraitType), Me.cboWebPortalMeetingGroupPortrait.Value)
                Data.AgencySettings.WebPortalSupportLink = Me.txtWebPortalSupportLink.Text
                Data.AgencySettings.WebPortalGoogleAnalyticsAccount = Me.txtWebPortalGoogleAnalyticsAccount.Text
                Data.AgencySettings.WebPortalGoogleWebMasterToolsContent = Me.txtWebPortalGoogleWebmasterToolsContent.Text
                Data.AgencySettings.WebPortalBingWebMasterToolsContent = Me.txtWebPortalBingWebmasterToolsContent.Text
                Data.AgencySettings.WebPortalIncludeRobotsNoIndex = Me.chkWebPortalIncludeRobotsNoIndex.Checked
                Data.AgencySettings.WebPortalTermsLink = Me.txtWebPortalTermsLink.Text
                Data.AgencySettings.WebPortalPreventSavePasswords = Me.chkWebPortalPreventSavePassword.Checked
                Data.AgencySettings.WebPortalDisableSilverlightPlayer = Me.chkDisableSilverlight.Checked
            End If

            'Web Portal Visibility Tab.
            If Me.pgeWebPortalVisibility.Tab.Visible Then
                Data.AgencySettings.WebPortalHideAttachments = Me.chkWebPortalHideAttachments.Checked
                Data.AgencySettings.WebPortalHideFullPackets = Me.chkWebPortalHideFullPackets.Checked
                Data.AgencySettings.WebPortalHideRegistration = Me.chkWebPortalHideRegistration.Checked
                Data.AgencySettings.WebPortalHideOtherAgencies = Me.chkWebPortalHideOtherAgencies.Checked
                Data.AgencySettings.WebPortalMeetingOutlineShowComments = Me.chkWebPortalMeetingOutlineShowComments.Checked
                Data.AgencySettings.WebPortalMeetingOutlineShowDiscussion = Me.chkWebPortalMeetingOutlineShowDiscussion.Checked
                Data.AgencySettings.WebPortalMeetingOutlineShowDocComments = Me.chkWebPortalMeetingOutlineShowDocComments.Checked
                Data.AgencySettings.WebPortalMeetingOutlineShowBody = Me.chkWebPortalMeetingOutlineShowBody.Checked
                Data.AgencySettings.WebPortalMeetingOutlineShowDocID = Me.chkWebPortalMeetingOutlineShowDocID.Checked
                Data.AgencySettings.WebPortalMeetingOutlineShowVoteResult = Me.chkWebPortalMeetingOutlineShowVoteResult.Checked
                ' This parses the combo's displayed Text, not its Value, so the shown text must be
                ' a WebPortalVisibility member name. The same rule holds for the three
                ' legislative-file visibility combos below.
                Data.AgencySettings.WebPortalVoteHistoryVisibility = CType([Enum].Parse(GetType(WebPortalVisibility), Me.cboWebPortalVoteHistory.Text), M2Common.WebPortalVisibility)
                ' The discussion visibility and notification settings cast the combo Value
                ' directly, unlike the vote history setting, which parses text.
                Data.AgencySettings.WebPortalEnablePublicComments = CType(Me.cboWebPortalDiscussionVisibility.Value, M2Common.WebPortalDiscussionVisibility)
                Data.AgencySettings.WebPortalPublicCommentsNotification = CType(Me.cboWebPortalDiscussionNotification.Value, M2Common.WebPortalPublicCommentsNotificationType)
                Data.AgencySettings.DisableDiscussionDelete = Me.chkDisableDiscussionDelete.Checked
                Data.AgencySettings.WebPortalResolutionMinutesItemCommentsVisible = CType(Me.cboWebPortalShowMinutesItemCommentsOnLegiFile.SelectedValue, M2Common.WebPortalLegiFileMinutesItemCommentsVisibility)
                Data.AgencySettings.WebPortalExcludedAttachmentFormatCSV = Me.txtWebPortalExcludedAttachmentFormatCSV.Text
                Data.AgencySettings.WebportalResolutionBodyVisible = CType([Enum].Parse(GetType(WebPortalVisibility), Me.cboWebPortalLegiFileBodyVisibility.Text), M2Common.WebPortalVisibility)
                Data.AgencySettings.WebPortalResolutionCommentsVisible = CType([Enum].Parse(GetType(WebPortalVisibility), Me.cboWebPortalLegiFileCommentsVisibility.Text), M2Common.WebPortalVisibility)
                Data.AgencySettings.WebPortalResolutionDiscussionVisible = CType([Enum].Parse(GetType(WebPortalVisibility), Me.cboWebPortalLegiFileDiscussionVisibility.Text), M2Common.WebPortalVisibility)
                ' The three sort settings take the up-down controls' Text as it is shown, with no
                ' parsing.
                Master.AgencySettings.WebportalResolutionBodySort = Me.dudWebPortalLegiFileBodySort.Text
                Master.AgencySettings.WebPortalResolutionCommentsSort = Me.dudWebPortalLegiFileCommentsSort.Text
                Master.AgencySettings.WebPortalResolutionDiscussionSort = Me.dudWebPortalLegiFileDiscussionSort.Text
            End If

            'Web Portal Boards Plus Tab.
            If Me.pgeWebPortalBoardsPlus.Tab.Visible Then
                Master.AgencySettings.WebPortalBoardMemberDetailPage = CType(Me.cbWebPortalBoardsDetail.Value, M2Common.WebPortalBoardMemberDetailPage)
                Master.AgencySettings.WebPortalMembersBio = CType(Me.cbWebPortalBoardsBio.Value, M2Common.WebPortalVisibility)
                Master.AgencySettings.WebPortalMembersVote = CType(Me.cbWebPortalBoardsVotes.Value, M2Common.WebPortalVisibility)
                Master.AgencySettings.WebPortalMembersAttendancePercentage = CType(Me.cbWebPortalBoardsAttendance.Value, M2Common.WebPortalVisibility)
            End If

            'Web Portal Messages Tab.
            If Me.pgeWebPortalMessages.Tab.Visible Then
                Data.AgencySettings.AgencyMessage = Me.txtAgencyMessage.Text
                Data.AgencySettings.WebPortalPoweredByText = Me.txtWebPortalFooter.Text
                Data.AgencySettings.AgencyInstructions = Me.txtAgencyInstructions.Text
                Data.AgencySettings.ShowMeetingGroupMessageOnBoardsPlus = Me.chkShowMeetingGroupMessageOnBoardsPlus.Checked
            End If


            '-- User Tab --

            Data.AgencySettings.UserAccountDefaultEmailPattern = Me.txtUserAccountEmailPattern.Text
            ' Like the email pattern on the line above, this login pattern is written without any
            ' tab visibility check, so both are saved whenever the form is not read-only.
            Data.AgencySettings.UserAccountDefaultLoginPattern = Me.txtUserAccountLoginNamePattern.Text

            'Security Tab
            If Me.pgeSecurity.Tab.Visible Then
                ' The security numbers are copied from the boxes' ValueInt32 as they are. This
                ' method checks no ranges, for example that the notification days are less than
                ' the expiration days.
                Master.AgencySettings.SecurityDisableAfterDays = Me.txtSecurityDisableAfterDays.ValueInt32
                Master.AgencySettings.SecurityMinPasswordLength = Me.txtSecurityMinPasswordLength.ValueInt32
                Master.AgencySettings.SecurityPasswordExpiration = Me.txtSecurityPasswordExpiration.ValueInt32
                Master.AgencySettings.SecurityPasswordExpireNotification = Me.txtSecurityUserNotification.ValueInt32
                Master.AgencySettings.SecurityFailedLoginAttemptLimit = Me.txtSecurityFailedLoginAttemptLimit.ValueInt32
                Master.AgencySettings.SecurityRememberedPasswords = Me.txtSecurityRememberedPasswords.ValueInt32
                Master.AgencySettings.SecurityPasswordStrength = CType(Me.cboSecurityPasswordStrength.Value, PasswordStrength)
                Master.AgencySettings.UserAccountSalutation = userAccountSalutationCheckbox.Checked
            End If


            'Login Messages Tab.
            If Me.pgeLoginMessage.Tab.Visible Then
                Master.AgencySettings.LoginMessageTitle = Me.txtLoginMessageTitle.Text
                Master.AgencySettings.LoginMessageText = Me.txtLoginMessageText.Text
                ' An empty expiration box stores a fixed far-future date literal, so the
                ' expiration is never left empty.
                If (Util.Empty(dtLoginMessageExpiration.Text)) Then
                    Master.AgencySettings.LoginMessageExpiration = #12/30/9999#
                Else
                    Master.AgencySettings.LoginMessageExpiration = dtLoginMessageExpiration.ValueDateTime
                End If
            End If

            'Accela Automation tab.
            If Me.pgeAccelaAutomation.Tab.Visible Then
                Master.AgencySettings.AccelaIntegrationUserName = Me.txtAccelaIntegrationUserName.Text
                ' Text is read through the TextBoxBase type. If the password control's own class
                ' shadows Text, this reads the base member instead.
                Master.AgencySettings.AccelaIntegrationPassword = DirectCast(Me.txtAccelaIntegrationPassword, MinuteTraq.GarnoDor.Controls.TextBoxBase).Text
                Master.AgencySettings.AccelaIntegrationAgency = Me.txtAccelaIntegrationAgency.Text
                ' With no environment selected, SelectedItem is Nothing and calling ToString
                ' throws NullReferenceException.
                Master.AgencySettings.AccelaIntegrationEnvironment = Me.cbEnvironment.SelectedItem.ToString
                Master.AgencySettings.AccelaIntegrationDefaultLegiFileTypeID = Me.cboAccelaIntegrationDefaultFileType.Value
                Master.AgencySettings.AccelaIntegrationDefaultTemplateID = Me.cboAccelaIntegrationDefaultTemplate.Value
            End If

            'Speaker Signup Tab.
            If Me.pgeSpeakerSignup.Tab.Visible Then
                Data.AgencySettings.DefaultSpeakerSignupCommentRequired = Me.chkDefaultSpeakerSignupCommentRequired.Checked
                Data.AgencySettings.WebPortalEnableSpeakerSignup = Me.chkWebPortalAllowSpeakerSignup.Checked
                ' Convert.ToInt32 throws FormatException on empty text or on text such as "2.5",
                ' and OverflowException beyond the Int32 range.
                Data.AgencySettings.WebPortalSpeakerSignupDue = Convert.ToInt32(Me.txtWebPortalSpeakerSignupDue.Text)
                ' The autofill default is assigned from the combo's Value with no cast or check
                ' here.
                Data.AgencySettings.SpeakerSignupAutoFillDefault = Me.cboSpeakerSignupAutofillDefault.Value
                Data.AgencySettings.WebPortalSpeakerSignupShowSpeakerComments = Me.chkSpeakerSignupShowComments.Checked
                Data.AgencySettings.WebPortalSpeakerSignupShowSpeakerPosition = Me.chkSpeakerSignupShowPosition.Checked
            End If
        End If
    End Sub

#End Region

#End Region

End Class
