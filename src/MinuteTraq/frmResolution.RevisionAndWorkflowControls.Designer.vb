Partial Class frmResolution
    Inherits GarnoDor.Controls.Form

    Friend WithEvents cboUserUser1 As GarnoDor.Controls.ComboTextBox
    Friend WithEvents timLockInfo As System.Windows.Forms.Timer
    Friend WithEvents tmrTitleResize As System.Windows.Forms.Timer
    Friend WithEvents pnlRevision As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents btnHistoryBack As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnHistoryNext As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lnkWorkflowNormalView As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkWorkflowEditView As System.Windows.Forms.LinkLabel
    Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents picClerkLock As Infragistics.Win.UltraWinEditors.UltraPictureBox
End Class
