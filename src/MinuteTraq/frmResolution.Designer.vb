Imports Infragistics.Win.UltraWinGrid

Partial Class frmResolution
	Inherits GarnoDor.Controls.Form

    Friend WithEvents fragBody As GarnoDor.Controls.FragmentEditor

    Friend WithEvents txtSponsors As MinuteTraq.GarnoDor.Controls.CSVBox
    Friend WithEvents pnlRecipientTracking As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblRecipientTracking As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlRecipientTrackingInsert As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblRecipientTrackingInsert As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkSelectRecipients As System.Windows.Forms.LinkLabel
    Friend WithEvents gridResolutionRecipient As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridResolutionBudgetLine As MinuteTraq.GarnoDor.Controls.Grid
    Friend WithEvents lblResolutionBudgetLineTotal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridResolutionApproval As MinuteTraq.GarnoDor.Controls.Grid
    Friend WithEvents pnlResolutionApproval As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblResolutionApproval As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlResolutionApprovalInsert As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblResolutionApprovalInsert As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridAttachment As MinuteTraq.GarnoDor.Controls.Grid
    Friend WithEvents pnlAttachment As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblAttachment As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlAttachmentInsert As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblAttachmentInsert As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlFinImpDetails As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblResolutionID As GarnoDor.Controls.Label
    Friend WithEvents lnkAttachmentAddFile As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAttachmentAddNote As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkResolutionBudgetLineAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlWarningsShading As System.Windows.Forms.Panel
    Friend WithEvents tipMain As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents picLockInfo As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblMeetingGroup As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents imlStatus As System.Windows.Forms.ImageList
    Friend WithEvents lnkResolutionApprovalAdd As System.Windows.Forms.LinkLabel
	Friend WithEvents pnlDiscussion As GarnoDor.Controls.Panel
	Friend WithEvents fragDiscussion As GarnoDor.Controls.FragmentEditor
	Friend WithEvents pnlDiscussionBorder As System.Windows.Forms.Panel

End Class
