Partial Public Class frmMinutes
    Inherits GarnoDor.Controls.Form

    Friend WithEvents pnlDetails As System.Windows.Forms.Panel
    Friend WithEvents pnlNavigator As System.Windows.Forms.Panel
    Friend WithEvents pnlComments As GarnoDor.Controls.Panel
    Friend WithEvents pnlCommentsBorder As System.Windows.Forms.Panel
    Friend WithEvents fragComments As GarnoDor.Controls.FragmentEditor
    Friend WithEvents pnlCommentsHeading As System.Windows.Forms.Panel
    Friend WithEvents pnlVote As System.Windows.Forms.Panel
    Friend WithEvents cboVoteResultID As GarnoDor.Controls.ComboTextBox
    Friend WithEvents pnlItemTitle As System.Windows.Forms.Panel
    Friend WithEvents splitVote As System.Windows.Forms.Splitter
    Friend WithEvents pgeMinutesItem As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridMinutesItemVote As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridAttendance As GarnoDor.Controls.Grid
    Friend WithEvents pnlAttendanceBody As System.Windows.Forms.Panel
    Friend WithEvents txtTitle As GarnoDor.Controls.TextBox
    Friend WithEvents lblTitle As GarnoDor.Controls.Label
    Friend WithEvents pnlVoteResult As System.Windows.Forms.Panel
    Friend WithEvents lblVoteResultID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNextMeetingID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboNextMeetingID As GarnoDor.Controls.ComboTextBox
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblOpened As GarnoDor.Controls.Label
    Friend WithEvents txtOpened As GarnoDor.Controls.DateBox
    Friend WithEvents lblUpdated As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDetailError As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlActualStarted As System.Windows.Forms.Panel

    Friend WithEvents linComments As System.Windows.Forms.Label
    Friend WithEvents lblComments As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridMinutes As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents txtClosed As GarnoDor.Controls.DateBox
    Friend WithEvents lblClosed As GarnoDor.Controls.Label
    Friend WithEvents pgeCancelMeeting As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblMeetingCancelledAlert2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMeetingCancelledAlert As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlPublicHearing As System.Windows.Forms.Panel
    Friend WithEvents lblPublicHearingEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPublicHearingMeetingID As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPublicHearingDelete As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cboPublicHearingMeetingID As GarnoDor.Controls.ComboTextBox
    Friend WithEvents pnlLegalNotice As System.Windows.Forms.Panel
    Friend WithEvents txtLegalNoticePublish As GarnoDor.Controls.DateBox
    Friend WithEvents lblLegalNoticeDelete As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLegalNoticePublish As Infragistics.Win.Misc.UltraLabel
End Class
