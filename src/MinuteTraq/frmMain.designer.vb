Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents optResolutionFilterMeeting As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents optResolutionFilterStatus As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents splitTaskPane As System.Windows.Forms.Splitter
    Friend WithEvents UltraExplorerBarContainerControl2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents optMinutesView As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents chkMinutesTranscribing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraExplorerBarContainerControl3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents optLettersView As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents cmdPDFPrintManager As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents cmdMeetingGroup As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlMediaArea As System.Windows.Forms.Panel
    Friend WithEvents splitMediaViewerVertical As System.Windows.Forms.Splitter
    Friend WithEvents tbMain As GarnoDor.Controls.ToolBarsManager
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraExplorerBarContainerControl4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents ctlSpeakerQueue As EBSpeakerQueueControl
    Private WithEvents timUpdateCheck As System.Windows.Forms.Timer
    Friend WithEvents lnkDetectedUpdate As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
End Class
