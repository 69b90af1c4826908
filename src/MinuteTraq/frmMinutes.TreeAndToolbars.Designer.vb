Imports Infragistics.Win.UltraWinToolbars

Partial Class frmMinutes
    Inherits GarnoDor.Controls.Form
    Implements MinuteTraq.IEBVoteRefresher, MinuteTraq.IDiagnosticScriptHandler, IFormWithOutline, ITimestamperForm, IMeetingCancelInterop

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmMinutes))
        Dim appearanceSection As New Infragistics.Win.Appearance("Section", 7121141)
        Dim appearanceConsent As New Infragistics.Win.Appearance("Consent", 66086282)
        Dim treeOverride As New Infragistics.Win.UltraWinTree.Override()
        Dim optionSetFlagStatus As New OptionSet("FlagStatus")
        Dim optionSetMinutesStatus As New OptionSet("MinutesStatus")
        Dim toolbarMinutesMenu As New UltraToolbar("MinutesMenu")
        Dim fileInMenu As New PopupMenuTool("File")
        Dim minutesTreeInMenu As New PopupMenuTool("MinutesTree")
        Dim minutesMeetingsInMenu As New PopupMenuTool("MinutesMeetings")
        Dim viewInMenu As New PopupMenuTool("View")
        Dim toolbarMinutesTools As New UltraToolbar("MinutesTools")
        Dim minutesSaveCloseInTools As New ButtonTool("MinutesSaveClose")
        Dim minutesHomeInTools As New ButtonTool("MinutesHome")
        Dim minutesRollCallInTools As New ButtonTool("MinutesRollCall")
        Dim minutesTranscribingInTools As New StateButtonTool("MinutesTranscribing", "")
        Dim minutesTimeModeInTools As New StateButtonTool("MinutesTimeMode", "")
        Dim mediaEncoderToolInTools As New StateButtonTool("MediaEncoderTool", "")
        Dim minutesEBStartInTools As New PopupMenuTool("MinutesEBStart")
        Dim minutesViewChangesInTools As New StateButtonTool("MinutesViewChanges", "")
        Dim minutesActionsInTools As New PopupMenuTool("MinutesActions")
        Dim minutesAddInTools As New PopupMenuTool("MinutesAdd")
        Dim minutesGenerateInTools As New ButtonTool("MinutesGenerate")
        Dim minutesGenerate2InTools As New PopupMenuTool("MinutesGenerate2")
        Dim minutesOpenInTools As New PopupMenuTool("MinutesOpen")
        Dim toolbarStandard As New UltraToolbar("Standard")
        Dim fileSaveInStandard As New ButtonTool("FileSave")
        Dim filePrintInStandard As New ButtonTool("FilePrint")
        Dim filePrintPreviewInStandard As New ButtonTool("FilePrintPreview")
        Dim toolbarMediaEncoder As New UltraToolbar("MediaEncoder")
        Dim mediaEncoderStartInEncoder As New ButtonTool("MediaEncoderStart")
        Dim mediaEncoderStopInEncoder As New ButtonTool("MediaEncoderStop")
        Dim mediaEncoderStatusInEncoder As New LabelTool("MediaEncoderStatus")
        Dim minutesStatusTool As New PopupMenuTool("MinutesStatus")
        Dim minutesStatusAppearance As New Infragistics.Win.Appearance()
        Dim minutesStatusDraftInStatus As New StateButtonTool("MinutesStatusDraft", "MinutesStatus")
        Dim minutesStatusDraftTool As New StateButtonTool("MinutesStatusDraft", "MinutesStatus")
        Dim minutesStatusDraftAppearance As New Infragistics.Win.Appearance()
        Dim fileTool As New PopupMenuTool("File")
        Dim fileSaveInFile As New ButtonTool("FileSave")
        Dim filePrintPreviewInFile As New ButtonTool("FilePrintPreview")
        Dim filePrintInFile As New ButtonTool("FilePrint")
        Dim fileSaveTool As New ButtonTool("FileSave")
        Dim fileSaveAppearance As New Infragistics.Win.Appearance()
        Dim minutesSaveCloseTool As New ButtonTool("MinutesSaveClose")
        Dim minutesSaveCloseAppearance As New Infragistics.Win.Appearance()
        Dim filePrintPreviewTool As New ButtonTool("FilePrintPreview")
        Dim filePrintPreviewAppearance As New Infragistics.Win.Appearance()
        Dim filePrintTool As New ButtonTool("FilePrint")
        Dim filePrintAppearance As New Infragistics.Win.Appearance()
        Dim minutesFinalizeTool As New ButtonTool("MinutesFinalize")
        Dim minutesFinalizeAppearance As New Infragistics.Win.Appearance()
        Dim minutesDeleteTool As New ButtonTool("MinutesDelete")
        Dim minutesDeleteAppearance As New Infragistics.Win.Appearance()
        Dim minutesStatusFinalTool As New StateButtonTool("MinutesStatusFinal", "MinutesStatus")
        Dim minutesStatusFinalAppearance As New Infragistics.Win.Appearance()
        Dim minutesSettingsTool As New ButtonTool("MinutesSettings")
        Dim minutesSettingsAppearance As New Infragistics.Win.Appearance()
        Dim minutesGenerateWordTool As New ButtonTool("MinutesGenerateWord")
        Dim minutesAutoFillTool As New ButtonTool("MinutesAutoFill")
        Dim minutesTreeTool As New PopupMenuTool("MinutesTree")
        Dim minutesTreeNewSectionInTree As New ButtonTool("MinutesTreeNewSection")
        Dim minutesTreeOpenInTree As New ButtonTool("MinutesTreeOpen")
        Dim minutesTreeLinkAttachmentInTree As New ButtonTool("MinutesTreeLinkAttachment")
        Dim minutesTreeLinkAttachmentCheckInTree As New ButtonTool("MinutesTreeLinkAttachmentCheck")
        Dim minutesTreeRenameInTree As New ButtonTool("MinutesTreeRename")
        Dim minutesTreeDeleteInTree As New ButtonTool("MinutesTreeDelete")
        Dim minutesTreeDuplicateInTree As New ButtonTool("MinutesTreeDuplicate")
        Dim minutesNewTaskInTree As New ButtonTool("MinutesNewTask")
        Dim minutesTreeAllPresentInTree As New ButtonTool("MinutesTreeAllPresent")
        Dim minutesTreeMarkRemainingAbsentInTree As New ButtonTool("MinutesTreeMarkRemainingAbsent")
        Dim mediaGoToInTree As New ButtonTool("MediaGoTo")
        Dim flagInTree As New PopupMenuTool("Flag")
        Dim flagCompleteInTree As New StateButtonTool("FlagComplete", "FlagStatus")
        Dim flagClearInTree As New ButtonTool("FlagClear")
        Dim tagInTree As New PopupMenuTool("Tag")
        Dim ebSetasCurrentItemInTree As New ButtonTool("EBSetasCurrentItem")
        Dim minutesTreeDoNotNumberInTree As New StateButtonTool("MinutesTreeDoNotNumber", "")
        Dim minutesTreeContinuousNumberingInTree As New StateButtonTool("MinutesTreeContinuousNumbering", "")
        Dim minutesTreeOutlineFormatInTree As New PopupMenuTool("MinutesTreeOutlineFormat")
        Dim resolutionClerkLockToggleInTree As New ButtonTool("ResolutionClerkLockToggle")
        Dim minutesTreeSetResolutionNumInTree As New ButtonTool("MinutesTreeSetResolutionNum")
        Dim minutesTreeClearResolutionNumInTree As New ButtonTool("MinutesTreeClearResolutionNum")
        Dim minutesTreeConsentAgendaInTree As New StateButtonTool("MinutesTreeConsentAgenda", "")
        Dim minutesFillAttendanceInTree As New ButtonTool("MinutesFillAttendance")
        Dim speakerSignupMenuInTree As New PopupMenuTool("SpeakerSignupMenu")
        Dim minutesTreeNewSectionTool As New ButtonTool("MinutesTreeNewSection")
        Dim minutesTreeNewSectionAppearance As New Infragistics.Win.Appearance()
        Dim minutesTreeRenameTool As New ButtonTool("MinutesTreeRename")
        Dim minutesTreeDeleteTool As New ButtonTool("MinutesTreeDelete")
        Dim minutesActionsTool As New PopupMenuTool("MinutesActions")
        Dim minutesActionsAppearance As New Infragistics.Win.Appearance()
        Dim minutesFinalizeInActions As New ButtonTool("MinutesFinalize")
        Dim minutesUnFinalizeInActions As New ButtonTool("MinutesUnFinalize")
        Dim minutesPublishInActions As New ButtonTool("MinutesPublish")
        Dim minutesGPSyncInActions As New ButtonTool("MinutesGPSync")
        Dim minutesCancelMeetingInActions As New ButtonTool("MinutesCancelMeeting")
        Dim minutesAutoFillAgendaInActions As New ButtonTool("MinutesAutoFillAgenda")
        Dim minutesAutoFillInActions As New ButtonTool("MinutesAutoFill")
        Dim minutesImportAgendaInActions As New ButtonTool("MinutesImportAgenda")
        Dim minutesSynchronizeAttachmentsInActions As New ButtonTool("MinutesSynchronizeAttachments")
        Dim minutesSaveDefaultOutlineInActions As New ButtonTool("MinutesSaveDefaultOutline")
        Dim minutesClearDefaultOutlineInActions As New ButtonTool("MinutesClearDefaultOutline")
        Dim mediaViewInActions As New ButtonTool("MediaView")
        Dim mediaDownloadInActions As New ButtonTool("MediaDownload")
        Dim minutesTranscriptionModeInActions As New StateButtonTool("MinutesTranscriptionMode", "")
        Dim mediaLinkInActions As New ButtonTool("MediaLink")
        Dim minutesSaveBackupInActions As New ButtonTool("MinutesSaveBackup")
        Dim minutesOpenBackupInActions As New ButtonTool("MinutesOpenBackup")
        Dim minutesOpenExtraBackupInActions As New ButtonTool("MinutesOpenExtraBackup")
        Dim minutesAutoLockAddedItemsInActions As New StateButtonTool("MinutesAutoLockAddedItems", "")
        Dim resolutionClerkLockAllInActions As New ButtonTool("ResolutionClerkLockAll")
        Dim resolutionClerkUnlockAllInActions As New ButtonTool("ResolutionClerkUnlockAll")
        Dim minutesNumberResolutionsNewInActions As New ButtonTool("MinutesNumberResolutionsNew")
        Dim minutesNumberResolutionsClearInActions As New ButtonTool("MinutesNumberResolutionsClear")
        Dim viewMinutesHistoryInActions As New ButtonTool("ViewMinutesHistory")
        Dim minutesDeleteInActions As New ButtonTool("MinutesDelete")
        Dim minutesEditTemplateSetInActions As New ButtonTool("MinutesEditTemplateSet")
        Dim minutesSettingsInActions As New ButtonTool("MinutesSettings")
        Dim minutesNumberResolutionsNewTool As New ButtonTool("MinutesNumberResolutionsNew")
        Dim minutesNumberResolutionsNewAppearance As New Infragistics.Win.Appearance()
        Dim minutesNumberResolutionsReplaceTool As New ButtonTool("MinutesNumberResolutionsReplace")
        Dim minutesNumberResolutionsReplaceAppearance As New Infragistics.Win.Appearance()
        Dim minutesNumberResolutionsClearTool As New ButtonTool("MinutesNumberResolutionsClear")
        Dim minutesTreeSetResolutionNumTool As New ButtonTool("MinutesTreeSetResolutionNum")
        Dim minutesAddTool As New PopupMenuTool("MinutesAdd")
        Dim minutesAddAppearance As New Infragistics.Win.Appearance()
        Dim minutesTreeNewSectionInAdd As New ButtonTool("MinutesTreeNewSection")
        Dim minutesAddConsentAgendaInAdd As New ButtonTool("MinutesAddConsentAgenda")
        Dim minutesAddResolutionInAdd As New ButtonTool("MinutesAddResolution")
        Dim minutesAddPublicHearingInAdd As New ButtonTool("MinutesAddPublicHearing")
        Dim minutesAddCommunicationInAdd As New ButtonTool("MinutesAddCommunication")
        Dim minutesAddSpeakerInAdd As New ButtonTool("MinutesAddSpeaker")
        Dim minutesAddMinutesInAdd As New ButtonTool("MinutesAddMinutes")
        Dim minutesAddRollCallInAdd As New ButtonTool("MinutesAddRollCall")
        Dim minutesAddStatementInAdd As New PopupMenuTool("MinutesAddStatement")
        Dim minutesAddMotionInAdd As New PopupMenuTool("MinutesAddMotion")
        Dim minutesAddResolutionListTool As New ListTool("MinutesAddResolutionList")
        Dim minutesAddResolutionOtherTool As New ButtonTool("MinutesAddResolutionOther")
        Dim minutesAddMotionTool As New PopupMenuTool("MinutesAddMotion")
        Dim minutesAddMotionBlankInMotion As New ButtonTool("MinutesAddMotionBlank")
        Dim minutesAddStatementTool As New PopupMenuTool("MinutesAddStatement")
        Dim minutesAddStatementBlankInStatement As New ButtonTool("MinutesAddStatementBlank")
        Dim minutesNextItemTool As New ButtonTool("MinutesNextItem")
        Dim minutesNextItemAppearance As New Infragistics.Win.Appearance()
        Dim minutesPreviousItemTool As New ButtonTool("MinutesPreviousItem")
        Dim minutesPreviousItemAppearance As New Infragistics.Win.Appearance()
        Dim minutesAddResolutionTool As New ButtonTool("MinutesAddResolution")
        Dim minutesAddResolutionAppearance As New Infragistics.Win.Appearance()
        Dim minutesAddCommunicationTool As New ButtonTool("MinutesAddCommunication")
        Dim minutesAddCommunicationAppearance As New Infragistics.Win.Appearance()
        Dim minutesAddPublicHearingTool As New ButtonTool("MinutesAddPublicHearing")
        Dim minutesAddPublicHearingAppearance As New Infragistics.Win.Appearance()
        Dim minutesAddMinutesTool As New ButtonTool("MinutesAddMinutes")
        Dim minutesAddMinutesAppearance As New Infragistics.Win.Appearance()
        Dim minutesSaveBackupTool As New ButtonTool("MinutesSaveBackup")
        Dim minutesSaveBackupAppearance As New Infragistics.Win.Appearance()
        Dim minutesOpenBackupTool As New ButtonTool("MinutesOpenBackup")
        Dim minutesOpenBackupAppearance As New Infragistics.Win.Appearance()
        Dim minutesHomeTool As New ButtonTool("MinutesHome")
        Dim minutesHomeAppearance As New Infragistics.Win.Appearance()
        Dim minutesAutoFillAgendaTool As New ButtonTool("MinutesAutoFillAgenda")
        Dim minutesAutoFillAgendaAppearance As New Infragistics.Win.Appearance()
        Dim viewTool As New PopupMenuTool("View")
        Dim minutesViewFullTitleInView As New StateButtonTool("MinutesViewFullTitle", "")
        Dim minutesViewWrapTitleInView As New StateButtonTool("MinutesViewWrapTitle", "")
        Dim minutesRefreshInView As New ButtonTool("MinutesRefresh")
        Dim minutesRefreshTool As New ButtonTool("MinutesRefresh")
        Dim minutesRefreshAppearance As New Infragistics.Win.Appearance()
        Dim minutesAddStatementBlankTool As New ButtonTool("MinutesAddStatementBlank")
        Dim minutesAddMotionBlankTool As New ButtonTool("MinutesAddMotionBlank")
        Dim minutesFillAttendanceTool As New ButtonTool("MinutesFillAttendance")
        Dim minutesCancelMeetingTool As New ButtonTool("MinutesCancelMeeting")
        Dim minutesCancelMeetingAppearance As New Infragistics.Win.Appearance()
        Dim minutesTreeClearResolutionNumTool As New ButtonTool("MinutesTreeClearResolutionNum")
        Dim minutesTreeOpenTool As New ButtonTool("MinutesTreeOpen")
        Dim minutesMeetingsTool As New PopupMenuTool("MinutesMeetings")
        Dim meetingsInMeetings As New ListTool("Meetings")
        Dim meetingsTool As New ListTool("Meetings")
        Dim minutesGeneratePDFTool As New ButtonTool("MinutesGeneratePDF")
        Dim minutesTranscribingTool As New StateButtonTool("MinutesTranscribing", "")
        Dim minutesTranscribingAppearance As New Infragistics.Win.Appearance()
        Dim minutesRollCallTool As New ButtonTool("MinutesRollCall")
        Dim minutesRollCallAppearance As New Infragistics.Win.Appearance()
        Dim minutesSynchronizeAttachmentsTool As New ButtonTool("MinutesSynchronizeAttachments")
        Dim minutesSynchronizeAttachmentsAppearance As New Infragistics.Win.Appearance()
        Dim minutesOpenTool As New PopupMenuTool("MinutesOpen")
        Dim minutesOpenAppearance As New Infragistics.Win.Appearance()
        Dim minutesOpenFullInOpen As New ButtonTool("MinutesOpenFull")
        Dim minutesOpenPublicInOpen As New ButtonTool("MinutesOpenPublic")
        Dim minutesOpenBoardInOpen As New ButtonTool("MinutesOpenBoard")
        Dim minutesOpenStaffInOpen As New ButtonTool("MinutesOpenStaff")
        Dim minutesOpenFullTool As New ButtonTool("MinutesOpenFull")
        Dim minutesOpenFullAppearance As New Infragistics.Win.Appearance()
        Dim minutesOpenPublicTool As New ButtonTool("MinutesOpenPublic")
        Dim minutesTimeModeTool As New StateButtonTool("MinutesTimeMode", "")
        Dim minutesTimeModeAppearance As New Infragistics.Win.Appearance()
        Dim minutesGenerateTool As New ButtonTool("MinutesGenerate")
        Dim minutesGenerateAppearance As New Infragistics.Win.Appearance()
        Dim minutesNewTaskTool As New ButtonTool("MinutesNewTask")
        Dim minutesNewTaskAppearance As New Infragistics.Win.Appearance()
        Dim minutesUnFinalizeTool As New ButtonTool("MinutesUnFinalize")
        Dim minutesUnFinalizeAppearance As New Infragistics.Win.Appearance()
        Dim resolutionTool As New PopupMenuTool("Resolution")
        Dim resolutionOpenInResolution As New ButtonTool("ResolutionOpen")
        Dim chooseColumnsInResolution As New ButtonTool("ChooseColumns")
        Dim resolutionRefreshListInResolution As New ButtonTool("ResolutionRefreshList")
        Dim resolutionRefreshListTool As New ButtonTool("ResolutionRefreshList")
        Dim resolutionRefreshListAppearance As New Infragistics.Win.Appearance()
        Dim resolutionOpenTool As New ButtonTool("ResolutionOpen")
        Dim mediaViewTool As New ButtonTool("MediaView")
        Dim mediaViewAppearance As New Infragistics.Win.Appearance()
        Dim mediaGoToTool As New ButtonTool("MediaGoTo")
        Dim mediaGoToAppearance As New Infragistics.Win.Appearance()
        Dim mediaDownloadTool As New ButtonTool("MediaDownload")
        Dim mediaLinkTool As New ButtonTool("MediaLink")
        Dim mediaLinkAppearance As New Infragistics.Win.Appearance()
        Dim minAcceptTool As New PopupMenuTool("MinAccept")
        Dim minAcceptOpenInMinAccept As New ButtonTool("MinAcceptOpen")
        Dim minAcceptViewFullInMinAccept As New ButtonTool("MinAcceptViewFull")
        Dim minAcceptRefreshListInMinAccept As New ButtonTool("MinAcceptRefreshList")
        Dim minAcceptViewFullTool As New ButtonTool("MinAcceptViewFull")
        Dim minAcceptOpenTool As New ButtonTool("MinAcceptOpen")
        Dim minAcceptRefreshListTool As New ButtonTool("MinAcceptRefreshList")
        Dim minAcceptRefreshListAppearance As New Infragistics.Win.Appearance()
        Dim minutesTreeDoNotNumberTool As New StateButtonTool("MinutesTreeDoNotNumber", "")
        Dim minutesTreeOutlineFormatTool As New PopupMenuTool("MinutesTreeOutlineFormat")
        Dim outlineFormatListInOutlineFormat As New ListTool("OutlineFormatList")
        Dim outlineFormatListTool As New ListTool("OutlineFormatList")
        Dim mediaEncoderToolTool As New StateButtonTool("MediaEncoderTool", "")
        Dim mediaEncoderToolAppearance As New Infragistics.Win.Appearance()
        Dim mediaEncoderStartTool As New ButtonTool("MediaEncoderStart")
        Dim mediaEncoderStartAppearance As New Infragistics.Win.Appearance()
        Dim mediaEncoderStopTool As New ButtonTool("MediaEncoderStop")
        Dim mediaEncoderStopAppearance As New Infragistics.Win.Appearance()
        Dim mediaEncoderStatusTool As New LabelTool("MediaEncoderStatus")
        Dim mediaEncoderStatusAppearance As New Infragistics.Win.Appearance()
        Dim minutesSaveDefaultOutlineTool As New ButtonTool("MinutesSaveDefaultOutline")
        Dim minutesSaveDefaultOutlineAppearance As New Infragistics.Win.Appearance()
        Dim minutesClearDefaultOutlineTool As New ButtonTool("MinutesClearDefaultOutline")
        Dim minutesPublishTool As New ButtonTool("MinutesPublish")
        Dim minutesPublishAppearance As New Infragistics.Win.Appearance()
        Dim minutesImportAgendaTool As New ButtonTool("MinutesImportAgenda")
        Dim minutesEditTemplateSetTool As New ButtonTool("MinutesEditTemplateSet")
        Dim minutesEditTemplateSetAppearance As New Infragistics.Win.Appearance()
        Dim minutesTreeConsentAgendaTool As New StateButtonTool("MinutesTreeConsentAgenda", "")
        Dim minutesAddConsentAgendaTool As New ButtonTool("MinutesAddConsentAgenda")
        Dim minutesAddConsentAgendaAppearance As New Infragistics.Win.Appearance()
        Dim minutesTreeAllPresentTool As New ButtonTool("MinutesTreeAllPresent")
        Dim minutesTreeAllPresentAppearance As New Infragistics.Win.Appearance()
        Dim timeDimensionsTool As New PopupMenuTool("TimeDimensions")
        Dim timeDimSynchAllBlankInTimeDim As New ButtonTool("TimeDimSynchAllBlank")
        Dim timeDimSynchFromHereInTimeDim As New ButtonTool("TimeDimSynchFromHere")
        Dim timeDimAddSingleInTimeDim As New ButtonTool("TimeDimAddSingle")
        Dim timeDimSubSingleInTimeDim As New ButtonTool("TimeDimSubSingle")
        Dim timeDimAddAllInTimeDim As New ButtonTool("TimeDimAddAll")
        Dim timeDimSubAllInTimeDim As New ButtonTool("TimeDimSubAll")
        Dim timeDimShowDatesInTimeDim As New StateButtonTool("TimeDimShowDates", "")
        Dim timeDimClearAllMediaPointsInTimeDim As New ButtonTool("TimeDimClearAllMediaPoints")
        Dim timeDimShowDatesTool As New StateButtonTool("TimeDimShowDates", "")
        Dim timeDimSynchAllBlankTool As New ButtonTool("TimeDimSynchAllBlank")
        Dim timeDimSynchAllBlankAppearance As New Infragistics.Win.Appearance()
        Dim timeDimSynchFromHereTool As New ButtonTool("TimeDimSynchFromHere")
        Dim timeDimSynchFromHereAppearance As New Infragistics.Win.Appearance()
        Dim timeDimClearAllMediaPointsTool As New ButtonTool("TimeDimClearAllMediaPoints")
        Dim minutesEBStart2Tool As New StateButtonTool("MinutesEBStart2", "")
        Dim minutesEBStart2Appearance As New Infragistics.Win.Appearance()
        Dim flagClearTool As New ButtonTool("FlagClear")
        Dim flagRedTool As New StateButtonTool("FlagRed", "FlagStatus")
        Dim flagRedAppearance As New Infragistics.Win.Appearance()
        Dim flagTool As New PopupMenuTool("Flag")
        Dim flagAppearance As New Infragistics.Win.Appearance()
        Dim flagRedInFlag As New StateButtonTool("FlagRed", "FlagStatus")
        Dim flagBlueInFlag As New StateButtonTool("FlagBlue", "FlagStatus")
        Dim flagGreenInFlag As New StateButtonTool("FlagGreen", "FlagStatus")
        Dim flagWhiteInFlag As New StateButtonTool("FlagWhite", "FlagStatus")
        Dim flagYellowInFlag As New StateButtonTool("FlagYellow", "FlagStatus")
        Dim flagCompleteInFlag As New StateButtonTool("FlagComplete", "FlagStatus")
        Dim flagClearInFlag As New ButtonTool("FlagClear")
        Dim flagGreenTool As New StateButtonTool("FlagGreen", "FlagStatus")
        Dim flagGreenAppearance As New Infragistics.Win.Appearance()
        Dim flagWhiteTool As New StateButtonTool("FlagWhite", "FlagStatus")
        Dim flagWhiteAppearance As New Infragistics.Win.Appearance()
        Dim flagYellowTool As New StateButtonTool("FlagYellow", "FlagStatus")
        Dim flagYellowAppearance As New Infragistics.Win.Appearance()
        Dim flagBlueTool As New StateButtonTool("FlagBlue", "FlagStatus")
        Dim flagBlueAppearance As New Infragistics.Win.Appearance()
        Dim flagCompleteTool As New StateButtonTool("FlagComplete", "FlagStatus")
        Dim flagCompleteAppearance As New Infragistics.Win.Appearance()
        Dim minutesEBStartTool As New PopupMenuTool("MinutesEBStart")
        Dim minutesEBStartAppearance As New Infragistics.Win.Appearance()
        Dim ebSetTimeInEBStart As New ListTool("EBSetTime")
        Dim ebCustomTimeInEBStart As New PopupMenuTool("EBCustomTime")
        Dim ebTimerAutostopInEBStart As New StateButtonTool("EBTimerAutostop", "")
        Dim ebVoteRealTimeInEBStart As New StateButtonTool("EBVoteRealTime", "")
        Dim ebLimitStartVoteInEBStart As New StateButtonTool("EBLimitStartVote", "")
        Dim ebRefreshUserCredentialsInEBStart As New ButtonTool("EBRefreshUserCredentials")
        Dim ebMicListTool As New ListTool("EBMicList")
        Dim ebMicsAllOffTool As New ButtonTool("EBMicsAllOff")
        Dim ebReconnectTool As New ButtonTool("EBReconnect")
        Dim minutesTreeContinuousNumberingTool As New StateButtonTool("MinutesTreeContinuousNumbering", "")
        Dim minutesTranscriptionModeTool As New StateButtonTool("MinutesTranscriptionMode", "")
        Dim minutesTranscriptionModeAppearance As New Infragistics.Win.Appearance()
        Dim chooseColumnsTool As New ButtonTool("ChooseColumns")
        Dim chooseColumnsAppearance As New Infragistics.Win.Appearance()
        Dim minutesTreeDuplicateTool As New ButtonTool("MinutesTreeDuplicate")
        Dim minutesTreeDuplicateAppearance As New Infragistics.Win.Appearance()
        Dim minutesViewFullTitleTool As New StateButtonTool("MinutesViewFullTitle", "")
        Dim minutesAddRollCallTool As New ButtonTool("MinutesAddRollCall")
        Dim minutesAddRollCallAppearance As New Infragistics.Win.Appearance()
        Dim minutesOpenBoardTool As New ButtonTool("MinutesOpenBoard")
        Dim minutesOpenStaffTool As New ButtonTool("MinutesOpenStaff")
        Dim tagTool As New PopupMenuTool("Tag")
        Dim tagAppearance As New Infragistics.Win.Appearance()
        Dim tagClearInTag As New ButtonTool("TagClear")
        Dim tagListInTag As New ListTool("TagList")
        Dim tagListTool As New ListTool("TagList")
        Dim tagClearTool As New ButtonTool("TagClear")
        Dim ebTimerAutostopTool As New StateButtonTool("EBTimerAutostop", "")
        Dim ebVoteRealTimeTool As New StateButtonTool("EBVoteRealTime", "")
        Dim ebSetTimeTool As New ListTool("EBSetTime")
        Dim oneMinuteItem As New ListToolItem()
        Dim threeMinutesItem As New ListToolItem()
        Dim fiveMinutesItem As New ListToolItem()
        Dim eightMinutesItem As New ListToolItem()
        Dim tenMinutesItem As New ListToolItem()
        Dim ebSetasCurrentItemTool As New ButtonTool("EBSetasCurrentItem")
        Dim ebSetasCurrentItemAppearance As New Infragistics.Win.Appearance()
        Dim minutesViewWrapTitleTool As New StateButtonTool("MinutesViewWrapTitle", "")
        Dim timeDimAddAllTool As New ButtonTool("TimeDimAddAll")
        Dim timeDimSubAllTool As New ButtonTool("TimeDimSubAll")
        Dim minutesTreeMoveTool As New ButtonTool("MinutesTreeMove")
        Dim minutesAddSpeakerTool As New ButtonTool("MinutesAddSpeaker")
        Dim minutesAddSpeakerAppearance As New Infragistics.Win.Appearance()
        Dim publicSpeakersRefreshListTool As New ButtonTool("PublicSpeakersRefreshList")
        Dim publicSpeakersRefreshListAppearance As New Infragistics.Win.Appearance()
        Dim publicSpeakersDeleteTool As New ButtonTool("PublicSpeakersDelete")
        Dim publicSpeakersDeleteAppearance As New Infragistics.Win.Appearance()
        Dim publicSpeakersTool As New PopupMenuTool("PublicSpeakers")
        Dim speakerSignupAutoFillAllInSpeakers As New ButtonTool("SpeakerSignupAutoFillAll")
        Dim speakerSignupAutoFillSpeakerInSpeakers As New ButtonTool("SpeakerSignupAutoFillSpeaker")
        Dim speakerSignupDeleteSpeakerInSpeakers As New ButtonTool("SpeakerSignupDeleteSpeaker")
        Dim speakerSignupEditInSpeakers As New ButtonTool("SpeakerSignupEdit")
        Dim speakerSignupAddInSpeakers As New ButtonTool("SpeakerSignupAdd")
        Dim speakerSignupAddItemInSpeakers As New ButtonTool("SpeakerSignupAddItem")
        Dim speakerSignupAddToQueueInSpeakers As New ButtonTool("SpeakerSignupAddToQueue")
        Dim speakerSignupRefreshInSpeakers As New ButtonTool("SpeakerSignupRefresh")
        Dim ebLimitStartVoteTool As New StateButtonTool("EBLimitStartVote", "")
        Dim minutesOpenExtraBackupTool As New ButtonTool("MinutesOpenExtraBackup")
        Dim minutesOpenExtraBackupAppearance As New Infragistics.Win.Appearance()
        Dim minutesGenerate2Tool As New PopupMenuTool("MinutesGenerate2")
        Dim minutesGenerate2Appearance As New Infragistics.Win.Appearance()
        Dim listReportsInGenerate2 As New ListTool("ListReports")
        Dim listReportsTool As New ListTool("ListReports")
        Dim ebRefreshUserCredentialsTool As New ButtonTool("EBRefreshUserCredentials")
        Dim ebRefreshUserCredentialsAppearance As New Infragistics.Win.Appearance()
        Dim workItemAddNewTool As New ButtonTool("WorkItemAddNew")
        Dim workItemAddNewAppearance As New Infragistics.Win.Appearance()
        Dim workItemEditTool As New ListTool("WorkItemEdit")
        Dim routingEditTool As New PopupMenuTool("RoutingEdit")
        Dim workItemEditInRouting As New ListTool("WorkItemEdit")
        Dim workItemAddNewInRouting As New ButtonTool("WorkItemAddNew")
        Dim resolutionClerkLockAllTool As New ButtonTool("ResolutionClerkLockAll")
        Dim resolutionClerkLockAllAppearance As New Infragistics.Win.Appearance()
        Dim resolutionClerkUnlockAllTool As New ButtonTool("ResolutionClerkUnlockAll")
        Dim resolutionClerkUnlockAllAppearance As New Infragistics.Win.Appearance()
        Dim resolutionClerkLockToggleTool As New ButtonTool("ResolutionClerkLockToggle")
        Dim minutesAutoLockAddedItemsTool As New StateButtonTool("MinutesAutoLockAddedItems", "")
        Dim minutesAutoLockAddedItemsAppearance As New Infragistics.Win.Appearance()
        Dim minutesViewChangesTool As New StateButtonTool("MinutesViewChanges", "")
        Dim minutesViewChangesAppearance As New Infragistics.Win.Appearance()
        Dim changesOpenItemTool As New ButtonTool("ChangesOpenItem")
        Dim changesExportToExcelTool As New ButtonTool("ChangesExportToExcel")
        Dim changesExportToExcelAppearance As New Infragistics.Win.Appearance()
        Dim changeIndicatorTool As New PopupMenuTool("ChangeIndicator")
        Dim changesOpenItemInChangeIndicator As New ButtonTool("ChangesOpenItem")
        Dim changesExportToExcelInChangeIndicator As New ButtonTool("ChangesExportToExcel")
        Dim changeIndicatorRefreshInChangeIndicator As New ButtonTool("ChangeIndicatorRefresh")
        Dim changeIndicatorRefreshTool As New ButtonTool("ChangeIndicatorRefresh")
        Dim changeIndicatorRefreshAppearance As New Infragistics.Win.Appearance()
        Dim communicationsMenuTool As New PopupMenuTool("CommunicationsMenu")
        Dim communicationOpenInCommunications As New ButtonTool("CommunicationOpen")
        Dim communicationsRefreshListInCommunications As New ButtonTool("CommunicationsRefreshList")
        Dim publicHearingsMenuTool As New PopupMenuTool("PublicHearingsMenu")
        Dim publicHearingOpenInPublicHearings As New ButtonTool("PublicHearingOpen")
        Dim publicHearingsRefreshListInPublicHearings As New ButtonTool("PublicHearingsRefreshList")
        Dim communicationsRefreshListTool As New ButtonTool("CommunicationsRefreshList")
        Dim communicationsRefreshListAppearance As New Infragistics.Win.Appearance()
        Dim communicationOpenTool As New ButtonTool("CommunicationOpen")
        Dim publicHearingOpenTool As New ButtonTool("PublicHearingOpen")
        Dim publicHearingsRefreshListTool As New ButtonTool("PublicHearingsRefreshList")
        Dim publicHearingsRefreshListAppearance As New Infragistics.Win.Appearance()
        Dim ebSetTimeCustomTool As New TextBoxTool("EBSetTimeCustom")
        Dim ebSetTimeCustomAppearance As New Infragistics.Win.Appearance()
        Dim ebCustomTimeTool As New PopupMenuTool("EBCustomTime")
        Dim ebSetTimeCustomInCustomTime As New TextBoxTool("EBSetTimeCustom")
        Dim viewMinutesHistoryTool As New ButtonTool("ViewMinutesHistory")
        Dim timeDimAddSingleTool As New ButtonTool("TimeDimAddSingle")
        Dim timeDimSubSingleTool As New ButtonTool("TimeDimSubSingle")
        Dim speakerSignupMenuTool As New PopupMenuTool("SpeakerSignupMenu")
        Dim speakerSignupDefaultInSignupMenu As New StateButtonTool("SpeakerSignupDefault", "")
        Dim speakerPolicyByItemInSignupMenu As New StateButtonTool("SpeakerPolicyByItem", "")
        Dim speakerPolicyBySectionInSignupMenu As New StateButtonTool("SpeakerPolicyBySection", "")
        Dim speakerPolicyDenyInSignupMenu As New StateButtonTool("SpeakerPolicyDeny", "")
        Dim speakerSignupDefaultTool As New StateButtonTool("SpeakerSignupDefault", "")
        Dim speakerPolicyByItemTool As New StateButtonTool("SpeakerPolicyByItem", "")
        Dim speakerPolicyBySectionTool As New StateButtonTool("SpeakerPolicyBySection", "")
        Dim speakerPolicyDenyTool As New StateButtonTool("SpeakerPolicyDeny", "")
        Dim speakerSignupAutoFillAllTool As New ButtonTool("SpeakerSignupAutoFillAll")
        Dim speakerSignupAutoFillSpeakerTool As New ButtonTool("SpeakerSignupAutoFillSpeaker")
        Dim speakerSignupDeleteSpeakerTool As New ButtonTool("SpeakerSignupDeleteSpeaker")
        Dim speakerSignupEditTool As New ButtonTool("SpeakerSignupEdit")
        Dim speakerSignupRefreshTool As New ButtonTool("SpeakerSignupRefresh")
        Dim speakerSignupAddTool As New ButtonTool("SpeakerSignupAdd")
        Dim speakerSignupAddItemTool As New ButtonTool("SpeakerSignupAddItem")
        Dim speakerSignupAddToQueueTool As New ButtonTool("SpeakerSignupAddToQueue")
        Dim minutesTreeLinkAttachmentTool As New ButtonTool("MinutesTreeLinkAttachment")
        Dim minutesTreeLinkAttachmentCheckTool As New ButtonTool("MinutesTreeLinkAttachmentCheck")
        Dim minutesTreeLinkAttachmentCheckAppearance As New Infragistics.Win.Appearance()
        Dim minutesTreeMarkRemainingAbsentTool As New ButtonTool("MinutesTreeMarkRemainingAbsent")
        Dim minutesTreeMarkRemainingAbsentAppearance As New Infragistics.Win.Appearance()
        Dim minutesGPSyncTool As New ButtonTool("MinutesGPSync")
        Dim minutesGPSyncLargeAppearance As New Infragistics.Win.Appearance()
        Dim minutesGPSyncSmallAppearance As New Infragistics.Win.Appearance()

        pgeDetailsShared.Controls.Add(pnlDetailsHeading)
        pgeDetailsShared.Location = New System.Drawing.Point(-10000, -10000)
        pgeDetailsShared.Name = "pgeDetailsShared"
        pgeDetailsShared.Size = New System.Drawing.Size(872, 620)

        treeMain.AllowDrop = True
        appearanceSection.FontData.BoldAsString = "True"
        appearanceConsent.FontData.BoldAsString = "True"
        appearanceConsent.ForeColor = System.Drawing.Color.RoyalBlue
        treeMain.Appearances.Add(appearanceSection)
        treeMain.Appearances.Add(appearanceConsent)
        tbForm.SetContextMenuUltra(treeMain, "MinutesTree")
        treeMain.Dock = System.Windows.Forms.DockStyle.Fill
        treeMain.HideSelection = False
        treeMain.ImageList = imlTree
        treeMain.Location = New System.Drawing.Point(0, 0)
        treeMain.Name = "treeMain"
        treeOverride.AllowDelete = Infragistics.Win.DefaultableBoolean.True
        treeOverride.SelectionType = Infragistics.Win.UltraWinTree.SelectType.Extended
        treeMain.Override = treeOverride
        treeMain.Size = New System.Drawing.Size(150, 600)
        treeMain.TabIndex = 0

        imlTree.ImageStream = CType(resources.GetObject("imlTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        imlTree.TransparentColor = System.Drawing.Color.Transparent
        imlTree.Images.SetKeyName(0, "")
        imlTree.Images.SetKeyName(1, "")
        imlTree.Images.SetKeyName(2, "")
        imlTree.Images.SetKeyName(3, "")
        imlTree.Images.SetKeyName(4, "")
        imlTree.Images.SetKeyName(5, "bookmark.png")
        imlTree.Images.SetKeyName(6, "")
        imlTree.Images.SetKeyName(7, "")
        imlTree.Images.SetKeyName(8, "")
        imlTree.Images.SetKeyName(9, "")
        imlTree.Images.SetKeyName(10, "")
        imlTree.Images.SetKeyName(11, "")
        imlTree.Images.SetKeyName(12, "user3.png")
        imlTree.Images.SetKeyName(13, "user_thumbsdown.png")
        imlTree.Images.SetKeyName(14, "user_thumbsup.png")
        imlTree.Images.SetKeyName(15, "document_attachment_red.png")
        imlTree.Images.SetKeyName(16, "link.png")

        tbForm.DesignerFlags = 0
        tbForm.DockWithinContainer = Me
        tbForm.DockWithinContainerBaseType = GetType(GarnoDor.Controls.Form)
        optionSetMinutesStatus.AllowAllUp = False
        tbForm.OptionSets.Add(optionSetFlagStatus)
        tbForm.OptionSets.Add(optionSetMinutesStatus)
        tbForm.ShowFullMenusDelay = 500
        tbForm.ShowShortcutsInToolTips = True
        tbForm.Style = ToolbarStyle.Office2003
        toolbarMinutesMenu.DockedColumn = 0
        toolbarMinutesMenu.DockedRow = 0
        toolbarMinutesMenu.IsMainMenuBar = True
        toolbarMinutesMenu.NonInheritedTools.AddRange(New ToolBase() {fileInMenu, minutesTreeInMenu, minutesMeetingsInMenu, viewInMenu})
        toolbarMinutesMenu.Text = "Minutes Menu"
        toolbarMinutesTools.DockedColumn = 1
        toolbarMinutesTools.DockedRow = 1
        toolbarMinutesTools.FloatingLocation = New System.Drawing.Point(480, 191)
        toolbarMinutesTools.FloatingSize = New System.Drawing.Size(244, 68)
        minutesHomeInTools.InstanceProps.IsFirstInGroup = True
        minutesTranscribingInTools.InstanceProps.IsFirstInGroup = True
        minutesViewChangesInTools.InstanceProps.IsFirstInGroup = True
        minutesGenerateInTools.InstanceProps.IsFirstInGroup = True
        minutesGenerate2InTools.InstanceProps.DisplayStyle = ToolDisplayStyle.ImageAndText
        toolbarMinutesTools.NonInheritedTools.AddRange(New ToolBase() {minutesSaveCloseInTools, minutesHomeInTools, minutesRollCallInTools, minutesTranscribingInTools, minutesTimeModeInTools, mediaEncoderToolInTools, minutesEBStartInTools, minutesViewChangesInTools, minutesActionsInTools, minutesAddInTools, minutesGenerateInTools, minutesGenerate2InTools, minutesOpenInTools})
        toolbarMinutesTools.Text = "Minutes Tools"
        toolbarStandard.DockedColumn = 0
        toolbarStandard.DockedRow = 1
        filePrintInStandard.InstanceProps.IsFirstInGroup = True
        toolbarStandard.NonInheritedTools.AddRange(New ToolBase() {fileSaveInStandard, filePrintInStandard, filePrintPreviewInStandard})
        toolbarStandard.Text = "Standard"
        toolbarMediaEncoder.DockedColumn = 0
        toolbarMediaEncoder.DockedPosition = DockedPosition.Bottom
        toolbarMediaEncoder.DockedRow = 0
        toolbarMediaEncoder.NonInheritedTools.AddRange(New ToolBase() {mediaEncoderStartInEncoder, mediaEncoderStopInEncoder, mediaEncoderStatusInEncoder})
        toolbarMediaEncoder.Text = "Media Encoder"
        toolbarMediaEncoder.Visible = False
        tbForm.Toolbars.AddRange(New UltraToolbar() {toolbarMinutesMenu, toolbarMinutesTools, toolbarStandard, toolbarMediaEncoder})

        minutesStatusAppearance.Image = resources.GetObject("Appearance11.Image")
        minutesStatusTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesStatusAppearance
        minutesStatusTool.SharedPropsInternal.Caption = "Draft"
        minutesStatusTool.SharedPropsInternal.Category = "Minutes Status"
        minutesStatusTool.SharedPropsInternal.CustomizerCaption = "Minutes Status"
        minutesStatusTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesStatusTool.SharedPropsInternal.ToolTipText = "Change Minutes Status"
        minutesStatusTool.Tools.AddRange(New ToolBase() {minutesStatusDraftInStatus})
        minutesStatusDraftTool.OptionSetKey = "MinutesStatus"
        minutesStatusDraftAppearance.Image = resources.GetObject("Appearance178.Image")
        minutesStatusDraftTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesStatusDraftAppearance
        minutesStatusDraftTool.SharedPropsInternal.Caption = "Draft"
        minutesStatusDraftTool.SharedPropsInternal.Category = "Minutes Status"
        fileTool.SharedPropsInternal.Caption = "File"
        fileSaveInFile.InstanceProps.IsFirstInGroup = True
        filePrintPreviewInFile.InstanceProps.IsFirstInGroup = True
        fileTool.Tools.AddRange(New ToolBase() {fileSaveInFile, filePrintPreviewInFile, filePrintInFile})
        fileSaveAppearance.Image = resources.GetObject("Appearance179.Image")
        fileSaveTool.SharedPropsInternal.AppearancesSmall.Appearance = fileSaveAppearance
        fileSaveTool.SharedPropsInternal.Caption = "Save"
        fileSaveTool.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        minutesSaveCloseAppearance.Image = resources.GetObject("Appearance176.Image")
        minutesSaveCloseTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesSaveCloseAppearance
        minutesSaveCloseTool.SharedPropsInternal.Caption = "Save && Close"
        minutesSaveCloseTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        filePrintPreviewAppearance.Image = resources.GetObject("Appearance177.Image")
        filePrintPreviewTool.SharedPropsInternal.AppearancesSmall.Appearance = filePrintPreviewAppearance
        filePrintPreviewTool.SharedPropsInternal.Caption = "Print Preview"
        filePrintPreviewTool.SharedPropsInternal.Enabled = False
        filePrintAppearance.Image = resources.GetObject("Appearance16.Image")
        filePrintTool.SharedPropsInternal.AppearancesSmall.Appearance = filePrintAppearance
        filePrintTool.SharedPropsInternal.Caption = "Print"
        filePrintTool.SharedPropsInternal.Enabled = False
        filePrintTool.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        minutesFinalizeAppearance.Image = resources.GetObject("Appearance17.Image")
        minutesFinalizeTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesFinalizeAppearance
        minutesFinalizeTool.SharedPropsInternal.Caption = "Finalize Minutes"
        minutesFinalizeTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesDeleteAppearance.Image = resources.GetObject("Appearance18.Image")
        minutesDeleteTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesDeleteAppearance
        minutesDeleteTool.SharedPropsInternal.Caption = "Delete Minutes"
        minutesDeleteTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesStatusFinalTool.OptionSetKey = "MinutesStatus"
        minutesStatusFinalAppearance.Image = resources.GetObject("Appearance180.Image")
        minutesStatusFinalTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesStatusFinalAppearance
        minutesStatusFinalTool.SharedPropsInternal.Caption = "Final"
        minutesStatusFinalTool.SharedPropsInternal.Category = "Minutes Status"
        minutesSettingsAppearance.Image = resources.GetObject("Appearance181.Image")
        minutesSettingsTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesSettingsAppearance
        minutesSettingsTool.SharedPropsInternal.Caption = "Settings..."
        minutesSettingsTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesGenerateWordTool.SharedPropsInternal.Caption = "MS Word Version"
        minutesGenerateWordTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesGenerateWordTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesAutoFillTool.SharedPropsInternal.Caption = "Auto Fill"
        minutesAutoFillTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesAutoFillTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesTreeTool.SharedPropsInternal.Caption = "Minutes Tree"
        minutesTreeTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeTool.SharedPropsInternal.Visible = False
        minutesNewTaskInTree.InstanceProps.IsFirstInGroup = True
        flagInTree.InstanceProps.IsFirstInGroup = True
        minutesTreeDoNotNumberInTree.InstanceProps.IsFirstInGroup = True
        minutesTreeDoNotNumberInTree.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayCheckmark
        minutesTreeContinuousNumberingInTree.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayCheckmark
        minutesTreeConsentAgendaInTree.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayCheckmark
        speakerSignupMenuInTree.InstanceProps.IsFirstInGroup = True
        minutesTreeTool.Tools.AddRange(New ToolBase() {minutesTreeNewSectionInTree, minutesTreeOpenInTree, minutesTreeLinkAttachmentInTree, minutesTreeLinkAttachmentCheckInTree, minutesTreeRenameInTree, minutesTreeDeleteInTree, minutesTreeDuplicateInTree, minutesNewTaskInTree, minutesTreeAllPresentInTree, minutesTreeMarkRemainingAbsentInTree, mediaGoToInTree, flagInTree, flagCompleteInTree, flagClearInTree, tagInTree, ebSetasCurrentItemInTree, minutesTreeDoNotNumberInTree, minutesTreeContinuousNumberingInTree, minutesTreeOutlineFormatInTree, resolutionClerkLockToggleInTree, minutesTreeSetResolutionNumInTree, minutesTreeClearResolutionNumInTree, minutesTreeConsentAgendaInTree, minutesFillAttendanceInTree, speakerSignupMenuInTree})
        minutesTreeNewSectionAppearance.Image = resources.GetObject("Appearance21.Image")
        minutesTreeNewSectionTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesTreeNewSectionAppearance
        minutesTreeNewSectionTool.SharedPropsInternal.Caption = "New Section"
        minutesTreeNewSectionTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeRenameTool.SharedPropsInternal.Caption = "Rename"
        minutesTreeRenameTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeDeleteTool.SharedPropsInternal.Caption = "Delete"
        minutesTreeDeleteTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesActionsAppearance.Image = resources.GetObject("Appearance22.Image")
        minutesActionsTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesActionsAppearance
        minutesActionsTool.SharedPropsInternal.Caption = "Actions"
        minutesActionsTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesActionsTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesFinalizeInActions.InstanceProps.IsFirstInGroup = True
        minutesAutoFillAgendaInActions.InstanceProps.IsFirstInGroup = True
        minutesSaveDefaultOutlineInActions.InstanceProps.IsFirstInGroup = True
        mediaViewInActions.InstanceProps.IsFirstInGroup = True
        minutesSaveBackupInActions.InstanceProps.IsFirstInGroup = True
        minutesAutoLockAddedItemsInActions.InstanceProps.IsFirstInGroup = True
        minutesNumberResolutionsNewInActions.InstanceProps.IsFirstInGroup = True
        viewMinutesHistoryInActions.InstanceProps.IsFirstInGroup = True
        minutesEditTemplateSetInActions.InstanceProps.IsFirstInGroup = True
        minutesActionsTool.Tools.AddRange(New ToolBase() {minutesFinalizeInActions, minutesUnFinalizeInActions, minutesPublishInActions, minutesGPSyncInActions, minutesCancelMeetingInActions, minutesAutoFillAgendaInActions, minutesAutoFillInActions, minutesImportAgendaInActions, minutesSynchronizeAttachmentsInActions, minutesSaveDefaultOutlineInActions, minutesClearDefaultOutlineInActions, mediaViewInActions, mediaDownloadInActions, minutesTranscriptionModeInActions, mediaLinkInActions, minutesSaveBackupInActions, minutesOpenBackupInActions, minutesOpenExtraBackupInActions, minutesAutoLockAddedItemsInActions, resolutionClerkLockAllInActions, resolutionClerkUnlockAllInActions, minutesNumberResolutionsNewInActions, minutesNumberResolutionsClearInActions, viewMinutesHistoryInActions, minutesDeleteInActions, minutesEditTemplateSetInActions, minutesSettingsInActions})
        minutesNumberResolutionsNewAppearance.Image = resources.GetObject("Appearance23.Image")
        minutesNumberResolutionsNewTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesNumberResolutionsNewAppearance
        minutesNumberResolutionsNewTool.SharedPropsInternal.Caption = "Number Documents"
        minutesNumberResolutionsNewTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesNumberResolutionsReplaceAppearance.Image = resources.GetObject("Appearance24.Image")
        minutesNumberResolutionsReplaceTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesNumberResolutionsReplaceAppearance
        minutesNumberResolutionsReplaceTool.SharedPropsInternal.Caption = "Replace Resolution Numbers"
        minutesNumberResolutionsReplaceTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesNumberResolutionsClearTool.SharedPropsInternal.Caption = "Clear Numbers"
        minutesNumberResolutionsClearTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesTreeSetResolutionNumTool.SharedPropsInternal.Caption = "Set Document #"
        minutesTreeSetResolutionNumTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeSetResolutionNumTool.SharedPropsInternal.Visible = False
        minutesAddAppearance.Image = resources.GetObject("Appearance25.Image")
        minutesAddTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAddAppearance
        minutesAddTool.SharedPropsInternal.Caption = "Add"
        minutesAddTool.SharedPropsInternal.Category = "Minutes Add"
        minutesAddTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesAddResolutionInAdd.InstanceProps.IsFirstInGroup = True
        minutesAddStatementInAdd.InstanceProps.IsFirstInGroup = True
        minutesAddTool.Tools.AddRange(New ToolBase() {minutesTreeNewSectionInAdd, minutesAddConsentAgendaInAdd, minutesAddResolutionInAdd, minutesAddPublicHearingInAdd, minutesAddCommunicationInAdd, minutesAddSpeakerInAdd, minutesAddMinutesInAdd, minutesAddRollCallInAdd, minutesAddStatementInAdd, minutesAddMotionInAdd})
        minutesAddResolutionListTool.SharedPropsInternal.Caption = "Resolutions"
        minutesAddResolutionListTool.SharedPropsInternal.Category = "Minutes Add"
        minutesAddResolutionOtherTool.SharedPropsInternal.Caption = "Other..."
        minutesAddResolutionOtherTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesAddMotionTool.SharedPropsInternal.Caption = "Motion"
        minutesAddMotionTool.SharedPropsInternal.Category = "Minutes Add"
        minutesAddMotionTool.Tools.AddRange(New ToolBase() {minutesAddMotionBlankInMotion})
        minutesAddStatementTool.SharedPropsInternal.Caption = "Statement"
        minutesAddStatementTool.SharedPropsInternal.Category = "Minutes Add"
        minutesAddStatementTool.Tools.AddRange(New ToolBase() {minutesAddStatementBlankInStatement})
        minutesNextItemAppearance.Image = resources.GetObject("Appearance26.Image")
        minutesNextItemTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesNextItemAppearance
        minutesNextItemTool.SharedPropsInternal.Caption = "Next Item"
        minutesNextItemTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesPreviousItemAppearance.Image = resources.GetObject("Appearance27.Image")
        minutesPreviousItemTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesPreviousItemAppearance
        minutesPreviousItemTool.SharedPropsInternal.Caption = "Previous Item"
        minutesPreviousItemTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesAddResolutionAppearance.Image = resources.GetObject("Appearance28.Image")
        minutesAddResolutionTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAddResolutionAppearance
        minutesAddResolutionTool.SharedPropsInternal.Caption = "Legislative Files"
        minutesAddResolutionTool.SharedPropsInternal.Category = "Minutes Add"
        minutesAddCommunicationAppearance.Image = resources.GetObject("Appearance29.Image")
        minutesAddCommunicationTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAddCommunicationAppearance
        minutesAddCommunicationTool.SharedPropsInternal.Caption = "Communication"
        minutesAddCommunicationTool.SharedPropsInternal.Category = "Minutes Add"
        minutesAddPublicHearingAppearance.Image = resources.GetObject("Appearance30.Image")
        minutesAddPublicHearingTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAddPublicHearingAppearance
        minutesAddPublicHearingTool.SharedPropsInternal.Caption = "Public Hearings"
        minutesAddPublicHearingTool.SharedPropsInternal.Category = "Minutes Add"
        minutesAddMinutesAppearance.Image = resources.GetObject("Appearance31.Image")
        minutesAddMinutesTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAddMinutesAppearance
        minutesAddMinutesTool.SharedPropsInternal.Caption = "Minutes to Accept"
        minutesAddMinutesTool.SharedPropsInternal.Category = "Minutes Add"
        minutesSaveBackupAppearance.Image = resources.GetObject("Appearance32.Image")
        minutesSaveBackupTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesSaveBackupAppearance
        minutesSaveBackupTool.SharedPropsInternal.Caption = "Save Backup"
        minutesSaveBackupTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesOpenBackupAppearance.Image = resources.GetObject("Appearance33.Image")
        minutesOpenBackupTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesOpenBackupAppearance
        minutesOpenBackupTool.SharedPropsInternal.Caption = "Open Backup"
        minutesOpenBackupTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesHomeAppearance.Image = resources.GetObject("Appearance34.Image")
        minutesHomeTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesHomeAppearance
        minutesHomeTool.SharedPropsInternal.Caption = "View Minutes Info"
        minutesHomeTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesAutoFillAgendaAppearance.Image = resources.GetObject("Appearance35.Image")
        minutesAutoFillAgendaTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAutoFillAgendaAppearance
        minutesAutoFillAgendaTool.SharedPropsInternal.Caption = "Auto Fill From Agenda"
        minutesAutoFillAgendaTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesAutoFillAgendaTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        viewTool.SharedPropsInternal.Caption = "View"
        minutesViewFullTitleInView.InstanceProps.IsFirstInGroup = True
        minutesRefreshInView.InstanceProps.IsFirstInGroup = True
        viewTool.Tools.AddRange(New ToolBase() {minutesViewFullTitleInView, minutesViewWrapTitleInView, minutesRefreshInView})
        minutesRefreshAppearance.Image = resources.GetObject("Appearance36.Image")
        minutesRefreshTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesRefreshAppearance
        minutesRefreshTool.SharedPropsInternal.Caption = "Refresh"
        minutesRefreshTool.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        minutesAddStatementBlankTool.SharedPropsInternal.Caption = "Blank"
        minutesAddStatementBlankTool.SharedPropsInternal.Category = "Minutes Add"
        minutesAddMotionBlankTool.SharedPropsInternal.Caption = "Blank"
        minutesAddMotionBlankTool.SharedPropsInternal.Category = "Minutes Add"
        minutesFillAttendanceTool.SharedPropsInternal.Caption = "Auto Fill Roll Call"
        minutesFillAttendanceTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesFillAttendanceTool.SharedPropsInternal.Visible = False
        minutesCancelMeetingAppearance.Image = resources.GetObject("Appearance37.Image")
        minutesCancelMeetingTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesCancelMeetingAppearance
        minutesCancelMeetingTool.SharedPropsInternal.Caption = "Cancel Meeting..."
        minutesCancelMeetingTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesTreeClearResolutionNumTool.SharedPropsInternal.Caption = "Clear Document #"
        minutesTreeClearResolutionNumTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeClearResolutionNumTool.SharedPropsInternal.Visible = False
        minutesTreeOpenTool.SharedPropsInternal.Caption = "Open"
        minutesTreeOpenTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesMeetingsTool.SharedPropsInternal.Caption = "Meetings"
        minutesMeetingsTool.SharedPropsInternal.Category = "Minutes Meetings"
        minutesMeetingsTool.SharedPropsInternal.Visible = False
        minutesMeetingsTool.Tools.AddRange(New ToolBase() {meetingsInMeetings})
        meetingsTool.SharedPropsInternal.Caption = "Meetings"
        meetingsTool.SharedPropsInternal.Category = "Minutes Meetings"
        minutesGeneratePDFTool.SharedPropsInternal.Caption = "PDF Version"
        minutesGeneratePDFTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesTranscribingAppearance.Image = resources.GetObject("Appearance38.Image")
        minutesTranscribingTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesTranscribingAppearance
        minutesTranscribingTool.SharedPropsInternal.Caption = "Live Meeting Mode"
        minutesTranscribingTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesTranscribingTool.SharedPropsInternal.StatusText = "Use Live Meeting Mode for Transcribing or to Timestamp your Work as you go."
        minutesTranscribingTool.SharedPropsInternal.ToolTipText = "Live Meeting Mode (Time Stamp your Work)"
        minutesRollCallAppearance.Image = resources.GetObject("Appearance39.Image")
        minutesRollCallTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesRollCallAppearance
        minutesRollCallTool.SharedPropsInternal.Caption = "Roll Call"
        minutesSynchronizeAttachmentsAppearance.Image = resources.GetObject("Appearance40.Image")
        minutesSynchronizeAttachmentsTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesSynchronizeAttachmentsAppearance
        minutesSynchronizeAttachmentsTool.SharedPropsInternal.Caption = "Synchronize Attachments"
        minutesSynchronizeAttachmentsTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesOpenTool.DropDownArrowStyle = DropDownArrowStyle.Segmented
        minutesOpenAppearance.Image = resources.GetObject("Appearance41.Image")
        minutesOpenTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesOpenAppearance
        minutesOpenTool.SharedPropsInternal.Caption = "Open"
        minutesOpenTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesOpenTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesOpenTool.SharedPropsInternal.Enabled = False
        minutesOpenTool.Tools.AddRange(New ToolBase() {minutesOpenFullInOpen, minutesOpenPublicInOpen, minutesOpenBoardInOpen, minutesOpenStaffInOpen})
        minutesOpenFullAppearance.Image = resources.GetObject("Appearance42.Image")
        minutesOpenFullTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesOpenFullAppearance
        minutesOpenFullTool.SharedPropsInternal.Caption = "Full Minutes"
        minutesOpenFullTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesOpenFullTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesOpenPublicTool.SharedPropsInternal.Caption = "Public Minutes"
        minutesOpenPublicTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesOpenPublicTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesTimeModeAppearance.Image = resources.GetObject("Appearance43.Image")
        minutesTimeModeTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesTimeModeAppearance
        minutesTimeModeTool.SharedPropsInternal.Caption = "Time Dimensions"
        minutesTimeModeTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesGenerateAppearance.Image = resources.GetObject("Appearance44.Image")
        minutesGenerateTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesGenerateAppearance
        minutesGenerateTool.SharedPropsInternal.Caption = "Generate"
        minutesGenerateTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesGenerateTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesGenerateTool.SharedPropsInternal.Visible = False
        minutesNewTaskAppearance.Image = resources.GetObject("Appearance45.Image")
        minutesNewTaskTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesNewTaskAppearance
        minutesNewTaskTool.SharedPropsInternal.Caption = "New Task"
        minutesNewTaskTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesUnFinalizeAppearance.Image = resources.GetObject("Appearance46.Image")
        minutesUnFinalizeTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesUnFinalizeAppearance
        minutesUnFinalizeTool.SharedPropsInternal.Caption = "Un-Finalize Minutes && Open Meeting"
        minutesUnFinalizeTool.SharedPropsInternal.Category = "Minutes Actions"
        resolutionTool.SharedPropsInternal.Caption = "Resolution"
        resolutionTool.SharedPropsInternal.Category = "Resolution"
        resolutionTool.Tools.AddRange(New ToolBase() {resolutionOpenInResolution, chooseColumnsInResolution, resolutionRefreshListInResolution})
        resolutionRefreshListAppearance.Image = resources.GetObject("Appearance47.Image")
        resolutionRefreshListTool.SharedPropsInternal.AppearancesSmall.Appearance = resolutionRefreshListAppearance
        resolutionRefreshListTool.SharedPropsInternal.Caption = "Refresh List"
        resolutionRefreshListTool.SharedPropsInternal.Category = "Resolution"
        resolutionOpenTool.SharedPropsInternal.Caption = "Open Document"
        resolutionOpenTool.SharedPropsInternal.Category = "Resolution"
        mediaViewAppearance.Image = resources.GetObject("Appearance48.Image")
        mediaViewTool.SharedPropsInternal.AppearancesSmall.Appearance = mediaViewAppearance
        mediaViewTool.SharedPropsInternal.Caption = "View Media"
        mediaViewTool.SharedPropsInternal.Category = "Minutes Actions"
        mediaGoToAppearance.Image = resources.GetObject("Appearance49.Image")
        mediaGoToTool.SharedPropsInternal.AppearancesSmall.Appearance = mediaGoToAppearance
        mediaGoToTool.SharedPropsInternal.Caption = "Go To Media"
        mediaGoToTool.SharedPropsInternal.Category = "Minutes Tree"
        mediaDownloadTool.SharedPropsInternal.Caption = "Download Media for Faster Response"
        mediaDownloadTool.SharedPropsInternal.Category = "Minutes Actions"
        mediaLinkAppearance.Image = resources.GetObject("Appearance50.Image")
        mediaLinkTool.SharedPropsInternal.AppearancesSmall.Appearance = mediaLinkAppearance
        mediaLinkTool.SharedPropsInternal.Caption = "Link Media to Item"
        mediaLinkTool.SharedPropsInternal.Category = "Minutes Actions"
        mediaLinkTool.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        mediaLinkTool.SharedPropsInternal.StatusText = "Set the Media Point of the currently item to the current time index in the Media " & _
        "Viewer."
        minAcceptTool.SharedPropsInternal.Caption = "Minutes Acceptance"
        minAcceptTool.SharedPropsInternal.Category = "Minutes Acceptance"
        minAcceptTool.Tools.AddRange(New ToolBase() {minAcceptOpenInMinAccept, minAcceptViewFullInMinAccept, minAcceptRefreshListInMinAccept})
        minAcceptViewFullTool.SharedPropsInternal.Caption = "View Minutes (Full)"
        minAcceptViewFullTool.SharedPropsInternal.Category = "Minutes Acceptance"
        minAcceptOpenTool.SharedPropsInternal.Caption = "Open Minutes Maker"
        minAcceptOpenTool.SharedPropsInternal.Category = "Minutes Acceptance"
        minAcceptRefreshListAppearance.Image = resources.GetObject("Appearance51.Image")
        minAcceptRefreshListTool.SharedPropsInternal.AppearancesSmall.Appearance = minAcceptRefreshListAppearance
        minAcceptRefreshListTool.SharedPropsInternal.Caption = "Refresh List"
        minAcceptRefreshListTool.SharedPropsInternal.Category = "Minutes Acceptance"
        minutesTreeDoNotNumberTool.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayCheckmark
        minutesTreeDoNotNumberTool.SharedPropsInternal.Caption = "Do Not Number"
        minutesTreeDoNotNumberTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeOutlineFormatTool.SharedPropsInternal.Caption = "Outline Format"
        minutesTreeOutlineFormatTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeOutlineFormatTool.Tools.AddRange(New ToolBase() {outlineFormatListInOutlineFormat})
        outlineFormatListTool.SharedPropsInternal.Caption = "Outline Format"
        outlineFormatListTool.SharedPropsInternal.Category = "Minutes Tree"
        mediaEncoderToolAppearance.Image = resources.GetObject("Appearance52.Image")
        mediaEncoderToolTool.SharedPropsInternal.AppearancesSmall.Appearance = mediaEncoderToolAppearance
        mediaEncoderToolTool.SharedPropsInternal.Caption = "MediaTraq Encoder"
        mediaEncoderStartAppearance.Image = resources.GetObject("Appearance53.Image")
        mediaEncoderStartTool.SharedPropsInternal.AppearancesSmall.Appearance = mediaEncoderStartAppearance
        mediaEncoderStartTool.SharedPropsInternal.Caption = "Start Media Encoder"
        mediaEncoderStartTool.SharedPropsInternal.Enabled = False
        mediaEncoderStopAppearance.Image = resources.GetObject("Appearance54.Image")
        mediaEncoderStopTool.SharedPropsInternal.AppearancesSmall.Appearance = mediaEncoderStopAppearance
        mediaEncoderStopTool.SharedPropsInternal.Caption = "Stop Media Encoder"
        mediaEncoderStopTool.SharedPropsInternal.Enabled = False
        mediaEncoderStopTool.SharedPropsInternal.ToolTipText = "Stop MediaTraq Encoder"
        mediaEncoderStatusAppearance.Image = resources.GetObject("Appearance55.Image")
        mediaEncoderStatusTool.SharedPropsInternal.AppearancesSmall.Appearance = mediaEncoderStatusAppearance
        mediaEncoderStatusTool.SharedPropsInternal.Caption = "Media Encoder Status"
        mediaEncoderStatusTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.TextOnlyAlways
        minutesSaveDefaultOutlineAppearance.Image = resources.GetObject("Appearance56.Image")
        minutesSaveDefaultOutlineTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesSaveDefaultOutlineAppearance
        minutesSaveDefaultOutlineTool.SharedPropsInternal.Caption = "Save Default Outline"
        minutesSaveDefaultOutlineTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesClearDefaultOutlineTool.SharedPropsInternal.Caption = "Clear Default Outline"
        minutesClearDefaultOutlineTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesPublishAppearance.Image = resources.GetObject("Appearance57.Image")
        minutesPublishTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesPublishAppearance
        minutesPublishTool.SharedPropsInternal.Caption = "Publish && Distribute Minutes"
        minutesPublishTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesImportAgendaTool.SharedPropsInternal.Caption = "Import Agenda..."
        minutesImportAgendaTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesEditTemplateSetAppearance.Image = resources.GetObject("Appearance58.Image")
        minutesEditTemplateSetTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesEditTemplateSetAppearance
        minutesEditTemplateSetTool.SharedPropsInternal.Caption = "Edit Template Set..."
        minutesEditTemplateSetTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesTreeConsentAgendaTool.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayCheckmark
        minutesTreeConsentAgendaTool.SharedPropsInternal.Caption = "Consent Agenda"
        minutesTreeConsentAgendaTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesAddConsentAgendaAppearance.Image = resources.GetObject("Appearance59.Image")
        minutesAddConsentAgendaTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAddConsentAgendaAppearance
        minutesAddConsentAgendaTool.SharedPropsInternal.Caption = "Consent Agenda"
        minutesAddConsentAgendaTool.SharedPropsInternal.Category = "Minutes Add"
        minutesTreeAllPresentAppearance.Image = resources.GetObject("Appearance60.Image")
        minutesTreeAllPresentTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesTreeAllPresentAppearance
        minutesTreeAllPresentTool.SharedPropsInternal.Caption = "All Present"
        minutesTreeAllPresentTool.SharedPropsInternal.Category = "Minutes Tree"
        timeDimensionsTool.SharedPropsInternal.Caption = "TimeDimensions"
        timeDimensionsTool.SharedPropsInternal.Category = "Time Dimensions"
        timeDimAddSingleInTimeDim.InstanceProps.IsFirstInGroup = True
        timeDimShowDatesInTimeDim.InstanceProps.IsFirstInGroup = True
        timeDimShowDatesInTimeDim.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayCheckmark
        timeDimensionsTool.Tools.AddRange(New ToolBase() {timeDimSynchAllBlankInTimeDim, timeDimSynchFromHereInTimeDim, timeDimAddSingleInTimeDim, timeDimSubSingleInTimeDim, timeDimAddAllInTimeDim, timeDimSubAllInTimeDim, timeDimShowDatesInTimeDim, timeDimClearAllMediaPointsInTimeDim})
        timeDimShowDatesTool.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayCheckmark
        timeDimShowDatesTool.SharedPropsInternal.Caption = "Show Dates"
        timeDimShowDatesTool.SharedPropsInternal.Category = "Time Dimensions"
        timeDimSynchAllBlankAppearance.Image = resources.GetObject("Appearance61.Image")
        timeDimSynchAllBlankTool.SharedPropsInternal.AppearancesSmall.Appearance = timeDimSynchAllBlankAppearance
        timeDimSynchAllBlankTool.SharedPropsInternal.Caption = "Sync to Media (All Blank)"
        timeDimSynchAllBlankTool.SharedPropsInternal.Category = "Time Dimensions"
        timeDimSynchFromHereAppearance.Image = resources.GetObject("Appearance62.Image")
        timeDimSynchFromHereTool.SharedPropsInternal.AppearancesSmall.Appearance = timeDimSynchFromHereAppearance
        timeDimSynchFromHereTool.SharedPropsInternal.Caption = "Re-Sync to Media (Starting Here)"
        timeDimSynchFromHereTool.SharedPropsInternal.Category = "Time Dimensions"
        timeDimClearAllMediaPointsTool.SharedPropsInternal.Caption = "Clear All Media Points"
        timeDimClearAllMediaPointsTool.SharedPropsInternal.Category = "Time Dimensions"
        minutesEBStart2Appearance.Image = resources.GetObject("Appearance63.Image")
        minutesEBStart2Tool.SharedPropsInternal.AppearancesSmall.Appearance = minutesEBStart2Appearance
        minutesEBStart2Tool.SharedPropsInternal.Caption = "Start "
        minutesEBStart2Tool.SharedPropsInternal.Category = "E-Boardroom"
        flagClearTool.SharedPropsInternal.Caption = "Clear Flag"
        flagClearTool.SharedPropsInternal.Category = "Minutes Tree"
        flagRedTool.OptionSetKey = "FlagStatus"
        flagRedAppearance.Image = resources.GetObject("Appearance64.Image")
        flagRedTool.SharedPropsInternal.AppearancesSmall.Appearance = flagRedAppearance
        flagRedTool.SharedPropsInternal.Caption = "Red Flag"
        flagRedTool.SharedPropsInternal.Category = "Minutes Tree"
        flagAppearance.Image = resources.GetObject("Appearance65.Image")
        flagTool.SharedPropsInternal.AppearancesSmall.Appearance = flagAppearance
        flagTool.SharedPropsInternal.Caption = "Flag Items"
        flagTool.SharedPropsInternal.Category = "Minutes Tree"
        flagCompleteInFlag.InstanceProps.IsFirstInGroup = True
        flagTool.Tools.AddRange(New ToolBase() {flagRedInFlag, flagBlueInFlag, flagGreenInFlag, flagWhiteInFlag, flagYellowInFlag, flagCompleteInFlag, flagClearInFlag})
        flagGreenTool.OptionSetKey = "FlagStatus"
        flagGreenAppearance.Image = resources.GetObject("Appearance66.Image")
        flagGreenTool.SharedPropsInternal.AppearancesSmall.Appearance = flagGreenAppearance
        flagGreenTool.SharedPropsInternal.Caption = "Green Flag"
        flagGreenTool.SharedPropsInternal.Category = "Minutes Tree"
        flagWhiteTool.OptionSetKey = "FlagStatus"
        flagWhiteAppearance.Image = resources.GetObject("Appearance67.Image")
        flagWhiteTool.SharedPropsInternal.AppearancesSmall.Appearance = flagWhiteAppearance
        flagWhiteTool.SharedPropsInternal.Caption = "White Flag"
        flagWhiteTool.SharedPropsInternal.Category = "Minutes Tree"
        flagYellowTool.OptionSetKey = "FlagStatus"
        flagYellowAppearance.Image = resources.GetObject("Appearance68.Image")
        flagYellowTool.SharedPropsInternal.AppearancesSmall.Appearance = flagYellowAppearance
        flagYellowTool.SharedPropsInternal.Caption = "Yellow Flag"
        flagYellowTool.SharedPropsInternal.Category = "Minutes Tree"
        flagBlueTool.OptionSetKey = "FlagStatus"
        flagBlueAppearance.Image = resources.GetObject("Appearance69.Image")
        flagBlueTool.SharedPropsInternal.AppearancesSmall.Appearance = flagBlueAppearance
        flagBlueTool.SharedPropsInternal.Caption = "Blue Flag"
        flagBlueTool.SharedPropsInternal.Category = "Minutes Tree"
        flagCompleteTool.OptionSetKey = "FlagStatus"
        flagCompleteAppearance.Image = resources.GetObject("Appearance70.Image")
        flagCompleteTool.SharedPropsInternal.AppearancesSmall.Appearance = flagCompleteAppearance
        flagCompleteTool.SharedPropsInternal.Caption = "Flag Complete"
        flagCompleteTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesEBStartTool.DropDownArrowStyle = DropDownArrowStyle.SegmentedStateButton
        minutesEBStartAppearance.Image = resources.GetObject("Appearance71.Image")
        minutesEBStartTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesEBStartAppearance
        minutesEBStartTool.SharedPropsInternal.Caption = "Start "
        minutesEBStartTool.SharedPropsInternal.Category = "E-Boardroom"
        ebTimerAutostopInEBStart.InstanceProps.IsFirstInGroup = True
        ebVoteRealTimeInEBStart.InstanceProps.IsFirstInGroup = True
        ebRefreshUserCredentialsInEBStart.InstanceProps.IsFirstInGroup = True
        minutesEBStartTool.Tools.AddRange(New ToolBase() {ebSetTimeInEBStart, ebCustomTimeInEBStart, ebTimerAutostopInEBStart, ebVoteRealTimeInEBStart, ebLimitStartVoteInEBStart, ebRefreshUserCredentialsInEBStart})
        ebMicListTool.DisplayCheckmark = False
        ebMicListTool.SharedPropsInternal.Caption = "Microphones"
        ebMicListTool.SharedPropsInternal.Category = "E-Boardroom"
        ebMicListTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        ebMicListTool.SharedPropsInternal.Enabled = False
        ebMicListTool.SharedPropsInternal.Visible = False
        ebMicsAllOffTool.SharedPropsInternal.Caption = "All Mics Off"
        ebMicsAllOffTool.SharedPropsInternal.Category = "E-Boardroom"
        ebMicsAllOffTool.SharedPropsInternal.Enabled = False
        ebMicsAllOffTool.SharedPropsInternal.Visible = False
        ebReconnectTool.SharedPropsInternal.Caption = "Reconnect"
        ebReconnectTool.SharedPropsInternal.Category = "E-Boardroom"
        ebReconnectTool.SharedPropsInternal.Enabled = False
        ebReconnectTool.SharedPropsInternal.Visible = False
        minutesTreeContinuousNumberingTool.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayCheckmark
        minutesTreeContinuousNumberingTool.SharedPropsInternal.Caption = "Continuous Numbering"
        minutesTreeContinuousNumberingTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTranscriptionModeAppearance.Image = resources.GetObject("Appearance72.Image")
        minutesTranscriptionModeTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesTranscriptionModeAppearance
        minutesTranscriptionModeTool.SharedPropsInternal.Caption = "Transcription Mode"
        minutesTranscriptionModeTool.SharedPropsInternal.Category = "Minutes Actions"
        chooseColumnsAppearance.Image = resources.GetObject("Appearance73.Image")
        chooseColumnsTool.SharedPropsInternal.AppearancesSmall.Appearance = chooseColumnsAppearance
        chooseColumnsTool.SharedPropsInternal.Caption = "Choose Columns"
        chooseColumnsTool.SharedPropsInternal.Category = "Resolution"
        minutesTreeDuplicateAppearance.Image = resources.GetObject("Appearance74.Image")
        minutesTreeDuplicateTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesTreeDuplicateAppearance
        minutesTreeDuplicateTool.SharedPropsInternal.Caption = "Duplicate Item"
        minutesTreeDuplicateTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeDuplicateTool.SharedPropsInternal.StatusText = "Duplicate item for secondary discussion, motion or timestamping."
        minutesViewFullTitleTool.SharedPropsInternal.Caption = "Full Title"
        minutesAddRollCallAppearance.Image = resources.GetObject("Appearance75.Image")
        minutesAddRollCallTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAddRollCallAppearance
        minutesAddRollCallTool.SharedPropsInternal.Caption = "Roll Call"
        minutesAddRollCallTool.SharedPropsInternal.Category = "Minutes Add"
        minutesOpenBoardTool.SharedPropsInternal.Caption = "Board Minutes"
        minutesOpenBoardTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesOpenBoardTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        minutesOpenStaffTool.SharedPropsInternal.Caption = "Staff Minutes"
        minutesOpenStaffTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesOpenStaffTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        tagAppearance.Image = resources.GetObject("Appearance76.Image")
        tagTool.SharedPropsInternal.AppearancesSmall.Appearance = tagAppearance
        tagTool.SharedPropsInternal.Caption = "Tag"
        tagTool.SharedPropsInternal.Category = "Minutes Tree"
        tagTool.Tools.AddRange(New ToolBase() {tagClearInTag, tagListInTag})
        tagListTool.SharedPropsInternal.Caption = "TagList"
        tagListTool.SharedPropsInternal.Category = "Minutes Tree"
        tagClearTool.SharedPropsInternal.Caption = "Clear Tag"
        tagClearTool.SharedPropsInternal.Category = "Minutes Tree"
        ebTimerAutostopTool.SharedPropsInternal.Caption = "Stop when Timer Reaches 0"
        ebTimerAutostopTool.SharedPropsInternal.Category = "E-Boardroom"
        ebVoteRealTimeTool.SharedPropsInternal.Caption = "Update Vote Results in Real Time"
        oneMinuteItem.Text = "1 Minute"
        oneMinuteItem.Value = "1"
        threeMinutesItem.Text = "3 Minutes"
        threeMinutesItem.Value = "3"
        fiveMinutesItem.Text = "5 Minutes"
        fiveMinutesItem.Value = "5"
        eightMinutesItem.Text = "8 Minutes"
        eightMinutesItem.Value = "8"
        tenMinutesItem.Text = "10 Minutes"
        tenMinutesItem.Value = "10"
        ebSetTimeTool.ListToolItemsInternal.Add(oneMinuteItem)
        ebSetTimeTool.ListToolItemsInternal.Add(threeMinutesItem)
        ebSetTimeTool.ListToolItemsInternal.Add(fiveMinutesItem)
        ebSetTimeTool.ListToolItemsInternal.Add(eightMinutesItem)
        ebSetTimeTool.ListToolItemsInternal.Add(tenMinutesItem)
        ebSetTimeTool.SharedPropsInternal.Caption = "Set Speaker Time"
        ebSetTimeTool.SharedPropsInternal.Category = "E-Boardroom"
        ebSetTimeTool.SharedPropsInternal.DescriptionOnMenu = "Set Speaker Timer"
        ebSetasCurrentItemAppearance.Image = resources.GetObject("Appearance77.Image")
        ebSetasCurrentItemTool.SharedPropsInternal.AppearancesSmall.Appearance = ebSetasCurrentItemAppearance
        ebSetasCurrentItemTool.SharedPropsInternal.Caption = "Set as Current Item"
        ebSetasCurrentItemTool.SharedPropsInternal.Category = "E-Boardroom"
        minutesViewWrapTitleTool.SharedPropsInternal.Caption = "Wrap Titles"
        timeDimAddAllTool.SharedPropsInternal.Caption = "Add Seconds to All Times"
        timeDimAddAllTool.SharedPropsInternal.Category = "Time Dimensions"
        timeDimSubAllTool.SharedPropsInternal.Caption = "Subtract Seconds from All Times"
        timeDimSubAllTool.SharedPropsInternal.Category = "Time Dimensions"
        minutesTreeMoveTool.SharedPropsInternal.Caption = "Move Selected Items"
        minutesTreeMoveTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesAddSpeakerAppearance.Image = resources.GetObject("Appearance78.Image")
        minutesAddSpeakerTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAddSpeakerAppearance
        minutesAddSpeakerTool.SharedPropsInternal.Caption = "Public Speakers"
        minutesAddSpeakerTool.SharedPropsInternal.Category = "Minutes Add"
        publicSpeakersRefreshListAppearance.Image = resources.GetObject("Appearance79.Image")
        publicSpeakersRefreshListTool.SharedPropsInternal.AppearancesSmall.Appearance = publicSpeakersRefreshListAppearance
        publicSpeakersRefreshListTool.SharedPropsInternal.Caption = "Refresh List"
        publicSpeakersRefreshListTool.SharedPropsInternal.Category = "Public Speakers"
        publicSpeakersDeleteAppearance.Image = resources.GetObject("Appearance80.Image")
        publicSpeakersDeleteTool.SharedPropsInternal.AppearancesSmall.Appearance = publicSpeakersDeleteAppearance
        publicSpeakersDeleteTool.SharedPropsInternal.Caption = "Delete Speaker Sign Up"
        publicSpeakersDeleteTool.SharedPropsInternal.Category = "Public Speakers"
        publicSpeakersTool.SharedPropsInternal.Caption = "Public Speakers"
        publicSpeakersTool.SharedPropsInternal.Category = "Public Speakers"
        speakerSignupAutoFillSpeakerInSpeakers.InstanceProps.IsFirstInGroup = True
        speakerSignupAddInSpeakers.InstanceProps.IsFirstInGroup = True
        speakerSignupAddToQueueInSpeakers.InstanceProps.IsFirstInGroup = True
        publicSpeakersTool.Tools.AddRange(New ToolBase() {speakerSignupAutoFillAllInSpeakers, speakerSignupAutoFillSpeakerInSpeakers, speakerSignupDeleteSpeakerInSpeakers, speakerSignupEditInSpeakers, speakerSignupAddInSpeakers, speakerSignupAddItemInSpeakers, speakerSignupAddToQueueInSpeakers, speakerSignupRefreshInSpeakers})
        ebLimitStartVoteTool.SharedPropsInternal.Caption = "Only Allow Clerks and Chairperson to Start Vote"
        minutesOpenExtraBackupAppearance.Image = resources.GetObject("Appearance81.Image")
        minutesOpenExtraBackupTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesOpenExtraBackupAppearance
        minutesOpenExtraBackupTool.SharedPropsInternal.Caption = "Open Network Backup"
        minutesGenerate2Tool.DropDownArrowStyle = DropDownArrowStyle.Segmented
        minutesGenerate2Tool.Settings.ToolDisplayStyle = ToolDisplayStyle.ImageAndText
        minutesGenerate2Appearance.Image = resources.GetObject("Appearance82.Image")
        minutesGenerate2Tool.SharedPropsInternal.AppearancesSmall.Appearance = minutesGenerate2Appearance
        minutesGenerate2Tool.SharedPropsInternal.Caption = "Generate"
        minutesGenerate2Tool.SharedPropsInternal.Category = "Minutes Actions"
        minutesGenerate2Tool.Tools.AddRange(New ToolBase() {listReportsInGenerate2})
        listReportsTool.DisplayCheckmark = False
        listReportsTool.SharedPropsInternal.Caption = "Reports"
        listReportsTool.SharedPropsInternal.Category = "Minutes Actions"
        ebRefreshUserCredentialsAppearance.Image = resources.GetObject("Appearance83.Image")
        ebRefreshUserCredentialsTool.SharedPropsInternal.AppearancesSmall.Appearance = ebRefreshUserCredentialsAppearance
        ebRefreshUserCredentialsTool.SharedPropsInternal.Caption = "Refresh User Credentials"
        ebRefreshUserCredentialsTool.SharedPropsInternal.Category = "E-Boardroom"
        workItemAddNewAppearance.Image = resources.GetObject("Appearance84.Image")
        workItemAddNewTool.SharedPropsInternal.AppearancesSmall.Appearance = workItemAddNewAppearance
        workItemAddNewTool.SharedPropsInternal.Caption = "New Work Item"
        workItemAddNewTool.SharedPropsInternal.Category = "Resolution"
        workItemEditTool.SharedPropsInternal.Caption = "Edit Work Item"
        workItemEditTool.SharedPropsInternal.Category = "Resolution"
        routingEditTool.SharedPropsInternal.Caption = "Edit Routing"
        routingEditTool.SharedPropsInternal.Category = "Resolution"
        workItemAddNewInRouting.InstanceProps.IsFirstInGroup = True
        routingEditTool.Tools.AddRange(New ToolBase() {workItemEditInRouting, workItemAddNewInRouting})
        resolutionClerkLockAllAppearance.Image = resources.GetObject("Appearance85.Image")
        resolutionClerkLockAllTool.SharedPropsInternal.AppearancesSmall.Appearance = resolutionClerkLockAllAppearance
        resolutionClerkLockAllTool.SharedPropsInternal.Caption = "Lock All Documents"
        resolutionClerkLockAllTool.SharedPropsInternal.Category = "Resolution"
        resolutionClerkUnlockAllAppearance.Image = My.Resources.Resources.lock_open
        resolutionClerkUnlockAllTool.SharedPropsInternal.AppearancesSmall.Appearance = resolutionClerkUnlockAllAppearance
        resolutionClerkUnlockAllTool.SharedPropsInternal.Caption = "Unlock All Documents"
        resolutionClerkUnlockAllTool.SharedPropsInternal.Category = "Resolution"
        resolutionClerkLockToggleTool.SharedPropsInternal.Caption = "Lock Document"
        resolutionClerkLockToggleTool.SharedPropsInternal.Category = "Resolution"
        minutesAutoLockAddedItemsAppearance.Image = resources.GetObject("Appearance87.Image")
        minutesAutoLockAddedItemsTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesAutoLockAddedItemsAppearance
        minutesAutoLockAddedItemsTool.SharedPropsInternal.Caption = "Automatically Lock Added Items"
        minutesAutoLockAddedItemsTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesViewChangesAppearance.Image = resources.GetObject("Appearance88.Image")
        minutesViewChangesTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesViewChangesAppearance
        minutesViewChangesTool.SharedPropsInternal.Caption = "Changes"
        minutesViewChangesTool.SharedPropsInternal.Category = "Minutes Actions"
        minutesViewChangesTool.SharedPropsInternal.DisplayStyle = ToolDisplayStyle.ImageAndText
        changesOpenItemTool.SharedPropsInternal.Caption = "Open Item"
        changesExportToExcelAppearance.Image = resources.GetObject("Appearance89.Image")
        changesExportToExcelTool.SharedPropsInternal.AppearancesSmall.Appearance = changesExportToExcelAppearance
        changesExportToExcelTool.SharedPropsInternal.Caption = "Export to Excel"
        changeIndicatorTool.SharedPropsInternal.Caption = "ChangeIndicator"
        changesExportToExcelInChangeIndicator.InstanceProps.IsFirstInGroup = True
        changeIndicatorTool.Tools.AddRange(New ToolBase() {changesOpenItemInChangeIndicator, changesExportToExcelInChangeIndicator, changeIndicatorRefreshInChangeIndicator})
        changeIndicatorRefreshAppearance.Image = resources.GetObject("Appearance90.Image")
        changeIndicatorRefreshTool.SharedPropsInternal.AppearancesSmall.Appearance = changeIndicatorRefreshAppearance
        changeIndicatorRefreshTool.SharedPropsInternal.Caption = "Refresh List"
        communicationsMenuTool.SharedPropsInternal.Caption = "Communications"
        communicationsRefreshListInCommunications.InstanceProps.IsFirstInGroup = True
        communicationsMenuTool.Tools.AddRange(New ToolBase() {communicationOpenInCommunications, communicationsRefreshListInCommunications})
        publicHearingsMenuTool.SharedPropsInternal.Caption = "Public Hearings"
        publicHearingsRefreshListInPublicHearings.InstanceProps.IsFirstInGroup = True
        publicHearingsMenuTool.Tools.AddRange(New ToolBase() {publicHearingOpenInPublicHearings, publicHearingsRefreshListInPublicHearings})
        communicationsRefreshListAppearance.Image = resources.GetObject("Appearance91.Image")
        communicationsRefreshListTool.SharedPropsInternal.AppearancesSmall.Appearance = communicationsRefreshListAppearance
        communicationsRefreshListTool.SharedPropsInternal.Caption = "Refresh List"
        communicationsRefreshListTool.SharedPropsInternal.Category = "Communications"
        communicationOpenTool.SharedPropsInternal.Caption = "Open Communication"
        communicationOpenTool.SharedPropsInternal.Category = "Communications"
        publicHearingOpenTool.SharedPropsInternal.Caption = "Open Public Hearing"
        publicHearingOpenTool.SharedPropsInternal.Category = "Public Hearings"
        publicHearingsRefreshListAppearance.Image = resources.GetObject("Appearance92.Image")
        publicHearingsRefreshListTool.SharedPropsInternal.AppearancesSmall.Appearance = publicHearingsRefreshListAppearance
        publicHearingsRefreshListTool.SharedPropsInternal.Caption = "Refresh List"
        publicHearingsRefreshListTool.SharedPropsInternal.Category = "Public Hearings"
        ebSetTimeCustomAppearance.BackColor = System.Drawing.Color.Transparent
        ebSetTimeCustomAppearance.BackColor2 = System.Drawing.Color.Transparent
        ebSetTimeCustomAppearance.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        ebSetTimeCustomAppearance.BackColorDisabled = System.Drawing.Color.Transparent
        ebSetTimeCustomTool.EditAppearance = ebSetTimeCustomAppearance
        ebSetTimeCustomTool.SharedPropsInternal.Caption = "Set Time (mm:ss) (Ex. 0:30):"
        ebCustomTimeTool.DropDownArrowStyle = DropDownArrowStyle.SegmentedStateButton
        ebCustomTimeTool.SharedPropsInternal.Caption = "Custom Time"
        ebCustomTimeTool.Tools.AddRange(New ToolBase() {ebSetTimeCustomInCustomTime})
        viewMinutesHistoryTool.SharedPropsInternal.Caption = "View History"
        timeDimAddSingleTool.SharedPropsInternal.Caption = "Add Seconds to Time"
        timeDimSubSingleTool.SharedPropsInternal.Caption = "Subtract Seconds from Time"
        speakerSignupMenuTool.SharedPropsInternal.Caption = "Allow Speaker Sign Up"
        speakerPolicyByItemInSignupMenu.InstanceProps.IsFirstInGroup = True
        speakerSignupMenuTool.Tools.AddRange(New ToolBase() {speakerSignupDefaultInSignupMenu, speakerPolicyByItemInSignupMenu, speakerPolicyBySectionInSignupMenu, speakerPolicyDenyInSignupMenu})
        speakerSignupDefaultTool.SharedPropsInternal.Caption = "Default Speaker Sign Up Section"
        speakerPolicyByItemTool.SharedPropsInternal.Caption = "Sign up for Items Only"
        speakerPolicyBySectionTool.SharedPropsInternal.Caption = "Sign up for Section Only"
        speakerPolicyDenyTool.SharedPropsInternal.Caption = "Do not Allow"
        speakerSignupAutoFillAllTool.SharedPropsInternal.Caption = "Auto-Fill All"
        speakerSignupAutoFillSpeakerTool.SharedPropsInternal.Caption = "Auto-Fill Public Speaker"
        speakerSignupDeleteSpeakerTool.SharedPropsInternal.Caption = "Delete Public Speaker"
        speakerSignupEditTool.SharedPropsInternal.Caption = "Edit"
        speakerSignupRefreshTool.SharedPropsInternal.Caption = "Refresh the List"
        speakerSignupAddTool.SharedPropsInternal.Caption = "New"
        speakerSignupAddItemTool.SharedPropsInternal.Caption = "New Item"
        speakerSignupAddToQueueTool.SharedPropsInternal.Caption = "Add To Speaker Queue"
        minutesTreeLinkAttachmentTool.SharedPropsInternal.Caption = "Link Attachment"
        minutesTreeLinkAttachmentTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeLinkAttachmentCheckAppearance.Image = My.Resources.Resources.checkbox_16
        minutesTreeLinkAttachmentCheckTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesTreeLinkAttachmentCheckAppearance
        minutesTreeLinkAttachmentCheckTool.SharedPropsInternal.Caption = "Link Attachment"
        minutesTreeLinkAttachmentCheckTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesTreeMarkRemainingAbsentAppearance.Image = resources.GetObject("Appearance182.Image")
        minutesTreeMarkRemainingAbsentTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesTreeMarkRemainingAbsentAppearance
        minutesTreeMarkRemainingAbsentTool.SharedPropsInternal.Caption = "Mark Remaining Absent"
        minutesTreeMarkRemainingAbsentTool.SharedPropsInternal.Category = "Minutes Tree"
        minutesGPSyncLargeAppearance.Image = My.Resources.Resources.favicon
        minutesGPSyncTool.SharedPropsInternal.AppearancesLarge.Appearance = minutesGPSyncLargeAppearance
        minutesGPSyncSmallAppearance.Image = My.Resources.Resources.favicon
        minutesGPSyncTool.SharedPropsInternal.AppearancesSmall.Appearance = minutesGPSyncSmallAppearance
        minutesGPSyncTool.SharedPropsInternal.Caption = "Platform Sync"

        tbForm.Tools.AddRange(New ToolBase() {minutesStatusTool, minutesStatusDraftTool, fileTool, fileSaveTool, minutesSaveCloseTool, filePrintPreviewTool, filePrintTool, minutesFinalizeTool, minutesDeleteTool, minutesStatusFinalTool, minutesSettingsTool, minutesGenerateWordTool, minutesAutoFillTool, minutesTreeTool, minutesTreeNewSectionTool, minutesTreeRenameTool, minutesTreeDeleteTool, minutesActionsTool, minutesNumberResolutionsNewTool, minutesNumberResolutionsReplaceTool, minutesNumberResolutionsClearTool, minutesTreeSetResolutionNumTool, minutesAddTool, minutesAddResolutionListTool, minutesAddResolutionOtherTool, minutesAddMotionTool, minutesAddStatementTool, minutesNextItemTool, minutesPreviousItemTool, minutesAddResolutionTool, minutesAddCommunicationTool, minutesAddPublicHearingTool, minutesAddMinutesTool, minutesSaveBackupTool, minutesOpenBackupTool, minutesHomeTool, minutesAutoFillAgendaTool, viewTool, minutesRefreshTool, minutesAddStatementBlankTool, minutesAddMotionBlankTool, minutesFillAttendanceTool, minutesCancelMeetingTool, minutesTreeClearResolutionNumTool, minutesTreeOpenTool, minutesMeetingsTool, meetingsTool, minutesGeneratePDFTool, minutesTranscribingTool, minutesRollCallTool, minutesSynchronizeAttachmentsTool, minutesOpenTool, minutesOpenFullTool, minutesOpenPublicTool, minutesTimeModeTool, minutesGenerateTool, minutesNewTaskTool, minutesUnFinalizeTool, resolutionTool, resolutionRefreshListTool, resolutionOpenTool, mediaViewTool, mediaGoToTool, mediaDownloadTool, mediaLinkTool, minAcceptTool, minAcceptViewFullTool, minAcceptOpenTool, minAcceptRefreshListTool, minutesTreeDoNotNumberTool, minutesTreeOutlineFormatTool, outlineFormatListTool, mediaEncoderToolTool, mediaEncoderStartTool, mediaEncoderStopTool, mediaEncoderStatusTool, minutesSaveDefaultOutlineTool, minutesClearDefaultOutlineTool, minutesPublishTool, minutesImportAgendaTool, minutesEditTemplateSetTool, minutesTreeConsentAgendaTool, minutesAddConsentAgendaTool, minutesTreeAllPresentTool, timeDimensionsTool, timeDimShowDatesTool, timeDimSynchAllBlankTool, timeDimSynchFromHereTool, timeDimClearAllMediaPointsTool, minutesEBStart2Tool, flagClearTool, flagRedTool, flagTool, flagGreenTool, flagWhiteTool, flagYellowTool, flagBlueTool, flagCompleteTool, minutesEBStartTool, ebMicListTool, ebMicsAllOffTool, ebReconnectTool, minutesTreeContinuousNumberingTool, minutesTranscriptionModeTool, chooseColumnsTool, minutesTreeDuplicateTool, minutesViewFullTitleTool, minutesAddRollCallTool, minutesOpenBoardTool, minutesOpenStaffTool, tagTool, tagListTool, tagClearTool, ebTimerAutostopTool, ebVoteRealTimeTool, ebSetTimeTool, ebSetasCurrentItemTool, minutesViewWrapTitleTool, timeDimAddAllTool, timeDimSubAllTool, minutesTreeMoveTool, minutesAddSpeakerTool, publicSpeakersRefreshListTool, publicSpeakersDeleteTool, publicSpeakersTool, ebLimitStartVoteTool, minutesOpenExtraBackupTool, minutesGenerate2Tool, listReportsTool, ebRefreshUserCredentialsTool, workItemAddNewTool, workItemEditTool, routingEditTool, resolutionClerkLockAllTool, resolutionClerkUnlockAllTool, resolutionClerkLockToggleTool, minutesAutoLockAddedItemsTool, minutesViewChangesTool, changesOpenItemTool, changesExportToExcelTool, changeIndicatorTool, changeIndicatorRefreshTool, communicationsMenuTool, publicHearingsMenuTool, communicationsRefreshListTool, communicationOpenTool, publicHearingOpenTool, publicHearingsRefreshListTool, ebSetTimeCustomTool, ebCustomTimeTool, viewMinutesHistoryTool, timeDimAddSingleTool, timeDimSubSingleTool, speakerSignupMenuTool, speakerSignupDefaultTool, speakerPolicyByItemTool, speakerPolicyBySectionTool, speakerPolicyDenyTool, speakerSignupAutoFillAllTool, speakerSignupAutoFillSpeakerTool, speakerSignupDeleteSpeakerTool, speakerSignupEditTool, speakerSignupRefreshTool, speakerSignupAddTool, speakerSignupAddItemTool, speakerSignupAddToQueueTool, minutesTreeLinkAttachmentTool, minutesTreeLinkAttachmentCheckTool, minutesTreeMarkRemainingAbsentTool, minutesGPSyncTool})
    End Sub

#End Region

End Class
