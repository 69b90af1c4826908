Partial Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form

    Friend WithEvents lblBody As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlDiscussionInsert As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblDiscussionInsert As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDiscussion As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlCommentsInsert As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblCommentsInsert As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlComments As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents lblComments As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlCommentsBorder As System.Windows.Forms.Panel
    Friend WithEvents fragComments As MinuteTraq.GarnoDor.Controls.FragmentEditor
    Friend WithEvents txtUserText2 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblUserText2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboUserLookup1 As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblUserLookup1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblUserLookup2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboUserLookup2 As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblUserLookup3 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblUserLookup4 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblUserDate1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblUserDate2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlUserFields As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents txtUserDate2 As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents txtUserDate1 As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents cboUserLookup4 As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents cboUserLookup3 As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblPnlUserFieldsHeading As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtUserText1 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblUserText1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lnkSynchRouting As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkResolutionBudgetCopyDescription As System.Windows.Forms.LinkLabel
    Friend WithEvents lblFunctions As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblProjects As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtFunctions As MinuteTraq.GarnoDor.Controls.CSVBox
    Friend WithEvents txtProjects As MinuteTraq.GarnoDor.Controls.CSVBox
    Friend WithEvents gridLink As MinuteTraq.GarnoDor.Controls.Grid
    Friend WithEvents lnkResLinkAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents picConfidential As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblUserDept2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboUserDept2 As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblUserDept1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboUserDept1 As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblUserUser2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboUserUser2 As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblUserUser1 As MinuteTraq.GarnoDor.Controls.Label

End Class
