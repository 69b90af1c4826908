<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInactiveItemFound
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

    Friend WithEvents lblMessage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdUseOnce As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdMakeActive As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdUseOnce = New Infragistics.Win.Misc.UltraButton()
        Me.cmdMakeActive = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(396, 64)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = ""
        '
        'cmdUseOnce
        '
        Me.cmdUseOnce.Location = New System.Drawing.Point(16, 112)
        Me.cmdUseOnce.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.cmdUseOnce.Name = "cmdUseOnce"
        Me.cmdUseOnce.Size = New System.Drawing.Size(92, 23)
        Me.cmdUseOnce.TabIndex = 1
        Me.cmdUseOnce.Text = "&Use Once"
        Me.cmdUseOnce.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdMakeActive
        '
        Me.cmdMakeActive.Location = New System.Drawing.Point(116, 112)
        Me.cmdMakeActive.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.cmdMakeActive.Name = "cmdMakeActive"
        Me.cmdMakeActive.Size = New System.Drawing.Size(92, 23)
        Me.cmdMakeActive.TabIndex = 2
        Me.cmdMakeActive.Text = "&Make Active"
        Me.cmdMakeActive.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(216, 112)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmInactiveItemFound
        '
        Me.AcceptButton = Me.cmdUseOnce
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(420, 150)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdMakeActive)
        Me.Controls.Add(Me.cmdUseOnce)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmInactiveItemFound"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inactive Item"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
