<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBigFileProgress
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

    Friend WithEvents lblCaption As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents barProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTransferRate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblCaption = New Infragistics.Win.Misc.UltraLabel()
        Me.barProgress = New System.Windows.Forms.ProgressBar()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTransferRate = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCaption.Location = New System.Drawing.Point(12, 12)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(416, 20)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = ""
        '
        'barProgress
        '
        Me.barProgress.Location = New System.Drawing.Point(12, 40)
        Me.barProgress.Maximum = 100
        Me.barProgress.Name = "barProgress"
        Me.barProgress.Size = New System.Drawing.Size(416, 20)
        Me.barProgress.TabIndex = 1
        '
        'lblStatus
        '
        Me.lblStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(12, 68)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(416, 20)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = ""
        '
        'lblTransferRate
        '
        Me.lblTransferRate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTransferRate.Location = New System.Drawing.Point(12, 92)
        Me.lblTransferRate.Name = "lblTransferRate"
        Me.lblTransferRate.Size = New System.Drawing.Size(300, 20)
        Me.lblTransferRate.TabIndex = 3
        Me.lblTransferRate.Text = ""
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(336, 116)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Interval = 250
        '
        'frmBigFileProgress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(440, 150)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblTransferRate)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.barProgress)
        Me.Controls.Add(Me.lblCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmBigFileProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transferring Files"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
