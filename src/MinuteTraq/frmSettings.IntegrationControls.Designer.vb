Partial Class frmSettings
    Inherits MinuteTraq.GarnoDor.Controls.Form

    Friend WithEvents txtCloseMeetingAfterFinalizedDays As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents chkCloseMeetingsAfterFinalized As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label92 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label109 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label106 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtStickyNotePurgeDays As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents chkStickyNotPurge As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label112 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label113 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents chkFootSwitchLeftFooted As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents pgeIntegration As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtEDMSLocalCopyFolder As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblEDMSLocalCopyFolder As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label115 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label116 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtEDMSLinkName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblEDMSLinkName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label26 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label27 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtEDMSLinkURL As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblEDMSLinkURL As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label114 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboEncoderPreset As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents dudWebPortalLegiFileDiscussionSort As System.Windows.Forms.DomainUpDown
    Friend WithEvents dudWebPortalLegiFileCommentsSort As System.Windows.Forms.DomainUpDown
    Friend WithEvents dudWebPortalLegiFileBodySort As System.Windows.Forms.DomainUpDown
End Class
