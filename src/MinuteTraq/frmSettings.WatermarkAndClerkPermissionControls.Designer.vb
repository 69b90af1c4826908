Option Strict Off
Option Explicit On
Partial Class frmSettings
	Inherits MinuteTraq.GarnoDor.Controls.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents Label86 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label87 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lblPath As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label88 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtAttachmentWatermarkStatus As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents chkAttachmentWatermarkShowAbove As MinuteTraq.GarnoDor.Controls.CheckBox
	Friend WithEvents txtAttachmentWatermarkRotation As MinuteTraq.GarnoDor.Controls.NumberBox
	Friend WithEvents Label89 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtAttachmentWatermarkFont As MinuteTraq.GarnoDor.Controls.NumberBox
	Friend WithEvents Label90 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents btnColor As System.Windows.Forms.Button
	Friend WithEvents txtAttachmentWatermarkColor As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents Label91 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtAttachmentWatermarkYPos As MinuteTraq.GarnoDor.Controls.NumberBox
	Friend WithEvents txtAttachmentWatermarkXPos As MinuteTraq.GarnoDor.Controls.NumberBox
	Friend WithEvents lblWatermarkV As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents lblWaterMarkH As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtAttachmentWatermarkDetailLine2 As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents Label94 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtAttachmentWatermarkDetailLine1 As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents cboMinutesStatusForInternalUserViewing As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents Label95 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cboAgendaStatusForInternalUserViewing As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents Label96 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents cboAgendaStatusForBoardMemberViewing As MinuteTraq.GarnoDor.Controls.ComboTextBox
	Friend WithEvents Label97 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label98 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtWebPortalExcludedAttachmentFormatCSV As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkResolutionOnlyControllingBoardCanUpdateToScheduled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtAgencyInstructions As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents Label99 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label100 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents chkShowMeetingGroupMessageOnBoardsPlus As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents lblNoDomain As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents chkMinutesConfidentialUntilPublished As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents Label101 As MinuteTraq.GarnoDor.Controls.Label

	Friend WithEvents cboOperatingYearMonth As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkAutoFillCommentsFromAgenda As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents lblDefaultSearchLimit As GarnoDor.Controls.Label
	Friend WithEvents txtDefaultSearchLimit As GarnoDor.Controls.NumberBox
	Friend WithEvents txtClerkSecurityPassword As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents Label104 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label102 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents Label103 As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents txtClerkSecurityPasswordConfirm As MinuteTraq.GarnoDor.Controls.TextBox
	Friend WithEvents lblSecurityPasswordConfirm As MinuteTraq.GarnoDor.Controls.Label
	Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents chkLimitEditingtoCurrentStage As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents Label105 As GarnoDor.Controls.Label
	Friend WithEvents pnlClerkInRoutingPermissions As System.Windows.Forms.Panel
	Friend WithEvents rdoResolutionClerksInRoutingEditNever As System.Windows.Forms.RadioButton
	Friend WithEvents rdoResolutionClerksInRoutingEditIfNotLockedByOther As System.Windows.Forms.RadioButton
	Friend WithEvents rdoResolutionClerksInRoutingEditAlways As System.Windows.Forms.RadioButton
	Friend WithEvents Label107 As GarnoDor.Controls.Label
	Friend WithEvents Label108 As GarnoDor.Controls.Label
	Friend WithEvents Label110 As GarnoDor.Controls.Label
	Friend WithEvents cboWatermarkAlignment As GarnoDor.Controls.ComboTextBox
	Friend WithEvents pgeBatchTick As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
	Friend WithEvents Label111 As GarnoDor.Controls.Label
	Friend WithEvents txtCloseMeetingAfterMinutesAcceptedDays As GarnoDor.Controls.NumberBox
	Friend WithEvents chkCloseMeetingsAfterAccepted As Infragistics.Win.UltraWinEditors.UltraCheckEditor
	Friend WithEvents Label93 As GarnoDor.Controls.Label
#End Region 
End Class
