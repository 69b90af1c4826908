Partial Class frmMinutes
    Inherits MinuteTraq.GarnoDor.Controls.Form

    Friend WithEvents lblLegalNoticeEdit As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlDetailsHeading As System.Windows.Forms.Panel
    Friend WithEvents lblDetailsTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDetailsSubject As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlDetailsTile As System.Windows.Forms.Panel
    Friend WithEvents pbDetailsTile As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents tabItemDetails As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents pgeAttendance As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeVoteInfo As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridTime As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pgeTime As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblMeetingTime As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblDurationIncrement As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDuration As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblDuration As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblStart As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtStart As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents cboOpenedUserID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblOpenedUserID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents gridResolutions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents tip As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents pgeStatement As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lnkMakeMotion As System.Windows.Forms.LinkLabel
    Friend WithEvents timAutoSave As System.Windows.Forms.Timer
    Friend WithEvents timFootPedal As System.Timers.Timer
    Friend WithEvents timEBRefresh As System.Windows.Forms.Timer
    Friend WithEvents pgeSpeakers As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lnkEditWorkItems As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pgeChanges As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridChanges As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel4 As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents Label2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents dtMinutesChanges As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents expExcel As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents imlTree As System.Windows.Forms.ImageList
End Class
