<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGPProgress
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
    Friend WithEvents barProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents txtMessages As System.Windows.Forms.TextBox
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.barProgress = New System.Windows.Forms.ProgressBar()
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(416, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = ""
        '
        'barProgress
        '
        Me.barProgress.Location = New System.Drawing.Point(12, 40)
        Me.barProgress.Name = "barProgress"
        Me.barProgress.Size = New System.Drawing.Size(416, 20)
        Me.barProgress.TabIndex = 1
        '
        'txtMessages
        '
        Me.txtMessages.Location = New System.Drawing.Point(12, 68)
        Me.txtMessages.Multiline = True
        Me.txtMessages.ReadOnly = True
        Me.txtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.Size = New System.Drawing.Size(416, 84)
        Me.txtMessages.TabIndex = 2
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(336, 164)
        Me.cmdClose.Enabled = False
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmGPProgress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(440, 200)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.txtMessages)
        Me.Controls.Add(Me.barProgress)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmGPProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tallerio Platform"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
