<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPublish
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

    Friend WithEvents chkPublish As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblPublish As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPublish As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblWebUploadVersions As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboWebUploadVersions As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.chkPublish = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblPublish = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPublish = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblWebUploadVersions = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebUploadVersions = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtPublish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWebUploadVersions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkPublish
        '
        Me.chkPublish.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPublish.Location = New System.Drawing.Point(12, 12)
        Me.chkPublish.Name = "chkPublish"
        Me.chkPublish.Size = New System.Drawing.Size(376, 20)
        Me.chkPublish.TabIndex = 0
        Me.chkPublish.Text = "Publish to the web site"
        '
        'lblPublish
        '
        Me.lblPublish.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPublish.Location = New System.Drawing.Point(32, 44)
        Me.lblPublish.Name = "lblPublish"
        Me.lblPublish.Size = New System.Drawing.Size(100, 16)
        Me.lblPublish.TabIndex = 1
        Me.lblPublish.Text = "Publish Date"
        '
        'txtPublish
        '
        Me.txtPublish.Location = New System.Drawing.Point(136, 40)
        Me.txtPublish.Name = "txtPublish"
        Me.txtPublish.Size = New System.Drawing.Size(140, 21)
        Me.txtPublish.TabIndex = 2
        '
        'lblWebUploadVersions
        '
        Me.lblWebUploadVersions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWebUploadVersions.Location = New System.Drawing.Point(32, 72)
        Me.lblWebUploadVersions.Name = "lblWebUploadVersions"
        Me.lblWebUploadVersions.Size = New System.Drawing.Size(100, 16)
        Me.lblWebUploadVersions.TabIndex = 3
        Me.lblWebUploadVersions.Text = "Versions"
        '
        'cboWebUploadVersions
        '
        Me.cboWebUploadVersions.Location = New System.Drawing.Point(136, 68)
        Me.cboWebUploadVersions.LimitToList = True
        Me.cboWebUploadVersions.Name = "cboWebUploadVersions"
        Me.cboWebUploadVersions.Size = New System.Drawing.Size(140, 21)
        Me.cboWebUploadVersions.TabIndex = 4
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(196, 112)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(296, 112)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmPublish
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(400, 150)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cboWebUploadVersions)
        Me.Controls.Add(Me.lblWebUploadVersions)
        Me.Controls.Add(Me.txtPublish)
        Me.Controls.Add(Me.lblPublish)
        Me.Controls.Add(Me.chkPublish)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmPublish"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Publish"
        CType(Me.txtPublish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWebUploadVersions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
