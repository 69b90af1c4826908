<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgendaImport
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
    Friend WithEvents lblPathFull As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPathFull As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents cmdBrowseFull As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPathPublic As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPathPublic As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents cmdBrowsePublic As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkConvertToPDF As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkParse As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblVersionToParse As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboVersionToParse As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblImportingHints As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtImportingHints As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblMessage = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPathFull = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPathFull = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdBrowseFull = New Infragistics.Win.Misc.UltraButton()
        Me.lblPathPublic = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPathPublic = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdBrowsePublic = New Infragistics.Win.Misc.UltraButton()
        Me.chkConvertToPDF = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkParse = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblVersionToParse = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboVersionToParse = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblImportingHints = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtImportingHints = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtPathFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPathPublic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVersionToParse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImportingHints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(456, 32)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "Choose the documents of the Full and Public versions of the agenda. Both must be in the same file format."
        '
        'lblPathFull
        '
        Me.lblPathFull.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPathFull.Location = New System.Drawing.Point(12, 56)
        Me.lblPathFull.Name = "lblPathFull"
        Me.lblPathFull.Size = New System.Drawing.Size(100, 16)
        Me.lblPathFull.TabIndex = 1
        Me.lblPathFull.Text = "Full Version"
        '
        'txtPathFull
        '
        Me.txtPathFull.Location = New System.Drawing.Point(116, 52)
        Me.txtPathFull.RequiredField = True
        Me.txtPathFull.Name = "txtPathFull"
        Me.txtPathFull.Size = New System.Drawing.Size(292, 21)
        Me.txtPathFull.TabIndex = 2
        '
        'cmdBrowseFull
        '
        Me.cmdBrowseFull.Location = New System.Drawing.Point(412, 51)
        Me.cmdBrowseFull.Name = "cmdBrowseFull"
        Me.cmdBrowseFull.Size = New System.Drawing.Size(56, 23)
        Me.cmdBrowseFull.TabIndex = 3
        Me.cmdBrowseFull.Text = "..."
        Me.cmdBrowseFull.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblPathPublic
        '
        Me.lblPathPublic.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPathPublic.Location = New System.Drawing.Point(12, 84)
        Me.lblPathPublic.Name = "lblPathPublic"
        Me.lblPathPublic.Size = New System.Drawing.Size(100, 16)
        Me.lblPathPublic.TabIndex = 4
        Me.lblPathPublic.Text = "Public Version"
        '
        'txtPathPublic
        '
        Me.txtPathPublic.Location = New System.Drawing.Point(116, 80)
        Me.txtPathPublic.RequiredField = True
        Me.txtPathPublic.Name = "txtPathPublic"
        Me.txtPathPublic.Size = New System.Drawing.Size(292, 21)
        Me.txtPathPublic.TabIndex = 5
        '
        'cmdBrowsePublic
        '
        Me.cmdBrowsePublic.Location = New System.Drawing.Point(412, 79)
        Me.cmdBrowsePublic.Name = "cmdBrowsePublic"
        Me.cmdBrowsePublic.Size = New System.Drawing.Size(56, 23)
        Me.cmdBrowsePublic.TabIndex = 6
        Me.cmdBrowsePublic.Text = "..."
        Me.cmdBrowsePublic.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkConvertToPDF
        '
        Me.chkConvertToPDF.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkConvertToPDF.Location = New System.Drawing.Point(116, 108)
        Me.chkConvertToPDF.Name = "chkConvertToPDF"
        Me.chkConvertToPDF.Size = New System.Drawing.Size(352, 20)
        Me.chkConvertToPDF.TabIndex = 7
        Me.chkConvertToPDF.Text = "Convert the documents to PDF"
        '
        'chkParse
        '
        Me.chkParse.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkParse.Location = New System.Drawing.Point(116, 136)
        Me.chkParse.Checked = True
        Me.chkParse.Name = "chkParse"
        Me.chkParse.Size = New System.Drawing.Size(352, 20)
        Me.chkParse.TabIndex = 8
        Me.chkParse.Text = "Read the agenda items from the document"
        '
        'lblVersionToParse
        '
        Me.lblVersionToParse.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVersionToParse.Location = New System.Drawing.Point(12, 164)
        Me.lblVersionToParse.Name = "lblVersionToParse"
        Me.lblVersionToParse.Size = New System.Drawing.Size(100, 16)
        Me.lblVersionToParse.TabIndex = 9
        Me.lblVersionToParse.Text = "Read From"
        '
        'cboVersionToParse
        '
        Me.cboVersionToParse.Location = New System.Drawing.Point(116, 160)
        Me.cboVersionToParse.LimitToList = True
        Me.cboVersionToParse.Name = "cboVersionToParse"
        Me.cboVersionToParse.Size = New System.Drawing.Size(160, 21)
        Me.cboVersionToParse.TabIndex = 10
        '
        'lblImportingHints
        '
        Me.lblImportingHints.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblImportingHints.Location = New System.Drawing.Point(12, 192)
        Me.lblImportingHints.Name = "lblImportingHints"
        Me.lblImportingHints.Size = New System.Drawing.Size(100, 32)
        Me.lblImportingHints.TabIndex = 11
        Me.lblImportingHints.Text = "Hints (Name=Value)"
        '
        'txtImportingHints
        '
        Me.txtImportingHints.Location = New System.Drawing.Point(116, 188)
        Me.txtImportingHints.Multiline = True
        Me.txtImportingHints.Name = "txtImportingHints"
        Me.txtImportingHints.Size = New System.Drawing.Size(352, 92)
        Me.txtImportingHints.TabIndex = 12
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(276, 296)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 13
        Me.cmdOK.Text = "&Import"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(376, 296)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmAgendaImport
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(480, 330)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtImportingHints)
        Me.Controls.Add(Me.lblImportingHints)
        Me.Controls.Add(Me.cboVersionToParse)
        Me.Controls.Add(Me.lblVersionToParse)
        Me.Controls.Add(Me.chkParse)
        Me.Controls.Add(Me.chkConvertToPDF)
        Me.Controls.Add(Me.cmdBrowsePublic)
        Me.Controls.Add(Me.txtPathPublic)
        Me.Controls.Add(Me.lblPathPublic)
        Me.Controls.Add(Me.cmdBrowseFull)
        Me.Controls.Add(Me.txtPathFull)
        Me.Controls.Add(Me.lblPathFull)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmAgendaImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import Agenda"
        CType(Me.txtPathFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPathPublic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVersionToParse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImportingHints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
