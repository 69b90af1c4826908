Namespace EBoardroom
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LargeSessionTimeoutWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblCountdown = New System.Windows.Forms.Label()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.cmdStartOver = New System.Windows.Forms.Button()
        Me.timCountdown = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblMessage.Location = New System.Drawing.Point(20, 20)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(520, 70)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Are you still signing up? Your entries will be cleared unless you continue."
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCountdown
        '
        Me.lblCountdown.Font = New System.Drawing.Font("Segoe UI", 28.0!, System.Drawing.FontStyle.Bold)
        Me.lblCountdown.Location = New System.Drawing.Point(20, 95)
        Me.lblCountdown.Name = "lblCountdown"
        Me.lblCountdown.Size = New System.Drawing.Size(520, 60)
        Me.lblCountdown.TabIndex = 1
        Me.lblCountdown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdContinue
        '
        Me.cmdContinue.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdContinue.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.cmdContinue.Location = New System.Drawing.Point(60, 170)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(200, 55)
        Me.cmdContinue.TabIndex = 2
        Me.cmdContinue.Text = "Continue"
        '
        'cmdStartOver
        '
        Me.cmdStartOver.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdStartOver.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.cmdStartOver.Location = New System.Drawing.Point(300, 170)
        Me.cmdStartOver.Name = "cmdStartOver"
        Me.cmdStartOver.Size = New System.Drawing.Size(200, 55)
        Me.cmdStartOver.TabIndex = 3
        Me.cmdStartOver.Text = "Start Over"
        '
        'timCountdown
        '
        Me.timCountdown.Interval = 1000
        '
        'LargeSessionTimeoutWindow
        '
        Me.AcceptButton = Me.cmdContinue
        Me.CancelButton = Me.cmdStartOver
        Me.ClientSize = New System.Drawing.Size(560, 245)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblCountdown)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.cmdStartOver)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "LargeSessionTimeoutWindow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Still there?"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblCountdown As System.Windows.Forms.Label
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents cmdStartOver As System.Windows.Forms.Button
    Friend WithEvents timCountdown As System.Windows.Forms.Timer
End Class
End Namespace
