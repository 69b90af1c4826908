Partial Class frmUserAccount
    Inherits GarnoDor.Controls.Form

    Friend WithEvents Label2 As GarnoDor.Controls.Label
    Friend WithEvents pgeGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents picUserLogin As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblUserLogin As GarnoDor.Controls.Label
    Friend WithEvents txtUserLogin As GarnoDor.Controls.TextBox
    Friend WithEvents chkMediaManager As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lnkEditRecipient As System.Windows.Forms.LinkLabel
    Friend WithEvents chkRecipientAutoUpdate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblRecipientInfo As GarnoDor.Controls.Label
    Friend WithEvents linRecipientInfo As GarnoDor.Controls.Label
    Friend WithEvents lblSecurity As GarnoDor.Controls.Label
    Friend WithEvents Label8 As GarnoDor.Controls.Label
    Friend WithEvents Label3 As GarnoDor.Controls.Label
    Friend WithEvents Label4 As GarnoDor.Controls.Label
    Friend WithEvents ComboTextBox1 As GarnoDor.Controls.ComboTextBox
    Friend WithEvents Label5 As GarnoDor.Controls.Label
    Friend WithEvents CsvBox1 As GarnoDor.Controls.CSVBox
    Friend WithEvents Label6 As GarnoDor.Controls.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents chkSecurityUserMustChangePW As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtSecurityExpires As GarnoDor.Controls.DateBox
    Friend WithEvents chkSecurityAccountExpires As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkClerkLetterFactory As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkClerkAgenda As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents pbSignature As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Label10 As GarnoDor.Controls.Label
    Friend WithEvents lblSignatureHelp As GarnoDor.Controls.Label
    Friend WithEvents chkClerk As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label11 As GarnoDor.Controls.Label
    Friend WithEvents lblRefText2 As GarnoDor.Controls.Label
    Friend WithEvents lblRefText1 As GarnoDor.Controls.Label
    Friend WithEvents lblCustomFields As GarnoDor.Controls.Label
    Friend WithEvents linCustomFields As GarnoDor.Controls.Label
    Friend WithEvents txtRefText2 As GarnoDor.Controls.TextBox
    Friend WithEvents txtRefText1 As GarnoDor.Controls.TextBox
    Friend WithEvents txtRefText5 As GarnoDor.Controls.TextBox
    Friend WithEvents lblRefText5 As GarnoDor.Controls.Label
    Friend WithEvents txtRefText4 As GarnoDor.Controls.TextBox
    Friend WithEvents txtRefText3 As GarnoDor.Controls.TextBox
    Friend WithEvents lblRefText4 As GarnoDor.Controls.Label
    Friend WithEvents lblRefText3 As GarnoDor.Controls.Label
    Friend WithEvents chkAutoFill As Infragistics.Win.UltraWinEditors.UltraCheckEditor

End Class
