Partial Class frmLetters
    Inherits MinuteTraq.GarnoDor.Controls.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents _frmLetters_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmLetters_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmLetters_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents treeMain As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents lblHeading As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents splitTree As System.Windows.Forms.Splitter
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents imlTree As System.Windows.Forms.ImageList
    Friend WithEvents tipMain As System.Windows.Forms.ToolTip
    Friend WithEvents cmdNextMeeting As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPreviousMeeting As Infragistics.Win.Misc.UltraButton
    Friend WithEvents tabDetails As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents pnlDetails As System.Windows.Forms.Panel
    Friend WithEvents pnlNavigator As System.Windows.Forms.Panel
    Friend WithEvents pnlDetailsHeading As System.Windows.Forms.Panel
    Friend WithEvents lblDetailsTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDetailsSubject As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlDetailsTile As System.Windows.Forms.Panel
    Friend WithEvents pbDetailsTile As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblDetailError As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMeetingCancelledAlert As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pgeResolution As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeShared As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents pnlResolutionInfo As System.Windows.Forms.Panel
    Friend WithEvents txtResolutionVoteResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtResolutionCategory As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResolutionVoteResult As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResolutionDepartment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResolutionCategory As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtResolutionDepartment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtResolutionInitiator As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtResolutionStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridLetters As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pgeFactory As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblUpdated As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pgeStart As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdStartCreate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdStartFactory As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFactoryGenerate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFactoryView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gridLetterItem As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pnlFactoryCommands As System.Windows.Forms.Panel
    Friend WithEvents cmdFactoryPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdFactorySend As Infragistics.Win.Misc.UltraButton
#End Region
End Class
