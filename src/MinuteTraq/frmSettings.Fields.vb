' Copies each saved setting onto its control on the settings form, one block per tab page, and
' fills a block only when its tab is visible, so controls on a hidden page keep whatever they
' already held. Values come from three places: Master.AgencySettings, Data.AgencySettings and App,
' with neighbouring lines on the same page often reading different ones. Enum settings are passed
' to combos either as integers through CInt or as names through ToString, and on-off numeric
' settings are split into a check box plus a value box. The agency logo path and the custom-field
' helpers are also reset or refilled here.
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

#Region " Load Fields "
    ''' <summary>
    ''' Fills the controls from the agency settings and the user options, the reverse of
    ''' SaveFields, tab by tab.
    ''' </summary>
    Private Sub LoadFields()


            ' Each helper fills its text boxes before its check boxes, first for user accounts and
            ' then for departments; all four calls share the one visibility test, so a hidden
            ' custom-fields page leaves both helpers untouched.
            If Me.pgeCustomFields.Tab.Visible Then
                moUserAccountCustomFieldsHelper.LoadTextBoxes(False)
                moUserAccountCustomFieldsHelper.LoadCheckboxes()
                moDepartmentCustomFieldsHelper.LoadTextBoxes(False)
                moDepartmentCustomFieldsHelper.LoadCheckboxes()
            End If

            'Agency Logo
            If pgeAgencyLogo.Tab.Visible Then
                ' The pending logo path is cleared before the stored logo is shown, so a path left
                ' in the field from earlier does not survive a reload of the fields.
                msAgencyLogoNewPath = Nothing
                LoadAgencyLogo(App.AgencyLogoPath)
            End If


            'Agenda Settings
            If pgeAgendaSettings.Tab.Visible Then
                ' Combos here are set through SelectedValue, which matches the stored value
                ' against each item's value member rather than its shown text.
                cboAgendaRollCallFormat.SelectedValue = Master.AgencySettings.AgendaRollCallFormat
                txtAgendaRollCallExtraRows.ValueInt32 = Master.AgencySettings.AgendaRollCallExtraRows
                cboAgendaTemplateCallToOrder.SelectedValue = Master.AgencySettings.AgendaTemplateCallToOrder
                txtAgendaIncludableFileFormats.Text = Master.AgencySettings.AgendaIncludableFileFormats
                ' The enum setting is handed to the combo as its integer, so the combo's items
                ' must carry integer data values for the right entry to show.
                cboAgendaAutoFillMinutesAcceptance.Value = CInt(Master.AgencySettings.AgendaAutoFillMinutesAcceptanceInclude)
                chkAgendaAutoFillMinutesAcceptanceSameMeetingType.Checked = Master.AgencySettings.AgendaAutoFillMinutesAcceptanceSameMeetingType
                chkAgendaLockFinalized.Checked = Master.AgencySettings.AgendaLockFinalized
                chkAgendaMaintainAttachmentOrder.Checked = Data.AgencySettings.AgendaMaintainAttachmentOrder
                cboAgendaStatusForBoardMemberViewing.SelectedValue = Master.AgencySettings.AgendaStatusForBoardMemberViewing
                cboAgendaStatusForInternalUserViewing.SelectedValue = Master.AgencySettings.AgendaStatusForInternalUserViewing
            End If


            'Background Tab
            If pgeWatermark.Tab.Visible Then
                ' The watermark page reads only Data.AgencySettings; its numeric settings are
                ' turned into text with CStr because these boxes are filled through Text.
                cboWatermarkAlignment.SelectedValue = Data.AgencySettings.AttachmentWatermarkAlignment
                txtAttachmentWatermarkStatus.Text = Data.AgencySettings.AttachmentWatermarkStatusList
                txtAttachmentWatermarkDetailLine1.Text = Data.AgencySettings.AttachmentWatermarkDetailLine1List
                txtAttachmentWatermarkDetailLine2.Text = Data.AgencySettings.AttachmentWatermarkDetailLine2List
                txtAttachmentWatermarkXPos.Text = CStr(Data.AgencySettings.AttachmentWatermarkXPosition)
                txtAttachmentWatermarkYPos.Text = CStr(Data.AgencySettings.AttachmentWatermarkYPosition)
                txtAttachmentWatermarkFont.Text = CStr(Data.AgencySettings.AttachmentWatermarkFontSize)
                txtAttachmentWatermarkRotation.Text = CStr(Data.AgencySettings.AttachmentWatermarkRotation)
                ' The colour is written as decimal red, green and blue joined by commas, so a
                ' colour with R 255, G 128 and B 0 shows as "255,128,0"; the With block reads the
                ' colour property once for all three parts.
                With Data.AgencySettings.AttachmentWatermarkColor
                    txtAttachmentWatermarkColor.Text = .R & "," & .G & "," & .B
                End With
                chkAttachmentWatermarkShowAbove.Checked = Data.AgencySettings.AttachmentWatermarkShowAbove
            End If


            'Admin Tab.
            If Me.pgeAdmin.Tab.Visible Then
                ' The run-as user name and password come from App rather than from the agency
                ' settings, unlike the other values on this page.
                chkAutoUpdateEnabled.Checked = Master.AgencySettings.AutoUpdateEnabled
                txtAutoUpdateRunAsUserName.Text = App.AutoUpdateRunAsUserName
                txtAutoUpdateRunAsPassword.Text = App.AutoUpdateRunAsPassword
                txtRemoteAssistancePhone.Text = Master.AgencySettings.RemoteAssistancePhone

                ' Custom help is on when a title or address is stored.
                Me.chkCustomHelp.Checked = Not (Util.Empty(Master.AgencySettings.CustomHelpTitle) AndAlso Util.Empty(Master.AgencySettings.CustomHelpURL))
                ' The title and address are copied whether or not the check box above ended up
                ' checked, so an empty pair simply fills the boxes with empty text.
                txtCustomHelpTitle.Text = Master.AgencySettings.CustomHelpTitle
                txtCustomHelpURL.Text = Master.AgencySettings.CustomHelpURL
                chkDisableBetaEnhancements.Checked = Master.AgencySettings.DisableBetaEnhancements
                chkEnableFastGeneration.Checked = Master.AgencySettings.EnableFastGeneration
                chkEnableDocx.Checked = Master.AgencySettings.GenerateInDocx

                ' A stored override of Nothing shows as an empty box, and ToString is only called
                ' once the value is known not to be Nothing.
                If Data.AgencySettings.AutoUpdateMinimumVersionOverride Is Nothing Then
                    Me.txtAutoUpdateMinimumOverride.Text = String.Empty
                Else
                    Me.txtAutoUpdateMinimumOverride.Text = Data.AgencySettings.AutoUpdateMinimumVersionOverride.ToString
                End If
            End If


            'Agency Info
            If pgeAgency.Tab.Visible Then
                ' The agency page reads only Data.AgencySettings, starting with the name, address,
                ' phone and website text.
                txtAgencyName.Text = Data.AgencySettings.AgencyName
                txtAgencyAddress1.Text = Data.AgencySettings.AgencyAddress1
                txtAgencyAddress2.Text = Data.AgencySettings.AgencyAddress2
                txtAgencyAddressCity.Text = Data.AgencySettings.AgencyAddressCity
                txtAgencyAddressState.Text = Data.AgencySettings.AgencyAddressState
                txtAgencyAddressPostal.Text = Data.AgencySettings.AgencyAddressPostal
                txtAgencyPhone.Text = Data.AgencySettings.AgencyPhone
                txtAgencyWebsite.Text = Data.AgencySettings.AgencyWebsite
                cboOperatingYearMonth.SelectedValue = Data.AgencySettings.OperatingYearMonth

                ' -1 stands for off.
                chkStickyNotPurge.Checked = (Data.AgencySettings.StickyNotePurgeDays <> -1)
                ' The day count is written only when the feature is on; when the stored value is
                ' -1 the box keeps its prior value, so -1 itself never appears. For example, 30
                ' checks the box and shows 30, while -1 unchecks it and leaves the box alone.
                If chkStickyNotPurge.Checked Then txtStickyNotePurgeDays.ValueInt16 = Data.AgencySettings.StickyNotePurgeDays
                ' -1 stands for off.
                chkCloseMeetingsAfterAccepted.Checked = (Data.AgencySettings.MeetingCloseAfterAcceptedDays <> -1)
                ' Same pattern for closing meetings after minutes are accepted: any value other
                ' than -1 checks the box and is shown as the day count.
                If chkCloseMeetingsAfterAccepted.Checked Then txtCloseMeetingAfterMinutesAcceptedDays.ValueInt32 = Data.AgencySettings.MeetingCloseAfterAcceptedDays
                ' -1 stands for off.
                chkCloseMeetingsAfterFinalized.Checked = (Data.AgencySettings.MeetingCloseAfterFinalizedDays <> -1)
                ' Same pattern again for closing meetings after they are finalized.
                If chkCloseMeetingsAfterFinalized.Checked Then txtCloseMeetingAfterFinalizedDays.ValueInt32 = Data.AgencySettings.MeetingCloseAfterFinalizedDays

                ' -1 stands for off.
                chkRevisionPurge.Checked = (Data.AgencySettings.RevisionPurgeDays <> -1)
                ' Revision purging follows the same -1 rule, with its count written through
                ' ValueInt32.
                If chkRevisionPurge.Checked Then txtRevisionPurge.ValueInt32 = Data.AgencySettings.RevisionPurgeDays

            End If


            'General Tab.
            If Me.pgeApplication.Tab.Visible Then
                ' Proper casing comes from App while the dashboard e-mail flag comes from
                ' Master.AgencySettings.
                chkDisableProperCasingGlobal.Checked = App.DisableProperCasingGlobal
                chkEmailDashboardEnabled.Checked = Master.AgencySettings.EmailDashboardEnabled

                ' The compression level enum goes to the combo as its integer, as with the other
                ' enum combos filled through Value.
                cboPDFCompressionLevel.Value = CInt(Data.AgencySettings.PDFCompressionLevel)

                ' The live date is set through ValueDateTime, the same way the login message
                ' expiration is set further down.
                dtApplicationLiveDate.ValueDateTime = Data.AgencySettings.ApplicationLiveDate

                chkCommunicationsEnabledOnlyForClerks.Checked = Data.AgencySettings.CommunicationsEnabledOnlyForClerks

                ' The default search limit is written as a whole number through ValueInt32.
                txtDefaultSearchLimit.ValueInt32 = Data.AgencySettings.DefaultSearchLimit

                ' Only the hash is stored, so a set password shows as the placeholder, which
                ' SaveFields leaves unchanged.
                If Util.Empty(Data.AgencySettings.ClerkSecurityPassword) Then
                    ' An empty stored hash leaves the box blank, so a blank box stands for no
                    ' clerk password at all.
                    Me.txtClerkSecurityPassword.Text = String.Empty
                Else
                    Me.txtClerkSecurityPassword.Text = PasswordPlaceholder
                End If

            End If


            'Document Defaults Tab.
            If Me.pgeDocumentDefaults.Tab.Visible Then
                ' The font name is set through Text rather than a selected value, so the stored
                ' name is shown even as typed text; the size goes through Value.
                cboDefaultFontName.Text = Master.AgencySettings.DefaultFontName
                cboDefaultFontSize.Value = Master.AgencySettings.DefaultFontSize

                ' Margins are a single-precision value and go through ValueSingle; the spacing
                ' combos below take their values through Value.
                txtDefaultMargins.ValueSingle = Master.AgencySettings.DefaultMargins
                cboDefaultLineSpacing.Value = Master.AgencySettings.DefaultLineSpacing
                cboDefaultParagraphSpacingBefore.Value = Master.AgencySettings.DefaultParagraphSpacingBefore
                cboDefaultParagraphSpacingAfter.Value = Master.AgencySettings.DefaultParagraphSpacingAfter
                ' The box is checked exactly when DisableGlobalMarginsForDocuments is true.
                chkUseMarginsForDocuments.Checked = Master.AgencySettings.DisableGlobalMarginsForDocuments
                cboResolutionDefaultFileFormat.SelectedValue = Master.AgencySettings.ResolutionDefaultFileFormat
                cboDefaultAttachmentIncludeOption.SelectedValue = Master.AgencySettings.DefaultAttachmentIncludeOption
                cboDefaultAttachmentVisibility.SelectedValue = Master.AgencySettings.DefaultAttachmentVisibility
                chkAttachmentIncludeInternalInFull.Checked = Master.AgencySettings.AttachmentIncludeInternalInFullPacket
            End If

            'Integration Tab.
            If Me.pgeIntegration.Tab.Visible Then
                ' The document-management link name, address and local copy folder are plain text
                ' copies from Data.AgencySettings.
                txtEDMSLinkName.Text = Data.AgencySettings.EDMSLinkName
                txtEDMSLinkURL.Text = Data.AgencySettings.EDMSLinkURL
                txtEDMSLocalCopyFolder.Text = Data.AgencySettings.EDMSLocalCopyFolder
            End If

            'Minutes Resolutions Tab.
            If Me.pgeResolutions.Tab.Visible Then

                ' This page mixes Data.AgencySettings and Master.AgencySettings from line to line.
                chkResolutionsAllowClerksToEditDraftDocs.Checked = Data.AgencySettings.ResolutionsAllowClerksToEditDraftDocs
                chkAllowAnyBoardtoPublish.Checked = Master.AgencySettings.ResolutionAllowAnyBoardToPublish


                ' One of three radio buttons is checked for the stored permission; a value that
                ' matches none of the three cases leaves every radio button as it was.
                Select Case Master.AgencySettings.ResolutionsAllowClerksInRoutingToEdit
                    Case ClerkInRoutingEditPermissions.Always : Me.rdoResolutionClerksInRoutingEditAlways.Checked = True
                    Case ClerkInRoutingEditPermissions.IfNotLockedByOther : Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther.Checked = True
                    Case ClerkInRoutingEditPermissions.Never : Me.rdoResolutionClerksInRoutingEditNever.Checked = True
                End Select
                chkResolutionsEditUntilMinutesFinalized.Checked = Master.AgencySettings.ResolutionsEditUntilMinutesFinalized

                chkResolutionHideDiscussion.Checked = Master.AgencySettings.ResolutionHideDiscussion
                chkResolutionHideBlankTemplates.Checked = Master.AgencySettings.ResolutionHideBlankTemplates
                chkResolutionLimitFunctionToSingleSelection.Checked = Master.AgencySettings.ResolutionLimitFunctionToSingleSelection
                chkResolutionDisableAutoLocking.Checked = Master.AgencySettings.ResolutionDisableAutoLocking
                ' The remaining resolution flags are copied from Data.AgencySettings, one check
                ' box each.
                chkResolutionSimpleMode.Checked = Data.AgencySettings.ResolutionSimpleMode
                chkResolutionOnlyControllingBoardCanUpdate.Checked = Data.AgencySettings.ResolutionOnlyControllingBoardCanUpdateThroughVoteResult
                chkResolutionOnlyControllingBoardCanUpdateToScheduled.Checked = Data.AgencySettings.ResolutionOnlyControllingBoardCanUpdateToScheduled
                chkResolutionHideIDFromPublic.Checked = Data.AgencySettings.ResolutionHideIDFromPublic
                chkPreviewInPDF.Checked = Data.AgencySettings.PreviewInPDF
                chkPassingVoteRequiredToAssignDocNum.Checked = Data.AgencySettings.PassingVoteRequiredToAssignDocNum

            End If
            'Workflow Tab.
            If Me.pgeWorkflow.Tab.Visible Then
                ' Only the enforce-order flag and the later placement and draft flags come from
                ' Data.AgencySettings; the rest of this page reads Master.AgencySettings.
                chkWorkflowEnforceOrder.Checked = Data.AgencySettings.WorkflowEnforceOrder
                txtWorkItemDescriptions.Text = Master.AgencySettings.WorkItemDescriptions
                chkWorkflowEnforceDueDate.Checked = Master.AgencySettings.WorkflowEnforceDueDate
                chkWorkflowUseHierarchy.Checked = Master.AgencySettings.WorkflowUseHierarchy
                cboWorkflowDefaultRejectTo.SelectedValue = Master.AgencySettings.WorkflowDefaultRejectTo
                cboWorkflowEmailMethod.SelectedValue = Master.AgencySettings.WorkflowEmailMethod
                txtWorkFlowEmailPrefix.Text = Master.AgencySettings.WorkflowEmailPrefix

                chkWorkflowEnableTrackChangesOnSubmit.Checked = Master.AgencySettings.WorkflowEnableTrackChangesOnSubmit
                ' The signature font follows the document-default pattern: name through Text, size
                ' through Value.
                cboSignatureFontName.Text = Master.AgencySettings.SignatureFontName
                cboSignatureFontSize.Value = Master.AgencySettings.SignatureFontSize

                ' This legislative-file check box mirrors the ResolutionRequirePlacement setting.
                chkLegislativeFileRequirePlacement.Checked = Data.AgencySettings.ResolutionRequirePlacement

                chkWorkflowAllowDeleteInDraft.Checked = Data.AgencySettings.WorkflowAllowDeleteInDraft
                chkLimitEditingtoCurrentStage.Checked = Data.AgencySettings.WorkflowLimitEditingToCurrentStage
            End If

            'Letters Email Tab.
            If Me.pgeLettersEmail.Tab.Visible Then
                ' The letter e-mail body and read-receipt flag are copied as stored.
                txtLetterEmailBody.Text = Master.AgencySettings.LetterEmailBody
                chkLetterReadReceipt.Checked = Master.AgencySettings.LetterReadReceipt
            End If


            'Minutes Tab.
            If Me.pgeMinutesOther.Tab.Visible Then
                ' The minutes combos are set through SelectedValue, so each stored value must
                ' match an item's value member to be selected.
                cboMinutesArchiveIndexTemplate.SelectedValue = Master.AgencySettings.MinutesArchiveIndexTemplate

                cboMinutesRollCallFormat.SelectedValue = Master.AgencySettings.MinutesRollCallFormat
                chkMinutesErrorOnMissingPublicHearing.Checked = Master.AgencySettings.MinutesErrorOnMissingPublicHearing
                chkMinutesErrorOnMissingLeaglNotice.Checked = Master.AgencySettings.MinutesErrorOnMissingLegalNotice
                cboMinutesErrorOnMissingResolutionNumber.SelectedValue = Master.AgencySettings.MinutesErrorOnMissingResolutionNumber
                cboMinutesAcceptanceInclude.SelectedValue = Master.AgencySettings.MinutesAcceptanceInclude
                chkMinutesLockFinalized.Checked = Master.AgencySettings.MinutesLockFinalized
                cboMinutesUnanimousVote.SelectedValue = Master.AgencySettings.MinutesUnanimousVote
                chkMinutesAllowDuplicateItems.Checked = Master.AgencySettings.MinutesAllowDuplicateItems
                cboMinutesStatusForBoardMemberViewing.SelectedValue = Master.AgencySettings.MinutesStatusForBoardMemberViewing
                cboMinutesStatusForInternalUserViewing.SelectedValue = Master.AgencySettings.MinutesStatusForInternalUserViewing

                ' From here the minutes page reads Data.AgencySettings instead of
                ' Master.AgencySettings.
                chkFootSwitchLeftFooted.Checked = Data.AgencySettings.FootSwitchLeftFooted
                txtMinutesExtraBackupFolder.Text = Data.AgencySettings.MinutesExtraBackupFolder
                chkMinutesSetInitiatorAndSeconderFromSponsors.Checked = Data.AgencySettings.MinutesSetInitiatorAndSeconderFromSponsors
                chkMinutesConfidentialUntilPublished.Checked = Data.AgencySettings.MinutesConfidentialUntilPublished

                chkAutoFillCommentsFromAgenda.Checked = Data.AgencySettings.AutoFillCommentsFromAgenda
            End If

            'MediaTraq Tab.
            If Me.pgeMediaTraq.Tab.Visible Then
                ' The media page reads only Data.AgencySettings; the encoder preset enum is passed
                ' to its combo as an integer.
                chkMediaEnableDownload.Checked = Data.AgencySettings.MediaEnableDownload
                chkEnableJWPlayer.Checked = Data.AgencySettings.EnableJWPlayer
                chkEnableG3AutoUpdates.Checked = Data.AgencySettings.EnableG3AutoUpdates
                cboEncoderPreset.Value = CInt(Data.AgencySettings.MediaEncoderDefaultPreset)
                chkEnableLiveMeetingDVR.Checked = Data.AgencySettings.EnableLiveMeetingDVR
                chkEnableLiveMeetingLevels.Checked = Data.AgencySettings.EnableLiveMeetingLevels
                chkEnable24x7DVR.Checked = Data.AgencySettings.Enable24x7DVR
                chkEnable24x7Levels.Checked = Data.AgencySettings.Enable24x7Levels
                chkEnableAutoPointSync.Checked = Data.AgencySettings.MediaEnableAutoPointSync
            End If

            'Web Portal Tab
            If Me.pgeWebPortal.Tab.Visible Then
                ' The theme goes to the combo's Value as stored, while the portrait setting is
                ' turned into a string first, so that combo's items are matched by text.
                cboWebPortalTheme.Value = Data.AgencySettings.WebPortalTheme
                cboWebPortalMeetingGroupPortrait.Value = Data.AgencySettings.WebPortalMeetingGroupPortrait.ToString
                txtWebPortalSupportLink.Text = Data.AgencySettings.WebPortalSupportLink
                txtWebPortalGoogleAnalyticsAccount.Text = Data.AgencySettings.WebPortalGoogleAnalyticsAccount
                txtWebPortalGoogleWebmasterToolsContent.Text = Data.AgencySettings.WebPortalGoogleWebMasterToolsContent
                txtWebPortalBingWebmasterToolsContent.Text = Data.AgencySettings.WebPortalBingWebMasterToolsContent
                chkWebPortalIncludeRobotsNoIndex.Checked = Data.AgencySettings.WebPortalIncludeRobotsNoIndex
                txtWebPortalTermsLink.Text = Data.AgencySettings.WebPortalTermsLink
                chkWebPortalPreventSavePassword.Checked = Data.AgencySettings.WebPortalPreventSavePasswords
                chkDisableSilverlight.Checked = Data.AgencySettings.WebPortalDisableSilverlightPlayer
            End If

            'Web Portal Visibility Tab.
            If Me.pgeWebPortalVisibility.Tab.Visible Then
                ' The outline flags are plain check boxes; the combos further down take either
                ' CInt of an enum or its ToString name, depending on how each combo's items are
                ' keyed.
                chkWebPortalHideAttachments.Checked = Data.AgencySettings.WebPortalHideAttachments
                chkWebPortalHideFullPackets.Checked = Data.AgencySettings.WebPortalHideFullPackets
                chkWebPortalHideRegistration.Checked = Data.AgencySettings.WebPortalHideRegistration
                chkWebPortalHideOtherAgencies.Checked = Data.AgencySettings.WebPortalHideOtherAgencies
                chkWebPortalMeetingOutlineShowComments.Checked = Data.AgencySettings.WebPortalMeetingOutlineShowComments
                chkWebPortalMeetingOutlineShowDiscussion.Checked = Data.AgencySettings.WebPortalMeetingOutlineShowDiscussion
                chkWebPortalMeetingOutlineShowDocComments.Checked = Data.AgencySettings.WebPortalMeetingOutlineShowDocComments
                chkWebPortalMeetingOutlineShowBody.Checked = Data.AgencySettings.WebPortalMeetingOutlineShowBody
                chkWebPortalMeetingOutlineShowDocID.Checked = Data.AgencySettings.WebPortalMeetingOutlineShowDocID
                chkWebPortalMeetingOutlineShowVoteResult.Checked = Data.AgencySettings.WebPortalMeetingOutlineShowVoteResult
                ' The visibility enum is shown by its member name, so the combo's item text has to
                ' match the enum names for a value to show.
                cboWebPortalVoteHistory.Text = Data.AgencySettings.WebPortalVoteHistoryVisibility.ToString
                ' These three discussion and comment settings are passed as integers through Value
                ' or SelectedValue.
                cboWebPortalDiscussionVisibility.Value = CInt(Data.AgencySettings.WebPortalEnablePublicComments)
                cboWebPortalDiscussionNotification.Value = CInt(Data.AgencySettings.WebPortalPublicCommentsNotification)
                chkDisableDiscussionDelete.Checked = Data.AgencySettings.DisableDiscussionDelete
                cboWebPortalShowMinutesItemCommentsOnLegiFile.SelectedValue = CInt(Data.AgencySettings.WebPortalResolutionMinutesItemCommentsVisible)
                txtWebPortalExcludedAttachmentFormatCSV.Text = Data.AgencySettings.WebPortalExcludedAttachmentFormatCSV
                ' The body, comment and discussion visibility enums are all shown by their member
                ' names, like the vote history combo above.
                cboWebPortalLegiFileBodyVisibility.Text = Data.AgencySettings.WebportalResolutionBodyVisible.ToString
                cboWebPortalLegiFileCommentsVisibility.Text = Data.AgencySettings.WebPortalResolutionCommentsVisible.ToString
                cboWebPortalLegiFileDiscussionVisibility.Text = Data.AgencySettings.WebPortalResolutionDiscussionVisible.ToString
                ' The three sort settings are written as text into their up-down controls.
                dudWebPortalLegiFileBodySort.Text = Master.AgencySettings.WebportalResolutionBodySort
                dudWebPortalLegiFileCommentsSort.Text = Master.AgencySettings.WebPortalResolutionCommentsSort
                dudWebPortalLegiFileDiscussionSort.Text = Master.AgencySettings.WebPortalResolutionDiscussionSort
            End If

            'Web Portal Boards Plus Tab.
            If Me.pgeWebPortalBoardsPlus.Tab.Visible Then
                ' Each board-member detail setting goes to its combo as an integer.
                cbWebPortalBoardsDetail.Value = CInt(Master.AgencySettings.WebPortalBoardMemberDetailPage)
                cbWebPortalBoardsBio.Value = CInt(Master.AgencySettings.WebPortalMembersBio)
                cbWebPortalBoardsVotes.Value = CInt(Master.AgencySettings.WebPortalMembersVote)
                cbWebPortalBoardsAttendance.Value = CInt(Master.AgencySettings.WebPortalMembersAttendancePercentage)
            End If

            'Web Portal Messages Tab.
            If Me.pgeWebPortalMessages.Tab.Visible Then
                ' The portal footer box is filled from the powered-by text setting; the other
                ' message boxes copy their settings as stored.
                txtAgencyMessage.Text = Data.AgencySettings.AgencyMessage
                txtWebPortalFooter.Text = Data.AgencySettings.WebPortalPoweredByText
                txtAgencyInstructions.Text = Data.AgencySettings.AgencyInstructions
                chkShowMeetingGroupMessageOnBoardsPlus.Checked = Data.AgencySettings.ShowMeetingGroupMessageOnBoardsPlus
            End If


            '-- User Tab --

            txtUserAccountEmailPattern.Text = Data.AgencySettings.UserAccountDefaultEmailPattern
            ' This line and the e-mail pattern line just above it are filled with no
            ' tab-visibility check, unlike the pages around them.
            txtUserAccountLoginNamePattern.Text = Data.AgencySettings.UserAccountDefaultLoginPattern

            'Security Tab
            If Me.pgeSecurity.Tab.Visible Then
                ' Security limits are whole numbers written through ValueInt32, and the password
                ' strength enum goes to its combo as an integer.
                txtSecurityDisableAfterDays.ValueInt32 = Master.AgencySettings.SecurityDisableAfterDays
                txtSecurityMinPasswordLength.ValueInt32 = Master.AgencySettings.SecurityMinPasswordLength
                txtSecurityPasswordExpiration.ValueInt32 = Master.AgencySettings.SecurityPasswordExpiration
                txtSecurityUserNotification.ValueInt32 = Master.AgencySettings.SecurityPasswordExpireNotification
                txtSecurityFailedLoginAttemptLimit.ValueInt32 = Master.AgencySettings.SecurityFailedLoginAttemptLimit
                txtSecurityRememberedPasswords.ValueInt32 = Master.AgencySettings.SecurityRememberedPasswords
                cboSecurityPasswordStrength.Value = CInt(Master.AgencySettings.SecurityPasswordStrength)
                userAccountSalutationCheckbox.Checked = Master.AgencySettings.UserAccountSalutation
            End If


            'Login Messages Tab.
            If Me.pgeLoginMessage.Tab.Visible Then
                txtLoginMessageTitle.Text = Master.AgencySettings.LoginMessageTitle
                txtLoginMessageText.Text = Master.AgencySettings.LoginMessageText
                ' 12/30/9999 is what SaveFields stores for no expiration; it shows as empty.
                If Master.AgencySettings.LoginMessageExpiration = #12/30/9999# Then
                    dtLoginMessageExpiration.Text = String.Empty
                Else
                    ' Any other date, including one already passed, is shown as stored.
                    dtLoginMessageExpiration.ValueDateTime = Master.AgencySettings.LoginMessageExpiration
                End If
            End If

            'Accela Automation tab.
            If Me.pgeAccelaAutomation.Tab.Visible Then
                ' The integration user name, agency and environment come from
                ' Master.AgencySettings.
                txtAccelaIntegrationUserName.Text = Master.AgencySettings.AccelaIntegrationUserName
                ' The cast sets Text through the TextBoxBase type, so that type's Text member is
                ' the one called.
                DirectCast(Me.txtAccelaIntegrationPassword, MinuteTraq.GarnoDor.Controls.TextBoxBase).Text = Master.AgencySettings.AccelaIntegrationPassword
                txtAccelaIntegrationAgency.Text = Master.AgencySettings.AccelaIntegrationAgency
                ' An environment not in the list (none stored yet) keeps the one selected, as Windows
                ' Forms does; Mono's ComboBox would clear the selection, which SaveFields reads.
                If Me.cbEnvironment.Items.Contains(Master.AgencySettings.AccelaIntegrationEnvironment) Then Me.cbEnvironment.SelectedItem = Master.AgencySettings.AccelaIntegrationEnvironment
                ' The default file type and template are chosen by their stored IDs through each
                ' combo's Value.
                cboAccelaIntegrationDefaultFileType.Value = Master.AgencySettings.AccelaIntegrationDefaultLegiFileTypeID
                cboAccelaIntegrationDefaultTemplate.Value = Master.AgencySettings.AccelaIntegrationDefaultTemplateID
            End If

            'Speaker Signup Tab.
            If Me.pgeSpeakerSignup.Tab.Visible Then
                ' Speaker sign-up settings come from Data.AgencySettings; the due value is turned
                ' into text with CStr because that box is filled through Text.
                chkDefaultSpeakerSignupCommentRequired.Checked = Data.AgencySettings.DefaultSpeakerSignupCommentRequired
                chkWebPortalAllowSpeakerSignup.Checked = Data.AgencySettings.WebPortalEnableSpeakerSignup
                txtWebPortalSpeakerSignupDue.Text = CStr(Data.AgencySettings.WebPortalSpeakerSignupDue)
                cboSpeakerSignupAutofillDefault.Value = Data.AgencySettings.SpeakerSignupAutoFillDefault
                chkSpeakerSignupShowComments.Checked = Data.AgencySettings.WebPortalSpeakerSignupShowSpeakerComments
                chkSpeakerSignupShowPosition.Checked = Data.AgencySettings.WebPortalSpeakerSignupShowSpeakerPosition
            End If
    End Sub
#End Region

End Class
