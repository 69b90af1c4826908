<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResolutionApproval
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

    Friend WithEvents lblResolution As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStep As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblComment As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtComment As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblResolution = New Infragistics.Win.Misc.UltraLabel()
        Me.lblStep = New Infragistics.Win.Misc.UltraLabel()
        Me.lblComment = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtComment = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblResolution
        '
        Me.lblResolution.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResolution.Location = New System.Drawing.Point(12, 12)
        Me.lblResolution.Name = "lblResolution"
        Me.lblResolution.Size = New System.Drawing.Size(416, 32)
        Me.lblResolution.TabIndex = 0
        Me.lblResolution.Text = ""
        '
        'lblStep
        '
        Me.lblStep.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStep.Location = New System.Drawing.Point(12, 48)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Size = New System.Drawing.Size(416, 32)
        Me.lblStep.TabIndex = 1
        Me.lblStep.Text = ""
        '
        'lblComment
        '
        Me.lblComment.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblComment.Location = New System.Drawing.Point(12, 88)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(100, 16)
        Me.lblComment.TabIndex = 2
        Me.lblComment.Text = "Comment"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(116, 84)
        Me.txtComment.Multiline = True
        Me.txtComment.MaxLength = 2000
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(312, 112)
        Me.txtComment.TabIndex = 3
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(236, 216)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(336, 216)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmResolutionApproval
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(440, 250)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.lblStep)
        Me.Controls.Add(Me.lblResolution)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmResolutionApproval"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Approval"
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
