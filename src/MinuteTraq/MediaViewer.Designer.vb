<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MediaViewer
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents moPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents pnlBar As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cmdSideBar As System.Windows.Forms.Button
    Friend WithEvents cmdFullWindow As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.moPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.pnlBar = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cmdSideBar = New System.Windows.Forms.Button()
        Me.cmdFullWindow = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.pnlBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'moPlayer
        '
        Me.moPlayer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.moPlayer.Location = New System.Drawing.Point(0, 24)
        Me.moPlayer.Name = "moPlayer"
        Me.moPlayer.Size = New System.Drawing.Size(320, 216)
        Me.moPlayer.TabIndex = 1
        '
        'pnlBar
        '
        Me.pnlBar.Controls.Add(Me.lblTitle)
        Me.pnlBar.Controls.Add(Me.cmdSideBar)
        Me.pnlBar.Controls.Add(Me.cmdFullWindow)
        Me.pnlBar.Controls.Add(Me.cmdClose)
        Me.pnlBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlBar.Name = "pnlBar"
        Me.pnlBar.Size = New System.Drawing.Size(320, 24)
        Me.pnlBar.TabIndex = 0
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSideBar
        '
        Me.cmdSideBar.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdSideBar.Name = "cmdSideBar"
        Me.cmdSideBar.Size = New System.Drawing.Size(60, 24)
        Me.cmdSideBar.TabIndex = 1
        Me.cmdSideBar.Text = "Side"
        '
        'cmdFullWindow
        '
        Me.cmdFullWindow.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdFullWindow.Name = "cmdFullWindow"
        Me.cmdFullWindow.Size = New System.Drawing.Size(60, 24)
        Me.cmdFullWindow.TabIndex = 2
        Me.cmdFullWindow.Text = "Full"
        '
        'cmdClose
        '
        Me.cmdClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(24, 24)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "X"
        '
        'MediaViewer
        '
        Me.Controls.Add(Me.moPlayer)
        Me.Controls.Add(Me.pnlBar)
        Me.Name = "MediaViewer"
        Me.Size = New System.Drawing.Size(320, 240)
        Me.pnlBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
