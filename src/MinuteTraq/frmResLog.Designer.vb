<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResLog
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
    Friend WithEvents lblReason As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboResolutionSaveReasonID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblComment As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtComment As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkIncrementRevision As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReason = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboResolutionSaveReasonID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblComment = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtComment = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkIncrementRevision = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cboResolutionSaveReasonID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(416, 32)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Enter the reason for this change."
        '
        'lblReason
        '
        Me.lblReason.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReason.Location = New System.Drawing.Point(12, 56)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(100, 16)
        Me.lblReason.TabIndex = 1
        Me.lblReason.Text = "Reason"
        '
        'cboResolutionSaveReasonID
        '
        Me.cboResolutionSaveReasonID.Location = New System.Drawing.Point(116, 52)
        Me.cboResolutionSaveReasonID.LimitToList = True
        Me.cboResolutionSaveReasonID.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboResolutionSaveReasonID.Name = "cboResolutionSaveReasonID"
        Me.cboResolutionSaveReasonID.Size = New System.Drawing.Size(312, 21)
        Me.cboResolutionSaveReasonID.TabIndex = 2
        '
        'lblComment
        '
        Me.lblComment.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblComment.Location = New System.Drawing.Point(12, 84)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(100, 16)
        Me.lblComment.TabIndex = 3
        Me.lblComment.Text = "Comment"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(116, 80)
        Me.txtComment.Multiline = True
        Me.txtComment.MaxLength = 2000
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(312, 96)
        Me.txtComment.TabIndex = 4
        '
        'chkIncrementRevision
        '
        Me.chkIncrementRevision.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIncrementRevision.Location = New System.Drawing.Point(116, 184)
        Me.chkIncrementRevision.Name = "chkIncrementRevision"
        Me.chkIncrementRevision.Size = New System.Drawing.Size(312, 20)
        Me.chkIncrementRevision.TabIndex = 5
        Me.chkIncrementRevision.Text = "Save as a new revision"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(236, 216)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(336, 216)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmResLog
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(440, 250)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkIncrementRevision)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.lblComment)
        Me.Controls.Add(Me.cboResolutionSaveReasonID)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmResLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Log"
        CType(Me.cboResolutionSaveReasonID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
