<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePassword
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

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUser As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblUserName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblOldPassword As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtOldPassword As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblNewPassword As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtNewPassword As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblConfirm As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtConfirm As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblRules As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUser = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblUserName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblOldPassword = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtOldPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblNewPassword = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtNewPassword = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblConfirm = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtConfirm = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRules = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtOldPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance1
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(420, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Change Password"
        '
        'lblUser
        '
        Me.lblUser.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUser.Location = New System.Drawing.Point(12, 36)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(120, 16)
        Me.lblUser.Text = "User"
        '
        'lblUserName
        '
        Me.lblUserName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserName.Location = New System.Drawing.Point(136, 36)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(270, 16)
        Me.lblUserName.Text = ""
        '
        'lblOldPassword
        '
        Me.lblOldPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOldPassword.Location = New System.Drawing.Point(12, 64)
        Me.lblOldPassword.Name = "lblOldPassword"
        Me.lblOldPassword.Size = New System.Drawing.Size(120, 16)
        Me.lblOldPassword.Text = "Current Password"
        '
        'txtOldPassword
        '
        Me.txtOldPassword.Location = New System.Drawing.Point(136, 60)
        Me.txtOldPassword.MaxLength = 50
        Me.txtOldPassword.Name = "txtOldPassword"
        Me.txtOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtOldPassword.Size = New System.Drawing.Size(180, 21)
        Me.txtOldPassword.TabIndex = 1
        '
        'lblNewPassword
        '
        Me.lblNewPassword.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNewPassword.Location = New System.Drawing.Point(12, 92)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.Size = New System.Drawing.Size(120, 16)
        Me.lblNewPassword.Text = "New Password"
        '
        'txtNewPassword
        '
        Me.txtNewPassword.Location = New System.Drawing.Point(136, 88)
        Me.txtNewPassword.MaxLength = 50
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtNewPassword.Size = New System.Drawing.Size(180, 21)
        Me.txtNewPassword.TabIndex = 2
        '
        'lblConfirm
        '
        Me.lblConfirm.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblConfirm.Location = New System.Drawing.Point(12, 120)
        Me.lblConfirm.Name = "lblConfirm"
        Me.lblConfirm.Size = New System.Drawing.Size(120, 16)
        Me.lblConfirm.Text = "Confirm"
        '
        'txtConfirm
        '
        Me.txtConfirm.Location = New System.Drawing.Point(136, 116)
        Me.txtConfirm.MaxLength = 50
        Me.txtConfirm.Name = "txtConfirm"
        Me.txtConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtConfirm.Size = New System.Drawing.Size(180, 21)
        Me.txtConfirm.TabIndex = 3
        '
        'lblRules
        '
        Me.lblRules.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRules.Location = New System.Drawing.Point(12, 148)
        Me.lblRules.Name = "lblRules"
        Me.lblRules.Size = New System.Drawing.Size(396, 48)
        Me.lblRules.Text = ""
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(218, 204)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(316, 204)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmChangePassword
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(420, 239)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblRules)
        Me.Controls.Add(Me.txtConfirm)
        Me.Controls.Add(Me.lblConfirm)
        Me.Controls.Add(Me.txtNewPassword)
        Me.Controls.Add(Me.lblNewPassword)
        Me.Controls.Add(Me.txtOldPassword)
        Me.Controls.Add(Me.lblOldPassword)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangePassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Password"
        CType(Me.txtOldPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
