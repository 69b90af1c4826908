<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserSettings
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

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblMRUMaxCount As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtMRUMaxCount As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblWorkFileRetention As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtWorkFileRetention As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblPlannerWarningDays As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPlannerWarningDays As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblPlannerCriticalDays As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPlannerCriticalDays As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents chkAutoBackupEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAudioFeedbackEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEditOptionDisableProperCasing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPDFPrintingAlwaysProcessPDFs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMRUMaxCount = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtMRUMaxCount = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblWorkFileRetention = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtWorkFileRetention = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblPlannerWarningDays = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPlannerWarningDays = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblPlannerCriticalDays = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPlannerCriticalDays = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkAutoBackupEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkAudioFeedbackEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkEditOptionDisableProperCasing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPDFPrintingAlwaysProcessPDFs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtMRUMaxCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkFileRetention, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlannerWarningDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlannerCriticalDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance1
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(460, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " User Settings"
        '
        'lblMRUMaxCount
        '
        Me.lblMRUMaxCount.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMRUMaxCount.Location = New System.Drawing.Point(12, 36)
        Me.lblMRUMaxCount.Name = "lblMRUMaxCount"
        Me.lblMRUMaxCount.Size = New System.Drawing.Size(150, 16)
        Me.lblMRUMaxCount.TabIndex = 1
        Me.lblMRUMaxCount.Text = "Recent items shown"
        '
        'txtMRUMaxCount
        '
        Me.txtMRUMaxCount.Location = New System.Drawing.Point(166, 32)
        Me.txtMRUMaxCount.Name = "txtMRUMaxCount"
        Me.txtMRUMaxCount.Size = New System.Drawing.Size(80, 21)
        Me.txtMRUMaxCount.TabIndex = 2
        '
        'lblWorkFileRetention
        '
        Me.lblWorkFileRetention.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWorkFileRetention.Location = New System.Drawing.Point(12, 64)
        Me.lblWorkFileRetention.Name = "lblWorkFileRetention"
        Me.lblWorkFileRetention.Size = New System.Drawing.Size(150, 16)
        Me.lblWorkFileRetention.TabIndex = 3
        Me.lblWorkFileRetention.Text = "Keep work files (days)"
        '
        'txtWorkFileRetention
        '
        Me.txtWorkFileRetention.Location = New System.Drawing.Point(166, 60)
        Me.txtWorkFileRetention.Name = "txtWorkFileRetention"
        Me.txtWorkFileRetention.Size = New System.Drawing.Size(80, 21)
        Me.txtWorkFileRetention.TabIndex = 4
        '
        'lblPlannerWarningDays
        '
        Me.lblPlannerWarningDays.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPlannerWarningDays.Location = New System.Drawing.Point(12, 92)
        Me.lblPlannerWarningDays.Name = "lblPlannerWarningDays"
        Me.lblPlannerWarningDays.Size = New System.Drawing.Size(150, 16)
        Me.lblPlannerWarningDays.TabIndex = 5
        Me.lblPlannerWarningDays.Text = "Planner warning (days)"
        '
        'txtPlannerWarningDays
        '
        Me.txtPlannerWarningDays.Location = New System.Drawing.Point(166, 88)
        Me.txtPlannerWarningDays.Name = "txtPlannerWarningDays"
        Me.txtPlannerWarningDays.Size = New System.Drawing.Size(80, 21)
        Me.txtPlannerWarningDays.TabIndex = 6
        '
        'lblPlannerCriticalDays
        '
        Me.lblPlannerCriticalDays.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPlannerCriticalDays.Location = New System.Drawing.Point(12, 120)
        Me.lblPlannerCriticalDays.Name = "lblPlannerCriticalDays"
        Me.lblPlannerCriticalDays.Size = New System.Drawing.Size(150, 16)
        Me.lblPlannerCriticalDays.TabIndex = 7
        Me.lblPlannerCriticalDays.Text = "Planner critical (days)"
        '
        'txtPlannerCriticalDays
        '
        Me.txtPlannerCriticalDays.Location = New System.Drawing.Point(166, 116)
        Me.txtPlannerCriticalDays.Name = "txtPlannerCriticalDays"
        Me.txtPlannerCriticalDays.Size = New System.Drawing.Size(80, 21)
        Me.txtPlannerCriticalDays.TabIndex = 8
        '
        'chkAutoBackupEnabled
        '
        Me.chkAutoBackupEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAutoBackupEnabled.Location = New System.Drawing.Point(166, 146)
        Me.chkAutoBackupEnabled.Name = "chkAutoBackupEnabled"
        Me.chkAutoBackupEnabled.Size = New System.Drawing.Size(282, 16)
        Me.chkAutoBackupEnabled.TabIndex = 9
        Me.chkAutoBackupEnabled.Text = "Back up open minutes automatically"
        '
        'chkAudioFeedbackEnabled
        '
        Me.chkAudioFeedbackEnabled.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAudioFeedbackEnabled.Location = New System.Drawing.Point(166, 174)
        Me.chkAudioFeedbackEnabled.Name = "chkAudioFeedbackEnabled"
        Me.chkAudioFeedbackEnabled.Size = New System.Drawing.Size(282, 16)
        Me.chkAudioFeedbackEnabled.TabIndex = 10
        Me.chkAudioFeedbackEnabled.Text = "Play sounds"
        '
        'chkEditOptionDisableProperCasing
        '
        Me.chkEditOptionDisableProperCasing.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkEditOptionDisableProperCasing.Location = New System.Drawing.Point(166, 202)
        Me.chkEditOptionDisableProperCasing.Name = "chkEditOptionDisableProperCasing"
        Me.chkEditOptionDisableProperCasing.Size = New System.Drawing.Size(282, 16)
        Me.chkEditOptionDisableProperCasing.TabIndex = 11
        Me.chkEditOptionDisableProperCasing.Text = "Do not capitalize names as they are typed"
        '
        'chkPDFPrintingAlwaysProcessPDFs
        '
        Me.chkPDFPrintingAlwaysProcessPDFs.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPDFPrintingAlwaysProcessPDFs.Location = New System.Drawing.Point(166, 230)
        Me.chkPDFPrintingAlwaysProcessPDFs.Name = "chkPDFPrintingAlwaysProcessPDFs"
        Me.chkPDFPrintingAlwaysProcessPDFs.Size = New System.Drawing.Size(282, 16)
        Me.chkPDFPrintingAlwaysProcessPDFs.TabIndex = 12
        Me.chkPDFPrintingAlwaysProcessPDFs.Text = "Always process PDF files when printing"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(252, 264)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(356, 264)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmUserSettings
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(460, 299)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkPDFPrintingAlwaysProcessPDFs)
        Me.Controls.Add(Me.chkEditOptionDisableProperCasing)
        Me.Controls.Add(Me.chkAudioFeedbackEnabled)
        Me.Controls.Add(Me.chkAutoBackupEnabled)
        Me.Controls.Add(Me.txtPlannerCriticalDays)
        Me.Controls.Add(Me.lblPlannerCriticalDays)
        Me.Controls.Add(Me.txtPlannerWarningDays)
        Me.Controls.Add(Me.lblPlannerWarningDays)
        Me.Controls.Add(Me.txtWorkFileRetention)
        Me.Controls.Add(Me.lblWorkFileRetention)
        Me.Controls.Add(Me.txtMRUMaxCount)
        Me.Controls.Add(Me.lblMRUMaxCount)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Settings"
        CType(Me.txtMRUMaxCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkFileRetention, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlannerWarningDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlannerCriticalDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
