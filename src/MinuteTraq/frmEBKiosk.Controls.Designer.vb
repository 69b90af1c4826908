Partial Class frmEBKiosk
    Inherits GarnoDor.Controls.Form

    Friend WithEvents cmdNext_Signup As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pnlKiosk As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pnlKioskCenter As System.Windows.Forms.Panel
    Friend WithEvents tabSpeakerSignupWizard As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents pgeSignup As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeSetup As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeMainUI_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents EBRefresh As System.Windows.Forms.Timer
    Friend WithEvents lblLoginError As System.Windows.Forms.Label
    Friend WithEvents Validator As Infragistics.Win.Misc.UltraValidator
    Friend WithEvents lblServer As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboServer As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents pnlSetupBack As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pnlSetup As System.Windows.Forms.Panel
    Friend WithEvents pbAccela_ItemSelection As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmdExit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblServerDescription As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSetupMessage As System.Windows.Forms.Label
    Friend WithEvents txtName As GarnoDor.Controls.TextBox
    Friend WithEvents txtComments As GarnoDor.Controls.TextBox
    Friend WithEvents txtAddress As GarnoDor.Controls.TextBox
    Friend WithEvents txtPhone As GarnoDor.Controls.TextBox
    Friend WithEvents pgeSignupMessage As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pnlSignupMessage As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pnlSignupMessageCenter As System.Windows.Forms.Panel
    Friend WithEvents lblSignupMessage As System.Windows.Forms.Label
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pbLogo2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox5 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblName As GarnoDor.Controls.Label
    Friend WithEvents lblAddress As GarnoDor.Controls.Label
    Friend WithEvents lblPhone As GarnoDor.Controls.Label
    Friend WithEvents lblComments As GarnoDor.Controls.Label
    Friend WithEvents lblCommentHint As System.Windows.Forms.Label
    Friend WithEvents lblConnected As GarnoDor.Controls.Label
    Friend WithEvents pbNotConnected As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pbConnected As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pgeItemSelection As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pnlItemSelection As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents pgePositionAndComments As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pnlPositionAndComments As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents cmdNext_ItemSelection As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSignUp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents pnlKioskTop As System.Windows.Forms.Panel
    Friend WithEvents lblSignupMeetingTitle As GarnoDor.Controls.Label
    Friend WithEvents pbLogo As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As GarnoDor.Controls.Label
    Friend WithEvents pbPositionAndComments As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents DMSLocalCopy As Global.MinuteTraq.DMSLocalCopy
    Friend WithEvents DMSLocalCopyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents cmdBack_ItemSelection As Infragistics.Win.Misc.UltraButton

End Class
