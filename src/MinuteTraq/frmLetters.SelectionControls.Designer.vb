Partial Class frmLetters
    Inherits GarnoDor.Controls.Form

    Friend WithEvents lnkSelectToBeEmailed As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSelectNone As System.Windows.Forms.LinkLabel
    Friend WithEvents grpSelect As System.Windows.Forms.GroupBox

End Class
