<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListItemNotFound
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
    Friend WithEvents cmdSetup As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdTryAgain As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdSetup = New Infragistics.Win.Misc.UltraButton()
        Me.cmdTryAgain = New Infragistics.Win.Misc.UltraButton()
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
        'cmdSetup
        '
        Me.cmdSetup.Location = New System.Drawing.Point(116, 112)
        Me.cmdSetup.DialogResult = System.Windows.Forms.DialogResult.No
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(92, 23)
        Me.cmdSetup.TabIndex = 1
        Me.cmdSetup.Text = "&Set Up"
        Me.cmdSetup.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdTryAgain
        '
        Me.cmdTryAgain.Location = New System.Drawing.Point(216, 112)
        Me.cmdTryAgain.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdTryAgain.Name = "cmdTryAgain"
        Me.cmdTryAgain.Size = New System.Drawing.Size(92, 23)
        Me.cmdTryAgain.TabIndex = 2
        Me.cmdTryAgain.Text = "&Try Again"
        Me.cmdTryAgain.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmListItemNotFound
        '
        Me.AcceptButton = Me.cmdSetup
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdTryAgain
        Me.ClientSize = New System.Drawing.Size(420, 150)
        Me.Controls.Add(Me.cmdTryAgain)
        Me.Controls.Add(Me.cmdSetup)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmListItemNotFound"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Item Not Found"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
