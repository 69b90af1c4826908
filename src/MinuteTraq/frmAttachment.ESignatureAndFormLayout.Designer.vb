Partial Class frmAttachment
    Inherits MinuteTraq.GarnoDor.Controls.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttachment))
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo23 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.Default, "Agenda Include Options", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraTab27 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab28 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab29 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab30 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab31 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab45 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo24 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.Default, "Lock & Open", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Main Menu")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachmentAddComment")
        Dim UltraToolbar3 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ResolutionTools")
        Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("AttachmentTools")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditDelete")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditDelete")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemNew")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemDelete")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemSkip")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemReject")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemComplete")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemOpen")
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemReset")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemMoveUp")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemMoveDown")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("WorkItem")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemOpen")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemNew")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemDelete")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemMoveUp")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemMoveDown")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemComplete")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemReject")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemSkip")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("WorkItemReset")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("AttachmentReview")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemComplete")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemReject")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemReset")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemComment")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemExpandGroup")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemDelete")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemComplete")
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemReset")
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemDelete")
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemReject")
        Dim ButtonTool35 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemExpandGroup")
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReviewItemComment")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AttachmentAddComment")
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Revision")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RevisionSaveCopy")
        Dim ButtonTool39 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RevisionCompareToCurrent")
        Dim ButtonTool40 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RevisionSaveCopy")
        Dim ButtonTool41 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RevisionCompareToCurrent")
        Me.pgeESignature.Controls.Add(Me.lnkESignature_SaveCertificate)
        Me.pgeESignature.Controls.Add(Me.lnkESignature_SaveSignedCopy)
        Me.pgeESignature.Controls.Add(Me.btnVoid)
        Me.pgeESignature.Controls.Add(Me.lnkESignatureTab_RefresESignature)
        Me.pgeESignature.Controls.Add(Me.pnlESignatureStatusInfo)
        Me.pgeESignature.Controls.Add(Me.lblNotSentMessage)
        Me.pgeESignature.Controls.Add(Me.cmbPrepareOptions)
        Me.pgeESignature.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeESignature.Name = "pgeESignature"
        Me.pgeESignature.Size = New System.Drawing.Size(508, 456)
        '
        'lnkESignature_SaveCertificate
        '
        Me.lnkESignature_SaveCertificate.BackColor = System.Drawing.Color.Transparent
        Me.lnkESignature_SaveCertificate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkESignature_SaveCertificate.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkESignature_SaveCertificate.Location = New System.Drawing.Point(280, 33)
        Me.lnkESignature_SaveCertificate.Name = "lnkESignature_SaveCertificate"
        Me.lnkESignature_SaveCertificate.Size = New System.Drawing.Size(97, 16)
        Me.lnkESignature_SaveCertificate.TabIndex = 18
        Me.lnkESignature_SaveCertificate.TabStop = True
        Me.lnkESignature_SaveCertificate.Text = "Save Certificate..."
        Me.lnkESignature_SaveCertificate.Visible = False
        '
        'lnkESignature_SaveSignedCopy
        '
        Me.lnkESignature_SaveSignedCopy.BackColor = System.Drawing.Color.Transparent
        Me.lnkESignature_SaveSignedCopy.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkESignature_SaveSignedCopy.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkESignature_SaveSignedCopy.Location = New System.Drawing.Point(157, 33)
        Me.lnkESignature_SaveSignedCopy.Name = "lnkESignature_SaveSignedCopy"
        Me.lnkESignature_SaveSignedCopy.Size = New System.Drawing.Size(111, 16)
        Me.lnkESignature_SaveSignedCopy.TabIndex = 19
        Me.lnkESignature_SaveSignedCopy.TabStop = True
        Me.lnkESignature_SaveSignedCopy.Text = "Save Signed Copy..."
        Me.lnkESignature_SaveSignedCopy.Visible = False
        '
        'btnVoid
        '
        Appearance106.Image = My.Resources.Resources.void_stamp
        Appearance106.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.btnVoid.Appearance = Appearance106
        Me.btnVoid.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VistaButton
        Me.btnVoid.ImageSize = New System.Drawing.Size(20, 20)
        Me.btnVoid.Location = New System.Drawing.Point(358, 24)
        Me.btnVoid.Name = "btnVoid"
        Me.btnVoid.Size = New System.Drawing.Size(64, 28)
        Me.btnVoid.TabIndex = 3
        Me.btnVoid.Text = "Void"
        '
        'lnkESignatureTab_RefresESignature
        '
        Me.lnkESignatureTab_RefresESignature.BackColor = System.Drawing.Color.Transparent
        Me.lnkESignatureTab_RefresESignature.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkESignatureTab_RefresESignature.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkESignatureTab_RefresESignature.Location = New System.Drawing.Point(152, 31)
        Me.lnkESignatureTab_RefresESignature.Name = "lnkESignatureTab_RefresESignature"
        Me.lnkESignatureTab_RefresESignature.Size = New System.Drawing.Size(44, 16)
        Me.lnkESignatureTab_RefresESignature.TabIndex = 1
        Me.lnkESignatureTab_RefresESignature.TabStop = True
        Me.lnkESignatureTab_RefresESignature.Text = "Refresh"
        '
        'pnlESignatureStatusInfo
        '
        Me.pnlESignatureStatusInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlESignatureStatusInfo.AutoScroll = True
        Me.pnlESignatureStatusInfo.BackColor = System.Drawing.Color.Transparent
        Me.pnlESignatureStatusInfo.Controls.Add(Me.lblESignatureFolderStatus)
        Me.pnlESignatureStatusInfo.Controls.Add(Me.pnlRecipientsStatuses)
        Me.pnlESignatureStatusInfo.Controls.Add(Me.lblStatusESignatureStatusText)
        Me.pnlESignatureStatusInfo.Location = New System.Drawing.Point(0, 71)
        Me.pnlESignatureStatusInfo.Name = "pnlESignatureStatusInfo"
        Me.pnlESignatureStatusInfo.Size = New System.Drawing.Size(508, 385)
        Me.pnlESignatureStatusInfo.TabIndex = 4
        Me.pnlESignatureStatusInfo.Visible = False
        '
        'lblESignatureFolderStatus
        '
        Me.lblESignatureFolderStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblESignatureFolderStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblESignatureFolderStatus.Location = New System.Drawing.Point(93, 7)
        Me.lblESignatureFolderStatus.Name = "lblESignatureFolderStatus"
        Me.lblESignatureFolderStatus.Size = New System.Drawing.Size(393, 17)
        Me.lblESignatureFolderStatus.TabIndex = 109
        Me.lblESignatureFolderStatus.Text = "Waiting for others"
        '
        'pnlRecipientsStatuses
        '
        Me.pnlRecipientsStatuses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlRecipientsStatuses.AutoScroll = True
        Me.pnlRecipientsStatuses.BackColor = System.Drawing.Color.Transparent
        Me.pnlRecipientsStatuses.Location = New System.Drawing.Point(31, 31)
        Me.pnlRecipientsStatuses.Name = "pnlRecipientsStatuses"
        Me.pnlRecipientsStatuses.Size = New System.Drawing.Size(458, 351)
        Me.pnlRecipientsStatuses.TabIndex = 111
        '
        'lblStatusESignatureStatusText
        '
        Me.lblStatusESignatureStatusText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatusESignatureStatusText.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatusESignatureStatusText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusESignatureStatusText.Location = New System.Drawing.Point(29, 3)
        Me.lblStatusESignatureStatusText.Name = "lblStatusESignatureStatusText"
        Me.lblStatusESignatureStatusText.Size = New System.Drawing.Size(118, 19)
        Me.lblStatusESignatureStatusText.TabIndex = 110
        Me.lblStatusESignatureStatusText.Text = "Status:"
        '
        'lblNotSentMessage
        '
        Me.lblNotSentMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNotSentMessage.Location = New System.Drawing.Point(152, 31)
        Me.lblNotSentMessage.Name = "lblNotSentMessage"
        Me.lblNotSentMessage.Size = New System.Drawing.Size(280, 16)
        Me.lblNotSentMessage.TabIndex = 2
        Me.lblNotSentMessage.Text = "This document has not been submitted to eSignature..."
        UltraToolTipInfo23.ToolTipTitle = "Agenda Include Options"
        Me.tip.SetUltraToolTip(Me.lblNotSentMessage, UltraToolTipInfo23)
        '
        'cmbPrepareOptions
        '
        Me.cmbPrepareOptions.Location = New System.Drawing.Point(29, 24)
        Me.cmbPrepareOptions.Name = "cmbPrepareOptions"
        Me.cmbPrepareOptions.Size = New System.Drawing.Size(117, 28)
        Me.cmbPrepareOptions.TabIndex = 0
        Me.cmbPrepareOptions.Text = "Submit for signing"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(8, 32)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 28)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(8, 72)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(96, 28)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmResolutionReference_Fill_Panel
        '
        Me.frmResolutionReference_Fill_Panel.BackgroundImage = CType(resources.GetObject("frmResolutionReference_Fill_Panel.BackgroundImage"), System.Drawing.Image)
        Me.frmResolutionReference_Fill_Panel.Controls.Add(Me.tabMain)
        Me.frmResolutionReference_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmResolutionReference_Fill_Panel.Controls.Add(Me.pnlFooter)
        Me.frmResolutionReference_Fill_Panel.Controls.Add(Me.pnlHeader)
        Me.frmResolutionReference_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmResolutionReference_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmResolutionReference_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmResolutionReference_Fill_Panel.Name = "frmResolutionReference_Fill_Panel"
        Me.frmResolutionReference_Fill_Panel.Size = New System.Drawing.Size(624, 572)
        Me.frmResolutionReference_Fill_Panel.TabIndex = 0
        '
        'tabMain
        '
        Me.tabMain.BackColorInternal = System.Drawing.SystemColors.Control
        Me.tabMain.Controls.Add(Me.pgeOptions)
        Me.tabMain.Controls.Add(Me.pgeShared)
        Me.tabMain.Controls.Add(Me.pgeGeneral)
        Me.tabMain.Controls.Add(Me.pgeEditor)
        Me.tabMain.Controls.Add(Me.pgeReview)
        Me.tabMain.Controls.Add(Me.pgeHistory)
        Me.tabMain.Controls.Add(Me.pgeESignature)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 64)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.pnlTitle})
        Me.tabMain.SharedControlsPage = Me.pgeShared
        Me.tabMain.Size = New System.Drawing.Size(512, 484)
        Me.tabMain.TabIndex = 1
        Me.tabMain.TabPadding = New System.Drawing.Size(10, 2)
        Appearance67.Image = CType(resources.GetObject("Appearance68.Image"), Object)
        UltraTab27.Appearance = Appearance67
        UltraTab27.TabPage = Me.pgeEditor
        UltraTab27.Text = "Note"
        Appearance107.Image = CType(resources.GetObject("Appearance69.Image"), Object)
        UltraTab28.Appearance = Appearance107
        UltraTab28.TabPage = Me.pgeGeneral
        UltraTab28.Text = "Attachment"
        Appearance108.Image = CType(resources.GetObject("Appearance70.Image"), Object)
        UltraTab29.Appearance = Appearance108
        UltraTab29.ExcludedSharedControls.AddRange(New System.Windows.Forms.Control() {Me.pnlTitle})
        UltraTab29.TabPage = Me.pgeReview
        UltraTab29.Text = "Review"
        Appearance109.Image = CType(resources.GetObject("Appearance71.Image"), Object)
        UltraTab30.Appearance = Appearance109
        UltraTab30.ExcludedSharedControls.AddRange(New System.Windows.Forms.Control() {Me.pnlTitle})
        UltraTab30.TabPage = Me.pgeHistory
        UltraTab30.Text = "History"
        Appearance110.Image = CType(resources.GetObject("Appearance72.Image"), Object)
        UltraTab31.Appearance = Appearance110
        UltraTab31.ExcludedSharedControls.AddRange(New System.Windows.Forms.Control() {Me.pnlTitle})
        UltraTab31.TabPage = Me.pgeOptions
        UltraTab31.Text = "Options"
        Appearance115.Image = My.Resources.Resources.contract_16
        UltraTab45.Appearance = Appearance115
        UltraTab45.ExcludedSharedControls.AddRange(New System.Windows.Forms.Control() {Me.pnlTitle})
        UltraTab45.Key = "eSignature"
        UltraTab45.TabPage = Me.pgeESignature
        UltraTab45.Text = "eSignature"
        Me.tabMain.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab27, UltraTab28, UltraTab29, UltraTab30, UltraTab31, UltraTab45})
        Me.tabMain.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pgeShared
        '
        Me.pgeShared.Controls.Add(Me.pnlTitle)
        Me.pgeShared.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeShared.Name = "pgeShared"
        Me.pgeShared.Size = New System.Drawing.Size(508, 456)
        '
        'lblReadOnly
        '
        Appearance116.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance116.Image = CType(resources.GetObject("Appearance73.Image"), Object)
        Appearance116.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance116.TextVAlignAsString = "Middle"
        Me.lblReadOnly.Appearance = Appearance116
        Me.lblReadOnly.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 548)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Padding = New System.Drawing.Size(8, 0)
        Me.lblReadOnly.Size = New System.Drawing.Size(512, 24)
        Me.lblReadOnly.TabIndex = 106
        Me.lblReadOnly.Text = "Your user account has read-only access."
        Me.lblReadOnly.Visible = False
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.SystemColors.Control
        Me.pnlFooter.Controls.Add(Me.cmdReviewed)
        Me.pnlFooter.Controls.Add(Me.cmdOpen)
        Me.pnlFooter.Controls.Add(Me.Label2)
        Me.pnlFooter.Controls.Add(Me.cmdBrowse)
        Me.pnlFooter.Controls.Add(Me.cmdLockAndOpen)
        Me.pnlFooter.Controls.Add(Me.Label21)
        Me.pnlFooter.Controls.Add(Me.cmdClose)
        Me.pnlFooter.Controls.Add(Me.cmdCancel)
        Me.pnlFooter.Controls.Add(Me.cmdOK)
        Me.pnlFooter.Controls.Add(Me.cmdLockUnlock)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlFooter.Location = New System.Drawing.Point(512, 64)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(112, 508)
        Me.pnlFooter.TabIndex = 104
        '
        'cmdReviewed
        '
        Appearance117.Image = CType(resources.GetObject("Appearance74.Image"), Object)
        Me.cmdReviewed.Appearance = Appearance117
        Me.cmdReviewed.Location = New System.Drawing.Point(8, 112)
        Me.cmdReviewed.Name = "cmdReviewed"
        Me.cmdReviewed.Size = New System.Drawing.Size(96, 28)
        Me.cmdReviewed.TabIndex = 2
        Me.cmdReviewed.Text = "Reviewed"
        '
        'cmdOpen
        '
        Appearance111.Image = CType(resources.GetObject("Appearance75.Image"), Object)
        Me.cmdOpen.Appearance = Appearance111
        Me.cmdOpen.Location = New System.Drawing.Point(8, 212)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(96, 28)
        Me.cmdOpen.TabIndex = 4
        Me.cmdOpen.Text = "Open"
        Me.cmdOpen.UseMnemonic = False
        '
        'Label2
        '
        Me.Label2.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(-81, 296)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(270, 1)
        Me.Label2.TabIndex = 106
        '
        'cmdBrowse
        '
        Appearance112.Image = CType(resources.GetObject("Appearance76.Image"), Object)
        Me.cmdBrowse.Appearance = Appearance112
        Me.cmdBrowse.Location = New System.Drawing.Point(8, 172)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(96, 28)
        Me.cmdBrowse.TabIndex = 3
        Me.cmdBrowse.Text = "Browse"
        '
        'cmdLockAndOpen
        '
        Appearance113.Image = CType(resources.GetObject("Appearance77.Image"), Object)
        Me.cmdLockAndOpen.Appearance = Appearance113
        Me.cmdLockAndOpen.Location = New System.Drawing.Point(8, 252)
        Me.cmdLockAndOpen.Name = "cmdLockAndOpen"
        Me.cmdLockAndOpen.Size = New System.Drawing.Size(96, 28)
        Me.cmdLockAndOpen.TabIndex = 5
        Me.cmdLockAndOpen.Text = "Lock & Open"
        UltraToolTipInfo24.ToolTipTitle = "Lock & Open"
        Me.tip.SetUltraToolTip(Me.cmdLockAndOpen, UltraToolTipInfo24)
        Me.cmdLockAndOpen.UseMnemonic = False
        '
        'Label21
        '
        Me.Label21.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(-81, 156)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(270, 1)
        Me.Label21.TabIndex = 105
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(32, 450)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(44, 23)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "Close"
        Me.cmdClose.Visible = False
        '
        'cmdLockUnlock
        '
        Appearance118.Image = CType(resources.GetObject("Appearance93.Image"), Object)
        Me.cmdLockUnlock.Appearance = Appearance118
        Me.cmdLockUnlock.Location = New System.Drawing.Point(8, 312)
        Me.cmdLockUnlock.Name = "cmdLockUnlock"
        Me.cmdLockUnlock.Size = New System.Drawing.Size(96, 28)
        Me.cmdLockUnlock.TabIndex = 6
        Me.cmdLockUnlock.Text = "Lock"
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.SystemColors.Control
        Me.pnlHeader.Controls.Add(Me.pbESignatureAdvertisement)
        Me.pnlHeader.Controls.Add(Me.lblHeaderComment)
        Me.pnlHeader.Controls.Add(Me.lblHeading)
        Me.pnlHeader.Controls.Add(Me.pbTile)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(624, 64)
        Me.pnlHeader.TabIndex = 0
        '
        'pbESignatureAdvertisement
        '
        Me.pbESignatureAdvertisement.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbESignatureAdvertisement.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbESignatureAdvertisement.Image = My.Resources.Resources.esignature_mtclient_advertisement
        Me.pbESignatureAdvertisement.Location = New System.Drawing.Point(367, 7)
        Me.pbESignatureAdvertisement.Name = "pbESignatureAdvertisement"
        Me.pbESignatureAdvertisement.Size = New System.Drawing.Size(250, 50)
        Me.pbESignatureAdvertisement.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbESignatureAdvertisement.TabIndex = 2
        Me.pbESignatureAdvertisement.TabStop = False
        '
        'lblHeaderComment
        '
        Appearance114.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance114.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance114.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.lblHeaderComment.Appearance = Appearance114
        Me.lblHeaderComment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeaderComment.InnerBorderPadding = New System.Drawing.Size(0, 2)
        Me.lblHeaderComment.Location = New System.Drawing.Point(68, 32)
        Me.lblHeaderComment.Name = "lblHeaderComment"
        Me.lblHeaderComment.Size = New System.Drawing.Size(556, 32)
        Me.lblHeaderComment.TabIndex = 1
        Me.lblHeaderComment.Text = "Attach Files & Notes or Link Web Addresses & Network Files"
        Me.lblHeaderComment.UseMnemonic = False
        Me.lblHeaderComment.WrapText = False
        '
        'lblHeading
        '
        Appearance119.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance119.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance119.FontData.BoldAsString = "True"
        Appearance119.FontData.Name = "Verdana"
        Appearance119.FontData.SizeInPoints = 13.0!
        Appearance119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance119.TextTrimming = Infragistics.Win.TextTrimming.EllipsisWord
        Appearance119.TextVAlignAsString = "Bottom"
        Me.lblHeading.Appearance = Appearance119
        Me.lblHeading.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Location = New System.Drawing.Point(68, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(556, 32)
        Me.lblHeading.TabIndex = 1
        Me.lblHeading.Text = "Attachment"
        Me.lblHeading.UseMnemonic = False
        Me.lblHeading.WrapText = False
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
        'ofdBrowse
        '
        Me.ofdBrowse.RestoreDirectory = True
        Me.ofdBrowse.Title = "Select Document"
        '
        'tbForm
        '
        Me.tbForm.DesignerFlags = 0
        Me.tbForm.DockWithinContainer = Me
        Me.tbForm.DockWithinContainerBaseType = GetType(MinuteTraq.GarnoDor.Controls.Form)
        Me.tbForm.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2})
        UltraToolbar1.Text = "Main Menu"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2})
        UltraToolbar2.Text = "Standard"
        UltraToolbar3.DockedColumn = 1
        UltraToolbar3.DockedRow = 1
        UltraToolbar3.FloatingSize = New System.Drawing.Size(348, 24)
        UltraToolbar3.Text = "Resolution Tools"
        UltraToolbar3.Visible = False
        UltraToolbar4.DockedColumn = 1
        UltraToolbar4.DockedRow = 1
        UltraToolbar4.Text = "Attachment Tools"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2, UltraToolbar3, UltraToolbar4})
        PopupMenuTool3.SharedPropsInternal.Caption = "File"
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3})
        Appearance82.Image = CType(resources.GetObject("Appearance81.Image"), Object)
        ButtonTool4.SharedPropsInternal.AppearancesSmall.Appearance = Appearance82
        ButtonTool4.SharedPropsInternal.Caption = "Save Attachment"
        ButtonTool4.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        PopupMenuTool4.SharedPropsInternal.Caption = "Edit"
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5})
        ButtonTool6.SharedPropsInternal.Caption = "Delete Attachment"
        ButtonTool6.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool7.SharedPropsInternal.Caption = "Add Work Item"
        ButtonTool7.SharedPropsInternal.Category = "Work Item"
        ButtonTool8.SharedPropsInternal.Caption = "Delete Work Item"
        ButtonTool8.SharedPropsInternal.Category = "Work Item"
        ButtonTool9.SharedPropsInternal.Caption = "Skip Step"
        ButtonTool9.SharedPropsInternal.Category = "Work Item"
        ButtonTool10.SharedPropsInternal.Caption = "Reject"
        ButtonTool10.SharedPropsInternal.Category = "Work Item"
        ButtonTool11.SharedPropsInternal.Caption = "Complete"
        ButtonTool11.SharedPropsInternal.Category = "Work Item"
        Appearance56.FontData.BoldAsString = "True"
        ButtonTool12.SharedPropsInternal.AppearancesSmall.Appearance = Appearance56
        ButtonTool12.SharedPropsInternal.Caption = "Open Work Item"
        ButtonTool12.SharedPropsInternal.Category = "Work Item"
        ButtonTool13.SharedPropsInternal.Caption = "Reset"
        ButtonTool13.SharedPropsInternal.Category = "Work Item"
        ButtonTool13.SharedPropsInternal.Visible = False
        ButtonTool14.SharedPropsInternal.Caption = "Move to Previous Stage"
        ButtonTool14.SharedPropsInternal.Category = "Work Item"
        ButtonTool15.SharedPropsInternal.Caption = "Move to Next Stage"
        ButtonTool15.SharedPropsInternal.Category = "Work Item"
        PopupMenuTool5.SharedPropsInternal.Caption = "Work Item"
        PopupMenuTool5.SharedPropsInternal.Category = "Work Item"
        ButtonTool19.InstanceProps.IsFirstInGroup = True
        ButtonTool21.InstanceProps.IsFirstInGroup = True
        PopupMenuTool5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool16, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23, ButtonTool24})
        PopupMenuTool6.SharedPropsInternal.Caption = "AttachmentReview"
        PopupMenuTool6.SharedPropsInternal.Category = "Review"
        ButtonTool29.InstanceProps.IsFirstInGroup = True
        PopupMenuTool6.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool25, ButtonTool26, ButtonTool27, ButtonTool28, ButtonTool29, ButtonTool30})
        ButtonTool31.SharedPropsInternal.Caption = "Complete"
        ButtonTool31.SharedPropsInternal.Category = "Review"
        ButtonTool32.SharedPropsInternal.Caption = "Reset to Pending"
        ButtonTool32.SharedPropsInternal.Category = "Review"
        ButtonTool33.SharedPropsInternal.Caption = "Delete Review Item"
        ButtonTool33.SharedPropsInternal.Category = "Review"
        ButtonTool34.SharedPropsInternal.Caption = "Reject"
        ButtonTool34.SharedPropsInternal.Category = "Review"
        ButtonTool35.SharedPropsInternal.Caption = "Expand Group to Users"
        ButtonTool35.SharedPropsInternal.Category = "Review"
        ButtonTool36.SharedPropsInternal.Caption = "Comment"
        ButtonTool36.SharedPropsInternal.Category = "Review"
        Appearance94.Image = CType(resources.GetObject("Appearance103.Image"), Object)
        ButtonTool37.SharedPropsInternal.AppearancesSmall.Appearance = Appearance94
        ButtonTool37.SharedPropsInternal.Caption = "Add Comment"
        ButtonTool37.SharedPropsInternal.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        PopupMenuTool7.SharedPropsInternal.Caption = "Revision"
        PopupMenuTool7.SharedPropsInternal.Category = "Revision"
        PopupMenuTool7.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool38, ButtonTool39})
        ButtonTool40.SharedPropsInternal.Caption = "Save Copy..."
        ButtonTool40.SharedPropsInternal.Category = "Revision"
        ButtonTool41.SharedPropsInternal.Caption = "Compare to Current"
        ButtonTool41.SharedPropsInternal.Category = "Revision"
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool3, ButtonTool4, PopupMenuTool4, ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, PopupMenuTool5, PopupMenuTool6, ButtonTool31, ButtonTool32, ButtonTool33, ButtonTool34, ButtonTool35, ButtonTool36, ButtonTool37, PopupMenuTool7, ButtonTool40, ButtonTool41})
        '
        '_frmAttachment_Toolbars_Dock_Area_Top
        '
        Me._frmAttachment_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachment_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmAttachment_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAttachment_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachment_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAttachment_Toolbars_Dock_Area_Top.Name = "_frmAttachment_Toolbars_Dock_Area_Top"
        Me._frmAttachment_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(624, 48)
        Me._frmAttachment_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmAttachment_Toolbars_Dock_Area_Bottom
        '
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 620)
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.Name = "_frmAttachment_Toolbars_Dock_Area_Bottom"
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(624, 0)
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        '_frmAttachment_Toolbars_Dock_Area_Left
        '
        Me._frmAttachment_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachment_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmAttachment_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAttachment_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachment_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmAttachment_Toolbars_Dock_Area_Left.Name = "_frmAttachment_Toolbars_Dock_Area_Left"
        Me._frmAttachment_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 572)
        Me._frmAttachment_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmAttachment_Toolbars_Dock_Area_Right
        '
        Me._frmAttachment_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachment_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmAttachment_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAttachment_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachment_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(624, 48)
        Me._frmAttachment_Toolbars_Dock_Area_Right.Name = "_frmAttachment_Toolbars_Dock_Area_Right"
        Me._frmAttachment_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 572)
        Me._frmAttachment_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        'timLockInfo
        '
        Me.timLockInfo.Enabled = True
        Me.timLockInfo.Interval = 30000
        '
        'tip
        '
        Me.tip.ContainingControl = Me
        Me.tip.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'lmESignatureRecipientStatuses
        '
        Me.lmESignatureRecipientStatuses.ContainerControl = Me.pnlRecipientsStatuses
        Me.lmESignatureRecipientStatuses.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.lmESignatureRecipientStatuses.VerticalAlignment = Infragistics.Win.Layout.DefaultableFlowLayoutAlignment.Near
        Me.lmESignatureRecipientStatuses.WrapItems = False
        '
        'frmAttachment
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(624, 620)
        Me.Controls.Add(Me.frmResolutionReference_Fill_Panel)
        Me.Controls.Add(Me._frmAttachment_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAttachment_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAttachment_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAttachment_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttachment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Attachment"
        Me.pgeEditor.ResumeLayout(False)
        Me.pnlEditorBorder.ResumeLayout(False)
        Me.pgeGeneral.ResumeLayout(False)
        CType(Me.grpESignatureLocked, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpESignatureLocked.ResumeLayout(False)
        CType(Me.grpLocked, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLocked.ResumeLayout(False)
        CType(Me.grpPath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPath.ResumeLayout(False)
        Me.grpPath.PerformLayout()
        CType(Me.imgConverting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFileUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlTitle.PerformLayout()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeReview.ResumeLayout(False)
        CType(Me.gridAttachmentReview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReviewAdd.ResumeLayout(False)
        Me.pnlReviewAdd.PerformLayout()
        CType(Me.txtReviewInstructions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReviewDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReviewDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReviewer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReviewExpand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReviewTop.ResumeLayout(False)
        Me.pgeHistory.ResumeLayout(False)
        CType(Me.gridHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRevisions.ResumeLayout(False)
        CType(Me.gridRevisions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAccessLog.ResumeLayout(False)
        CType(Me.gridAccessLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSnapshots.ResumeLayout(False)
        CType(Me.gridSnapshots, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHistoryTop.ResumeLayout(False)
        Me.pgeOptions.ResumeLayout(False)
        CType(Me.grpSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSecurity.ResumeLayout(False)
        Me.grpSecurity.PerformLayout()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpInclude, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInclude.ResumeLayout(False)
        Me.grpInclude.PerformLayout()
        CType(Me.optIncludeInternal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optIncludeLetter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncludeRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncludeRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optIncludeAgenda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeESignature.ResumeLayout(False)
        Me.pnlESignatureStatusInfo.ResumeLayout(False)
        Me.frmResolutionReference_Fill_Panel.ResumeLayout(False)
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.pgeShared.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.pbESignatureAdvertisement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lmESignatureRecipientStatuses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
