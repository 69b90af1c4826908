<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResChangePreparer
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

    Friend WithEvents lblOldPreparer As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblOldPreparerName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNewPreparer As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboNewPreparerID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkSendEmail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblOldPreparer = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblOldPreparerName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNewPreparer = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboNewPreparerID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkSendEmail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cboNewPreparerID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblOldPreparer
        '
        Me.lblOldPreparer.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOldPreparer.Location = New System.Drawing.Point(12, 16)
        Me.lblOldPreparer.Name = "lblOldPreparer"
        Me.lblOldPreparer.Size = New System.Drawing.Size(100, 16)
        Me.lblOldPreparer.TabIndex = 0
        Me.lblOldPreparer.Text = "Current Preparer"
        '
        'lblOldPreparerName
        '
        Me.lblOldPreparerName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOldPreparerName.Location = New System.Drawing.Point(116, 16)
        Me.lblOldPreparerName.Name = "lblOldPreparerName"
        Me.lblOldPreparerName.Size = New System.Drawing.Size(292, 16)
        Me.lblOldPreparerName.TabIndex = 1
        Me.lblOldPreparerName.Text = ""
        '
        'lblNewPreparer
        '
        Me.lblNewPreparer.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNewPreparer.Location = New System.Drawing.Point(12, 44)
        Me.lblNewPreparer.Name = "lblNewPreparer"
        Me.lblNewPreparer.Size = New System.Drawing.Size(100, 16)
        Me.lblNewPreparer.TabIndex = 2
        Me.lblNewPreparer.Text = "New Preparer"
        '
        'cboNewPreparerID
        '
        Me.cboNewPreparerID.Location = New System.Drawing.Point(116, 40)
        Me.cboNewPreparerID.LimitToList = True
        Me.cboNewPreparerID.RequiredField = True
        Me.cboNewPreparerID.Name = "cboNewPreparerID"
        Me.cboNewPreparerID.Size = New System.Drawing.Size(292, 21)
        Me.cboNewPreparerID.TabIndex = 3
        '
        'chkSendEmail
        '
        Me.chkSendEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSendEmail.Location = New System.Drawing.Point(116, 72)
        Me.chkSendEmail.Checked = True
        Me.chkSendEmail.Name = "chkSendEmail"
        Me.chkSendEmail.Size = New System.Drawing.Size(292, 20)
        Me.chkSendEmail.TabIndex = 4
        Me.chkSendEmail.Text = "Send an email to the preparer and initiator"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(216, 132)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(316, 132)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmResChangePreparer
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(420, 170)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkSendEmail)
        Me.Controls.Add(Me.cboNewPreparerID)
        Me.Controls.Add(Me.lblNewPreparer)
        Me.Controls.Add(Me.lblOldPreparerName)
        Me.Controls.Add(Me.lblOldPreparer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmResChangePreparer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Preparer"
        CType(Me.cboNewPreparerID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
