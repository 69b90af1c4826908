<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActiveDirectorySync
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
        Me.grpDirectory = New System.Windows.Forms.GroupBox()
        Me.lblServerName = New System.Windows.Forms.Label()
        Me.txtServerName = New System.Windows.Forms.TextBox()
        Me.lblDomainName = New System.Windows.Forms.Label()
        Me.txtDomainName = New System.Windows.Forms.TextBox()
        Me.lblUserGroup = New System.Windows.Forms.Label()
        Me.txtUserGroup = New System.Windows.Forms.TextBox()
        Me.grpMinuteTraq = New System.Windows.Forms.GroupBox()
        Me.lblConnectServer = New System.Windows.Forms.Label()
        Me.txtConnectServer = New System.Windows.Forms.TextBox()
        Me.lblConnectAgency = New System.Windows.Forms.Label()
        Me.txtConnectAgency = New System.Windows.Forms.TextBox()
        Me.lblMTUserName = New System.Windows.Forms.Label()
        Me.txtMTUserName = New System.Windows.Forms.TextBox()
        Me.lblMTPassword = New System.Windows.Forms.Label()
        Me.txtMTPassword = New System.Windows.Forms.TextBox()
        Me.lblDefaultPassword = New System.Windows.Forms.Label()
        Me.txtDefaultPassword = New System.Windows.Forms.TextBox()
        Me.chkConnectSecure = New System.Windows.Forms.CheckBox()
        Me.chkAutoConnect = New System.Windows.Forms.CheckBox()
        Me.lstLog = New System.Windows.Forms.ListBox()
        Me.cmdSaveSettings = New System.Windows.Forms.Button()
        Me.cmdSync = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.grpDirectory.SuspendLayout()
        Me.grpMinuteTraq.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDirectory
        '
        Me.grpDirectory.Controls.Add(Me.lblServerName)
        Me.grpDirectory.Controls.Add(Me.txtServerName)
        Me.grpDirectory.Controls.Add(Me.lblDomainName)
        Me.grpDirectory.Controls.Add(Me.txtDomainName)
        Me.grpDirectory.Controls.Add(Me.lblUserGroup)
        Me.grpDirectory.Controls.Add(Me.txtUserGroup)
        Me.grpDirectory.Location = New System.Drawing.Point(12, 12)
        Me.grpDirectory.Size = New System.Drawing.Size(460, 118)
        Me.grpDirectory.Text = "Directory"
        Me.grpDirectory.TabIndex = 0
        Me.grpDirectory.Name = "grpDirectory"
        '
        'lblServerName
        '
        Me.lblServerName.Location = New System.Drawing.Point(10, 25)
        Me.lblServerName.Size = New System.Drawing.Size(150, 20)
        Me.lblServerName.Text = "Directory server"
        Me.lblServerName.TabIndex = 1
        Me.lblServerName.Name = "lblServerName"
        '
        'txtServerName
        '
        Me.txtServerName.Location = New System.Drawing.Point(170, 22)
        Me.txtServerName.Size = New System.Drawing.Size(280, 22)
        Me.txtServerName.TabIndex = 2
        Me.txtServerName.Name = "txtServerName"
        '
        'lblDomainName
        '
        Me.lblDomainName.Location = New System.Drawing.Point(10, 55)
        Me.lblDomainName.Size = New System.Drawing.Size(150, 20)
        Me.lblDomainName.Text = "Domain"
        Me.lblDomainName.TabIndex = 3
        Me.lblDomainName.Name = "lblDomainName"
        '
        'txtDomainName
        '
        Me.txtDomainName.Location = New System.Drawing.Point(170, 52)
        Me.txtDomainName.Size = New System.Drawing.Size(280, 22)
        Me.txtDomainName.TabIndex = 4
        Me.txtDomainName.Name = "txtDomainName"
        '
        'lblUserGroup
        '
        Me.lblUserGroup.Location = New System.Drawing.Point(10, 85)
        Me.lblUserGroup.Size = New System.Drawing.Size(150, 20)
        Me.lblUserGroup.Text = "User group"
        Me.lblUserGroup.TabIndex = 5
        Me.lblUserGroup.Name = "lblUserGroup"
        '
        'txtUserGroup
        '
        Me.txtUserGroup.Location = New System.Drawing.Point(170, 82)
        Me.txtUserGroup.Size = New System.Drawing.Size(280, 22)
        Me.txtUserGroup.TabIndex = 6
        Me.txtUserGroup.Name = "txtUserGroup"
        '
        'grpMinuteTraq
        '
        Me.grpMinuteTraq.Controls.Add(Me.lblConnectServer)
        Me.grpMinuteTraq.Controls.Add(Me.txtConnectServer)
        Me.grpMinuteTraq.Controls.Add(Me.lblConnectAgency)
        Me.grpMinuteTraq.Controls.Add(Me.txtConnectAgency)
        Me.grpMinuteTraq.Controls.Add(Me.lblMTUserName)
        Me.grpMinuteTraq.Controls.Add(Me.txtMTUserName)
        Me.grpMinuteTraq.Controls.Add(Me.lblMTPassword)
        Me.grpMinuteTraq.Controls.Add(Me.txtMTPassword)
        Me.grpMinuteTraq.Controls.Add(Me.lblDefaultPassword)
        Me.grpMinuteTraq.Controls.Add(Me.txtDefaultPassword)
        Me.grpMinuteTraq.Controls.Add(Me.chkConnectSecure)
        Me.grpMinuteTraq.Controls.Add(Me.chkAutoConnect)
        Me.grpMinuteTraq.Location = New System.Drawing.Point(12, 138)
        Me.grpMinuteTraq.Size = New System.Drawing.Size(460, 238)
        Me.grpMinuteTraq.Text = "MinuteTraq"
        Me.grpMinuteTraq.TabIndex = 7
        Me.grpMinuteTraq.Name = "grpMinuteTraq"
        '
        'lblConnectServer
        '
        Me.lblConnectServer.Location = New System.Drawing.Point(10, 25)
        Me.lblConnectServer.Size = New System.Drawing.Size(150, 20)
        Me.lblConnectServer.Text = "Server"
        Me.lblConnectServer.TabIndex = 8
        Me.lblConnectServer.Name = "lblConnectServer"
        '
        'txtConnectServer
        '
        Me.txtConnectServer.Location = New System.Drawing.Point(170, 22)
        Me.txtConnectServer.Size = New System.Drawing.Size(280, 22)
        Me.txtConnectServer.TabIndex = 9
        Me.txtConnectServer.Name = "txtConnectServer"
        '
        'lblConnectAgency
        '
        Me.lblConnectAgency.Location = New System.Drawing.Point(10, 55)
        Me.lblConnectAgency.Size = New System.Drawing.Size(150, 20)
        Me.lblConnectAgency.Text = "Agency"
        Me.lblConnectAgency.TabIndex = 10
        Me.lblConnectAgency.Name = "lblConnectAgency"
        '
        'txtConnectAgency
        '
        Me.txtConnectAgency.Location = New System.Drawing.Point(170, 52)
        Me.txtConnectAgency.Size = New System.Drawing.Size(280, 22)
        Me.txtConnectAgency.TabIndex = 11
        Me.txtConnectAgency.Name = "txtConnectAgency"
        '
        'lblMTUserName
        '
        Me.lblMTUserName.Location = New System.Drawing.Point(10, 85)
        Me.lblMTUserName.Size = New System.Drawing.Size(150, 20)
        Me.lblMTUserName.Text = "Login"
        Me.lblMTUserName.TabIndex = 12
        Me.lblMTUserName.Name = "lblMTUserName"
        '
        'txtMTUserName
        '
        Me.txtMTUserName.Location = New System.Drawing.Point(170, 82)
        Me.txtMTUserName.Size = New System.Drawing.Size(280, 22)
        Me.txtMTUserName.TabIndex = 13
        Me.txtMTUserName.Name = "txtMTUserName"
        '
        'lblMTPassword
        '
        Me.lblMTPassword.Location = New System.Drawing.Point(10, 115)
        Me.lblMTPassword.Size = New System.Drawing.Size(150, 20)
        Me.lblMTPassword.Text = "Password"
        Me.lblMTPassword.TabIndex = 14
        Me.lblMTPassword.Name = "lblMTPassword"
        '
        'txtMTPassword
        '
        Me.txtMTPassword.Location = New System.Drawing.Point(170, 112)
        Me.txtMTPassword.Size = New System.Drawing.Size(280, 22)
        Me.txtMTPassword.UseSystemPasswordChar = True
        Me.txtMTPassword.TabIndex = 15
        Me.txtMTPassword.Name = "txtMTPassword"
        '
        'lblDefaultPassword
        '
        Me.lblDefaultPassword.Location = New System.Drawing.Point(10, 145)
        Me.lblDefaultPassword.Size = New System.Drawing.Size(150, 20)
        Me.lblDefaultPassword.Text = "New users' password"
        Me.lblDefaultPassword.TabIndex = 16
        Me.lblDefaultPassword.Name = "lblDefaultPassword"
        '
        'txtDefaultPassword
        '
        Me.txtDefaultPassword.Location = New System.Drawing.Point(170, 142)
        Me.txtDefaultPassword.Size = New System.Drawing.Size(280, 22)
        Me.txtDefaultPassword.UseSystemPasswordChar = True
        Me.txtDefaultPassword.TabIndex = 17
        Me.txtDefaultPassword.Name = "txtDefaultPassword"
        '
        'chkConnectSecure
        '
        Me.chkConnectSecure.Location = New System.Drawing.Point(170, 172)
        Me.chkConnectSecure.Size = New System.Drawing.Size(280, 22)
        Me.chkConnectSecure.Text = "Secure connection (https)"
        Me.chkConnectSecure.TabIndex = 18
        Me.chkConnectSecure.Name = "chkConnectSecure"
        '
        'chkAutoConnect
        '
        Me.chkAutoConnect.Location = New System.Drawing.Point(170, 202)
        Me.chkAutoConnect.Size = New System.Drawing.Size(280, 22)
        Me.chkAutoConnect.Text = "Connect and sync on start (-ActiveDirectorySync)"
        Me.chkAutoConnect.TabIndex = 19
        Me.chkAutoConnect.Name = "chkAutoConnect"
        '
        'lstLog
        '
        Me.lstLog.Location = New System.Drawing.Point(12, 384)
        Me.lstLog.Size = New System.Drawing.Size(460, 150)
        Me.lstLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstLog.HorizontalScrollbar = True
        Me.lstLog.IntegralHeight = False
        Me.lstLog.TabIndex = 20
        Me.lstLog.Name = "lstLog"
        '
        'cmdSaveSettings
        '
        Me.cmdSaveSettings.Location = New System.Drawing.Point(176, 542)
        Me.cmdSaveSettings.Size = New System.Drawing.Size(95, 28)
        Me.cmdSaveSettings.Text = "Save Settings"
        Me.cmdSaveSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveSettings.TabIndex = 21
        Me.cmdSaveSettings.Name = "cmdSaveSettings"
        '
        'cmdSync
        '
        Me.cmdSync.Location = New System.Drawing.Point(277, 542)
        Me.cmdSync.Size = New System.Drawing.Size(95, 28)
        Me.cmdSync.Text = "Sync Now"
        Me.cmdSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSync.TabIndex = 22
        Me.cmdSync.Name = "cmdSync"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(378, 542)
        Me.cmdClose.Size = New System.Drawing.Size(95, 28)
        Me.cmdClose.Text = "Close"
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.TabIndex = 23
        Me.cmdClose.Name = "cmdClose"
        '
        'frmActiveDirectorySync
        '
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(484, 582)
        Me.MinimumSize = New System.Drawing.Size(500, 500)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Active Directory Sync"
        Me.Controls.Add(Me.grpDirectory)
        Me.Controls.Add(Me.grpMinuteTraq)
        Me.Controls.Add(Me.lstLog)
        Me.Controls.Add(Me.cmdSaveSettings)
        Me.Controls.Add(Me.cmdSync)
        Me.Controls.Add(Me.cmdClose)
        Me.Name = "frmActiveDirectorySync"
        Me.grpDirectory.ResumeLayout(False)
        Me.grpDirectory.PerformLayout()
        Me.grpMinuteTraq.ResumeLayout(False)
        Me.grpMinuteTraq.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpDirectory As System.Windows.Forms.GroupBox
    Friend WithEvents lblServerName As System.Windows.Forms.Label
    Friend WithEvents txtServerName As System.Windows.Forms.TextBox
    Friend WithEvents lblDomainName As System.Windows.Forms.Label
    Friend WithEvents txtDomainName As System.Windows.Forms.TextBox
    Friend WithEvents lblUserGroup As System.Windows.Forms.Label
    Friend WithEvents txtUserGroup As System.Windows.Forms.TextBox
    Friend WithEvents grpMinuteTraq As System.Windows.Forms.GroupBox
    Friend WithEvents lblConnectServer As System.Windows.Forms.Label
    Friend WithEvents txtConnectServer As System.Windows.Forms.TextBox
    Friend WithEvents lblConnectAgency As System.Windows.Forms.Label
    Friend WithEvents txtConnectAgency As System.Windows.Forms.TextBox
    Friend WithEvents lblMTUserName As System.Windows.Forms.Label
    Friend WithEvents txtMTUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblMTPassword As System.Windows.Forms.Label
    Friend WithEvents txtMTPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblDefaultPassword As System.Windows.Forms.Label
    Friend WithEvents txtDefaultPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkConnectSecure As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoConnect As System.Windows.Forms.CheckBox
    Friend WithEvents lstLog As System.Windows.Forms.ListBox
    Friend WithEvents cmdSaveSettings As System.Windows.Forms.Button
    Friend WithEvents cmdSync As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
