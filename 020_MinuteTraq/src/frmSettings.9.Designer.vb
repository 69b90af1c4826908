Partial Class frmSettings

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow1 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow2 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow3 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow4 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow5 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow6 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow7 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow8 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow9 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow10 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow11 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow12 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow13 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow14 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab15 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow15 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow16 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab17 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow17 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab18 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow18 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow19 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow20 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow21 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow22 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Dim UltraTab23 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim flow23 As System.Windows.Forms.FlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblLetterEmailFrom = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label17 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label20 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label30 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label31 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgendaRollCallExtraRows = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblAgendaRollCallExtraRows = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAgendaRollCallFormat = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblAgendaRollCallFormat = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAgendaTemplateCallToOrder = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblAgendaTemplateCallToOrder = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeAgendaSettings = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label32 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label33 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRemoteAssistancePhone = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRemoteAssistancePhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblAgendaIncludableFileFormats = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgendaIncludableFileFormats = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label34 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMinutesErrorOnMissingResolutionNumber = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label35 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label38 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblDefaultAttachmentIncludeOption = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDefaultAttachmentIncludeOption = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label39 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label40 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalTheme = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblWebPortalTheme = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeWebPortal = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label16 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkResolutionsEditUntilMinutesFinalized = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label15 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeResolutions = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblAgencyInformation = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgencyWebsite = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAgencyWebsite = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgencyPhone = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAgencyPhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgencyAddressPostal = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtAgencyAddressState = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtAgencyAddressCity = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtAgencyAddress2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtAgencyAddress1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAgencyAddress = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAgencyName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAgencyName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pbAgencyLogo = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.Label8 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label9 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkResolutionHideDiscussion = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWebPortalSupportLink = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkMinutesLockFinalized = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboMinutesUnanimousVote = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesUnanimousVote = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDefaultMargins = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkUseMarginsForDocuments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtCustomHelpTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblCustomHelpTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtCustomHelpURL = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblCustomHelpURL = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkCustomHelp = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtWorkItemDescriptions = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblWorkItemDescriptions = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkWorkflowEnforceOrder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeWorkflow = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMinutesAcceptanceInclude = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesAcceptanceInclude = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblDefaultAttachmentVisibility = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDefaultAttachmentVisibility = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label4 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label5 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblWebPortalRefreshWarning = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeSecurity = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.LblTab11 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label7 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSecurityDisableAfterDays = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtSecurityMinPasswordLength = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtSecurityPasswordExpiration = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtSecurityRememberedPasswords = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtSecurityFailedLoginAttemptLimit = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.cboSecurityPasswordStrength = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblPasswordLength = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblPWStrngth = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblPWStrengthDesc = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNotifyUserDays = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSecurityUserNotification = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkSecurityDisableAfterFails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSecurityDisableAfterDays = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSecurityPWExpire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSecurityRememberPWs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkflowEnforceDueDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWorkflowDefaultRejectTo = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWorkflowDefaultRejectTo = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.txtWorkFlowEmailPrefix = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label6 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkResolutionHideBlankTemplates = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAllowAnyBoardtoPublish = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResolutionLimitFunctionToSingleSelection = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label10 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label12 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkResolutionsAllowClerksToEditDraftDocs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMinutesAllowDuplicateItems = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtWebPortalGoogleAnalyticsAccount = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblWebPortalGoogleAnalyticsAccount = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkWorkflowUseHierarchy = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWorkflowEmailMethod = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWorkflowEmailMethod = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.pgeMediaTraq = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label29 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label36 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMinutesStatusForBoardMemberViewing = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesStatusForBoardMemberViewing = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label43 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label44 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label41 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label42 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.tip2 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.chkAgendaLockFinalized = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMediaEnableDownload = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkResolutionDisableAutoLocking = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label37 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label45 = New GarnoDor.Controls.Label()
        Me.pgeApplication = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label46 = New GarnoDor.Controls.Label()
        Me.Label47 = New GarnoDor.Controls.Label()
        Me.chkEmailDashboardEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeLoginMessage = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblLoginMessageTitle = New GarnoDor.Controls.Label()
        Me.txtLoginMessageTitle = New GarnoDor.Controls.TextBox()
        Me.Label51 = New GarnoDor.Controls.Label()
        Me.Label52 = New GarnoDor.Controls.Label()
        Me.txtLoginMessageText = New GarnoDor.Controls.TextBox()
        Me.lblLoginMessageText = New GarnoDor.Controls.Label()
        Me.dtLoginMessageExpiration = New GarnoDor.Controls.DateBox()
        Me.lblLoginMessageExpiration = New GarnoDor.Controls.Label()
        Me.pgeWebPortalMessages = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtWebPortalFooter = New GarnoDor.Controls.TextBox()
        Me.Label50 = New GarnoDor.Controls.Label()
        Me.Label53 = New GarnoDor.Controls.Label()
        Me.txtAgencyMessage = New GarnoDor.Controls.TextBox()
        Me.Label28 = New GarnoDor.Controls.Label()
        Me.lblAgencyMessage = New GarnoDor.Controls.Label()
        Me.chkWorkflowEnableTrackChangesOnSubmit = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboSignatureFontSize = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboSignatureFontName = New Infragistics.Win.UltraWinEditors.UltraFontNameEditor()
        Me.lblSignatureFont = New GarnoDor.Controls.Label()
        Me.lblFontPreviewSignature = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeWebPortalVisibility = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtWebPortalSupportLink = New GarnoDor.Controls.TextBox()
        Me.cboWebPortalVoteHistory = New GarnoDor.Controls.ComboTextBox()
        Me.Label54 = New GarnoDor.Controls.Label()
        Me.chkWebPortalMeetingOutlineShowBody = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalMeetingOutlineShowDocComments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalMeetingOutlineShowDiscussion = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalMeetingOutlineShowDocID = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalMeetingOutlineShowComments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalHideOtherAgencies = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalHideRegistration = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalHideFullPackets = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalHideAttachments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label55 = New GarnoDor.Controls.Label()
        Me.Label56 = New GarnoDor.Controls.Label()
        Me.chkResolutionSimpleMode = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblWebPortalTermsLink = New GarnoDor.Controls.Label()
        Me.txtWebPortalTermsLink = New GarnoDor.Controls.TextBox()
        Me.chkResolutionOnlyControllingBoardCanUpdate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeCustomFields = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label57 = New GarnoDor.Controls.Label()
        Me.Label58 = New GarnoDor.Controls.Label()
        Me.chkUserRefTextRequired1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText1 = New GarnoDor.Controls.TextBox()
        Me.chkUserRefTextRequired4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText4 = New GarnoDor.Controls.TextBox()
        Me.chkUserRefTextRequired3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText3 = New GarnoDor.Controls.TextBox()
        Me.chkUserRefTextRequired2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText2 = New GarnoDor.Controls.TextBox()
        Me.chkDepartmentRefTextRequired5 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText5 = New GarnoDor.Controls.TextBox()
        Me.chkDepartmentRefTextRequired4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText4 = New GarnoDor.Controls.TextBox()
        Me.chkDepartmentRefTextRequired3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText3 = New GarnoDor.Controls.TextBox()
        Me.chkDepartmentRefTextRequired2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText2 = New GarnoDor.Controls.TextBox()
        Me.Label59 = New GarnoDor.Controls.Label()
        Me.Label60 = New GarnoDor.Controls.Label()
        Me.chkDepartmentRefTextRequired1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtDepartmentRefText1 = New GarnoDor.Controls.TextBox()
        Me.chkUserRefTextRequired5 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserRefText5 = New GarnoDor.Controls.TextBox()
        Me.chkDisableProperCasingGlobal = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label61 = New GarnoDor.Controls.Label()
        Me.cboPDFCompressionLevel = New GarnoDor.Controls.ComboTextBox()
        Me.chkResolutionHideIDFromPublic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cboAgendaAutoFillMinutesAcceptance = New GarnoDor.Controls.ComboTextBox()
        Me.Label62 = New GarnoDor.Controls.Label()
        Me.chkAgendaAutoFillMinutesAcceptanceSameMeetingType = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEnableFastGeneration = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDisableBetaEnhancements = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEnableDocx = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label63 = New GarnoDor.Controls.Label()
        Me.Label64 = New GarnoDor.Controls.Label()
        Me.cboWebPortalMeetingGroupPortrait = New GarnoDor.Controls.ComboTextBox()
        Me.Label65 = New GarnoDor.Controls.Label()
        Me.cboWebPortalDiscussionVisibility = New GarnoDor.Controls.ComboTextBox()
        Me.Label66 = New GarnoDor.Controls.Label()
        Me.cboWebPortalDiscussionNotification = New GarnoDor.Controls.ComboTextBox()
        Me.Label67 = New GarnoDor.Controls.Label()
        Me.chkAgendaMaintainAttachmentOrder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtUserAccountEmailPattern = New GarnoDor.Controls.TextBox()
        Me.Label68 = New GarnoDor.Controls.Label()
        Me.txtUserAccountLoginNamePattern = New GarnoDor.Controls.TextBox()
        Me.Label71 = New GarnoDor.Controls.Label()
        Me.Label72 = New GarnoDor.Controls.Label()
        Me.Label73 = New GarnoDor.Controls.Label()
        Me.Label74 = New GarnoDor.Controls.Label()
        Me.Label75 = New GarnoDor.Controls.Label()
        Me.cboWebPortalLegiFileBodyVisibility = New GarnoDor.Controls.ComboTextBox()
        Me.Label76 = New GarnoDor.Controls.Label()
        Me.cboWebPortalLegiFileDiscussionVisibility = New GarnoDor.Controls.ComboTextBox()
        Me.cboLegiFileDiscussionVisibility = New GarnoDor.Controls.Label()
        Me.cboWebPortalLegiFileCommentsVisibility = New GarnoDor.Controls.ComboTextBox()
        Me.Label77 = New GarnoDor.Controls.Label()
        Me.Label80 = New GarnoDor.Controls.Label()
        Me.Label79 = New GarnoDor.Controls.Label()
        Me.Label78 = New GarnoDor.Controls.Label()
        Me.Label82 = New GarnoDor.Controls.Label()
        Me.Label81 = New GarnoDor.Controls.Label()
        Me.cboDefaultParagraphSpacingBefore = New GarnoDor.Controls.ComboTextBox()
        Me.cboDefaultLineSpacing = New GarnoDor.Controls.ComboTextBox()
        Me.cboDefaultParagraphSpacingAfter = New GarnoDor.Controls.ComboTextBox()
        Me.dtApplicationLiveDate = New GarnoDor.Controls.DateBox()
        Me.Label83 = New GarnoDor.Controls.Label()
        Me.chkCommunicationsEnabledOnlyForClerks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkLegislativeFileRequirePlacement = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAutoUpdateServerMinimum = New Infragistics.Win.Misc.UltraLabel()
        Me.Label84 = New GarnoDor.Controls.Label()
        Me.txtAutoUpdateMinimumOverride = New GarnoDor.Controls.TextBox()
        Me.chkWebPortalPreventSavePassword = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label85 = New GarnoDor.Controls.Label()
        Me.txtMinutesExtraBackupFolder = New GarnoDor.Controls.TextBox()
        Me.chkMinutesSetInitiatorAndSeconderFromSponsors = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWorkflowAllowDeleteInDraft = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeWatermark = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label86 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label87 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblPath = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label88 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkStatus = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkAttachmentWatermarkShowAbove = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.txtAttachmentWatermarkRotation = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.Label89 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkFont = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.Label90 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.txtAttachmentWatermarkColor = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label91 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkYPos = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.txtAttachmentWatermarkXPos = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblWatermarkV = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblWaterMarkH = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkDetailLine2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label94 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAttachmentWatermarkDetailLine1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cboMinutesStatusForInternalUserViewing = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label95 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAgendaStatusForInternalUserViewing = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label96 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboAgendaStatusForBoardMemberViewing = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label97 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label98 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtWebPortalExcludedAttachmentFormatCSV = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkResolutionOnlyControllingBoardCanUpdateToScheduled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtAgencyInstructions = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label99 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label100 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkShowMeetingGroupMessageOnBoardsPlus = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblNoDomain = New Infragistics.Win.Misc.UltraLabel()
        Me.chkMinutesConfidentialUntilPublished = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label101 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboOperatingYearMonth = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkAutoFillCommentsFromAgenda = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblDefaultSearchLimit = New GarnoDor.Controls.Label()
        Me.txtDefaultSearchLimit = New GarnoDor.Controls.NumberBox()
        Me.txtClerkSecurityPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label104 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label102 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label103 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtClerkSecurityPasswordConfirm = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblSecurityPasswordConfirm = New MinuteTraq.GarnoDor.Controls.Label()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkLimitEditingtoCurrentStage = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label105 = New GarnoDor.Controls.Label()
        Me.pnlClerkInRoutingPermissions = New System.Windows.Forms.Panel()
        Me.rdoResolutionClerksInRoutingEditNever = New System.Windows.Forms.RadioButton()
        Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther = New System.Windows.Forms.RadioButton()
        Me.rdoResolutionClerksInRoutingEditAlways = New System.Windows.Forms.RadioButton()
        Me.Label107 = New GarnoDor.Controls.Label()
        Me.Label108 = New GarnoDor.Controls.Label()
        Me.Label110 = New GarnoDor.Controls.Label()
        Me.cboWatermarkAlignment = New GarnoDor.Controls.ComboTextBox()
        Me.pgeBatchTick = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label111 = New GarnoDor.Controls.Label()
        Me.txtCloseMeetingAfterMinutesAcceptedDays = New GarnoDor.Controls.NumberBox()
        Me.chkCloseMeetingsAfterAccepted = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label93 = New GarnoDor.Controls.Label()
        Me.txtCloseMeetingAfterFinalizedDays = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkCloseMeetingsAfterFinalized = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label92 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label109 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label106 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtStickyNotePurgeDays = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkStickyNotPurge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label112 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label113 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkFootSwitchLeftFooted = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeIntegration = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtEDMSLocalCopyFolder = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblEDMSLocalCopyFolder = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label115 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label116 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtEDMSLinkName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblEDMSLinkName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label26 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label27 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtEDMSLinkURL = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblEDMSLinkURL = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label114 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboEncoderPreset = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.dudWebPortalLegiFileDiscussionSort = New System.Windows.Forms.DomainUpDown()
        Me.dudWebPortalLegiFileCommentsSort = New System.Windows.Forms.DomainUpDown()
        Me.dudWebPortalLegiFileBodySort = New System.Windows.Forms.DomainUpDown()
        Me.lnkDeletePriorToLive = New System.Windows.Forms.LinkLabel()
        Me.chkWebPortalMeetingOutlineShowVoteResult = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebPortalIncludeRobotsNoIndex = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.txtWebPortalBingWebmasterToolsContent = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtWebPortalGoogleWebmasterToolsContent = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblWebPortalBingWebmasterToolsContent = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblWebPortalGoogleWebmasterToolsContent = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label117 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebPortalShowMinutesItemCommentsOnLegiFile = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkAttachmentIncludeInternalInFull = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.pgeAccelaAutomation = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label118 = New GarnoDor.Controls.Label()
        Me.Label119 = New GarnoDor.Controls.Label()
        Me.Label122 = New GarnoDor.Controls.Label()
        Me.Label123 = New GarnoDor.Controls.Label()
        Me.cboAccelaIntegrationDefaultTemplate = New GarnoDor.Controls.ComboTextBox()
        Me.Label121 = New GarnoDor.Controls.Label()
        Me.cboAccelaIntegrationDefaultFileType = New GarnoDor.Controls.ComboTextBox()
        Me.Label120 = New GarnoDor.Controls.Label()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAccelaIntegrationUserName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label125 = New GarnoDor.Controls.Label()
        Me.txtAccelaIntegrationAgency = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label127 = New GarnoDor.Controls.Label()
        Me.txtAccelaIntegrationPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label126 = New GarnoDor.Controls.Label()
        Me.lnkTestCivicID = New System.Windows.Forms.LinkLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblRevisionPurge = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRevisionPurge = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkRevisionPurge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label128 = New GarnoDor.Controls.Label()
        Me.Label124 = New GarnoDor.Controls.Label()
        Me.lblDiableSilverlight = New Infragistics.Win.Misc.UltraLabel()
        Me.chkDisableSilverlight = New MinuteTraq.GarnoDor.Controls.CheckBox()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeSpeakerSignup = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.cboSpeakerSignupAutofillDefault = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label133 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkSpeakerSignupShowComments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSpeakerSignupShowPosition = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtWebPortalSpeakerSignupDue = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblSpeakerDeadline2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSpeakerDeadline1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkWebPortalAllowSpeakerSignup = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label131 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label132 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label129 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label130 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.chkEnableJWPlayer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDefaultSpeakerSignupCommentRequired = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPreviewInPDF = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkDisableDiscussionDelete = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPassingVoteRequiredToAssignDocNum = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pgeWebPortalBoardsPlus = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.Label135 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label134 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cbWebPortalBoardsAttendance = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cbWebPortalBoardsVotes = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cbWebPortalBoardsBio = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.tabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.lblSecurity = New Infragistics.Win.Misc.UltraLabel()
        Me.Label13 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboMinutesArchiveIndexTemplate = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesArchiveIndexTemplate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeAdmin = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.Label11 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label14 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblAutoUpdateRunAsUserName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAutoUpdateRunAsPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAutoUpdateRunAsPassword = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAutoUpdateRunAsUserName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkAutoUpdateEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblAutoUpdate = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkAutoUpdateRunAsTest = New System.Windows.Forms.LinkLabel()
        Me.chkMinutesErrorOnMissingPublicHearing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkMinutesErrorOnMissingLeaglNotice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog()
        Me.Label21 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label22 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label23 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label24 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label25 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblFontPreview = New Infragistics.Win.Misc.UltraLabel()
        Me.cboDefaultFontSize = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboDefaultFontName = New Infragistics.Win.UltraWinEditors.UltraFontNameEditor()
        Me.pgeAgency = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.treeMain = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.txtAgencyLogoColors = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoColors = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAgencyLogoFormat = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoFormat = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAgencyLogoResolution = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoHints = New Infragistics.Win.Misc.UltraLabel()
        Me.txtAgencyLogoSize = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoResolution = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAgencyLogoSize = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkAgencyLogoBrowse = New System.Windows.Forms.LinkLabel()
        Me.Label18 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label19 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblDefaultFontSize = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboResolutionDefaultFileFormat = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblResolutionDefaultFileFormat = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label48 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label49 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMinutesRollCallFormat = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMinutesRollCallFormat = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeAgencyLogo = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeDocumentDefaults = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeMinutesOther = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeLettersEmail = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkLetterReadReceipt = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtLetterEmailBody = New GarnoDor.Controls.TextBox()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pgeAgendaSettings
        '
        flow1.AutoScroll = True
        flow1.Dock = System.Windows.Forms.DockStyle.Fill
        flow1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow1.WrapContents = False
        Me.Label17.Name = "Label17"
        flow1.Controls.Add(Me.Label17)
        Me.Label20.Name = "Label20"
        flow1.Controls.Add(Me.Label20)
        Me.Label30.Name = "Label30"
        flow1.Controls.Add(Me.Label30)
        Me.Label31.Name = "Label31"
        flow1.Controls.Add(Me.Label31)
        Me.txtAgendaRollCallExtraRows.Name = "txtAgendaRollCallExtraRows"
        flow1.Controls.Add(Me.txtAgendaRollCallExtraRows)
        Me.lblAgendaRollCallExtraRows.Name = "lblAgendaRollCallExtraRows"
        flow1.Controls.Add(Me.lblAgendaRollCallExtraRows)
        Me.cboAgendaRollCallFormat.Name = "cboAgendaRollCallFormat"
        flow1.Controls.Add(Me.cboAgendaRollCallFormat)
        Me.lblAgendaRollCallFormat.Name = "lblAgendaRollCallFormat"
        flow1.Controls.Add(Me.lblAgendaRollCallFormat)
        Me.cboAgendaTemplateCallToOrder.Name = "cboAgendaTemplateCallToOrder"
        flow1.Controls.Add(Me.cboAgendaTemplateCallToOrder)
        Me.lblAgendaTemplateCallToOrder.Name = "lblAgendaTemplateCallToOrder"
        flow1.Controls.Add(Me.lblAgendaTemplateCallToOrder)
        Me.Label32.Name = "Label32"
        flow1.Controls.Add(Me.Label32)
        Me.Label33.Name = "Label33"
        flow1.Controls.Add(Me.Label33)
        Me.txtRemoteAssistancePhone.Name = "txtRemoteAssistancePhone"
        flow1.Controls.Add(Me.txtRemoteAssistancePhone)
        Me.lblRemoteAssistancePhone.Name = "lblRemoteAssistancePhone"
        flow1.Controls.Add(Me.lblRemoteAssistancePhone)
        Me.lblAgendaIncludableFileFormats.Name = "lblAgendaIncludableFileFormats"
        flow1.Controls.Add(Me.lblAgendaIncludableFileFormats)
        Me.txtAgendaIncludableFileFormats.Name = "txtAgendaIncludableFileFormats"
        flow1.Controls.Add(Me.txtAgendaIncludableFileFormats)
        Me.Label34.Name = "Label34"
        flow1.Controls.Add(Me.Label34)
        Me.Label35.Name = "Label35"
        flow1.Controls.Add(Me.Label35)
        Me.Label38.Name = "Label38"
        flow1.Controls.Add(Me.Label38)
        Me.lblDefaultAttachmentIncludeOption.Name = "lblDefaultAttachmentIncludeOption"
        flow1.Controls.Add(Me.lblDefaultAttachmentIncludeOption)
        Me.cboDefaultAttachmentIncludeOption.Name = "cboDefaultAttachmentIncludeOption"
        flow1.Controls.Add(Me.cboDefaultAttachmentIncludeOption)
        Me.Label39.Name = "Label39"
        flow1.Controls.Add(Me.Label39)
        Me.Label40.Name = "Label40"
        flow1.Controls.Add(Me.Label40)
        Me.Label16.Name = "Label16"
        flow1.Controls.Add(Me.Label16)
        Me.Label15.Name = "Label15"
        flow1.Controls.Add(Me.Label15)
        Me.Label8.Name = "Label8"
        flow1.Controls.Add(Me.Label8)
        Me.Label9.Name = "Label9"
        flow1.Controls.Add(Me.Label9)
        Me.chkResolutionHideDiscussion.Name = "chkResolutionHideDiscussion"
        flow1.Controls.Add(Me.chkResolutionHideDiscussion)
        Me.txtDefaultMargins.Name = "txtDefaultMargins"
        flow1.Controls.Add(Me.txtDefaultMargins)
        Me.chkUseMarginsForDocuments.Name = "chkUseMarginsForDocuments"
        flow1.Controls.Add(Me.chkUseMarginsForDocuments)
        Me.Label2.Name = "Label2"
        flow1.Controls.Add(Me.Label2)
        Me.txtWorkItemDescriptions.Name = "txtWorkItemDescriptions"
        flow1.Controls.Add(Me.txtWorkItemDescriptions)
        Me.lblWorkItemDescriptions.Name = "lblWorkItemDescriptions"
        flow1.Controls.Add(Me.lblWorkItemDescriptions)
        Me.chkAgendaLockFinalized.Name = "chkAgendaLockFinalized"
        flow1.Controls.Add(Me.chkAgendaLockFinalized)
        Me.cboAgendaAutoFillMinutesAcceptance.Name = "cboAgendaAutoFillMinutesAcceptance"
        flow1.Controls.Add(Me.cboAgendaAutoFillMinutesAcceptance)
        Me.chkAgendaAutoFillMinutesAcceptanceSameMeetingType.Name = "chkAgendaAutoFillMinutesAcceptanceSameMeetingType"
        flow1.Controls.Add(Me.chkAgendaAutoFillMinutesAcceptanceSameMeetingType)
        Me.chkAgendaMaintainAttachmentOrder.Name = "chkAgendaMaintainAttachmentOrder"
        flow1.Controls.Add(Me.chkAgendaMaintainAttachmentOrder)
        Me.cboAgendaStatusForInternalUserViewing.Name = "cboAgendaStatusForInternalUserViewing"
        flow1.Controls.Add(Me.cboAgendaStatusForInternalUserViewing)
        Me.cboAgendaStatusForBoardMemberViewing.Name = "cboAgendaStatusForBoardMemberViewing"
        flow1.Controls.Add(Me.cboAgendaStatusForBoardMemberViewing)
        Me.chkAutoFillCommentsFromAgenda.Name = "chkAutoFillCommentsFromAgenda"
        flow1.Controls.Add(Me.chkAutoFillCommentsFromAgenda)
        Me.pgeAgendaSettings.Controls.Add(flow1)
        Me.pgeAgendaSettings.Name = "pgeAgendaSettings"
        UltraTab1.Key = "AgendaSettings"
        UltraTab1.Text = "Agenda Settings"
        UltraTab1.TabPage = Me.pgeAgendaSettings
        Me.tabMain.Controls.Add(Me.pgeAgendaSettings)
        Me.tabMain.Tabs.Add(UltraTab1)
        '
        'pgeWebPortal
        '
        flow2.AutoScroll = True
        flow2.Dock = System.Windows.Forms.DockStyle.Fill
        flow2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow2.WrapContents = False
        Me.cboWebPortalTheme.Name = "cboWebPortalTheme"
        flow2.Controls.Add(Me.cboWebPortalTheme)
        Me.lblWebPortalTheme.Name = "lblWebPortalTheme"
        flow2.Controls.Add(Me.lblWebPortalTheme)
        Me.lblWebPortalSupportLink.Name = "lblWebPortalSupportLink"
        flow2.Controls.Add(Me.lblWebPortalSupportLink)
        Me.lblWebPortalRefreshWarning.Name = "lblWebPortalRefreshWarning"
        flow2.Controls.Add(Me.lblWebPortalRefreshWarning)
        Me.txtWebPortalGoogleAnalyticsAccount.Name = "txtWebPortalGoogleAnalyticsAccount"
        flow2.Controls.Add(Me.txtWebPortalGoogleAnalyticsAccount)
        Me.lblWebPortalGoogleAnalyticsAccount.Name = "lblWebPortalGoogleAnalyticsAccount"
        flow2.Controls.Add(Me.lblWebPortalGoogleAnalyticsAccount)
        Me.cboWebPortalMeetingGroupPortrait.Name = "cboWebPortalMeetingGroupPortrait"
        flow2.Controls.Add(Me.cboWebPortalMeetingGroupPortrait)
        Me.cboWebPortalDiscussionNotification.Name = "cboWebPortalDiscussionNotification"
        flow2.Controls.Add(Me.cboWebPortalDiscussionNotification)
        Me.chkWebPortalPreventSavePassword.Name = "chkWebPortalPreventSavePassword"
        flow2.Controls.Add(Me.chkWebPortalPreventSavePassword)
        Me.txtWebPortalExcludedAttachmentFormatCSV.Name = "txtWebPortalExcludedAttachmentFormatCSV"
        flow2.Controls.Add(Me.txtWebPortalExcludedAttachmentFormatCSV)
        Me.dudWebPortalLegiFileDiscussionSort.Name = "dudWebPortalLegiFileDiscussionSort"
        flow2.Controls.Add(Me.dudWebPortalLegiFileDiscussionSort)
        Me.dudWebPortalLegiFileCommentsSort.Name = "dudWebPortalLegiFileCommentsSort"
        flow2.Controls.Add(Me.dudWebPortalLegiFileCommentsSort)
        Me.dudWebPortalLegiFileBodySort.Name = "dudWebPortalLegiFileBodySort"
        flow2.Controls.Add(Me.dudWebPortalLegiFileBodySort)
        Me.pgeWebPortal.Controls.Add(flow2)
        Me.pgeWebPortal.Name = "pgeWebPortal"
        UltraTab2.Key = "WebPortal"
        UltraTab2.Text = "Web Portal"
        UltraTab2.TabPage = Me.pgeWebPortal
        Me.tabMain.Controls.Add(Me.pgeWebPortal)
        Me.tabMain.Tabs.Add(UltraTab2)
        '
        'pgeResolutions
        '
        flow3.AutoScroll = True
        flow3.Dock = System.Windows.Forms.DockStyle.Fill
        flow3.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow3.WrapContents = False
        Me.chkResolutionsEditUntilMinutesFinalized.Name = "chkResolutionsEditUntilMinutesFinalized"
        flow3.Controls.Add(Me.chkResolutionsEditUntilMinutesFinalized)
        Me.chkResolutionsAllowClerksToEditDraftDocs.Name = "chkResolutionsAllowClerksToEditDraftDocs"
        flow3.Controls.Add(Me.chkResolutionsAllowClerksToEditDraftDocs)
        Me.pgeResolutions.Controls.Add(flow3)
        Me.pgeResolutions.Name = "pgeResolutions"
        UltraTab3.Key = "Resolutions"
        UltraTab3.Text = "Resolutions"
        UltraTab3.TabPage = Me.pgeResolutions
        Me.tabMain.Controls.Add(Me.pgeResolutions)
        Me.tabMain.Tabs.Add(UltraTab3)
        '
        'pgeWorkflow
        '
        flow4.AutoScroll = True
        flow4.Dock = System.Windows.Forms.DockStyle.Fill
        flow4.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow4.WrapContents = False
        Me.chkWorkflowEnforceOrder.Name = "chkWorkflowEnforceOrder"
        flow4.Controls.Add(Me.chkWorkflowEnforceOrder)
        Me.Label1.Name = "Label1"
        flow4.Controls.Add(Me.Label1)
        Me.Label3.Name = "Label3"
        flow4.Controls.Add(Me.Label3)
        Me.Label4.Name = "Label4"
        flow4.Controls.Add(Me.Label4)
        Me.Label5.Name = "Label5"
        flow4.Controls.Add(Me.Label5)
        Me.LblTab11.Name = "LblTab11"
        flow4.Controls.Add(Me.LblTab11)
        Me.Label7.Name = "Label7"
        flow4.Controls.Add(Me.Label7)
        Me.lblPasswordLength.Name = "lblPasswordLength"
        flow4.Controls.Add(Me.lblPasswordLength)
        Me.lblPWStrngth.Name = "lblPWStrngth"
        flow4.Controls.Add(Me.lblPWStrngth)
        Me.lblPWStrengthDesc.Name = "lblPWStrengthDesc"
        flow4.Controls.Add(Me.lblPWStrengthDesc)
        Me.lblNotifyUserDays.Name = "lblNotifyUserDays"
        flow4.Controls.Add(Me.lblNotifyUserDays)
        Me.chkWorkflowEnforceDueDate.Name = "chkWorkflowEnforceDueDate"
        flow4.Controls.Add(Me.chkWorkflowEnforceDueDate)
        Me.lblWorkflowDefaultRejectTo.Name = "lblWorkflowDefaultRejectTo"
        flow4.Controls.Add(Me.lblWorkflowDefaultRejectTo)
        Me.cboWorkflowDefaultRejectTo.Name = "cboWorkflowDefaultRejectTo"
        flow4.Controls.Add(Me.cboWorkflowDefaultRejectTo)
        Me.Label6.Name = "Label6"
        flow4.Controls.Add(Me.Label6)
        Me.chkResolutionHideBlankTemplates.Name = "chkResolutionHideBlankTemplates"
        flow4.Controls.Add(Me.chkResolutionHideBlankTemplates)
        Me.chkAllowAnyBoardtoPublish.Name = "chkAllowAnyBoardtoPublish"
        flow4.Controls.Add(Me.chkAllowAnyBoardtoPublish)
        Me.chkResolutionLimitFunctionToSingleSelection.Name = "chkResolutionLimitFunctionToSingleSelection"
        flow4.Controls.Add(Me.chkResolutionLimitFunctionToSingleSelection)
        Me.Label10.Name = "Label10"
        flow4.Controls.Add(Me.Label10)
        Me.Label12.Name = "Label12"
        flow4.Controls.Add(Me.Label12)
        Me.chkWorkflowUseHierarchy.Name = "chkWorkflowUseHierarchy"
        flow4.Controls.Add(Me.chkWorkflowUseHierarchy)
        Me.lblWorkflowEmailMethod.Name = "lblWorkflowEmailMethod"
        flow4.Controls.Add(Me.lblWorkflowEmailMethod)
        Me.cboWorkflowEmailMethod.Name = "cboWorkflowEmailMethod"
        flow4.Controls.Add(Me.cboWorkflowEmailMethod)
        Me.Label29.Name = "Label29"
        flow4.Controls.Add(Me.Label29)
        Me.Label36.Name = "Label36"
        flow4.Controls.Add(Me.Label36)
        Me.Label43.Name = "Label43"
        flow4.Controls.Add(Me.Label43)
        Me.Label44.Name = "Label44"
        flow4.Controls.Add(Me.Label44)
        Me.Label41.Name = "Label41"
        flow4.Controls.Add(Me.Label41)
        Me.Label42.Name = "Label42"
        flow4.Controls.Add(Me.Label42)
        Me.chkResolutionDisableAutoLocking.Name = "chkResolutionDisableAutoLocking"
        flow4.Controls.Add(Me.chkResolutionDisableAutoLocking)
        Me.Label37.Name = "Label37"
        flow4.Controls.Add(Me.Label37)
        Me.chkWorkflowEnableTrackChangesOnSubmit.Name = "chkWorkflowEnableTrackChangesOnSubmit"
        flow4.Controls.Add(Me.chkWorkflowEnableTrackChangesOnSubmit)
        Me.chkWorkflowAllowDeleteInDraft.Name = "chkWorkflowAllowDeleteInDraft"
        flow4.Controls.Add(Me.chkWorkflowAllowDeleteInDraft)
        Me.pgeWorkflow.Controls.Add(flow4)
        Me.pgeWorkflow.Name = "pgeWorkflow"
        UltraTab4.Key = "Workflow"
        UltraTab4.Text = "Workflow"
        UltraTab4.TabPage = Me.pgeWorkflow
        Me.tabMain.Controls.Add(Me.pgeWorkflow)
        Me.tabMain.Tabs.Add(UltraTab4)
        '
        'pgeSecurity
        '
        flow5.AutoScroll = True
        flow5.Dock = System.Windows.Forms.DockStyle.Fill
        flow5.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow5.WrapContents = False
        Me.txtSecurityDisableAfterDays.Name = "txtSecurityDisableAfterDays"
        flow5.Controls.Add(Me.txtSecurityDisableAfterDays)
        Me.txtSecurityMinPasswordLength.Name = "txtSecurityMinPasswordLength"
        flow5.Controls.Add(Me.txtSecurityMinPasswordLength)
        Me.txtSecurityPasswordExpiration.Name = "txtSecurityPasswordExpiration"
        flow5.Controls.Add(Me.txtSecurityPasswordExpiration)
        Me.txtSecurityRememberedPasswords.Name = "txtSecurityRememberedPasswords"
        flow5.Controls.Add(Me.txtSecurityRememberedPasswords)
        Me.txtSecurityFailedLoginAttemptLimit.Name = "txtSecurityFailedLoginAttemptLimit"
        flow5.Controls.Add(Me.txtSecurityFailedLoginAttemptLimit)
        Me.cboSecurityPasswordStrength.Name = "cboSecurityPasswordStrength"
        flow5.Controls.Add(Me.cboSecurityPasswordStrength)
        Me.txtSecurityUserNotification.Name = "txtSecurityUserNotification"
        flow5.Controls.Add(Me.txtSecurityUserNotification)
        Me.chkSecurityDisableAfterFails.Name = "chkSecurityDisableAfterFails"
        flow5.Controls.Add(Me.chkSecurityDisableAfterFails)
        Me.chkSecurityDisableAfterDays.Name = "chkSecurityDisableAfterDays"
        flow5.Controls.Add(Me.chkSecurityDisableAfterDays)
        Me.chkSecurityPWExpire.Name = "chkSecurityPWExpire"
        flow5.Controls.Add(Me.chkSecurityPWExpire)
        Me.chkSecurityRememberPWs.Name = "chkSecurityRememberPWs"
        flow5.Controls.Add(Me.chkSecurityRememberPWs)
        Me.txtClerkSecurityPassword.Name = "txtClerkSecurityPassword"
        flow5.Controls.Add(Me.txtClerkSecurityPassword)
        Me.txtClerkSecurityPasswordConfirm.Name = "txtClerkSecurityPasswordConfirm"
        flow5.Controls.Add(Me.txtClerkSecurityPasswordConfirm)
        Me.lblSecurityPasswordConfirm.Name = "lblSecurityPasswordConfirm"
        flow5.Controls.Add(Me.lblSecurityPasswordConfirm)
        Me.lblSecurity.Name = "lblSecurity"
        flow5.Controls.Add(Me.lblSecurity)
        Me.pgeSecurity.Controls.Add(flow5)
        Me.pgeSecurity.Name = "pgeSecurity"
        UltraTab5.Key = "Security"
        UltraTab5.Text = "Security"
        UltraTab5.TabPage = Me.pgeSecurity
        Me.tabMain.Controls.Add(Me.pgeSecurity)
        Me.tabMain.Tabs.Add(UltraTab5)
        '
        'pgeMediaTraq
        '
        flow6.AutoScroll = True
        flow6.Dock = System.Windows.Forms.DockStyle.Fill
        flow6.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow6.WrapContents = False
        Me.chkMediaEnableDownload.Name = "chkMediaEnableDownload"
        flow6.Controls.Add(Me.chkMediaEnableDownload)
        Me.pgeMediaTraq.Controls.Add(flow6)
        Me.pgeMediaTraq.Name = "pgeMediaTraq"
        UltraTab6.Key = "MediaTraq"
        UltraTab6.Text = "Media Traq"
        UltraTab6.TabPage = Me.pgeMediaTraq
        Me.tabMain.Controls.Add(Me.pgeMediaTraq)
        Me.tabMain.Tabs.Add(UltraTab6)
        '
        'pgeApplication
        '
        flow7.AutoScroll = True
        flow7.Dock = System.Windows.Forms.DockStyle.Fill
        flow7.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow7.WrapContents = False
        Me.Label45.Name = "Label45"
        flow7.Controls.Add(Me.Label45)
        Me.Label46.Name = "Label46"
        flow7.Controls.Add(Me.Label46)
        Me.Label47.Name = "Label47"
        flow7.Controls.Add(Me.Label47)
        Me.Label51.Name = "Label51"
        flow7.Controls.Add(Me.Label51)
        Me.Label52.Name = "Label52"
        flow7.Controls.Add(Me.Label52)
        Me.Label50.Name = "Label50"
        flow7.Controls.Add(Me.Label50)
        Me.Label53.Name = "Label53"
        flow7.Controls.Add(Me.Label53)
        Me.Label28.Name = "Label28"
        flow7.Controls.Add(Me.Label28)
        Me.cboSignatureFontSize.Name = "cboSignatureFontSize"
        flow7.Controls.Add(Me.cboSignatureFontSize)
        Me.cboSignatureFontName.Name = "cboSignatureFontName"
        flow7.Controls.Add(Me.cboSignatureFontName)
        Me.lblSignatureFont.Name = "lblSignatureFont"
        flow7.Controls.Add(Me.lblSignatureFont)
        Me.lblFontPreviewSignature.Name = "lblFontPreviewSignature"
        flow7.Controls.Add(Me.lblFontPreviewSignature)
        Me.Label54.Name = "Label54"
        flow7.Controls.Add(Me.Label54)
        Me.Label55.Name = "Label55"
        flow7.Controls.Add(Me.Label55)
        Me.Label56.Name = "Label56"
        flow7.Controls.Add(Me.Label56)
        Me.chkResolutionSimpleMode.Name = "chkResolutionSimpleMode"
        flow7.Controls.Add(Me.chkResolutionSimpleMode)
        Me.chkResolutionOnlyControllingBoardCanUpdate.Name = "chkResolutionOnlyControllingBoardCanUpdate"
        flow7.Controls.Add(Me.chkResolutionOnlyControllingBoardCanUpdate)
        Me.Label57.Name = "Label57"
        flow7.Controls.Add(Me.Label57)
        Me.Label58.Name = "Label58"
        flow7.Controls.Add(Me.Label58)
        Me.chkUserRefTextRequired1.Name = "chkUserRefTextRequired1"
        flow7.Controls.Add(Me.chkUserRefTextRequired1)
        Me.txtUserRefText1.Name = "txtUserRefText1"
        flow7.Controls.Add(Me.txtUserRefText1)
        Me.chkUserRefTextRequired4.Name = "chkUserRefTextRequired4"
        flow7.Controls.Add(Me.chkUserRefTextRequired4)
        Me.txtUserRefText4.Name = "txtUserRefText4"
        flow7.Controls.Add(Me.txtUserRefText4)
        Me.chkUserRefTextRequired3.Name = "chkUserRefTextRequired3"
        flow7.Controls.Add(Me.chkUserRefTextRequired3)
        Me.txtUserRefText3.Name = "txtUserRefText3"
        flow7.Controls.Add(Me.txtUserRefText3)
        Me.chkUserRefTextRequired2.Name = "chkUserRefTextRequired2"
        flow7.Controls.Add(Me.chkUserRefTextRequired2)
        Me.txtUserRefText2.Name = "txtUserRefText2"
        flow7.Controls.Add(Me.txtUserRefText2)
        Me.chkDepartmentRefTextRequired5.Name = "chkDepartmentRefTextRequired5"
        flow7.Controls.Add(Me.chkDepartmentRefTextRequired5)
        Me.txtDepartmentRefText5.Name = "txtDepartmentRefText5"
        flow7.Controls.Add(Me.txtDepartmentRefText5)
        Me.chkDepartmentRefTextRequired4.Name = "chkDepartmentRefTextRequired4"
        flow7.Controls.Add(Me.chkDepartmentRefTextRequired4)
        Me.txtDepartmentRefText4.Name = "txtDepartmentRefText4"
        flow7.Controls.Add(Me.txtDepartmentRefText4)
        Me.chkDepartmentRefTextRequired3.Name = "chkDepartmentRefTextRequired3"
        flow7.Controls.Add(Me.chkDepartmentRefTextRequired3)
        Me.txtDepartmentRefText3.Name = "txtDepartmentRefText3"
        flow7.Controls.Add(Me.txtDepartmentRefText3)
        Me.chkDepartmentRefTextRequired2.Name = "chkDepartmentRefTextRequired2"
        flow7.Controls.Add(Me.chkDepartmentRefTextRequired2)
        Me.txtDepartmentRefText2.Name = "txtDepartmentRefText2"
        flow7.Controls.Add(Me.txtDepartmentRefText2)
        Me.dtApplicationLiveDate.Name = "dtApplicationLiveDate"
        flow7.Controls.Add(Me.dtApplicationLiveDate)
        Me.pgeApplication.Controls.Add(flow7)
        Me.pgeApplication.Name = "pgeApplication"
        UltraTab7.Key = "Application"
        UltraTab7.Text = "Application"
        UltraTab7.TabPage = Me.pgeApplication
        Me.tabMain.Controls.Add(Me.pgeApplication)
        Me.tabMain.Tabs.Add(UltraTab7)
        '
        'pgeLoginMessage
        '
        flow8.AutoScroll = True
        flow8.Dock = System.Windows.Forms.DockStyle.Fill
        flow8.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow8.WrapContents = False
        Me.lblLoginMessageTitle.Name = "lblLoginMessageTitle"
        flow8.Controls.Add(Me.lblLoginMessageTitle)
        Me.txtLoginMessageTitle.Name = "txtLoginMessageTitle"
        flow8.Controls.Add(Me.txtLoginMessageTitle)
        Me.txtLoginMessageText.Name = "txtLoginMessageText"
        flow8.Controls.Add(Me.txtLoginMessageText)
        Me.lblLoginMessageText.Name = "lblLoginMessageText"
        flow8.Controls.Add(Me.lblLoginMessageText)
        Me.dtLoginMessageExpiration.Name = "dtLoginMessageExpiration"
        flow8.Controls.Add(Me.dtLoginMessageExpiration)
        Me.lblLoginMessageExpiration.Name = "lblLoginMessageExpiration"
        flow8.Controls.Add(Me.lblLoginMessageExpiration)
        Me.txtAgencyMessage.Name = "txtAgencyMessage"
        flow8.Controls.Add(Me.txtAgencyMessage)
        Me.lblAgencyMessage.Name = "lblAgencyMessage"
        flow8.Controls.Add(Me.lblAgencyMessage)
        Me.txtUserAccountLoginNamePattern.Name = "txtUserAccountLoginNamePattern"
        flow8.Controls.Add(Me.txtUserAccountLoginNamePattern)
        Me.pgeLoginMessage.Controls.Add(flow8)
        Me.pgeLoginMessage.Name = "pgeLoginMessage"
        UltraTab8.Key = "LoginMessage"
        UltraTab8.Text = "Login Message"
        UltraTab8.TabPage = Me.pgeLoginMessage
        Me.tabMain.Controls.Add(Me.pgeLoginMessage)
        Me.tabMain.Tabs.Add(UltraTab8)
        '
        'pgeWebPortalMessages
        '
        flow9.AutoScroll = True
        flow9.Dock = System.Windows.Forms.DockStyle.Fill
        flow9.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow9.WrapContents = False
        Me.txtWebPortalFooter.Name = "txtWebPortalFooter"
        flow9.Controls.Add(Me.txtWebPortalFooter)
        Me.txtWebPortalSupportLink.Name = "txtWebPortalSupportLink"
        flow9.Controls.Add(Me.txtWebPortalSupportLink)
        Me.cboWebPortalVoteHistory.Name = "cboWebPortalVoteHistory"
        flow9.Controls.Add(Me.cboWebPortalVoteHistory)
        Me.chkWebPortalMeetingOutlineShowBody.Name = "chkWebPortalMeetingOutlineShowBody"
        flow9.Controls.Add(Me.chkWebPortalMeetingOutlineShowBody)
        Me.chkWebPortalMeetingOutlineShowDocComments.Name = "chkWebPortalMeetingOutlineShowDocComments"
        flow9.Controls.Add(Me.chkWebPortalMeetingOutlineShowDocComments)
        Me.chkWebPortalMeetingOutlineShowDiscussion.Name = "chkWebPortalMeetingOutlineShowDiscussion"
        flow9.Controls.Add(Me.chkWebPortalMeetingOutlineShowDiscussion)
        Me.chkWebPortalMeetingOutlineShowDocID.Name = "chkWebPortalMeetingOutlineShowDocID"
        flow9.Controls.Add(Me.chkWebPortalMeetingOutlineShowDocID)
        Me.chkWebPortalMeetingOutlineShowComments.Name = "chkWebPortalMeetingOutlineShowComments"
        flow9.Controls.Add(Me.chkWebPortalMeetingOutlineShowComments)
        Me.chkWebPortalHideOtherAgencies.Name = "chkWebPortalHideOtherAgencies"
        flow9.Controls.Add(Me.chkWebPortalHideOtherAgencies)
        Me.chkWebPortalHideRegistration.Name = "chkWebPortalHideRegistration"
        flow9.Controls.Add(Me.chkWebPortalHideRegistration)
        Me.chkWebPortalHideFullPackets.Name = "chkWebPortalHideFullPackets"
        flow9.Controls.Add(Me.chkWebPortalHideFullPackets)
        Me.chkWebPortalHideAttachments.Name = "chkWebPortalHideAttachments"
        flow9.Controls.Add(Me.chkWebPortalHideAttachments)
        Me.lblWebPortalTermsLink.Name = "lblWebPortalTermsLink"
        flow9.Controls.Add(Me.lblWebPortalTermsLink)
        Me.txtWebPortalTermsLink.Name = "txtWebPortalTermsLink"
        flow9.Controls.Add(Me.txtWebPortalTermsLink)
        Me.pgeWebPortalMessages.Controls.Add(flow9)
        Me.pgeWebPortalMessages.Name = "pgeWebPortalMessages"
        UltraTab9.Key = "WebPortalMessages"
        UltraTab9.Text = "Web Portal Messages"
        UltraTab9.TabPage = Me.pgeWebPortalMessages
        Me.tabMain.Controls.Add(Me.pgeWebPortalMessages)
        Me.tabMain.Tabs.Add(UltraTab9)
        '
        'pgeWebPortalVisibility
        '
        flow10.AutoScroll = True
        flow10.Dock = System.Windows.Forms.DockStyle.Fill
        flow10.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow10.WrapContents = False
        Me.lblDefaultAttachmentVisibility.Name = "lblDefaultAttachmentVisibility"
        flow10.Controls.Add(Me.lblDefaultAttachmentVisibility)
        Me.cboDefaultAttachmentVisibility.Name = "cboDefaultAttachmentVisibility"
        flow10.Controls.Add(Me.cboDefaultAttachmentVisibility)
        Me.cboWebPortalDiscussionVisibility.Name = "cboWebPortalDiscussionVisibility"
        flow10.Controls.Add(Me.cboWebPortalDiscussionVisibility)
        Me.cboWebPortalLegiFileBodyVisibility.Name = "cboWebPortalLegiFileBodyVisibility"
        flow10.Controls.Add(Me.cboWebPortalLegiFileBodyVisibility)
        Me.cboWebPortalLegiFileDiscussionVisibility.Name = "cboWebPortalLegiFileDiscussionVisibility"
        flow10.Controls.Add(Me.cboWebPortalLegiFileDiscussionVisibility)
        Me.cboLegiFileDiscussionVisibility.Name = "cboLegiFileDiscussionVisibility"
        flow10.Controls.Add(Me.cboLegiFileDiscussionVisibility)
        Me.cboWebPortalLegiFileCommentsVisibility.Name = "cboWebPortalLegiFileCommentsVisibility"
        flow10.Controls.Add(Me.cboWebPortalLegiFileCommentsVisibility)
        Me.pgeWebPortalVisibility.Controls.Add(flow10)
        Me.pgeWebPortalVisibility.Name = "pgeWebPortalVisibility"
        UltraTab10.Key = "WebPortalVisibility"
        UltraTab10.Text = "Web Portal Visibility"
        UltraTab10.TabPage = Me.pgeWebPortalVisibility
        Me.tabMain.Controls.Add(Me.pgeWebPortalVisibility)
        Me.tabMain.Tabs.Add(UltraTab10)
        '
        'pgeCustomFields
        '
        flow11.AutoScroll = True
        flow11.Dock = System.Windows.Forms.DockStyle.Fill
        flow11.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow11.WrapContents = False
        Me.txtCustomHelpTitle.Name = "txtCustomHelpTitle"
        flow11.Controls.Add(Me.txtCustomHelpTitle)
        Me.lblCustomHelpTitle.Name = "lblCustomHelpTitle"
        flow11.Controls.Add(Me.lblCustomHelpTitle)
        Me.txtCustomHelpURL.Name = "txtCustomHelpURL"
        flow11.Controls.Add(Me.txtCustomHelpURL)
        Me.lblCustomHelpURL.Name = "lblCustomHelpURL"
        flow11.Controls.Add(Me.lblCustomHelpURL)
        Me.chkCustomHelp.Name = "chkCustomHelp"
        flow11.Controls.Add(Me.chkCustomHelp)
        Me.pgeCustomFields.Controls.Add(flow11)
        Me.pgeCustomFields.Name = "pgeCustomFields"
        UltraTab11.Key = "CustomFields"
        UltraTab11.Text = "Custom Fields"
        UltraTab11.TabPage = Me.pgeCustomFields
        Me.tabMain.Controls.Add(Me.pgeCustomFields)
        Me.tabMain.Tabs.Add(UltraTab11)
        '
        'pgeWatermark
        '
        flow12.AutoScroll = True
        flow12.Dock = System.Windows.Forms.DockStyle.Fill
        flow12.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow12.WrapContents = False
        Me.Label59.Name = "Label59"
        flow12.Controls.Add(Me.Label59)
        Me.Label60.Name = "Label60"
        flow12.Controls.Add(Me.Label60)
        Me.chkDepartmentRefTextRequired1.Name = "chkDepartmentRefTextRequired1"
        flow12.Controls.Add(Me.chkDepartmentRefTextRequired1)
        Me.txtDepartmentRefText1.Name = "txtDepartmentRefText1"
        flow12.Controls.Add(Me.txtDepartmentRefText1)
        Me.chkUserRefTextRequired5.Name = "chkUserRefTextRequired5"
        flow12.Controls.Add(Me.chkUserRefTextRequired5)
        Me.txtUserRefText5.Name = "txtUserRefText5"
        flow12.Controls.Add(Me.txtUserRefText5)
        Me.chkDisableProperCasingGlobal.Name = "chkDisableProperCasingGlobal"
        flow12.Controls.Add(Me.chkDisableProperCasingGlobal)
        Me.Label61.Name = "Label61"
        flow12.Controls.Add(Me.Label61)
        Me.cboPDFCompressionLevel.Name = "cboPDFCompressionLevel"
        flow12.Controls.Add(Me.cboPDFCompressionLevel)
        Me.chkResolutionHideIDFromPublic.Name = "chkResolutionHideIDFromPublic"
        flow12.Controls.Add(Me.chkResolutionHideIDFromPublic)
        Me.Label62.Name = "Label62"
        flow12.Controls.Add(Me.Label62)
        Me.chkEnableFastGeneration.Name = "chkEnableFastGeneration"
        flow12.Controls.Add(Me.chkEnableFastGeneration)
        Me.chkDisableBetaEnhancements.Name = "chkDisableBetaEnhancements"
        flow12.Controls.Add(Me.chkDisableBetaEnhancements)
        Me.chkEnableDocx.Name = "chkEnableDocx"
        flow12.Controls.Add(Me.chkEnableDocx)
        Me.Label63.Name = "Label63"
        flow12.Controls.Add(Me.Label63)
        Me.Label64.Name = "Label64"
        flow12.Controls.Add(Me.Label64)
        Me.Label65.Name = "Label65"
        flow12.Controls.Add(Me.Label65)
        Me.Label66.Name = "Label66"
        flow12.Controls.Add(Me.Label66)
        Me.Label67.Name = "Label67"
        flow12.Controls.Add(Me.Label67)
        Me.Label68.Name = "Label68"
        flow12.Controls.Add(Me.Label68)
        Me.Label71.Name = "Label71"
        flow12.Controls.Add(Me.Label71)
        Me.Label72.Name = "Label72"
        flow12.Controls.Add(Me.Label72)
        Me.Label73.Name = "Label73"
        flow12.Controls.Add(Me.Label73)
        Me.Label74.Name = "Label74"
        flow12.Controls.Add(Me.Label74)
        Me.Label75.Name = "Label75"
        flow12.Controls.Add(Me.Label75)
        Me.Label76.Name = "Label76"
        flow12.Controls.Add(Me.Label76)
        Me.Label77.Name = "Label77"
        flow12.Controls.Add(Me.Label77)
        Me.Label80.Name = "Label80"
        flow12.Controls.Add(Me.Label80)
        Me.Label79.Name = "Label79"
        flow12.Controls.Add(Me.Label79)
        Me.Label78.Name = "Label78"
        flow12.Controls.Add(Me.Label78)
        Me.Label82.Name = "Label82"
        flow12.Controls.Add(Me.Label82)
        Me.Label81.Name = "Label81"
        flow12.Controls.Add(Me.Label81)
        Me.cboDefaultParagraphSpacingBefore.Name = "cboDefaultParagraphSpacingBefore"
        flow12.Controls.Add(Me.cboDefaultParagraphSpacingBefore)
        Me.cboDefaultLineSpacing.Name = "cboDefaultLineSpacing"
        flow12.Controls.Add(Me.cboDefaultLineSpacing)
        Me.cboDefaultParagraphSpacingAfter.Name = "cboDefaultParagraphSpacingAfter"
        flow12.Controls.Add(Me.cboDefaultParagraphSpacingAfter)
        Me.Label83.Name = "Label83"
        flow12.Controls.Add(Me.Label83)
        Me.chkCommunicationsEnabledOnlyForClerks.Name = "chkCommunicationsEnabledOnlyForClerks"
        flow12.Controls.Add(Me.chkCommunicationsEnabledOnlyForClerks)
        Me.chkLegislativeFileRequirePlacement.Name = "chkLegislativeFileRequirePlacement"
        flow12.Controls.Add(Me.chkLegislativeFileRequirePlacement)
        Me.UltraLabel1.Name = "UltraLabel1"
        flow12.Controls.Add(Me.UltraLabel1)
        Me.lblAutoUpdateServerMinimum.Name = "lblAutoUpdateServerMinimum"
        flow12.Controls.Add(Me.lblAutoUpdateServerMinimum)
        Me.Label84.Name = "Label84"
        flow12.Controls.Add(Me.Label84)
        Me.txtAutoUpdateMinimumOverride.Name = "txtAutoUpdateMinimumOverride"
        flow12.Controls.Add(Me.txtAutoUpdateMinimumOverride)
        Me.Label85.Name = "Label85"
        flow12.Controls.Add(Me.Label85)
        Me.txtAttachmentWatermarkStatus.Name = "txtAttachmentWatermarkStatus"
        flow12.Controls.Add(Me.txtAttachmentWatermarkStatus)
        Me.chkAttachmentWatermarkShowAbove.Name = "chkAttachmentWatermarkShowAbove"
        flow12.Controls.Add(Me.chkAttachmentWatermarkShowAbove)
        Me.txtAttachmentWatermarkRotation.Name = "txtAttachmentWatermarkRotation"
        flow12.Controls.Add(Me.txtAttachmentWatermarkRotation)
        Me.txtAttachmentWatermarkFont.Name = "txtAttachmentWatermarkFont"
        flow12.Controls.Add(Me.txtAttachmentWatermarkFont)
        Me.txtAttachmentWatermarkColor.Name = "txtAttachmentWatermarkColor"
        flow12.Controls.Add(Me.txtAttachmentWatermarkColor)
        Me.txtAttachmentWatermarkYPos.Name = "txtAttachmentWatermarkYPos"
        flow12.Controls.Add(Me.txtAttachmentWatermarkYPos)
        Me.txtAttachmentWatermarkXPos.Name = "txtAttachmentWatermarkXPos"
        flow12.Controls.Add(Me.txtAttachmentWatermarkXPos)
        Me.lblWatermarkV.Name = "lblWatermarkV"
        flow12.Controls.Add(Me.lblWatermarkV)
        Me.txtAttachmentWatermarkDetailLine2.Name = "txtAttachmentWatermarkDetailLine2"
        flow12.Controls.Add(Me.txtAttachmentWatermarkDetailLine2)
        Me.txtAttachmentWatermarkDetailLine1.Name = "txtAttachmentWatermarkDetailLine1"
        flow12.Controls.Add(Me.txtAttachmentWatermarkDetailLine1)
        Me.cboWatermarkAlignment.Name = "cboWatermarkAlignment"
        flow12.Controls.Add(Me.cboWatermarkAlignment)
        Me.pgeWatermark.Controls.Add(flow12)
        Me.pgeWatermark.Name = "pgeWatermark"
        UltraTab12.Key = "Watermark"
        UltraTab12.Text = "Watermark"
        UltraTab12.TabPage = Me.pgeWatermark
        Me.tabMain.Controls.Add(Me.pgeWatermark)
        Me.tabMain.Tabs.Add(UltraTab12)
        '
        'pgeBatchTick
        '
        flow13.AutoScroll = True
        flow13.Dock = System.Windows.Forms.DockStyle.Fill
        flow13.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow13.WrapContents = False
        Me.Label86.Name = "Label86"
        flow13.Controls.Add(Me.Label86)
        Me.Label87.Name = "Label87"
        flow13.Controls.Add(Me.Label87)
        Me.lblPath.Name = "lblPath"
        flow13.Controls.Add(Me.lblPath)
        Me.Label88.Name = "Label88"
        flow13.Controls.Add(Me.Label88)
        Me.Label89.Name = "Label89"
        flow13.Controls.Add(Me.Label89)
        Me.Label90.Name = "Label90"
        flow13.Controls.Add(Me.Label90)
        Me.btnColor.Name = "btnColor"
        flow13.Controls.Add(Me.btnColor)
        Me.Label91.Name = "Label91"
        flow13.Controls.Add(Me.Label91)
        Me.lblWaterMarkH.Name = "lblWaterMarkH"
        flow13.Controls.Add(Me.lblWaterMarkH)
        Me.Label94.Name = "Label94"
        flow13.Controls.Add(Me.Label94)
        Me.Label95.Name = "Label95"
        flow13.Controls.Add(Me.Label95)
        Me.Label96.Name = "Label96"
        flow13.Controls.Add(Me.Label96)
        Me.Label97.Name = "Label97"
        flow13.Controls.Add(Me.Label97)
        Me.Label98.Name = "Label98"
        flow13.Controls.Add(Me.Label98)
        Me.chkResolutionOnlyControllingBoardCanUpdateToScheduled.Name = "chkResolutionOnlyControllingBoardCanUpdateToScheduled"
        flow13.Controls.Add(Me.chkResolutionOnlyControllingBoardCanUpdateToScheduled)
        Me.Label99.Name = "Label99"
        flow13.Controls.Add(Me.Label99)
        Me.Label100.Name = "Label100"
        flow13.Controls.Add(Me.Label100)
        Me.lblNoDomain.Name = "lblNoDomain"
        flow13.Controls.Add(Me.lblNoDomain)
        Me.Label101.Name = "Label101"
        flow13.Controls.Add(Me.Label101)
        Me.cboOperatingYearMonth.Name = "cboOperatingYearMonth"
        flow13.Controls.Add(Me.cboOperatingYearMonth)
        Me.lblDefaultSearchLimit.Name = "lblDefaultSearchLimit"
        flow13.Controls.Add(Me.lblDefaultSearchLimit)
        Me.txtDefaultSearchLimit.Name = "txtDefaultSearchLimit"
        flow13.Controls.Add(Me.txtDefaultSearchLimit)
        Me.Label104.Name = "Label104"
        flow13.Controls.Add(Me.Label104)
        Me.Label102.Name = "Label102"
        flow13.Controls.Add(Me.Label102)
        Me.Label103.Name = "Label103"
        flow13.Controls.Add(Me.Label103)
        Me.UltraLabel2.Name = "UltraLabel2"
        flow13.Controls.Add(Me.UltraLabel2)
        Me.chkLimitEditingtoCurrentStage.Name = "chkLimitEditingtoCurrentStage"
        flow13.Controls.Add(Me.chkLimitEditingtoCurrentStage)
        Me.Label105.Name = "Label105"
        flow13.Controls.Add(Me.Label105)
        Me.pnlClerkInRoutingPermissions.Name = "pnlClerkInRoutingPermissions"
        flow13.Controls.Add(Me.pnlClerkInRoutingPermissions)
        Me.rdoResolutionClerksInRoutingEditNever.Name = "rdoResolutionClerksInRoutingEditNever"
        flow13.Controls.Add(Me.rdoResolutionClerksInRoutingEditNever)
        Me.rdoResolutionClerksInRoutingEditAlways.Name = "rdoResolutionClerksInRoutingEditAlways"
        flow13.Controls.Add(Me.rdoResolutionClerksInRoutingEditAlways)
        Me.Label107.Name = "Label107"
        flow13.Controls.Add(Me.Label107)
        Me.Label108.Name = "Label108"
        flow13.Controls.Add(Me.Label108)
        Me.Label110.Name = "Label110"
        flow13.Controls.Add(Me.Label110)
        Me.Label111.Name = "Label111"
        flow13.Controls.Add(Me.Label111)
        Me.chkCloseMeetingsAfterAccepted.Name = "chkCloseMeetingsAfterAccepted"
        flow13.Controls.Add(Me.chkCloseMeetingsAfterAccepted)
        Me.Label93.Name = "Label93"
        flow13.Controls.Add(Me.Label93)
        Me.pgeBatchTick.Controls.Add(flow13)
        Me.pgeBatchTick.Name = "pgeBatchTick"
        UltraTab13.Key = "BatchTick"
        UltraTab13.Text = "Batch Tick"
        UltraTab13.TabPage = Me.pgeBatchTick
        Me.tabMain.Controls.Add(Me.pgeBatchTick)
        Me.tabMain.Tabs.Add(UltraTab13)
        '
        'pgeIntegration
        '
        flow14.AutoScroll = True
        flow14.Dock = System.Windows.Forms.DockStyle.Fill
        flow14.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow14.WrapContents = False
        Me.txtCloseMeetingAfterFinalizedDays.Name = "txtCloseMeetingAfterFinalizedDays"
        flow14.Controls.Add(Me.txtCloseMeetingAfterFinalizedDays)
        Me.chkCloseMeetingsAfterFinalized.Name = "chkCloseMeetingsAfterFinalized"
        flow14.Controls.Add(Me.chkCloseMeetingsAfterFinalized)
        Me.Label92.Name = "Label92"
        flow14.Controls.Add(Me.Label92)
        Me.Label109.Name = "Label109"
        flow14.Controls.Add(Me.Label109)
        Me.Label106.Name = "Label106"
        flow14.Controls.Add(Me.Label106)
        Me.txtStickyNotePurgeDays.Name = "txtStickyNotePurgeDays"
        flow14.Controls.Add(Me.txtStickyNotePurgeDays)
        Me.chkStickyNotPurge.Name = "chkStickyNotPurge"
        flow14.Controls.Add(Me.chkStickyNotPurge)
        Me.Label112.Name = "Label112"
        flow14.Controls.Add(Me.Label112)
        Me.Label113.Name = "Label113"
        flow14.Controls.Add(Me.Label113)
        Me.chkFootSwitchLeftFooted.Name = "chkFootSwitchLeftFooted"
        flow14.Controls.Add(Me.chkFootSwitchLeftFooted)
        Me.UltraLabel3.Name = "UltraLabel3"
        flow14.Controls.Add(Me.UltraLabel3)
        Me.txtEDMSLocalCopyFolder.Name = "txtEDMSLocalCopyFolder"
        flow14.Controls.Add(Me.txtEDMSLocalCopyFolder)
        Me.lblEDMSLocalCopyFolder.Name = "lblEDMSLocalCopyFolder"
        flow14.Controls.Add(Me.lblEDMSLocalCopyFolder)
        Me.Label115.Name = "Label115"
        flow14.Controls.Add(Me.Label115)
        Me.Label116.Name = "Label116"
        flow14.Controls.Add(Me.Label116)
        Me.txtEDMSLinkName.Name = "txtEDMSLinkName"
        flow14.Controls.Add(Me.txtEDMSLinkName)
        Me.lblEDMSLinkName.Name = "lblEDMSLinkName"
        flow14.Controls.Add(Me.lblEDMSLinkName)
        Me.Label26.Name = "Label26"
        flow14.Controls.Add(Me.Label26)
        Me.Label27.Name = "Label27"
        flow14.Controls.Add(Me.Label27)
        Me.txtEDMSLinkURL.Name = "txtEDMSLinkURL"
        flow14.Controls.Add(Me.txtEDMSLinkURL)
        Me.lblEDMSLinkURL.Name = "lblEDMSLinkURL"
        flow14.Controls.Add(Me.lblEDMSLinkURL)
        Me.Label114.Name = "Label114"
        flow14.Controls.Add(Me.Label114)
        Me.cboEncoderPreset.Name = "cboEncoderPreset"
        flow14.Controls.Add(Me.cboEncoderPreset)
        Me.pgeIntegration.Controls.Add(flow14)
        Me.pgeIntegration.Name = "pgeIntegration"
        UltraTab14.Key = "Integration"
        UltraTab14.Text = "Integration"
        UltraTab14.TabPage = Me.pgeIntegration
        Me.tabMain.Controls.Add(Me.pgeIntegration)
        Me.tabMain.Tabs.Add(UltraTab14)
        '
        'pgeAccelaAutomation
        '
        flow15.AutoScroll = True
        flow15.Dock = System.Windows.Forms.DockStyle.Fill
        flow15.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow15.WrapContents = False
        Me.lnkDeletePriorToLive.Name = "lnkDeletePriorToLive"
        flow15.Controls.Add(Me.lnkDeletePriorToLive)
        Me.Label117.Name = "Label117"
        flow15.Controls.Add(Me.Label117)
        Me.chkAttachmentIncludeInternalInFull.Name = "chkAttachmentIncludeInternalInFull"
        flow15.Controls.Add(Me.chkAttachmentIncludeInternalInFull)
        Me.Label118.Name = "Label118"
        flow15.Controls.Add(Me.Label118)
        Me.Label119.Name = "Label119"
        flow15.Controls.Add(Me.Label119)
        Me.Label122.Name = "Label122"
        flow15.Controls.Add(Me.Label122)
        Me.Label123.Name = "Label123"
        flow15.Controls.Add(Me.Label123)
        Me.cboAccelaIntegrationDefaultTemplate.Name = "cboAccelaIntegrationDefaultTemplate"
        flow15.Controls.Add(Me.cboAccelaIntegrationDefaultTemplate)
        Me.Label121.Name = "Label121"
        flow15.Controls.Add(Me.Label121)
        Me.cboAccelaIntegrationDefaultFileType.Name = "cboAccelaIntegrationDefaultFileType"
        flow15.Controls.Add(Me.cboAccelaIntegrationDefaultFileType)
        Me.Label120.Name = "Label120"
        flow15.Controls.Add(Me.Label120)
        Me.UltraLabel4.Name = "UltraLabel4"
        flow15.Controls.Add(Me.UltraLabel4)
        Me.txtAccelaIntegrationUserName.Name = "txtAccelaIntegrationUserName"
        flow15.Controls.Add(Me.txtAccelaIntegrationUserName)
        Me.Label125.Name = "Label125"
        flow15.Controls.Add(Me.Label125)
        Me.txtAccelaIntegrationAgency.Name = "txtAccelaIntegrationAgency"
        flow15.Controls.Add(Me.txtAccelaIntegrationAgency)
        Me.Label127.Name = "Label127"
        flow15.Controls.Add(Me.Label127)
        Me.txtAccelaIntegrationPassword.Name = "txtAccelaIntegrationPassword"
        flow15.Controls.Add(Me.txtAccelaIntegrationPassword)
        Me.Label126.Name = "Label126"
        flow15.Controls.Add(Me.Label126)
        Me.lnkTestCivicID.Name = "lnkTestCivicID"
        flow15.Controls.Add(Me.lnkTestCivicID)
        Me.UltraLabel5.Name = "UltraLabel5"
        flow15.Controls.Add(Me.UltraLabel5)
        Me.lblRevisionPurge.Name = "lblRevisionPurge"
        flow15.Controls.Add(Me.lblRevisionPurge)
        Me.txtRevisionPurge.Name = "txtRevisionPurge"
        flow15.Controls.Add(Me.txtRevisionPurge)
        Me.chkRevisionPurge.Name = "chkRevisionPurge"
        flow15.Controls.Add(Me.chkRevisionPurge)
        Me.Label128.Name = "Label128"
        flow15.Controls.Add(Me.Label128)
        Me.Label124.Name = "Label124"
        flow15.Controls.Add(Me.Label124)
        Me.lblDiableSilverlight.Name = "lblDiableSilverlight"
        flow15.Controls.Add(Me.lblDiableSilverlight)
        Me.chkDisableSilverlight.Name = "chkDisableSilverlight"
        flow15.Controls.Add(Me.chkDisableSilverlight)
        Me.UltraLabel6.Name = "UltraLabel6"
        flow15.Controls.Add(Me.UltraLabel6)
        Me.Label133.Name = "Label133"
        flow15.Controls.Add(Me.Label133)
        Me.Label131.Name = "Label131"
        flow15.Controls.Add(Me.Label131)
        Me.Label132.Name = "Label132"
        flow15.Controls.Add(Me.Label132)
        Me.Label129.Name = "Label129"
        flow15.Controls.Add(Me.Label129)
        Me.Label130.Name = "Label130"
        flow15.Controls.Add(Me.Label130)
        Me.UltraLabel7.Name = "UltraLabel7"
        flow15.Controls.Add(Me.UltraLabel7)
        Me.chkEnableJWPlayer.Name = "chkEnableJWPlayer"
        flow15.Controls.Add(Me.chkEnableJWPlayer)
        Me.chkPreviewInPDF.Name = "chkPreviewInPDF"
        flow15.Controls.Add(Me.chkPreviewInPDF)
        Me.chkDisableDiscussionDelete.Name = "chkDisableDiscussionDelete"
        flow15.Controls.Add(Me.chkDisableDiscussionDelete)
        Me.chkPassingVoteRequiredToAssignDocNum.Name = "chkPassingVoteRequiredToAssignDocNum"
        flow15.Controls.Add(Me.chkPassingVoteRequiredToAssignDocNum)
        Me.UltraLabel8.Name = "UltraLabel8"
        flow15.Controls.Add(Me.UltraLabel8)
        Me.Label135.Name = "Label135"
        flow15.Controls.Add(Me.Label135)
        Me.Label134.Name = "Label134"
        flow15.Controls.Add(Me.Label134)
        Me.pgeAccelaAutomation.Controls.Add(flow15)
        Me.pgeAccelaAutomation.Name = "pgeAccelaAutomation"
        UltraTab15.Key = "AccelaAutomation"
        UltraTab15.Text = "Accela Automation"
        UltraTab15.TabPage = Me.pgeAccelaAutomation
        Me.tabMain.Controls.Add(Me.pgeAccelaAutomation)
        Me.tabMain.Tabs.Add(UltraTab15)
        '
        'pgeSpeakerSignup
        '
        flow16.AutoScroll = True
        flow16.Dock = System.Windows.Forms.DockStyle.Fill
        flow16.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow16.WrapContents = False
        Me.cboSpeakerSignupAutofillDefault.Name = "cboSpeakerSignupAutofillDefault"
        flow16.Controls.Add(Me.cboSpeakerSignupAutofillDefault)
        Me.chkSpeakerSignupShowComments.Name = "chkSpeakerSignupShowComments"
        flow16.Controls.Add(Me.chkSpeakerSignupShowComments)
        Me.chkSpeakerSignupShowPosition.Name = "chkSpeakerSignupShowPosition"
        flow16.Controls.Add(Me.chkSpeakerSignupShowPosition)
        Me.txtWebPortalSpeakerSignupDue.Name = "txtWebPortalSpeakerSignupDue"
        flow16.Controls.Add(Me.txtWebPortalSpeakerSignupDue)
        Me.lblSpeakerDeadline2.Name = "lblSpeakerDeadline2"
        flow16.Controls.Add(Me.lblSpeakerDeadline2)
        Me.lblSpeakerDeadline1.Name = "lblSpeakerDeadline1"
        flow16.Controls.Add(Me.lblSpeakerDeadline1)
        Me.chkWebPortalAllowSpeakerSignup.Name = "chkWebPortalAllowSpeakerSignup"
        flow16.Controls.Add(Me.chkWebPortalAllowSpeakerSignup)
        Me.chkDefaultSpeakerSignupCommentRequired.Name = "chkDefaultSpeakerSignupCommentRequired"
        flow16.Controls.Add(Me.chkDefaultSpeakerSignupCommentRequired)
        Me.pgeSpeakerSignup.Controls.Add(flow16)
        Me.pgeSpeakerSignup.Name = "pgeSpeakerSignup"
        UltraTab16.Key = "SpeakerSignup"
        UltraTab16.Text = "Speaker Signup"
        UltraTab16.TabPage = Me.pgeSpeakerSignup
        Me.tabMain.Controls.Add(Me.pgeSpeakerSignup)
        Me.tabMain.Tabs.Add(UltraTab16)
        '
        'pgeWebPortalBoardsPlus
        '
        flow17.AutoScroll = True
        flow17.Dock = System.Windows.Forms.DockStyle.Fill
        flow17.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow17.WrapContents = False
        Me.chkShowMeetingGroupMessageOnBoardsPlus.Name = "chkShowMeetingGroupMessageOnBoardsPlus"
        flow17.Controls.Add(Me.chkShowMeetingGroupMessageOnBoardsPlus)
        Me.chkWebPortalMeetingOutlineShowVoteResult.Name = "chkWebPortalMeetingOutlineShowVoteResult"
        flow17.Controls.Add(Me.chkWebPortalMeetingOutlineShowVoteResult)
        Me.chkWebPortalIncludeRobotsNoIndex.Name = "chkWebPortalIncludeRobotsNoIndex"
        flow17.Controls.Add(Me.chkWebPortalIncludeRobotsNoIndex)
        Me.txtWebPortalBingWebmasterToolsContent.Name = "txtWebPortalBingWebmasterToolsContent"
        flow17.Controls.Add(Me.txtWebPortalBingWebmasterToolsContent)
        Me.txtWebPortalGoogleWebmasterToolsContent.Name = "txtWebPortalGoogleWebmasterToolsContent"
        flow17.Controls.Add(Me.txtWebPortalGoogleWebmasterToolsContent)
        Me.lblWebPortalBingWebmasterToolsContent.Name = "lblWebPortalBingWebmasterToolsContent"
        flow17.Controls.Add(Me.lblWebPortalBingWebmasterToolsContent)
        Me.lblWebPortalGoogleWebmasterToolsContent.Name = "lblWebPortalGoogleWebmasterToolsContent"
        flow17.Controls.Add(Me.lblWebPortalGoogleWebmasterToolsContent)
        Me.cboWebPortalShowMinutesItemCommentsOnLegiFile.Name = "cboWebPortalShowMinutesItemCommentsOnLegiFile"
        flow17.Controls.Add(Me.cboWebPortalShowMinutesItemCommentsOnLegiFile)
        Me.cbWebPortalBoardsAttendance.Name = "cbWebPortalBoardsAttendance"
        flow17.Controls.Add(Me.cbWebPortalBoardsAttendance)
        Me.cbWebPortalBoardsVotes.Name = "cbWebPortalBoardsVotes"
        flow17.Controls.Add(Me.cbWebPortalBoardsVotes)
        Me.cbWebPortalBoardsBio.Name = "cbWebPortalBoardsBio"
        flow17.Controls.Add(Me.cbWebPortalBoardsBio)
        Me.pgeWebPortalBoardsPlus.Controls.Add(flow17)
        Me.pgeWebPortalBoardsPlus.Name = "pgeWebPortalBoardsPlus"
        UltraTab17.Key = "WebPortalBoardsPlus"
        UltraTab17.Text = "Web Portal Boards Plus"
        UltraTab17.TabPage = Me.pgeWebPortalBoardsPlus
        Me.tabMain.Controls.Add(Me.pgeWebPortalBoardsPlus)
        Me.tabMain.Tabs.Add(UltraTab17)
        '
        'pgeAdmin
        '
        flow18.AutoScroll = True
        flow18.Dock = System.Windows.Forms.DockStyle.Fill
        flow18.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow18.WrapContents = False
        Me.Label13.Name = "Label13"
        flow18.Controls.Add(Me.Label13)
        Me.Label11.Name = "Label11"
        flow18.Controls.Add(Me.Label11)
        Me.Label14.Name = "Label14"
        flow18.Controls.Add(Me.Label14)
        Me.lblAutoUpdateRunAsUserName.Name = "lblAutoUpdateRunAsUserName"
        flow18.Controls.Add(Me.lblAutoUpdateRunAsUserName)
        Me.txtAutoUpdateRunAsPassword.Name = "txtAutoUpdateRunAsPassword"
        flow18.Controls.Add(Me.txtAutoUpdateRunAsPassword)
        Me.lblAutoUpdateRunAsPassword.Name = "lblAutoUpdateRunAsPassword"
        flow18.Controls.Add(Me.lblAutoUpdateRunAsPassword)
        Me.txtAutoUpdateRunAsUserName.Name = "txtAutoUpdateRunAsUserName"
        flow18.Controls.Add(Me.txtAutoUpdateRunAsUserName)
        Me.chkAutoUpdateEnabled.Name = "chkAutoUpdateEnabled"
        flow18.Controls.Add(Me.chkAutoUpdateEnabled)
        Me.lblAutoUpdate.Name = "lblAutoUpdate"
        flow18.Controls.Add(Me.lblAutoUpdate)
        Me.lnkAutoUpdateRunAsTest.Name = "lnkAutoUpdateRunAsTest"
        flow18.Controls.Add(Me.lnkAutoUpdateRunAsTest)
        Me.Label21.Name = "Label21"
        flow18.Controls.Add(Me.Label21)
        Me.Label22.Name = "Label22"
        flow18.Controls.Add(Me.Label22)
        Me.Label23.Name = "Label23"
        flow18.Controls.Add(Me.Label23)
        Me.Label24.Name = "Label24"
        flow18.Controls.Add(Me.Label24)
        Me.Label25.Name = "Label25"
        flow18.Controls.Add(Me.Label25)
        Me.lblFontPreview.Name = "lblFontPreview"
        flow18.Controls.Add(Me.lblFontPreview)
        Me.cboDefaultFontSize.Name = "cboDefaultFontSize"
        flow18.Controls.Add(Me.cboDefaultFontSize)
        Me.cboDefaultFontName.Name = "cboDefaultFontName"
        flow18.Controls.Add(Me.cboDefaultFontName)
        Me.treeMain.Name = "treeMain"
        flow18.Controls.Add(Me.treeMain)
        Me.Label18.Name = "Label18"
        flow18.Controls.Add(Me.Label18)
        Me.Label19.Name = "Label19"
        flow18.Controls.Add(Me.Label19)
        Me.lblDefaultFontSize.Name = "lblDefaultFontSize"
        flow18.Controls.Add(Me.lblDefaultFontSize)
        Me.cboResolutionDefaultFileFormat.Name = "cboResolutionDefaultFileFormat"
        flow18.Controls.Add(Me.cboResolutionDefaultFileFormat)
        Me.lblResolutionDefaultFileFormat.Name = "lblResolutionDefaultFileFormat"
        flow18.Controls.Add(Me.lblResolutionDefaultFileFormat)
        Me.Label48.Name = "Label48"
        flow18.Controls.Add(Me.Label48)
        Me.Label49.Name = "Label49"
        flow18.Controls.Add(Me.Label49)
        Me.chkLetterReadReceipt.Name = "chkLetterReadReceipt"
        flow18.Controls.Add(Me.chkLetterReadReceipt)
        Me.pgeAdmin.Controls.Add(flow18)
        Me.pgeAdmin.Name = "pgeAdmin"
        UltraTab18.Key = "Admin"
        UltraTab18.Text = "Admin"
        UltraTab18.TabPage = Me.pgeAdmin
        Me.tabMain.Controls.Add(Me.pgeAdmin)
        Me.tabMain.Tabs.Add(UltraTab18)
        '
        'pgeAgency
        '
        flow19.AutoScroll = True
        flow19.Dock = System.Windows.Forms.DockStyle.Fill
        flow19.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow19.WrapContents = False
        Me.lblAgencyInformation.Name = "lblAgencyInformation"
        flow19.Controls.Add(Me.lblAgencyInformation)
        Me.txtAgencyWebsite.Name = "txtAgencyWebsite"
        flow19.Controls.Add(Me.txtAgencyWebsite)
        Me.lblAgencyWebsite.Name = "lblAgencyWebsite"
        flow19.Controls.Add(Me.lblAgencyWebsite)
        Me.txtAgencyPhone.Name = "txtAgencyPhone"
        flow19.Controls.Add(Me.txtAgencyPhone)
        Me.lblAgencyPhone.Name = "lblAgencyPhone"
        flow19.Controls.Add(Me.lblAgencyPhone)
        Me.txtAgencyAddressPostal.Name = "txtAgencyAddressPostal"
        flow19.Controls.Add(Me.txtAgencyAddressPostal)
        Me.txtAgencyAddressState.Name = "txtAgencyAddressState"
        flow19.Controls.Add(Me.txtAgencyAddressState)
        Me.txtAgencyAddressCity.Name = "txtAgencyAddressCity"
        flow19.Controls.Add(Me.txtAgencyAddressCity)
        Me.txtAgencyAddress2.Name = "txtAgencyAddress2"
        flow19.Controls.Add(Me.txtAgencyAddress2)
        Me.txtAgencyAddress1.Name = "txtAgencyAddress1"
        flow19.Controls.Add(Me.txtAgencyAddress1)
        Me.lblAgencyAddress.Name = "lblAgencyAddress"
        flow19.Controls.Add(Me.lblAgencyAddress)
        Me.txtAgencyName.Name = "txtAgencyName"
        flow19.Controls.Add(Me.txtAgencyName)
        Me.lblAgencyName.Name = "lblAgencyName"
        flow19.Controls.Add(Me.lblAgencyName)
        Me.txtAgencyInstructions.Name = "txtAgencyInstructions"
        flow19.Controls.Add(Me.txtAgencyInstructions)
        Me.pgeAgency.Controls.Add(flow19)
        Me.pgeAgency.Name = "pgeAgency"
        UltraTab19.Key = "Agency"
        UltraTab19.Text = "Agency"
        UltraTab19.TabPage = Me.pgeAgency
        Me.tabMain.Controls.Add(Me.pgeAgency)
        Me.tabMain.Tabs.Add(UltraTab19)
        '
        'pgeAgencyLogo
        '
        flow20.AutoScroll = True
        flow20.Dock = System.Windows.Forms.DockStyle.Fill
        flow20.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow20.WrapContents = False
        Me.pbAgencyLogo.Name = "pbAgencyLogo"
        flow20.Controls.Add(Me.pbAgencyLogo)
        Me.txtAgencyLogoColors.Name = "txtAgencyLogoColors"
        flow20.Controls.Add(Me.txtAgencyLogoColors)
        Me.lblAgencyLogoColors.Name = "lblAgencyLogoColors"
        flow20.Controls.Add(Me.lblAgencyLogoColors)
        Me.txtAgencyLogoFormat.Name = "txtAgencyLogoFormat"
        flow20.Controls.Add(Me.txtAgencyLogoFormat)
        Me.lblAgencyLogoFormat.Name = "lblAgencyLogoFormat"
        flow20.Controls.Add(Me.lblAgencyLogoFormat)
        Me.txtAgencyLogoResolution.Name = "txtAgencyLogoResolution"
        flow20.Controls.Add(Me.txtAgencyLogoResolution)
        Me.lblAgencyLogoHints.Name = "lblAgencyLogoHints"
        flow20.Controls.Add(Me.lblAgencyLogoHints)
        Me.txtAgencyLogoSize.Name = "txtAgencyLogoSize"
        flow20.Controls.Add(Me.txtAgencyLogoSize)
        Me.lblAgencyLogoResolution.Name = "lblAgencyLogoResolution"
        flow20.Controls.Add(Me.lblAgencyLogoResolution)
        Me.lblAgencyLogoSize.Name = "lblAgencyLogoSize"
        flow20.Controls.Add(Me.lblAgencyLogoSize)
        Me.lnkAgencyLogoBrowse.Name = "lnkAgencyLogoBrowse"
        flow20.Controls.Add(Me.lnkAgencyLogoBrowse)
        Me.pgeAgencyLogo.Controls.Add(flow20)
        Me.pgeAgencyLogo.Name = "pgeAgencyLogo"
        UltraTab20.Key = "AgencyLogo"
        UltraTab20.Text = "Agency Logo"
        UltraTab20.TabPage = Me.pgeAgencyLogo
        Me.tabMain.Controls.Add(Me.pgeAgencyLogo)
        Me.tabMain.Tabs.Add(UltraTab20)
        '
        'pgeDocumentDefaults
        '
        flow21.AutoScroll = True
        flow21.Dock = System.Windows.Forms.DockStyle.Fill
        flow21.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow21.WrapContents = False
        Me.pgeDocumentDefaults.Controls.Add(flow21)
        Me.pgeDocumentDefaults.Name = "pgeDocumentDefaults"
        UltraTab21.Key = "DocumentDefaults"
        UltraTab21.Text = "Document Defaults"
        UltraTab21.TabPage = Me.pgeDocumentDefaults
        Me.tabMain.Controls.Add(Me.pgeDocumentDefaults)
        Me.tabMain.Tabs.Add(UltraTab21)
        '
        'pgeMinutesOther
        '
        flow22.AutoScroll = True
        flow22.Dock = System.Windows.Forms.DockStyle.Fill
        flow22.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow22.WrapContents = False
        Me.cboMinutesErrorOnMissingResolutionNumber.Name = "cboMinutesErrorOnMissingResolutionNumber"
        flow22.Controls.Add(Me.cboMinutesErrorOnMissingResolutionNumber)
        Me.chkMinutesLockFinalized.Name = "chkMinutesLockFinalized"
        flow22.Controls.Add(Me.chkMinutesLockFinalized)
        Me.cboMinutesUnanimousVote.Name = "cboMinutesUnanimousVote"
        flow22.Controls.Add(Me.cboMinutesUnanimousVote)
        Me.lblMinutesUnanimousVote.Name = "lblMinutesUnanimousVote"
        flow22.Controls.Add(Me.lblMinutesUnanimousVote)
        Me.cboMinutesAcceptanceInclude.Name = "cboMinutesAcceptanceInclude"
        flow22.Controls.Add(Me.cboMinutesAcceptanceInclude)
        Me.lblMinutesAcceptanceInclude.Name = "lblMinutesAcceptanceInclude"
        flow22.Controls.Add(Me.lblMinutesAcceptanceInclude)
        Me.chkMinutesAllowDuplicateItems.Name = "chkMinutesAllowDuplicateItems"
        flow22.Controls.Add(Me.chkMinutesAllowDuplicateItems)
        Me.cboMinutesStatusForBoardMemberViewing.Name = "cboMinutesStatusForBoardMemberViewing"
        flow22.Controls.Add(Me.cboMinutesStatusForBoardMemberViewing)
        Me.lblMinutesStatusForBoardMemberViewing.Name = "lblMinutesStatusForBoardMemberViewing"
        flow22.Controls.Add(Me.lblMinutesStatusForBoardMemberViewing)
        Me.txtMinutesExtraBackupFolder.Name = "txtMinutesExtraBackupFolder"
        flow22.Controls.Add(Me.txtMinutesExtraBackupFolder)
        Me.chkMinutesSetInitiatorAndSeconderFromSponsors.Name = "chkMinutesSetInitiatorAndSeconderFromSponsors"
        flow22.Controls.Add(Me.chkMinutesSetInitiatorAndSeconderFromSponsors)
        Me.cboMinutesStatusForInternalUserViewing.Name = "cboMinutesStatusForInternalUserViewing"
        flow22.Controls.Add(Me.cboMinutesStatusForInternalUserViewing)
        Me.chkMinutesConfidentialUntilPublished.Name = "chkMinutesConfidentialUntilPublished"
        flow22.Controls.Add(Me.chkMinutesConfidentialUntilPublished)
        Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther.Name = "rdoResolutionClerksInRoutingEditIfNotLockedByOther"
        flow22.Controls.Add(Me.rdoResolutionClerksInRoutingEditIfNotLockedByOther)
        Me.txtCloseMeetingAfterMinutesAcceptedDays.Name = "txtCloseMeetingAfterMinutesAcceptedDays"
        flow22.Controls.Add(Me.txtCloseMeetingAfterMinutesAcceptedDays)
        Me.cboMinutesArchiveIndexTemplate.Name = "cboMinutesArchiveIndexTemplate"
        flow22.Controls.Add(Me.cboMinutesArchiveIndexTemplate)
        Me.lblMinutesArchiveIndexTemplate.Name = "lblMinutesArchiveIndexTemplate"
        flow22.Controls.Add(Me.lblMinutesArchiveIndexTemplate)
        Me.chkMinutesErrorOnMissingPublicHearing.Name = "chkMinutesErrorOnMissingPublicHearing"
        flow22.Controls.Add(Me.chkMinutesErrorOnMissingPublicHearing)
        Me.chkMinutesErrorOnMissingLeaglNotice.Name = "chkMinutesErrorOnMissingLeaglNotice"
        flow22.Controls.Add(Me.chkMinutesErrorOnMissingLeaglNotice)
        Me.cboMinutesRollCallFormat.Name = "cboMinutesRollCallFormat"
        flow22.Controls.Add(Me.cboMinutesRollCallFormat)
        Me.lblMinutesRollCallFormat.Name = "lblMinutesRollCallFormat"
        flow22.Controls.Add(Me.lblMinutesRollCallFormat)
        Me.pgeMinutesOther.Controls.Add(flow22)
        Me.pgeMinutesOther.Name = "pgeMinutesOther"
        UltraTab22.Key = "MinutesOther"
        UltraTab22.Text = "Minutes Other"
        UltraTab22.TabPage = Me.pgeMinutesOther
        Me.tabMain.Controls.Add(Me.pgeMinutesOther)
        Me.tabMain.Tabs.Add(UltraTab22)
        '
        'pgeLettersEmail
        '
        flow23.AutoScroll = True
        flow23.Dock = System.Windows.Forms.DockStyle.Fill
        flow23.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        flow23.WrapContents = False
        Me.lblLetterEmailFrom.Name = "lblLetterEmailFrom"
        flow23.Controls.Add(Me.lblLetterEmailFrom)
        Me.txtWorkFlowEmailPrefix.Name = "txtWorkFlowEmailPrefix"
        flow23.Controls.Add(Me.txtWorkFlowEmailPrefix)
        Me.chkEmailDashboardEnabled.Name = "chkEmailDashboardEnabled"
        flow23.Controls.Add(Me.chkEmailDashboardEnabled)
        Me.txtUserAccountEmailPattern.Name = "txtUserAccountEmailPattern"
        flow23.Controls.Add(Me.txtUserAccountEmailPattern)
        Me.txtLetterEmailBody.Name = "txtLetterEmailBody"
        flow23.Controls.Add(Me.txtLetterEmailBody)
        Me.pgeLettersEmail.Controls.Add(flow23)
        Me.pgeLettersEmail.Name = "pgeLettersEmail"
        UltraTab23.Key = "LettersEmail"
        UltraTab23.Text = "Letters Email"
        UltraTab23.TabPage = Me.pgeLettersEmail
        Me.tabMain.Controls.Add(Me.pgeLettersEmail)
        Me.tabMain.Tabs.Add(UltraTab23)
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Name = "tabMain"
        Me.tabMain.TabIndex = 0
        '
        'Panel1
        '
        Me.cmdOK.Text = "OK"
        Me.cmdOK.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdOK.Size = New System.Drawing.Size(80, 28)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdCancel.Size = New System.Drawing.Size(80, 28)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Size = New System.Drawing.Size(700, 28)
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 560)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
