Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolBars

Partial Class frmAgenda
    Inherits GarnoDor.Controls.Form

    'Required by the Windows Form Designer
    Friend WithEvents tbForm As GarnoDor.Controls.ToolBarsManager
    Friend WithEvents frmAgenda_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAgenda_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolBars.UltraToolBarsDockArea
    Friend WithEvents _frmAgenda_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolBars.UltraToolBarsDockArea
    Friend WithEvents _frmAgenda_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolBars.UltraToolBarsDockArea
    Friend WithEvents _frmAgenda_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolBars.UltraToolBarsDockArea
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents treeMain As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents tabMain As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents pgeResolutions As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgePublicHearings As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeCommunications As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeMinutes As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblHeading As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents splitTree As System.Windows.Forms.Splitter
    Friend WithEvents pnlTree As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridResolutions As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents tipMain As System.Windows.Forms.ToolTip
    Friend WithEvents cmdNextMeeting As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPreviousMeeting As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridPublicHearings As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridCommunications As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents gridMinutes As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents tabOuter As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents pgeEditor As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pnlComments As GarnoDor.Controls.Panel
    Friend WithEvents pnlCommentsBorder As System.Windows.Forms.Panel
    Friend WithEvents fragComments As GarnoDor.Controls.FragmentEditor
    Friend WithEvents pnlItemTitle As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As GarnoDor.Controls.Label
    Friend WithEvents pnlDetailsHeading As System.Windows.Forms.Panel
    Friend WithEvents lblDetailsTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDetailsSubject As Infragistics.Win.Misc.UltraLabel

End Class
