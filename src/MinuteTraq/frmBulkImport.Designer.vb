<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBulkImport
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

    Friend WithEvents lblImportType As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboImportType As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblPath As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPath As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents cmdBrowse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblWorksheet As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtWorksheet As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblHelp As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblImportType = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboImportType = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblPath = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPath = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdBrowse = New Infragistics.Win.Misc.UltraButton()
        Me.lblWorksheet = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtWorksheet = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblHelp = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdImport = New Infragistics.Win.Misc.UltraButton()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cboImportType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorksheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblImportType
        '
        Me.lblImportType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblImportType.Location = New System.Drawing.Point(12, 16)
        Me.lblImportType.Name = "lblImportType"
        Me.lblImportType.Size = New System.Drawing.Size(100, 16)
        Me.lblImportType.TabIndex = 0
        Me.lblImportType.Text = "Import"
        '
        'cboImportType
        '
        Me.cboImportType.Location = New System.Drawing.Point(116, 12)
        Me.cboImportType.LimitToList = True
        Me.cboImportType.RequiredField = True
        Me.cboImportType.Name = "cboImportType"
        Me.cboImportType.Size = New System.Drawing.Size(200, 21)
        Me.cboImportType.TabIndex = 1
        '
        'lblPath
        '
        Me.lblPath.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPath.Location = New System.Drawing.Point(12, 44)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(100, 16)
        Me.lblPath.TabIndex = 2
        Me.lblPath.Text = "Workbook"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(116, 40)
        Me.txtPath.RequiredField = True
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(332, 21)
        Me.txtPath.TabIndex = 3
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(452, 39)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(56, 23)
        Me.cmdBrowse.TabIndex = 4
        Me.cmdBrowse.Text = "..."
        Me.cmdBrowse.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblWorksheet
        '
        Me.lblWorksheet.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWorksheet.Location = New System.Drawing.Point(12, 72)
        Me.lblWorksheet.Name = "lblWorksheet"
        Me.lblWorksheet.Size = New System.Drawing.Size(100, 16)
        Me.lblWorksheet.TabIndex = 5
        Me.lblWorksheet.Text = "Worksheet"
        '
        'txtWorksheet
        '
        Me.txtWorksheet.Location = New System.Drawing.Point(116, 68)
        Me.txtWorksheet.RequiredField = True
        Me.txtWorksheet.Name = "txtWorksheet"
        Me.txtWorksheet.Size = New System.Drawing.Size(200, 21)
        Me.txtWorksheet.TabIndex = 6
        '
        'lblHelp
        '
        Me.lblHelp.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHelp.Location = New System.Drawing.Point(12, 100)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(496, 48)
        Me.lblHelp.TabIndex = 7
        Me.lblHelp.Text = "The first row of the worksheet names the columns. Columns named like the fields of the list are imported; rows matching an existing entry update it."
        '
        'lblStatus
        '
        Me.lblStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(12, 152)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(496, 64)
        Me.lblStatus.TabIndex = 8
        Me.lblStatus.Text = ""
        '
        'cmdImport
        '
        Me.cmdImport.Location = New System.Drawing.Point(316, 228)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(92, 23)
        Me.cmdImport.TabIndex = 9
        Me.cmdImport.Text = "&Import"
        Me.cmdImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(416, 228)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmBulkImport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 260)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.txtWorksheet)
        Me.Controls.Add(Me.lblWorksheet)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.cboImportType)
        Me.Controls.Add(Me.lblImportType)
        Me.Name = "frmBulkImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bulk Import"
        CType(Me.cboImportType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorksheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
