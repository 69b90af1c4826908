<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPromptRemoveFromOutline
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
    Friend WithEvents chkUnlockItem As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdYes As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdNo As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.chkUnlockItem = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdYes = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNo = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(416, 48)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = ""
        '
        'chkUnlockItem
        '
        Me.chkUnlockItem.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUnlockItem.Location = New System.Drawing.Point(12, 68)
        Me.chkUnlockItem.Name = "chkUnlockItem"
        Me.chkUnlockItem.Size = New System.Drawing.Size(416, 36)
        Me.chkUnlockItem.TabIndex = 1
        Me.chkUnlockItem.Text = "Unlock the linked items so they can be placed on another meeting"
        '
        'cmdYes
        '
        Me.cmdYes.Location = New System.Drawing.Point(136, 132)
        Me.cmdYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.cmdYes.Name = "cmdYes"
        Me.cmdYes.Size = New System.Drawing.Size(92, 23)
        Me.cmdYes.TabIndex = 2
        Me.cmdYes.Text = "&Yes"
        Me.cmdYes.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNo
        '
        Me.cmdNo.Location = New System.Drawing.Point(236, 132)
        Me.cmdNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.cmdNo.Name = "cmdNo"
        Me.cmdNo.Size = New System.Drawing.Size(92, 23)
        Me.cmdNo.TabIndex = 3
        Me.cmdNo.Text = "&No"
        Me.cmdNo.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmPromptRemoveFromOutline
        '
        Me.AcceptButton = Me.cmdYes
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdNo
        Me.ClientSize = New System.Drawing.Size(440, 170)
        Me.Controls.Add(Me.cmdNo)
        Me.Controls.Add(Me.cmdYes)
        Me.Controls.Add(Me.chkUnlockItem)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmPromptRemoveFromOutline"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Remove from Outline"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
