<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateParameters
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
    Friend WithEvents chkBuildWord As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBuildPDF As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBuildBoard As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBuildStaff As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBuildAppendix As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkLegiFilesInAppendix As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBuildAppendixPublic As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkLegiFilesInAppendixPublic As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblPDFBookmarkExpand As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboPDFBookmarkExpand As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkFullRebuild As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSaveOutlineBeforeGenerate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkFinalizeDocument As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkWebUpload As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtWebUploadDate As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblWebUploadVersions As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboWebUploadVersions As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblLargeItems As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdShowLargeItems As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.chkBuildWord = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBuildPDF = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBuildBoard = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBuildStaff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBuildAppendix = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkLegiFilesInAppendix = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBuildAppendixPublic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkLegiFilesInAppendixPublic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblPDFBookmarkExpand = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboPDFBookmarkExpand = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkFullRebuild = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSaveOutlineBeforeGenerate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkFinalizeDocument = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkWebUpload = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtWebUploadDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblWebUploadVersions = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWebUploadVersions = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblLargeItems = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdShowLargeItems = New Infragistics.Win.Misc.UltraButton()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cboPDFBookmarkExpand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebUploadDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWebUploadVersions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(436, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Generate"
        '
        'chkBuildWord
        '
        Me.chkBuildWord.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBuildWord.Location = New System.Drawing.Point(12, 40)
        Me.chkBuildWord.Name = "chkBuildWord"
        Me.chkBuildWord.Size = New System.Drawing.Size(200, 20)
        Me.chkBuildWord.TabIndex = 1
        Me.chkBuildWord.Text = "Build the Word document"
        '
        'chkBuildPDF
        '
        Me.chkBuildPDF.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBuildPDF.Location = New System.Drawing.Point(232, 40)
        Me.chkBuildPDF.Name = "chkBuildPDF"
        Me.chkBuildPDF.Size = New System.Drawing.Size(216, 20)
        Me.chkBuildPDF.TabIndex = 2
        Me.chkBuildPDF.Text = "Build the PDF document"
        '
        'chkBuildBoard
        '
        Me.chkBuildBoard.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBuildBoard.Location = New System.Drawing.Point(12, 64)
        Me.chkBuildBoard.Name = "chkBuildBoard"
        Me.chkBuildBoard.Size = New System.Drawing.Size(200, 20)
        Me.chkBuildBoard.TabIndex = 3
        Me.chkBuildBoard.Text = "Build the Board version"
        '
        'chkBuildStaff
        '
        Me.chkBuildStaff.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBuildStaff.Location = New System.Drawing.Point(232, 64)
        Me.chkBuildStaff.Name = "chkBuildStaff"
        Me.chkBuildStaff.Size = New System.Drawing.Size(216, 20)
        Me.chkBuildStaff.TabIndex = 4
        Me.chkBuildStaff.Text = "Build the Staff version"
        '
        'chkBuildAppendix
        '
        Me.chkBuildAppendix.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBuildAppendix.Location = New System.Drawing.Point(12, 92)
        Me.chkBuildAppendix.Name = "chkBuildAppendix"
        Me.chkBuildAppendix.Size = New System.Drawing.Size(200, 20)
        Me.chkBuildAppendix.TabIndex = 5
        Me.chkBuildAppendix.Text = "Appendix (Full)"
        '
        'chkLegiFilesInAppendix
        '
        Me.chkLegiFilesInAppendix.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLegiFilesInAppendix.Location = New System.Drawing.Point(232, 92)
        Me.chkLegiFilesInAppendix.Name = "chkLegiFilesInAppendix"
        Me.chkLegiFilesInAppendix.Size = New System.Drawing.Size(216, 20)
        Me.chkLegiFilesInAppendix.TabIndex = 6
        Me.chkLegiFilesInAppendix.Text = "Legislative files in the appendix"
        '
        'chkBuildAppendixPublic
        '
        Me.chkBuildAppendixPublic.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkBuildAppendixPublic.Location = New System.Drawing.Point(12, 116)
        Me.chkBuildAppendixPublic.Name = "chkBuildAppendixPublic"
        Me.chkBuildAppendixPublic.Size = New System.Drawing.Size(200, 20)
        Me.chkBuildAppendixPublic.TabIndex = 7
        Me.chkBuildAppendixPublic.Text = "Appendix (Public)"
        '
        'chkLegiFilesInAppendixPublic
        '
        Me.chkLegiFilesInAppendixPublic.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkLegiFilesInAppendixPublic.Location = New System.Drawing.Point(232, 116)
        Me.chkLegiFilesInAppendixPublic.Name = "chkLegiFilesInAppendixPublic"
        Me.chkLegiFilesInAppendixPublic.Size = New System.Drawing.Size(216, 20)
        Me.chkLegiFilesInAppendixPublic.TabIndex = 8
        Me.chkLegiFilesInAppendixPublic.Text = "Legislative files in the appendix"
        '
        'lblPDFBookmarkExpand
        '
        Me.lblPDFBookmarkExpand.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPDFBookmarkExpand.Location = New System.Drawing.Point(12, 148)
        Me.lblPDFBookmarkExpand.Name = "lblPDFBookmarkExpand"
        Me.lblPDFBookmarkExpand.Size = New System.Drawing.Size(140, 16)
        Me.lblPDFBookmarkExpand.TabIndex = 9
        Me.lblPDFBookmarkExpand.Text = "Expand PDF bookmarks"
        '
        'cboPDFBookmarkExpand
        '
        Me.cboPDFBookmarkExpand.Location = New System.Drawing.Point(156, 144)
        Me.cboPDFBookmarkExpand.LimitToList = True
        Me.cboPDFBookmarkExpand.Name = "cboPDFBookmarkExpand"
        Me.cboPDFBookmarkExpand.Size = New System.Drawing.Size(180, 21)
        Me.cboPDFBookmarkExpand.TabIndex = 10
        '
        'chkFullRebuild
        '
        Me.chkFullRebuild.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFullRebuild.Location = New System.Drawing.Point(12, 176)
        Me.chkFullRebuild.Name = "chkFullRebuild"
        Me.chkFullRebuild.Size = New System.Drawing.Size(436, 20)
        Me.chkFullRebuild.TabIndex = 11
        Me.chkFullRebuild.Text = "Rebuild all items (not only the items changed since the last build)"
        '
        'chkSaveOutlineBeforeGenerate
        '
        Me.chkSaveOutlineBeforeGenerate.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSaveOutlineBeforeGenerate.Location = New System.Drawing.Point(12, 200)
        Me.chkSaveOutlineBeforeGenerate.Checked = True
        Me.chkSaveOutlineBeforeGenerate.Name = "chkSaveOutlineBeforeGenerate"
        Me.chkSaveOutlineBeforeGenerate.Size = New System.Drawing.Size(436, 20)
        Me.chkSaveOutlineBeforeGenerate.TabIndex = 12
        Me.chkSaveOutlineBeforeGenerate.Text = "Save the outline before generating"
        '
        'chkFinalizeDocument
        '
        Me.chkFinalizeDocument.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkFinalizeDocument.Location = New System.Drawing.Point(12, 228)
        Me.chkFinalizeDocument.Name = "chkFinalizeDocument"
        Me.chkFinalizeDocument.Size = New System.Drawing.Size(436, 20)
        Me.chkFinalizeDocument.TabIndex = 13
        Me.chkFinalizeDocument.Text = "Finalize"
        '
        'chkWebUpload
        '
        Me.chkWebUpload.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkWebUpload.Location = New System.Drawing.Point(12, 256)
        Me.chkWebUpload.Name = "chkWebUpload"
        Me.chkWebUpload.Size = New System.Drawing.Size(200, 20)
        Me.chkWebUpload.TabIndex = 14
        Me.chkWebUpload.Text = "Publish to the web site on"
        '
        'txtWebUploadDate
        '
        Me.txtWebUploadDate.Location = New System.Drawing.Point(216, 254)
        Me.txtWebUploadDate.Name = "txtWebUploadDate"
        Me.txtWebUploadDate.Size = New System.Drawing.Size(120, 21)
        Me.txtWebUploadDate.TabIndex = 15
        '
        'lblWebUploadVersions
        '
        Me.lblWebUploadVersions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWebUploadVersions.Location = New System.Drawing.Point(32, 284)
        Me.lblWebUploadVersions.Name = "lblWebUploadVersions"
        Me.lblWebUploadVersions.Size = New System.Drawing.Size(180, 16)
        Me.lblWebUploadVersions.TabIndex = 16
        Me.lblWebUploadVersions.Text = "Versions"
        '
        'cboWebUploadVersions
        '
        Me.cboWebUploadVersions.Location = New System.Drawing.Point(216, 280)
        Me.cboWebUploadVersions.LimitToList = True
        Me.cboWebUploadVersions.Name = "cboWebUploadVersions"
        Me.cboWebUploadVersions.Size = New System.Drawing.Size(120, 21)
        Me.cboWebUploadVersions.TabIndex = 17
        '
        'lblLargeItems
        '
        Me.lblLargeItems.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLargeItems.Location = New System.Drawing.Point(12, 316)
        Me.lblLargeItems.Name = "lblLargeItems"
        Me.lblLargeItems.Size = New System.Drawing.Size(436, 60)
        Me.lblLargeItems.TabIndex = 18
        Me.lblLargeItems.Text = ""
        '
        'cmdShowLargeItems
        '
        Me.cmdShowLargeItems.Location = New System.Drawing.Point(12, 380)
        Me.cmdShowLargeItems.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.cmdShowLargeItems.Name = "cmdShowLargeItems"
        Me.cmdShowLargeItems.Size = New System.Drawing.Size(140, 23)
        Me.cmdShowLargeItems.TabIndex = 19
        Me.cmdShowLargeItems.Text = "Show &Large Items"
        Me.cmdShowLargeItems.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(256, 436)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 20
        Me.cmdOK.Text = "&Generate"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(356, 436)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 21
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmGenerateParameters
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(460, 470)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdShowLargeItems)
        Me.Controls.Add(Me.lblLargeItems)
        Me.Controls.Add(Me.cboWebUploadVersions)
        Me.Controls.Add(Me.lblWebUploadVersions)
        Me.Controls.Add(Me.txtWebUploadDate)
        Me.Controls.Add(Me.chkWebUpload)
        Me.Controls.Add(Me.chkFinalizeDocument)
        Me.Controls.Add(Me.chkSaveOutlineBeforeGenerate)
        Me.Controls.Add(Me.chkFullRebuild)
        Me.Controls.Add(Me.cboPDFBookmarkExpand)
        Me.Controls.Add(Me.lblPDFBookmarkExpand)
        Me.Controls.Add(Me.chkLegiFilesInAppendixPublic)
        Me.Controls.Add(Me.chkBuildAppendixPublic)
        Me.Controls.Add(Me.chkLegiFilesInAppendix)
        Me.Controls.Add(Me.chkBuildAppendix)
        Me.Controls.Add(Me.chkBuildStaff)
        Me.Controls.Add(Me.chkBuildBoard)
        Me.Controls.Add(Me.chkBuildPDF)
        Me.Controls.Add(Me.chkBuildWord)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Name = "frmGenerateParameters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate"
        CType(Me.cboPDFBookmarkExpand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebUploadDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWebUploadVersions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
