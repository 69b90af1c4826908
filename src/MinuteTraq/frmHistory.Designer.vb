<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistory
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

    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridMain As Infragistics.Win.UltraWinGrid.UltraGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim gridMainBand As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("History", -1)
        Dim gridMainColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim gridMainColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreatedUserID", -1, "UserAccount")
        Dim gridMainColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SeverityID")
        Dim gridMainColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim gridMainValueListUserAccount As Infragistics.Win.ValueList = New Infragistics.Win.ValueList()
        Me.dsMain = New M2Common.DB()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.gridMain = New Infragistics.Win.UltraWinGrid.UltraGrid()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(616, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = ""
        '
        'gridMain
        '
        Me.gridMain.DataSource = Me.dsMain.History
        Me.gridMain.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        gridMainColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn1.Header.Caption = "Date"
        gridMainColumn1.Header.VisiblePosition = 0
        gridMainColumn1.Width = 130
        gridMainColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn2.Header.Caption = "User"
        gridMainColumn2.Header.VisiblePosition = 1
        gridMainColumn2.Width = 140
        gridMainColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn3.Header.Caption = "Severity"
        gridMainColumn3.Header.VisiblePosition = 2
        gridMainColumn3.Width = 70
        gridMainColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn4.Header.Caption = "Comment"
        gridMainColumn4.Header.VisiblePosition = 3
        gridMainColumn4.Width = 270
        gridMainBand.Columns.AddRange(New Object() {gridMainColumn1, gridMainColumn2, gridMainColumn3, gridMainColumn4})
        gridMainBand.Header.Caption = ""
        Me.gridMain.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridMain.DisplayLayout.BandsSerializer.Add(gridMainBand)
        gridMainValueListUserAccount.Key = "UserAccount"
        Me.gridMain.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {gridMainValueListUserAccount})
        Me.gridMain.DisplayLayout.GroupByBox.Hidden = True
        Me.gridMain.DisplayLayout.MaxBandDepth = 1
        Me.gridMain.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridMain.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridMain.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridMain.Location = New System.Drawing.Point(12, 40)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.Size = New System.Drawing.Size(616, 348)
        Me.gridMain.TabIndex = 1
        '
        'frmHistory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.gridMain)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "frmHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "History"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
