<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMinutesMakerMoveItem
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

    Friend WithEvents lblSection As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboSectionID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblPlaceholderText As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPlaceholderText As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblPlaceholderHelp As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPreview As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblSection = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboSectionID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblPlaceholderText = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPlaceholderText = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblPlaceholderHelp = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPreview = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cboSectionID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlaceholderText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSection
        '
        Me.lblSection.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSection.Location = New System.Drawing.Point(12, 16)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.Size = New System.Drawing.Size(100, 16)
        Me.lblSection.TabIndex = 0
        Me.lblSection.Text = "Move to Section"
        '
        'cboSectionID
        '
        Me.cboSectionID.Location = New System.Drawing.Point(116, 12)
        Me.cboSectionID.LimitToList = True
        Me.cboSectionID.RequiredField = True
        Me.cboSectionID.Name = "cboSectionID"
        Me.cboSectionID.Size = New System.Drawing.Size(332, 21)
        Me.cboSectionID.TabIndex = 1
        '
        'lblPlaceholderText
        '
        Me.lblPlaceholderText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPlaceholderText.Location = New System.Drawing.Point(12, 44)
        Me.lblPlaceholderText.Name = "lblPlaceholderText"
        Me.lblPlaceholderText.Size = New System.Drawing.Size(100, 32)
        Me.lblPlaceholderText.TabIndex = 2
        Me.lblPlaceholderText.Text = "Leave in its place"
        '
        'txtPlaceholderText
        '
        Me.txtPlaceholderText.Location = New System.Drawing.Point(116, 40)
        Me.txtPlaceholderText.MaxLength = 500
        Me.txtPlaceholderText.Name = "txtPlaceholderText"
        Me.txtPlaceholderText.Size = New System.Drawing.Size(332, 21)
        Me.txtPlaceholderText.TabIndex = 3
        '
        'lblPlaceholderHelp
        '
        Me.lblPlaceholderHelp.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPlaceholderHelp.Location = New System.Drawing.Point(116, 64)
        Me.lblPlaceholderHelp.Name = "lblPlaceholderHelp"
        Me.lblPlaceholderHelp.Size = New System.Drawing.Size(332, 32)
        Me.lblPlaceholderHelp.TabIndex = 4
        Me.lblPlaceholderHelp.Text = "[Title], [ItemNum] and [Section] stand for the moved item's title and number and the new section."
        '
        'lblPreview
        '
        Me.lblPreview.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPreview.Location = New System.Drawing.Point(116, 100)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(332, 32)
        Me.lblPreview.TabIndex = 5
        Me.lblPreview.Text = ""
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(256, 176)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "&Move"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(356, 176)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmMinutesMakerMoveItem
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(460, 210)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblPreview)
        Me.Controls.Add(Me.lblPlaceholderHelp)
        Me.Controls.Add(Me.txtPlaceholderText)
        Me.Controls.Add(Me.lblPlaceholderText)
        Me.Controls.Add(Me.cboSectionID)
        Me.Controls.Add(Me.lblSection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmMinutesMakerMoveItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Move Item"
        CType(Me.cboSectionID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlaceholderText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
