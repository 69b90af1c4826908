Partial Class frmAgenda
    Inherits GarnoDor.Controls.Form


    Friend WithEvents txtTitle As GarnoDor.Controls.TextBox
    Friend WithEvents pgeAddItems As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtDuration As GarnoDor.Controls.NumberBox
    Friend WithEvents lblDuration As GarnoDor.Controls.Label
    Friend WithEvents lblDurationIncrement As GarnoDor.Controls.Label
    Friend WithEvents lblStart As GarnoDor.Controls.Label
    Friend WithEvents Label1 As GarnoDor.Controls.Label
    Friend WithEvents pgeTime As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pbTile As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents gridTime As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents pnlTimeHeader As System.Windows.Forms.Panel
    Friend WithEvents lblMeetingTime As GarnoDor.Controls.Label
    Friend WithEvents pgePublicSpeakers As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeAgendaUpdateRequests As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridUpdateRequests As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pgeChanges As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents gridChanges As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Panel4 As GarnoDor.Controls.Panel
    Friend WithEvents dtAgendaChanges As GarnoDor.Controls.DateBox
    Friend WithEvents Label2 As GarnoDor.Controls.Label
    Friend WithEvents expExcel As Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter
    Friend WithEvents imlTree As System.Windows.Forms.ImageList

End Class
