<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProcessFile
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

    Friend WithEvents lblTitleCaption As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFileCaption As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblFile As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSizeCaption As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblSize As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdOpen As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdSaveAs As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblTitleCaption = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFileCaption = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblFile = New Infragistics.Win.Misc.UltraLabel()
        Me.lblSizeCaption = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSize = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdOpen = New Infragistics.Win.Misc.UltraButton()
        Me.cmdSaveAs = New Infragistics.Win.Misc.UltraButton()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblTitleCaption
        '
        Me.lblTitleCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitleCaption.Location = New System.Drawing.Point(12, 16)
        Me.lblTitleCaption.Name = "lblTitleCaption"
        Me.lblTitleCaption.Size = New System.Drawing.Size(80, 16)
        Me.lblTitleCaption.TabIndex = 0
        Me.lblTitleCaption.Text = "Title"
        '
        'lblTitle
        '
        Me.lblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(96, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(352, 16)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = ""
        '
        'lblFileCaption
        '
        Me.lblFileCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFileCaption.Location = New System.Drawing.Point(12, 40)
        Me.lblFileCaption.Name = "lblFileCaption"
        Me.lblFileCaption.Size = New System.Drawing.Size(80, 16)
        Me.lblFileCaption.TabIndex = 2
        Me.lblFileCaption.Text = "File"
        '
        'lblFile
        '
        Me.lblFile.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFile.Location = New System.Drawing.Point(96, 40)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(352, 32)
        Me.lblFile.TabIndex = 3
        Me.lblFile.Text = ""
        '
        'lblSizeCaption
        '
        Me.lblSizeCaption.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSizeCaption.Location = New System.Drawing.Point(12, 76)
        Me.lblSizeCaption.Name = "lblSizeCaption"
        Me.lblSizeCaption.Size = New System.Drawing.Size(80, 16)
        Me.lblSizeCaption.TabIndex = 4
        Me.lblSizeCaption.Text = "Size"
        '
        'lblSize
        '
        Me.lblSize.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSize.Location = New System.Drawing.Point(96, 76)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(352, 16)
        Me.lblSize.TabIndex = 5
        Me.lblSize.Text = ""
        '
        'cmdOpen
        '
        Me.cmdOpen.Location = New System.Drawing.Point(156, 136)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(92, 23)
        Me.cmdOpen.TabIndex = 6
        Me.cmdOpen.Text = "&Open"
        Me.cmdOpen.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdSaveAs
        '
        Me.cmdSaveAs.Location = New System.Drawing.Point(256, 136)
        Me.cmdSaveAs.Name = "cmdSaveAs"
        Me.cmdSaveAs.Size = New System.Drawing.Size(92, 23)
        Me.cmdSaveAs.TabIndex = 7
        Me.cmdSaveAs.Text = "&Save As..."
        Me.cmdSaveAs.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(356, 136)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmProcessFile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(460, 170)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSaveAs)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.lblSizeCaption)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.lblFileCaption)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblTitleCaption)
        Me.Name = "frmProcessFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PDF Received"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
