<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPDFPrintJobList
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

    Friend WithEvents gridMain As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim gridMainBand As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PrintJob", -1)
        Dim gridMainColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim gridMainColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
        Dim gridMainColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageCount")
        Dim gridMainColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileSize")
        Dim gridMainColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Successful")
        Me.gridMain = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdOpen = New Infragistics.Win.Misc.UltraButton()
        Me.cmdRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridMain
        '
        Me.gridMain.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        gridMainColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn1.Header.Caption = "Received"
        gridMainColumn1.Header.VisiblePosition = 0
        gridMainColumn1.Width = 120
        gridMainColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn2.Header.Caption = "Title"
        gridMainColumn2.Header.VisiblePosition = 1
        gridMainColumn2.Width = 260
        gridMainColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn3.Header.Caption = "Pages"
        gridMainColumn3.Header.VisiblePosition = 2
        gridMainColumn3.Width = 60
        gridMainColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn4.Header.Caption = "Size"
        gridMainColumn4.Header.VisiblePosition = 3
        gridMainColumn4.Width = 80
        gridMainColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn5.Header.Caption = "Successful"
        gridMainColumn5.Header.VisiblePosition = 4
        gridMainColumn5.Width = 70
        gridMainBand.Columns.AddRange(New Object() {gridMainColumn1, gridMainColumn2, gridMainColumn3, gridMainColumn4, gridMainColumn5})
        gridMainBand.Header.Caption = ""
        Me.gridMain.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridMain.DisplayLayout.BandsSerializer.Add(gridMainBand)
        Me.gridMain.DisplayLayout.GroupByBox.Hidden = True
        Me.gridMain.DisplayLayout.MaxBandDepth = 1
        Me.gridMain.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridMain.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridMain.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridMain.Location = New System.Drawing.Point(12, 12)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.Size = New System.Drawing.Size(616, 344)
        Me.gridMain.TabIndex = 0
        '
        'cmdOpen
        '
        Me.cmdOpen.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdOpen.Location = New System.Drawing.Point(336, 364)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(92, 23)
        Me.cmdOpen.TabIndex = 1
        Me.cmdOpen.Text = "&Open"
        Me.cmdOpen.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.Location = New System.Drawing.Point(436, 364)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(92, 23)
        Me.cmdRefresh.TabIndex = 2
        Me.cmdRefresh.Text = "&Refresh"
        Me.cmdRefresh.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(536, 364)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmPDFPrintJobList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.gridMain)
        Me.Name = "frmPDFPrintJobList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PDF Inbox"
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
