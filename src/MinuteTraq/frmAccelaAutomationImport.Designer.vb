<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccelaAutomationImport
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
    Friend WithEvents lblSearch As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtSearch As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkFilterByCondition As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkImportDocuments As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdSearch As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lstRecords As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdImport As Infragistics.Win.Misc.UltraButton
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
        Me.lblSearch = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSearch = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkFilterByCondition = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkImportDocuments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdSearch = New Infragistics.Win.Misc.UltraButton()
        Me.lstRecords = New System.Windows.Forms.CheckedListBox()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdImport = New Infragistics.Win.Misc.UltraButton()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateFrom
        '
        Me.lblDateFrom.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateFrom.Location = New System.Drawing.Point(12, 16)
        Me.lblDateFrom.Name = "lblDateFrom"
        Me.lblDateFrom.Size = New System.Drawing.Size(72, 16)
        Me.lblDateFrom.TabIndex = 0
        Me.lblDateFrom.Text = "Opened from"
        '
        'txtDateFrom
        '
        Me.txtDateFrom.Location = New System.Drawing.Point(88, 12)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.Size = New System.Drawing.Size(110, 21)
        Me.txtDateFrom.TabIndex = 1
        '
        'lblDateTo
        '
        Me.lblDateTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateTo.Location = New System.Drawing.Point(208, 16)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(24, 16)
        Me.lblDateTo.TabIndex = 2
        Me.lblDateTo.Text = "to"
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(236, 12)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(110, 21)
        Me.txtDateTo.TabIndex = 3
        '
        'lblSearch
        '
        Me.lblSearch.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSearch.Location = New System.Drawing.Point(12, 44)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(72, 16)
        Me.lblSearch.TabIndex = 4
        Me.lblSearch.Text = "Search for"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(88, 40)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(258, 21)
        Me.txtSearch.TabIndex = 5
        '
        'chkFilterByCondition
        '
        Me.chkFilterByCondition.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFilterByCondition.Location = New System.Drawing.Point(356, 14)
        Me.chkFilterByCondition.Checked = True
        Me.chkFilterByCondition.Name = "chkFilterByCondition"
        Me.chkFilterByCondition.Size = New System.Drawing.Size(272, 20)
        Me.chkFilterByCondition.TabIndex = 6
        Me.chkFilterByCondition.Text = "Only records whose condition calls for a meeting"
        '
        'chkImportDocuments
        '
        Me.chkImportDocuments.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkImportDocuments.Location = New System.Drawing.Point(356, 42)
        Me.chkImportDocuments.Checked = True
        Me.chkImportDocuments.Name = "chkImportDocuments"
        Me.chkImportDocuments.Size = New System.Drawing.Size(272, 20)
        Me.chkImportDocuments.TabIndex = 7
        Me.chkImportDocuments.Text = "Import the records' documents as attachments"
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(536, 68)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(92, 23)
        Me.cmdSearch.TabIndex = 8
        Me.cmdSearch.Text = "&Search"
        Me.cmdSearch.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lstRecords
        '
        Me.lstRecords.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstRecords.Location = New System.Drawing.Point(12, 100)
        Me.lstRecords.CheckOnClick = True
        Me.lstRecords.IntegralHeight = False
        Me.lstRecords.Name = "lstRecords"
        Me.lstRecords.Size = New System.Drawing.Size(616, 280)
        Me.lstRecords.TabIndex = 9
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(12, 392)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(616, 20)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = ""
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdImport.Location = New System.Drawing.Point(436, 424)
        Me.cmdImport.Enabled = False
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(92, 23)
        Me.cmdImport.TabIndex = 11
        Me.cmdImport.Text = "&Import"
        Me.cmdImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(536, 424)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmAccelaAutomationImport
        '
        Me.AcceptButton = Me.cmdSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(640, 460)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lstRecords)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.chkImportDocuments)
        Me.Controls.Add(Me.chkFilterByCondition)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.txtDateTo)
        Me.Controls.Add(Me.lblDateTo)
        Me.Controls.Add(Me.txtDateFrom)
        Me.Controls.Add(Me.lblDateFrom)
        Me.Name = "frmAccelaAutomationImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Accela Automation Import"
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
