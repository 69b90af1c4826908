Partial Class frmAttachment
    Inherits MinuteTraq.GarnoDor.Controls.Form

    Friend WithEvents splitHistory2 As System.Windows.Forms.Splitter
    Friend WithEvents Label3 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblSecurityConfidential As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblParentConfidential As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents picParentConfidential As Infragistics.Win.UltraWinEditors.UltraPictureBox
End Class
