<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBidTraqImport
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
    Friend WithEvents lblServer As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtServer As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblDatabase As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDatabase As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblLoginType As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboLoginType As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblUserName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtUserName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblPassword As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPassword As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblNextStartDate As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtNextStartDate As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdTest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.lblServer = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtServer = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblDatabase = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDatabase = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblLoginType = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboLoginType = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblUserName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtUserName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblPassword = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblNextStartDate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtNextStartDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdTest = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSave = New Infragistics.Win.Misc.UltraButton()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLoginType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(436, 32)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "The BidTraq database that bids are imported from."
        '
        'lblServer
        '
        Me.lblServer.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblServer.Location = New System.Drawing.Point(12, 56)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(110, 16)
        Me.lblServer.TabIndex = 1
        Me.lblServer.Text = "Server"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(128, 52)
        Me.txtServer.RequiredField = True
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(320, 21)
        Me.txtServer.TabIndex = 2
        '
        'lblDatabase
        '
        Me.lblDatabase.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDatabase.Location = New System.Drawing.Point(12, 84)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Size = New System.Drawing.Size(110, 16)
        Me.lblDatabase.TabIndex = 3
        Me.lblDatabase.Text = "Database"
        '
        'txtDatabase
        '
        Me.txtDatabase.Location = New System.Drawing.Point(128, 80)
        Me.txtDatabase.RequiredField = True
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.Size = New System.Drawing.Size(320, 21)
        Me.txtDatabase.TabIndex = 4
        '
        'lblLoginType
        '
        Me.lblLoginType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLoginType.Location = New System.Drawing.Point(12, 112)
        Me.lblLoginType.Name = "lblLoginType"
        Me.lblLoginType.Size = New System.Drawing.Size(110, 16)
        Me.lblLoginType.TabIndex = 5
        Me.lblLoginType.Text = "Login"
        '
        'cboLoginType
        '
        Me.cboLoginType.Location = New System.Drawing.Point(128, 108)
        Me.cboLoginType.LimitToList = True
        Me.cboLoginType.Name = "cboLoginType"
        Me.cboLoginType.Size = New System.Drawing.Size(160, 21)
        Me.cboLoginType.TabIndex = 6
        '
        'lblUserName
        '
        Me.lblUserName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserName.Location = New System.Drawing.Point(12, 140)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(110, 16)
        Me.lblUserName.TabIndex = 7
        Me.lblUserName.Text = "User Name"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(128, 136)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(200, 21)
        Me.txtUserName.TabIndex = 8
        '
        'lblPassword
        '
        Me.lblPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPassword.Location = New System.Drawing.Point(12, 168)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(110, 16)
        Me.lblPassword.TabIndex = 9
        Me.lblPassword.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(128, 164)
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(200, 21)
        Me.txtPassword.TabIndex = 10
        '
        'lblNextStartDate
        '
        Me.lblNextStartDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNextStartDate.Location = New System.Drawing.Point(12, 196)
        Me.lblNextStartDate.Name = "lblNextStartDate"
        Me.lblNextStartDate.Size = New System.Drawing.Size(110, 16)
        Me.lblNextStartDate.TabIndex = 11
        Me.lblNextStartDate.Text = "Import bids from"
        '
        'txtNextStartDate
        '
        Me.txtNextStartDate.Location = New System.Drawing.Point(128, 192)
        Me.txtNextStartDate.Name = "txtNextStartDate"
        Me.txtNextStartDate.Size = New System.Drawing.Size(120, 21)
        Me.txtNextStartDate.TabIndex = 12
        '
        'lblStatus
        '
        Me.lblStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(12, 220)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(436, 28)
        Me.lblStatus.TabIndex = 13
        Me.lblStatus.Text = ""
        '
        'cmdTest
        '
        Me.cmdTest.Location = New System.Drawing.Point(156, 256)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(92, 23)
        Me.cmdTest.TabIndex = 14
        Me.cmdTest.Text = "&Test"
        Me.cmdTest.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(256, 256)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(92, 23)
        Me.cmdSave.TabIndex = 15
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(356, 256)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 16
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmBidTraqImport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(460, 290)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.txtNextStartDate)
        Me.Controls.Add(Me.lblNextStartDate)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.cboLoginType)
        Me.Controls.Add(Me.lblLoginType)
        Me.Controls.Add(Me.txtDatabase)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.lblServer)
        Me.Controls.Add(Me.lblMessage)
        Me.Name = "frmBidTraqImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BidTraq Import"
        CType(Me.txtServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLoginType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
