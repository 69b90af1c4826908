<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimeSync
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

    Friend WithEvents lblSystemTimeCaption As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblSystemTime As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSyncTimeCaption As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblSyncTime As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOffsetCaption As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblOffset As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDiagnostic As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblSystemTimeCaption = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSystemTime = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSyncTimeCaption = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSyncTime = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOffsetCaption = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblOffset = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDiagnostic = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.tmrRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblSystemTimeCaption
        '
        Me.lblSystemTimeCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSystemTimeCaption.Location = New System.Drawing.Point(12, 16)
        Me.lblSystemTimeCaption.Name = "lblSystemTimeCaption"
        Me.lblSystemTimeCaption.Size = New System.Drawing.Size(130, 16)
        Me.lblSystemTimeCaption.TabIndex = 0
        Me.lblSystemTimeCaption.Text = "Computer clock"
        '
        'lblSystemTime
        '
        Me.lblSystemTime.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSystemTime.Location = New System.Drawing.Point(148, 16)
        Me.lblSystemTime.Name = "lblSystemTime"
        Me.lblSystemTime.Size = New System.Drawing.Size(260, 16)
        Me.lblSystemTime.TabIndex = 1
        Me.lblSystemTime.Text = ""
        '
        'lblSyncTimeCaption
        '
        Me.lblSyncTimeCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSyncTimeCaption.Location = New System.Drawing.Point(12, 40)
        Me.lblSyncTimeCaption.Name = "lblSyncTimeCaption"
        Me.lblSyncTimeCaption.Size = New System.Drawing.Size(130, 16)
        Me.lblSyncTimeCaption.TabIndex = 2
        Me.lblSyncTimeCaption.Text = "Synchronized clock"
        '
        'lblSyncTime
        '
        Me.lblSyncTime.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSyncTime.Location = New System.Drawing.Point(148, 40)
        Me.lblSyncTime.Name = "lblSyncTime"
        Me.lblSyncTime.Size = New System.Drawing.Size(260, 16)
        Me.lblSyncTime.TabIndex = 3
        Me.lblSyncTime.Text = ""
        '
        'lblOffsetCaption
        '
        Me.lblOffsetCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOffsetCaption.Location = New System.Drawing.Point(12, 64)
        Me.lblOffsetCaption.Name = "lblOffsetCaption"
        Me.lblOffsetCaption.Size = New System.Drawing.Size(130, 16)
        Me.lblOffsetCaption.TabIndex = 4
        Me.lblOffsetCaption.Text = "Difference"
        '
        'lblOffset
        '
        Me.lblOffset.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOffset.Location = New System.Drawing.Point(148, 64)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(260, 16)
        Me.lblOffset.TabIndex = 5
        Me.lblOffset.Text = ""
        '
        'lblDiagnostic
        '
        Me.lblDiagnostic.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDiagnostic.Location = New System.Drawing.Point(12, 92)
        Me.lblDiagnostic.Name = "lblDiagnostic"
        Me.lblDiagnostic.Size = New System.Drawing.Size(396, 52)
        Me.lblDiagnostic.TabIndex = 6
        Me.lblDiagnostic.Text = ""
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(316, 156)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Interval = 1000
        '
        'frmTimeSync
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(420, 190)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblDiagnostic)
        Me.Controls.Add(Me.lblOffset)
        Me.Controls.Add(Me.lblOffsetCaption)
        Me.Controls.Add(Me.lblSyncTime)
        Me.Controls.Add(Me.lblSyncTimeCaption)
        Me.Controls.Add(Me.lblSystemTime)
        Me.Controls.Add(Me.lblSystemTimeCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmTimeSync"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Clock Diagnostic"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
