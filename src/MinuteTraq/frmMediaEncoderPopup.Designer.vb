<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMediaEncoderPopup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents optMeeting As System.Windows.Forms.RadioButton
    Friend WithEvents optEvent As System.Windows.Forms.RadioButton
    Friend WithEvents cboMeetingOrEvent As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblProfile As System.Windows.Forms.Label
    Friend WithEvents cboProfile As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkStartPaused As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.optMeeting = New System.Windows.Forms.RadioButton()
        Me.optEvent = New System.Windows.Forms.RadioButton()
        Me.cboMeetingOrEvent = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblProfile = New System.Windows.Forms.Label()
        Me.cboProfile = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkStartPaused = New System.Windows.Forms.CheckBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'optMeeting
        '
        Me.optMeeting.Location = New System.Drawing.Point(12, 12)
        Me.optMeeting.Name = "optMeeting"
        Me.optMeeting.Size = New System.Drawing.Size(100, 20)
        Me.optMeeting.TabIndex = 0
        Me.optMeeting.Text = "Meeting"
        '
        'optEvent
        '
        Me.optEvent.Location = New System.Drawing.Point(118, 12)
        Me.optEvent.Name = "optEvent"
        Me.optEvent.Size = New System.Drawing.Size(120, 20)
        Me.optEvent.TabIndex = 1
        Me.optEvent.Text = "Media Event"
        '
        'cboMeetingOrEvent
        '
        Me.cboMeetingOrEvent.Location = New System.Drawing.Point(12, 38)
        Me.cboMeetingOrEvent.Name = "cboMeetingOrEvent"
        Me.cboMeetingOrEvent.Size = New System.Drawing.Size(376, 21)
        Me.cboMeetingOrEvent.TabIndex = 2
        '
        'lblProfile
        '
        Me.lblProfile.Location = New System.Drawing.Point(12, 71)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(60, 20)
        Me.lblProfile.TabIndex = 3
        Me.lblProfile.Text = "Profile:"
        '
        'cboProfile
        '
        Me.cboProfile.Location = New System.Drawing.Point(78, 68)
        Me.cboProfile.Name = "cboProfile"
        Me.cboProfile.Size = New System.Drawing.Size(160, 21)
        Me.cboProfile.TabIndex = 4
        '
        'chkStartPaused
        '
        Me.chkStartPaused.Location = New System.Drawing.Point(12, 98)
        Me.chkStartPaused.Name = "chkStartPaused"
        Me.chkStartPaused.Size = New System.Drawing.Size(200, 20)
        Me.chkStartPaused.TabIndex = 5
        Me.chkStartPaused.Text = "Start paused"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(232, 128)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "Start"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(313, 128)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'frmMediaEncoderPopup
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(400, 163)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkStartPaused)
        Me.Controls.Add(Me.cboProfile)
        Me.Controls.Add(Me.lblProfile)
        Me.Controls.Add(Me.cboMeetingOrEvent)
        Me.Controls.Add(Me.optEvent)
        Me.Controls.Add(Me.optMeeting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMediaEncoderPopup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
End Class
