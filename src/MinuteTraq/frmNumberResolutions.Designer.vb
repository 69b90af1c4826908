<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNumberResolutions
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
    Friend WithEvents lstLegiFileTypes As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkReplaceExisting As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.lstLegiFileTypes = New System.Windows.Forms.CheckedListBox()
        Me.chkReplaceExisting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(416, 32)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Check the file types to number. Files are numbered in the order of the outline."
        '
        'lstLegiFileTypes
        '
        Me.lstLegiFileTypes.Location = New System.Drawing.Point(12, 48)
        Me.lstLegiFileTypes.CheckOnClick = True
        Me.lstLegiFileTypes.IntegralHeight = False
        Me.lstLegiFileTypes.Name = "lstLegiFileTypes"
        Me.lstLegiFileTypes.Size = New System.Drawing.Size(416, 160)
        Me.lstLegiFileTypes.TabIndex = 1
        '
        'chkReplaceExisting
        '
        Me.chkReplaceExisting.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkReplaceExisting.Location = New System.Drawing.Point(12, 216)
        Me.chkReplaceExisting.Name = "chkReplaceExisting"
        Me.chkReplaceExisting.Size = New System.Drawing.Size(416, 36)
        Me.chkReplaceExisting.TabIndex = 2
        Me.chkReplaceExisting.Text = "Renumber files that already have a number"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(236, 264)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "&Number"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(336, 264)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmNumberResolutions
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(440, 300)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkReplaceExisting)
        Me.Controls.Add(Me.lstLegiFileTypes)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmNumberResolutions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Number Legislative Files"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
