<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResChangeFileType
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

    Friend WithEvents lblFileType As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboFileTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblCategory As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboCategoryID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkSynchRouting As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblFileType = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboFileTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblCategory = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboCategoryID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkSynchRouting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cboFileTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategoryID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFileType
        '
        Me.lblFileType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFileType.Location = New System.Drawing.Point(12, 16)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.Size = New System.Drawing.Size(100, 16)
        Me.lblFileType.TabIndex = 0
        Me.lblFileType.Text = "File Type"
        '
        'cboFileTypeID
        '
        Me.cboFileTypeID.Location = New System.Drawing.Point(116, 12)
        Me.cboFileTypeID.LimitToList = True
        Me.cboFileTypeID.RequiredField = True
        Me.cboFileTypeID.Name = "cboFileTypeID"
        Me.cboFileTypeID.Size = New System.Drawing.Size(292, 21)
        Me.cboFileTypeID.TabIndex = 1
        '
        'lblCategory
        '
        Me.lblCategory.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCategory.Location = New System.Drawing.Point(12, 44)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(100, 16)
        Me.lblCategory.TabIndex = 2
        Me.lblCategory.Text = "Category"
        '
        'cboCategoryID
        '
        Me.cboCategoryID.Location = New System.Drawing.Point(116, 40)
        Me.cboCategoryID.LimitToList = True
        Me.cboCategoryID.RequiredField = True
        Me.cboCategoryID.Name = "cboCategoryID"
        Me.cboCategoryID.Size = New System.Drawing.Size(292, 21)
        Me.cboCategoryID.TabIndex = 3
        '
        'chkSynchRouting
        '
        Me.chkSynchRouting.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSynchRouting.Location = New System.Drawing.Point(116, 72)
        Me.chkSynchRouting.Name = "chkSynchRouting"
        Me.chkSynchRouting.Size = New System.Drawing.Size(292, 20)
        Me.chkSynchRouting.TabIndex = 4
        Me.chkSynchRouting.Text = "Update the routing for the new file type"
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
        'frmResChangeFileType
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(420, 170)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkSynchRouting)
        Me.Controls.Add(Me.cboCategoryID)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.cboFileTypeID)
        Me.Controls.Add(Me.lblFileType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmResChangeFileType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change File Type"
        CType(Me.cboFileTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategoryID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
