Partial Class frmArchiveCD
    Inherits MinuteTraq.GarnoDor.Controls.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArchiveCD))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.pgeMain = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkIncludeVideos = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lnkViewArchive = New Infragistics.Win.Misc.UltraLabel
        Me.lblDateFrom = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblIndexes = New Infragistics.Win.Misc.UltraLabel
        Me.chkIncludeUnfinalizedMinustes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtDateTo = New MinuteTraq.GarnoDor.Controls.DateBox
        Me.lblDateTo = New MinuteTraq.GarnoDor.Controls.Label
        Me.chkResolutionsPrintPreview = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblArchiveCDTempPath = New MinuteTraq.GarnoDor.Controls.Label
        Me.txtArchiveCDTempPath = New Infragistics.Win.Misc.UltraLabel
        Me.txtDateFrom = New MinuteTraq.GarnoDor.Controls.DateBox
        Me.cmdCopyToFolder = New Infragistics.Win.Misc.UltraButton
        Me.cmdBuild = New Infragistics.Win.Misc.UltraButton
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton
        Me.cmdCopyToCD = New Infragistics.Win.Misc.UltraButton
        Me.lin1 = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.pbMain = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.lin2 = New MinuteTraq.GarnoDor.Controls.Label
        Me.pgeBurn = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdCDBack = New Infragistics.Win.Misc.UltraButton
        Me.cmdCDBurn = New Infragistics.Win.Misc.UltraButton
        Me.gbCD = New System.Windows.Forms.GroupBox
        Me.chkEject = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cboDrives = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel
        Me.pbTile = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.fbdBrowse = New System.Windows.Forms.FolderBrowserDialog
        Me.TabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.lblMeetingGroup = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboMeetingGroup = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.pgeMain.SuspendLayout()
        CType(Me.chkIncludeVideos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncludeUnfinalizedMinustes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkResolutionsPrintPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeBurn.SuspendLayout()
        Me.gbCD.SuspendLayout()
        CType(Me.chkEject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDrives, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain.SuspendLayout()
        Me.UltraTabSharedControlsPage1.SuspendLayout()
        CType(Me.cboMeetingGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgeMain
        '
        Me.pgeMain.Controls.Add(Me.cboMeetingGroup)
        Me.pgeMain.Controls.Add(Me.lblMeetingGroup)
        Me.pgeMain.Controls.Add(Me.chkIncludeVideos)
        Me.pgeMain.Controls.Add(Me.lnkViewArchive)
        Me.pgeMain.Controls.Add(Me.lblDateFrom)
        Me.pgeMain.Controls.Add(Me.lblIndexes)
        Me.pgeMain.Controls.Add(Me.chkIncludeUnfinalizedMinustes)
        Me.pgeMain.Controls.Add(Me.txtDateTo)
        Me.pgeMain.Controls.Add(Me.lblDateTo)
        Me.pgeMain.Controls.Add(Me.chkResolutionsPrintPreview)
        Me.pgeMain.Controls.Add(Me.lblArchiveCDTempPath)
        Me.pgeMain.Controls.Add(Me.txtArchiveCDTempPath)
        Me.pgeMain.Controls.Add(Me.txtDateFrom)
        Me.pgeMain.Controls.Add(Me.cmdCopyToFolder)
        Me.pgeMain.Controls.Add(Me.cmdBuild)
        Me.pgeMain.Controls.Add(Me.cmdCancel)
        Me.pgeMain.Controls.Add(Me.cmdCopyToCD)
        Me.pgeMain.Controls.Add(Me.lin1)
        Me.pgeMain.Controls.Add(Me.lblStatus)
        Me.pgeMain.Controls.Add(Me.pbMain)
        Me.pgeMain.Controls.Add(Me.lin2)
        Me.pgeMain.Location = New System.Drawing.Point(0, 0)
        Me.pgeMain.Name = "pgeMain"
        Me.pgeMain.Size = New System.Drawing.Size(398, 299)
        '
        'chkIncludeVideos
        '
        Me.chkIncludeVideos.Checked = True
        Me.chkIncludeVideos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeVideos.Location = New System.Drawing.Point(32, 172)
        Me.chkIncludeVideos.Name = "chkIncludeVideos"
        Me.chkIncludeVideos.Size = New System.Drawing.Size(176, 16)
        Me.chkIncludeVideos.TabIndex = 18
        Me.chkIncludeVideos.Text = "Include Videos"
        '
        'lnkViewArchive
        '
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance3.TextHAlignAsString = "Right"
        Me.lnkViewArchive.Appearance = Appearance3
        Me.lnkViewArchive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkViewArchive.Location = New System.Drawing.Point(304, 204)
        Me.lnkViewArchive.Name = "lnkViewArchive"
        Me.lnkViewArchive.Size = New System.Drawing.Size(80, 16)
        Me.lnkViewArchive.TabIndex = 17
        Me.lnkViewArchive.Text = "View Archive"
        Me.tipMain.SetToolTip(Me.lnkViewArchive, "Click to view the archive index.")
        Me.lnkViewArchive.UseMnemonic = False
        Me.lnkViewArchive.WrapText = False
        '
        'lblDateFrom
        '
        Me.lblDateFrom.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateFrom.Location = New System.Drawing.Point(16, 68)
        Me.lblDateFrom.Name = "lblDateFrom"
        Me.lblDateFrom.Size = New System.Drawing.Size(84, 16)
        Me.lblDateFrom.TabIndex = 0
        Me.lblDateFrom.Text = "Meeting Range:"
        '
        'lblIndexes
        '
        Me.lblIndexes.Location = New System.Drawing.Point(16, 120)
        Me.lblIndexes.Name = "lblIndexes"
        Me.lblIndexes.Size = New System.Drawing.Size(96, 16)
        Me.lblIndexes.TabIndex = 6
        Me.lblIndexes.Text = "Build Options:"
        Me.lblIndexes.UseMnemonic = False
        Me.lblIndexes.WrapText = False
        '
        'chkIncludeUnfinalizedMinustes
        '
        Me.chkIncludeUnfinalizedMinustes.Location = New System.Drawing.Point(188, 148)
        Me.chkIncludeUnfinalizedMinustes.Name = "chkIncludeUnfinalizedMinustes"
        Me.chkIncludeUnfinalizedMinustes.Size = New System.Drawing.Size(176, 16)
        Me.chkIncludeUnfinalizedMinustes.TabIndex = 8
        Me.chkIncludeUnfinalizedMinustes.Text = "Includes Unfinalized Minutes"
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(224, 64)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.RequiredField = True
        Me.txtDateTo.Size = New System.Drawing.Size(92, 21)
        Me.txtDateTo.TabIndex = 3
        '
        'lblDateTo
        '
        Me.lblDateTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateTo.Location = New System.Drawing.Point(204, 68)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(20, 16)
        Me.lblDateTo.TabIndex = 2
        Me.lblDateTo.Text = "to"
        '
        'chkResolutionsPrintPreview
        '
        Me.chkResolutionsPrintPreview.Location = New System.Drawing.Point(32, 148)
        Me.chkResolutionsPrintPreview.Name = "chkResolutionsPrintPreview"
        Me.chkResolutionsPrintPreview.Size = New System.Drawing.Size(140, 16)
        Me.chkResolutionsPrintPreview.TabIndex = 7
        Me.chkResolutionsPrintPreview.Text = "Generate Print Preview"
        '
        'lblArchiveCDTempPath
        '
        Me.lblArchiveCDTempPath.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblArchiveCDTempPath.Location = New System.Drawing.Point(16, 92)
        Me.lblArchiveCDTempPath.Name = "lblArchiveCDTempPath"
        Me.lblArchiveCDTempPath.Size = New System.Drawing.Size(96, 16)
        Me.lblArchiveCDTempPath.TabIndex = 4
        Me.lblArchiveCDTempPath.Text = "Temporary Path:"
        Me.tipMain.SetToolTip(Me.lblArchiveCDTempPath, Main.ProgramName & " will use this directory to build and save all the temporary files.")
        '
        'txtArchiveCDTempPath
        '
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance1.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.txtArchiveCDTempPath.Appearance = Appearance1
        Me.txtArchiveCDTempPath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtArchiveCDTempPath.Location = New System.Drawing.Point(112, 92)
        Me.txtArchiveCDTempPath.Name = "txtArchiveCDTempPath"
        Me.txtArchiveCDTempPath.Size = New System.Drawing.Size(260, 16)
        Me.txtArchiveCDTempPath.TabIndex = 5
        Me.txtArchiveCDTempPath.Text = "Browse..."
        Me.tipMain.SetToolTip(Me.txtArchiveCDTempPath, Main.ProgramName & " will use this directory to build and save all the temporary files.")
        Me.txtArchiveCDTempPath.UseMnemonic = False
        Me.txtArchiveCDTempPath.WrapText = False
        '
        'txtDateFrom
        '
        Me.txtDateFrom.Location = New System.Drawing.Point(108, 64)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.RequiredField = True
        Me.txtDateFrom.Size = New System.Drawing.Size(92, 21)
        Me.txtDateFrom.TabIndex = 1
        '
        'cmdCopyToFolder
        '
        Me.cmdCopyToFolder.Enabled = False
        Me.cmdCopyToFolder.ImageSize = New System.Drawing.Size(32, 32)
        Me.cmdCopyToFolder.Location = New System.Drawing.Point(300, 264)
        Me.cmdCopyToFolder.Name = "cmdCopyToFolder"
        Me.cmdCopyToFolder.Size = New System.Drawing.Size(88, 24)
        Me.cmdCopyToFolder.TabIndex = 16
        Me.cmdCopyToFolder.Text = "Copy to Folder"
        '
        'cmdBuild
        '
        Me.cmdBuild.ImageSize = New System.Drawing.Size(32, 32)
        Me.cmdBuild.Location = New System.Drawing.Point(96, 264)
        Me.cmdBuild.Name = "cmdBuild"
        Me.cmdBuild.Size = New System.Drawing.Size(88, 24)
        Me.cmdBuild.TabIndex = 13
        Me.cmdBuild.Text = "Build"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ImageSize = New System.Drawing.Size(32, 32)
        Me.cmdCancel.Location = New System.Drawing.Point(12, 264)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 24)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdCopyToCD
        '
        Me.cmdCopyToCD.Enabled = False
        Me.cmdCopyToCD.ImageSize = New System.Drawing.Size(32, 32)
        Me.cmdCopyToCD.Location = New System.Drawing.Point(204, 264)
        Me.cmdCopyToCD.Name = "cmdCopyToCD"
        Me.cmdCopyToCD.Size = New System.Drawing.Size(88, 24)
        Me.cmdCopyToCD.TabIndex = 15
        Me.cmdCopyToCD.Text = "Copy to CD"
        '
        'lin1
        '
        Me.lin1.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.lin1.Location = New System.Drawing.Point(0, 196)
        Me.lin1.Name = "lin1"
        Me.lin1.Size = New System.Drawing.Size(440, 1)
        Me.lin1.TabIndex = 9
        '
        'lblStatus
        '
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance2.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblStatus.Appearance = Appearance2
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.Location = New System.Drawing.Point(12, 204)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(372, 16)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = "Click Build to Start..."
        Me.lblStatus.UseMnemonic = False
        Me.lblStatus.WrapText = False
        '
        'pbMain
        '
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.pbMain.FillAppearance = Appearance17
        Me.pbMain.Location = New System.Drawing.Point(12, 224)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(372, 20)
        Me.pbMain.TabIndex = 11
        Me.pbMain.Text = "[Formatted]"
        '
        'lin2
        '
        Me.lin2.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.lin2.Location = New System.Drawing.Point(0, 256)
        Me.lin2.Name = "lin2"
        Me.lin2.Size = New System.Drawing.Size(440, 1)
        Me.lin2.TabIndex = 12
        '
        'pgeBurn
        '
        Me.pgeBurn.Controls.Add(Me.cmdCDBack)
        Me.pgeBurn.Controls.Add(Me.cmdCDBurn)
        Me.pgeBurn.Controls.Add(Me.gbCD)
        Me.pgeBurn.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeBurn.Name = "pgeBurn"
        Me.pgeBurn.Size = New System.Drawing.Size(398, 259)
        '
        'cmdCDBack
        '
        Me.cmdCDBack.ImageSize = New System.Drawing.Size(32, 32)
        Me.cmdCDBack.Location = New System.Drawing.Point(12, 204)
        Me.cmdCDBack.Name = "cmdCDBack"
        Me.cmdCDBack.Size = New System.Drawing.Size(76, 24)
        Me.cmdCDBack.TabIndex = 6
        Me.cmdCDBack.Text = "Back"
        '
        'cmdCDBurn
        '
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.cmdCDBurn.Appearance = Appearance5
        Me.cmdCDBurn.Location = New System.Drawing.Point(276, 204)
        Me.cmdCDBurn.Name = "cmdCDBurn"
        Me.cmdCDBurn.Size = New System.Drawing.Size(108, 28)
        Me.cmdCDBurn.TabIndex = 5
        Me.cmdCDBurn.Text = "Burn Now"
        '
        'gbCD
        '
        Me.gbCD.Controls.Add(Me.chkEject)
        Me.gbCD.Controls.Add(Me.cboDrives)
        Me.gbCD.Controls.Add(Me.Label1)
        Me.gbCD.Location = New System.Drawing.Point(24, 24)
        Me.gbCD.Name = "gbCD"
        Me.gbCD.Size = New System.Drawing.Size(344, 96)
        Me.gbCD.TabIndex = 0
        Me.gbCD.TabStop = False
        Me.gbCD.Text = "Burning Option"
        '
        'chkEject
        '
        Me.chkEject.Checked = True
        Me.chkEject.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEject.Location = New System.Drawing.Point(204, 64)
        Me.chkEject.Name = "chkEject"
        Me.chkEject.Size = New System.Drawing.Size(104, 16)
        Me.chkEject.TabIndex = 2
        Me.chkEject.Text = "Eject after finish"
        '
        'cboDrives
        '
        Me.cboDrives.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboDrives.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboDrives.LimitToList = False
        Me.cboDrives.Location = New System.Drawing.Point(48, 32)
        Me.cboDrives.MaxDropDownItems = 20
        Me.cboDrives.Name = "cboDrives"
        Me.cboDrives.SelectedValue = Nothing
        Me.cboDrives.Size = New System.Drawing.Size(264, 21)
        Me.cboDrives.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboDrives.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Drive"
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.White
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Controls.Add(Me.lblComment)
        Me.pnlHeader.Controls.Add(Me.pbTile)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(398, 64)
        Me.pnlHeader.TabIndex = 2
        '
        'lblTitle
        '
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(222, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Verdana"
        Appearance6.FontData.SizeInPoints = 14.0!
        Appearance6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(68, Byte), Integer))
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance6
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Location = New System.Drawing.Point(68, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(330, 40)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Archive CD Wizard"
        Me.lblTitle.UseMnemonic = False
        Me.lblTitle.WrapText = False
        '
        'lblComment
        '
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(222, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(34, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblComment.Appearance = Appearance7
        Me.lblComment.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblComment.Location = New System.Drawing.Point(68, 40)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(330, 24)
        Me.lblComment.TabIndex = 2
        Me.lblComment.Text = "Copy documents and data to a CD with an HTML Index."
        Me.lblComment.UseMnemonic = False
        Me.lblComment.WrapText = False
        '
        'pbTile
        '
        Me.pbTile.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbTile.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbTile.Image = CType(resources.GetObject("pbTile.Image"), Object)
        Me.pbTile.Location = New System.Drawing.Point(0, 0)
        Me.pbTile.Name = "pbTile"
        Me.pbTile.Size = New System.Drawing.Size(68, 64)
        Me.pbTile.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(0, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(398, 1)
        Me.Label3.TabIndex = 0
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabMain.Controls.Add(Me.pgeMain)
        Me.TabMain.Controls.Add(Me.pgeBurn)
        Me.TabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMain.Location = New System.Drawing.Point(0, 65)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.lin1, Me.lblStatus, Me.pbMain, Me.lin2})
        Me.TabMain.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabMain.Size = New System.Drawing.Size(398, 299)
        Me.TabMain.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        Me.TabMain.TabIndex = 0
        UltraTab1.Key = "Build"
        UltraTab1.TabPage = Me.pgeMain
        UltraTab1.Text = "tab1"
        UltraTab2.Key = "CopyToCD"
        UltraTab2.TabPage = Me.pgeBurn
        UltraTab2.Text = "tab2"
        Me.TabMain.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.lin1)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.lblStatus)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.pbMain)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.lin2)
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(398, 299)
        '
        'lblMeetingGroup
        '
        Me.lblMeetingGroup.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingGroup.Location = New System.Drawing.Point(16, 42)
        Me.lblMeetingGroup.Name = "lblMeetingGroup"
        Me.lblMeetingGroup.Size = New System.Drawing.Size(84, 16)
        Me.lblMeetingGroup.TabIndex = 19
        Me.lblMeetingGroup.Text = "Meeting Range:"
        '
        'cboMeetingGroup
        '
        Me.cboMeetingGroup.Location = New System.Drawing.Point(108, 37)
        Me.cboMeetingGroup.Name = "cboMeetingGroup"
        Me.cboMeetingGroup.SelectedValue = Nothing
        Me.cboMeetingGroup.Size = New System.Drawing.Size(208, 21)
        Me.cboMeetingGroup.TabIndex = 20
        '
        'frmArchiveCD
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(398, 364)
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(404, 340)
        Me.Name = "frmArchiveCD"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Archive CD Wizard"
        Me.pgeMain.ResumeLayout(False)
        Me.pgeMain.PerformLayout()
        CType(Me.chkIncludeVideos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncludeUnfinalizedMinustes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResolutionsPrintPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeBurn.ResumeLayout(False)
        Me.gbCD.ResumeLayout(False)
        Me.gbCD.PerformLayout()
        CType(Me.chkEject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDrives, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain.ResumeLayout(False)
        Me.UltraTabSharedControlsPage1.ResumeLayout(False)
        CType(Me.cboMeetingGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pgeMain As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lnkViewArchive As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateFrom As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblIndexes As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblDateTo As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblArchiveCDTempPath As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cmdCopyToFolder As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdBuild As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCopyToCD As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lin1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lin2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pgeBurn As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cmdCDBurn As Infragistics.Win.Misc.UltraButton
    Friend WithEvents gbCD As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblComment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pbTile As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Label3 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents tipMain As System.Windows.Forms.ToolTip
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
End Class
