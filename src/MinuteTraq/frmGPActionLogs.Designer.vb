<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGPActionLogs
    Inherits Global.MinuteTraq.GarnoDor.Controls.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDateFrom As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDateFrom As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblDateTo As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDateTo As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents cmdSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gridMain As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdMore As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblDateFrom = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDateFrom = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblDateTo = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDateTo = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.cmdSearch = New Infragistics.Win.Misc.UltraButton()
        Me.gridMain = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdMore = New Infragistics.Win.Misc.UltraButton()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateFrom
        '
        Me.lblDateFrom.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateFrom.Location = New System.Drawing.Point(12, 16)
        Me.lblDateFrom.Name = "lblDateFrom"
        Me.lblDateFrom.Size = New System.Drawing.Size(40, 16)
        Me.lblDateFrom.TabIndex = 0
        Me.lblDateFrom.Text = "From"
        '
        'txtDateFrom
        '
        Me.txtDateFrom.Location = New System.Drawing.Point(56, 12)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.Size = New System.Drawing.Size(110, 21)
        Me.txtDateFrom.TabIndex = 1
        '
        'lblDateTo
        '
        Me.lblDateTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateTo.Location = New System.Drawing.Point(176, 16)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(24, 16)
        Me.lblDateTo.TabIndex = 2
        Me.lblDateTo.Text = "To"
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(204, 12)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(110, 21)
        Me.txtDateTo.TabIndex = 3
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(324, 11)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(92, 23)
        Me.cmdSearch.TabIndex = 4
        Me.cmdSearch.Text = "&Search"
        Me.cmdSearch.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'gridMain
        '
        Me.gridMain.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridMain.DisplayLayout.GroupByBox.Hidden = True
        Me.gridMain.DisplayLayout.MaxBandDepth = 1
        Me.gridMain.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridMain.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridMain.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridMain.Location = New System.Drawing.Point(12, 44)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.Size = New System.Drawing.Size(676, 348)
        Me.gridMain.TabIndex = 5
        '
        'cmdMore
        '
        Me.cmdMore.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdMore.Location = New System.Drawing.Point(496, 404)
        Me.cmdMore.Enabled = False
        Me.cmdMore.Name = "cmdMore"
        Me.cmdMore.Size = New System.Drawing.Size(92, 23)
        Me.cmdMore.TabIndex = 6
        Me.cmdMore.Text = "&More"
        Me.cmdMore.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(596, 404)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmGPActionLogs
        '
        Me.AcceptButton = Me.cmdSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(700, 440)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdMore)
        Me.Controls.Add(Me.gridMain)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.txtDateTo)
        Me.Controls.Add(Me.lblDateTo)
        Me.Controls.Add(Me.txtDateFrom)
        Me.Controls.Add(Me.lblDateFrom)
        Me.Name = "frmGPActionLogs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tallerio Platform Sync Logs"
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
