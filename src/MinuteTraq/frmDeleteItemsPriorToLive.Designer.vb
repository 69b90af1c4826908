<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteItemsPriorToLive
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
    Friend WithEvents lblMessage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents gridMain As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim gridMainBand As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Meeting", -1)
        Dim gridMainColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingDate")
        Dim gridMainColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingGroupID", -1, "Department")
        Dim gridMainColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingTypeID", -1, "MeetingType")
        Dim gridMainValueListDepartment As Infragistics.Win.ValueList = New Infragistics.Win.ValueList()
        Dim gridMainValueListMeetingType As Infragistics.Win.ValueList = New Infragistics.Win.ValueList()
        Me.dsMain = New M2Common.DB()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.gridMain = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdDelete = New Infragistics.Win.Misc.UltraButton()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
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
        'lblMessage
        '
        Me.lblMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(496, 48)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = ""
        '
        'gridMain
        '
        Me.gridMain.DataSource = Me.dsMain.Meeting
        Me.gridMain.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        gridMainColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn1.Header.Caption = "Date"
        gridMainColumn1.Header.VisiblePosition = 0
        gridMainColumn1.Width = 130
        gridMainColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn2.Header.Caption = "Meeting Group"
        gridMainColumn2.Header.VisiblePosition = 1
        gridMainColumn2.Width = 180
        gridMainColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        gridMainColumn3.Header.Caption = "Type"
        gridMainColumn3.Header.VisiblePosition = 2
        gridMainColumn3.Width = 160
        gridMainBand.Columns.AddRange(New Object() {gridMainColumn1, gridMainColumn2, gridMainColumn3})
        gridMainBand.Header.Caption = ""
        Me.gridMain.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridMain.DisplayLayout.BandsSerializer.Add(gridMainBand)
        gridMainValueListDepartment.Key = "Department"
        gridMainValueListMeetingType.Key = "MeetingType"
        Me.gridMain.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {gridMainValueListDepartment, gridMainValueListMeetingType})
        Me.gridMain.DisplayLayout.GroupByBox.Hidden = True
        Me.gridMain.DisplayLayout.MaxBandDepth = 1
        Me.gridMain.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridMain.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridMain.Location = New System.Drawing.Point(12, 64)
        Me.gridMain.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridMain.Name = "gridMain"
        Me.gridMain.Size = New System.Drawing.Size(496, 264)
        Me.gridMain.TabIndex = 1
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(316, 344)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(92, 23)
        Me.cmdDelete.TabIndex = 2
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(416, 344)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmDeleteItemsPriorToLive
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(520, 380)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.gridMain)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmDeleteItemsPriorToLive"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Delete Items Prior to Live"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
