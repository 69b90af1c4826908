<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeetingCancel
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

    Friend WithEvents lblMeeting As System.Windows.Forms.Label
    Friend WithEvents lblNextMeeting As System.Windows.Forms.Label
    Friend WithEvents cboNextMeeting As System.Windows.Forms.ComboBox
    Friend WithEvents chkOverwriteVotes As System.Windows.Forms.CheckBox
    Friend WithEvents lblEmailText As System.Windows.Forms.Label
    Friend WithEvents txtEmailText As System.Windows.Forms.TextBox
    Friend WithEvents lblPortalText As System.Windows.Forms.Label
    Friend WithEvents txtPortalText As System.Windows.Forms.TextBox
    Friend WithEvents lblDistributionLists As System.Windows.Forms.Label
    Friend WithEvents lstDistributionLists As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdCancelMeeting As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMeeting = New System.Windows.Forms.Label()
        Me.lblNextMeeting = New System.Windows.Forms.Label()
        Me.cboNextMeeting = New System.Windows.Forms.ComboBox()
        Me.chkOverwriteVotes = New System.Windows.Forms.CheckBox()
        Me.lblEmailText = New System.Windows.Forms.Label()
        Me.txtEmailText = New System.Windows.Forms.TextBox()
        Me.lblPortalText = New System.Windows.Forms.Label()
        Me.txtPortalText = New System.Windows.Forms.TextBox()
        Me.lblDistributionLists = New System.Windows.Forms.Label()
        Me.lstDistributionLists = New System.Windows.Forms.CheckedListBox()
        Me.cmdCancelMeeting = New System.Windows.Forms.Button()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMeeting
        '
        Me.lblMeeting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblMeeting.Location = New System.Drawing.Point(12, 9)
        Me.lblMeeting.Name = "lblMeeting"
        Me.lblMeeting.Size = New System.Drawing.Size(416, 22)
        Me.lblMeeting.TabIndex = 0
        '
        'lblNextMeeting
        '
        Me.lblNextMeeting.Location = New System.Drawing.Point(12, 40)
        Me.lblNextMeeting.Name = "lblNextMeeting"
        Me.lblNextMeeting.Size = New System.Drawing.Size(150, 20)
        Me.lblNextMeeting.TabIndex = 1
        Me.lblNextMeeting.Text = "Move open items to:"
        '
        'cboNextMeeting
        '
        Me.cboNextMeeting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNextMeeting.Location = New System.Drawing.Point(168, 37)
        Me.cboNextMeeting.Name = "cboNextMeeting"
        Me.cboNextMeeting.Size = New System.Drawing.Size(260, 21)
        Me.cboNextMeeting.TabIndex = 2
        '
        'chkOverwriteVotes
        '
        Me.chkOverwriteVotes.Location = New System.Drawing.Point(168, 64)
        Me.chkOverwriteVotes.Name = "chkOverwriteVotes"
        Me.chkOverwriteVotes.Size = New System.Drawing.Size(260, 20)
        Me.chkOverwriteVotes.TabIndex = 3
        Me.chkOverwriteVotes.Text = "Replace recorded votes"
        '
        'lblEmailText
        '
        Me.lblEmailText.Location = New System.Drawing.Point(12, 92)
        Me.lblEmailText.Name = "lblEmailText"
        Me.lblEmailText.Size = New System.Drawing.Size(150, 20)
        Me.lblEmailText.TabIndex = 4
        Me.lblEmailText.Text = "E-mail text:"
        '
        'txtEmailText
        '
        Me.txtEmailText.Location = New System.Drawing.Point(168, 90)
        Me.txtEmailText.Multiline = True
        Me.txtEmailText.Name = "txtEmailText"
        Me.txtEmailText.Size = New System.Drawing.Size(260, 50)
        Me.txtEmailText.TabIndex = 5
        '
        'lblPortalText
        '
        Me.lblPortalText.Location = New System.Drawing.Point(12, 148)
        Me.lblPortalText.Name = "lblPortalText"
        Me.lblPortalText.Size = New System.Drawing.Size(150, 20)
        Me.lblPortalText.TabIndex = 6
        Me.lblPortalText.Text = "Portal text:"
        '
        'txtPortalText
        '
        Me.txtPortalText.Location = New System.Drawing.Point(168, 146)
        Me.txtPortalText.Multiline = True
        Me.txtPortalText.Name = "txtPortalText"
        Me.txtPortalText.Size = New System.Drawing.Size(260, 50)
        Me.txtPortalText.TabIndex = 7
        '
        'lblDistributionLists
        '
        Me.lblDistributionLists.Location = New System.Drawing.Point(12, 204)
        Me.lblDistributionLists.Name = "lblDistributionLists"
        Me.lblDistributionLists.Size = New System.Drawing.Size(150, 20)
        Me.lblDistributionLists.TabIndex = 8
        Me.lblDistributionLists.Text = "Notify:"
        '
        'lstDistributionLists
        '
        Me.lstDistributionLists.CheckOnClick = True
        Me.lstDistributionLists.Location = New System.Drawing.Point(168, 202)
        Me.lstDistributionLists.Name = "lstDistributionLists"
        Me.lstDistributionLists.Size = New System.Drawing.Size(260, 94)
        Me.lstDistributionLists.TabIndex = 9
        '
        'cmdCancelMeeting
        '
        Me.cmdCancelMeeting.Location = New System.Drawing.Point(222, 306)
        Me.cmdCancelMeeting.Name = "cmdCancelMeeting"
        Me.cmdCancelMeeting.Size = New System.Drawing.Size(100, 23)
        Me.cmdCancelMeeting.TabIndex = 10
        Me.cmdCancelMeeting.Text = "Cancel Meeting"
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(328, 306)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(100, 23)
        Me.cmdBack.TabIndex = 11
        Me.cmdBack.Text = "Back"
        '
        'frmMeetingCancel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 341)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdCancelMeeting)
        Me.Controls.Add(Me.lstDistributionLists)
        Me.Controls.Add(Me.lblDistributionLists)
        Me.Controls.Add(Me.txtPortalText)
        Me.Controls.Add(Me.lblPortalText)
        Me.Controls.Add(Me.txtEmailText)
        Me.Controls.Add(Me.lblEmailText)
        Me.Controls.Add(Me.chkOverwriteVotes)
        Me.Controls.Add(Me.cboNextMeeting)
        Me.Controls.Add(Me.lblNextMeeting)
        Me.Controls.Add(Me.lblMeeting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMeetingCancel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cancel Meeting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
