Partial Class frmLegiFileType
    Inherits GarnoDor.Controls.Form

    Friend WithEvents chkUserUser1Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserUser1Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserUser2Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserLookup1Label As GarnoDor.Controls.TextBox
    Friend WithEvents chkUserLookup1Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserLookup1LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserLookup3Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserLookup4Label As GarnoDor.Controls.TextBox
    Friend WithEvents chkUserLookup4Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserLookup3Label As GarnoDor.Controls.TextBox
    Friend WithEvents chkUserLookup3LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserLookup4LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserText2LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserText1LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserDate2Label As GarnoDor.Controls.TextBox
    Friend WithEvents chkUserDate2Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserDate1Label As GarnoDor.Controls.TextBox
    Friend WithEvents chkUserDate1Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserText2Label As GarnoDor.Controls.TextBox
    Friend WithEvents txtUserText1Label As GarnoDor.Controls.TextBox
    Friend WithEvents chkUserText1Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtUserLookup2Label As GarnoDor.Controls.TextBox
    Friend WithEvents chkUserLookup2Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserText2Label As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserLookup2LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserDate1LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUserDate2LabelRequire As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents pgeLookup As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridLegiLookup As GarnoDor.Controls.Grid
    Friend WithEvents pnlLookupFooter As System.Windows.Forms.Panel
    Friend WithEvents cmdLookupReturn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label8 As GarnoDor.Controls.Label
    Friend WithEvents lblUserFieldsHeader As GarnoDor.Controls.Label
    Friend WithEvents chkRenumber As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblFormatWarning As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnFormatHelp As Infragistics.Win.Misc.UltraButton
End Class
