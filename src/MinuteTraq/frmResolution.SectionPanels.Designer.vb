Partial Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form

	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResolution))
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand7 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ResolutionBudgetLine", -1)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionBudgetLineID")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineNum")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BudgetSourceID", -1, 362318032)
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Memo")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Amount")
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Timing")
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueList5 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(362318032)
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Click this link to copy the Budget Table Lines in a paragraph" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "format to the clipboard.  You can then Paste the description" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "anywhere you like.", Infragistics.Win.ToolTipImage.[Default], "Copy Budget Table", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand8 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ResolutionRecipient", -1)
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RecipientID", -1, 362318032)
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SendLetter")
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueList6 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(362318032)
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("New Attachments have been found which may be imported.", Infragistics.Win.ToolTipImage.[Default], "Synchronize Routing", Infragistics.Win.DefaultableBoolean.[Default])
        '
        'lblTargetMeetingID
        '
        Me.lblTargetMeetingID.Text = "Target Meeting:"
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(244, 4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(88, 16)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close [Hidden]"
        Me.cmdClose.Visible = False
        '
        'txtTitle
        '
        Me.txtTitle.AcceptsReturn = True
        Appearance95.FontData.BoldAsString = "True"
        Appearance95.FontData.Name = "Arial"
        Appearance95.TextHAlignAsString = "Center"
        Me.txtTitle.Appearance = Appearance95
        Me.txtTitle.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.[Proper]
        Me.txtTitle.EnableSpellChecking = True
        Me.txtTitle.Location = New System.Drawing.Point(4, 52)
        Me.txtTitle.MaxLength = 2000
        Me.txtTitle.Multiline = True
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.RequiredField = True
        Me.txtTitle.Size = New System.Drawing.Size(540, 48)
        Me.txtTitle.TabIndex = 2
        '
        'lblTitle
        '
        Appearance96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblTitle.Appearance = Appearance96
        Me.lblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblTitle.Location = New System.Drawing.Point(4, 40)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(152, 12)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Formal Title / Summary:"
        '
        'lblRevisionInfo
        '
        Appearance99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance99.TextHAlignAsString = "Right"
        Appearance99.TextVAlignAsString = "Middle"
        Me.lblRevisionInfo.Appearance = Appearance99
        Me.lblRevisionInfo.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.lblRevisionInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRevisionInfo.FocusNextOnClick = False
        Me.lblRevisionInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRevisionInfo.InnerBorderPadding = New System.Drawing.Size(12, 0)
        Me.lblRevisionInfo.Location = New System.Drawing.Point(280, 24)
        Me.lblRevisionInfo.Name = "lblRevisionInfo"
        Me.lblRevisionInfo.Size = New System.Drawing.Size(242, 12)
        Me.lblRevisionInfo.TabIndex = 3
        Me.lblRevisionInfo.UseMnemonic = False
        '
        'lblHeading
        '
        Appearance69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lblHeading.Appearance = Appearance69
        Me.lblHeading.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lblHeading.Location = New System.Drawing.Point(0, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(385, 24)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Document"
        Me.lblHeading.UseMnemonic = False
        '
        'lblFinImpDescription
        '
        Appearance70.Image = CType(resources.GetObject("Appearance94.Image"), Object)
        Appearance70.TextVAlignAsString = "Middle"
        Me.lblFinImpDescription.Appearance = Appearance70
        Me.lblFinImpDescription.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFinImpDescription.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblFinImpDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblFinImpDescription.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblFinImpDescription.Location = New System.Drawing.Point(0, 12)
        Me.lblFinImpDescription.Name = "lblFinImpDescription"
        Me.lblFinImpDescription.Size = New System.Drawing.Size(212, 24)
        Me.lblFinImpDescription.TabIndex = 0
        Me.lblFinImpDescription.Text = "Financial Impact"
        '
        'txtFinImpDescription
        '
        Me.txtFinImpDescription.AcceptsReturn = True
        Me.txtFinImpDescription.Location = New System.Drawing.Point(4, 40)
        Me.txtFinImpDescription.MaxLength = 5000
        Me.txtFinImpDescription.Multiline = True
        Me.txtFinImpDescription.Name = "txtFinImpDescription"
        Me.txtFinImpDescription.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFinImpDescription.Size = New System.Drawing.Size(540, 32)
        Me.txtFinImpDescription.TabIndex = 1
        '
        'chkFinImpAffectsBudget
        '
        Me.chkFinImpAffectsBudget.Location = New System.Drawing.Point(4, 76)
        Me.chkFinImpAffectsBudget.Name = "chkFinImpAffectsBudget"
        Me.chkFinImpAffectsBudget.Size = New System.Drawing.Size(116, 20)
        Me.chkFinImpAffectsBudget.TabIndex = 2
        Me.chkFinImpAffectsBudget.Text = "Budget Affected"
        Me.chkFinImpAffectsBudget.Value = False
        '
        'pnlFinImpInsert
        '
        Me.pnlFinImpInsert.Controls.Add(Me.lblFinImpInsert)
        Me.pnlFinImpInsert.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFinImpInsert.FocusOnClick = True
        Me.pnlFinImpInsert.Location = New System.Drawing.Point(8, 1097)
        Me.pnlFinImpInsert.Name = "pnlFinImpInsert"
        Me.pnlFinImpInsert.Size = New System.Drawing.Size(547, 20)
        Me.pnlFinImpInsert.TabIndex = 11
        '
        'lblFinImpInsert
        '
        Appearance71.FontData.Name = "Arial"
        Appearance71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance71.Image = CType(resources.GetObject("Appearance95.Image"), Object)
        Me.lblFinImpInsert.Appearance = Appearance71
        Me.lblFinImpInsert.AutoSize = True
        Me.lblFinImpInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFinImpInsert.Location = New System.Drawing.Point(4, 4)
        Me.lblFinImpInsert.Name = "lblFinImpInsert"
        Me.lblFinImpInsert.Size = New System.Drawing.Size(222, 16)
        Me.lblFinImpInsert.TabIndex = 0
        Me.lblFinImpInsert.Text = "Click here to insert the Financial Impact."
        Me.lblFinImpInsert.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblResolutionID
        '
        Appearance72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance72.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance72.TextHAlignAsString = "Right"
        Me.lblResolutionID.Appearance = Appearance72
        Me.lblResolutionID.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblResolutionID.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResolutionID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lblResolutionID.InnerBorderPadding = New System.Drawing.Size(5, 0)
        Me.lblResolutionID.Location = New System.Drawing.Point(381, 0)
        Me.lblResolutionID.Name = "lblResolutionID"
        Me.lblResolutionID.Size = New System.Drawing.Size(163, 24)
        Me.lblResolutionID.TabIndex = 1
        Me.lblResolutionID.UseMnemonic = False
        '
        'pnlBodyHeading
        '
        Me.pnlBodyHeading.BackColor = System.Drawing.Color.Transparent
        Me.pnlBodyHeading.Controls.Add(Me.lblResolutionBody)
        Me.pnlBodyHeading.Controls.Add(Me.txtTitle)
        Me.pnlBodyHeading.Controls.Add(Me.lblTitle)
        Me.pnlBodyHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBodyHeading.FocusOnClick = True
        Me.pnlBodyHeading.Location = New System.Drawing.Point(8, 1290)
        Me.pnlBodyHeading.Name = "pnlBodyHeading"
        Me.pnlBodyHeading.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlBodyHeading.Size = New System.Drawing.Size(547, 104)
        Me.pnlBodyHeading.TabIndex = 14
        '
        'lblResolutionBody
        '
        Me.lblResolutionBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance73.Image = CType(resources.GetObject("Appearance97.Image"), Object)
        Appearance73.TextVAlignAsString = "Middle"
        Me.lblResolutionBody.Appearance = Appearance73
        Me.lblResolutionBody.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResolutionBody.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblResolutionBody.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblResolutionBody.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblResolutionBody.Location = New System.Drawing.Point(0, 12)
        Me.lblResolutionBody.Name = "lblResolutionBody"
        Me.lblResolutionBody.Size = New System.Drawing.Size(547, 24)
        Me.lblResolutionBody.TabIndex = 0
        Me.lblResolutionBody.Text = "Resolution Body"
        '
        'frmResolution_Fill_Panel
        '
        Me.frmResolution_Fill_Panel.AutoScroll = True
        Me.frmResolution_Fill_Panel.AutoScrollMargin = New System.Drawing.Size(4, 4)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlBody)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlComments)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlCommentsInsert)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlDiscussion)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlDiscussionInsert)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlBodyHeading)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlFinImpDetails)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlFinImp)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlFinImpInsert)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlRecipientTracking)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlRecipientTrackingInsert)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlAttachment)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlAttachmentInsert)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlResLink)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlResLinkInsert)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlResolutionApproval)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlResolutionApprovalInsert)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlUserFields)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlWarnings)
        Me.frmResolution_Fill_Panel.Controls.Add(Me.pnlHeaderDock)
        Me.frmResolution_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmResolution_Fill_Panel.Location = New System.Drawing.Point(0, 50)
        Me.frmResolution_Fill_Panel.Name = "frmResolution_Fill_Panel"
        Me.frmResolution_Fill_Panel.Padding = New System.Windows.Forms.Padding(8)
        Me.frmResolution_Fill_Panel.Size = New System.Drawing.Size(580, 694)
        Me.frmResolution_Fill_Panel.TabIndex = 0
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.lblBody)
        Me.pnlBody.Controls.Add(Me.pnlBodyBorder)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBody.FocusOnClick = True
        Me.pnlBody.Location = New System.Drawing.Point(8, 1602)
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.Padding = New System.Windows.Forms.Padding(8, 16, 8, 4)
        Me.pnlBody.Size = New System.Drawing.Size(547, 88)
        Me.pnlBody.TabIndex = 19
        '
        'lblBody
        '
        Appearance74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblBody.Appearance = Appearance74
        Me.lblBody.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBody.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblBody.Location = New System.Drawing.Point(4, 0)
        Me.lblBody.Name = "lblBody"
        Me.lblBody.Size = New System.Drawing.Size(152, 12)
        Me.lblBody.TabIndex = 0
        Me.lblBody.Text = "Formal Body:"
        '
        'pnlBodyBorder
        '
        Me.pnlBodyBorder.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlBodyBorder.Controls.Add(Me.fragBody)
        Me.pnlBodyBorder.Location = New System.Drawing.Point(4, 12)
        Me.pnlBodyBorder.Name = "pnlBodyBorder"
        Me.pnlBodyBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlBodyBorder.Size = New System.Drawing.Size(540, 72)
        Me.pnlBodyBorder.TabIndex = 1
        '
        'fragBody
        '
        Me.fragBody.AcceptsTab = True
        Me.fragBody.AutoWordSelection = True
        Me.fragBody.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fragBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fragBody.EnableWordButtonWhenReadOnly = False
        Me.fragBody.FileFormat = "txt"
        Me.fragBody.LanguageGuideLinksEnabled = True
        Me.fragBody.Location = New System.Drawing.Point(1, 1)
        Me.fragBody.Name = "fragBody"
        Me.fragBody.NewFile = True
        Me.fragBody.RightMargin = 650
        Me.fragBody.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.fragBody.ShowCutCopyPasteContextMenu = True
        Me.fragBody.ShowCutCopyPasteContextMenuStrip = True
        Me.fragBody.Size = New System.Drawing.Size(538, 70)
        Me.fragBody.TabIndex = 0
        Me.fragBody.TemplateType = M2Common.TemplateType.Resolution_Body
        Me.fragBody.Text = ""
        Me.fragBody.Title = Nothing
        Me.fragBody.UnderlineYOffset = 0
        Me.fragBody.UseAccurateBaselineOffsetMethod = False
        Me.fragBody.UseUndoCompatibleTextAccess = False
        '
        'pnlComments
        '
        Me.pnlComments.Controls.Add(Me.lblComments)
        Me.pnlComments.Controls.Add(Me.pnlCommentsBorder)
        Me.pnlComments.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlComments.FocusOnClick = True
        Me.pnlComments.Location = New System.Drawing.Point(8, 1514)
        Me.pnlComments.Name = "pnlComments"
        Me.pnlComments.Padding = New System.Windows.Forms.Padding(8, 16, 8, 4)
        Me.pnlComments.Size = New System.Drawing.Size(547, 88)
        Me.pnlComments.TabIndex = 18
        Me.pnlComments.Visible = False
        '
        'lblComments
        '
        Appearance75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance75.TextVAlignAsString = "Middle"
        Me.lblComments.Appearance = Appearance75
        Me.lblComments.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblComments.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblComments.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblComments.Location = New System.Drawing.Point(4, 0)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(212, 12)
        Me.lblComments.TabIndex = 2
        Me.lblComments.Text = "Comments:"
        '
        'pnlCommentsBorder
        '
        Me.pnlCommentsBorder.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlCommentsBorder.Controls.Add(Me.fragComments)
        Me.pnlCommentsBorder.Location = New System.Drawing.Point(4, 12)
        Me.pnlCommentsBorder.Name = "pnlCommentsBorder"
        Me.pnlCommentsBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlCommentsBorder.Size = New System.Drawing.Size(540, 72)
        Me.pnlCommentsBorder.TabIndex = 1
        '
        'fragComments
        '
        Me.fragComments.AcceptsTab = True
        Me.fragComments.AutoWordSelection = True
        Me.fragComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fragComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fragComments.EnableWordButtonWhenReadOnly = False
        Me.fragComments.FileFormat = "txt"
        Me.fragComments.LanguageGuideLinksEnabled = True
        Me.fragComments.Location = New System.Drawing.Point(1, 1)
        Me.fragComments.Name = "fragComments"
        Me.fragComments.NewFile = True
        Me.fragComments.RightMargin = 650
        Me.fragComments.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.fragComments.ShowCutCopyPasteContextMenu = True
        Me.fragComments.ShowCutCopyPasteContextMenuStrip = True
        Me.fragComments.Size = New System.Drawing.Size(538, 70)
        Me.fragComments.TabIndex = 0
        Me.fragComments.TemplateType = M2Common.TemplateType.Resolution_Comments
        Me.fragComments.Text = ""
        Me.fragComments.Title = Nothing
        Me.fragComments.UnderlineYOffset = 0
        Me.fragComments.UseAccurateBaselineOffsetMethod = False
        Me.fragComments.UseUndoCompatibleTextAccess = False
        '
        'pnlCommentsInsert
        '
        Me.pnlCommentsInsert.Controls.Add(Me.lblCommentsInsert)
        Me.pnlCommentsInsert.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCommentsInsert.FocusOnClick = True
        Me.pnlCommentsInsert.Location = New System.Drawing.Point(8, 1498)
        Me.pnlCommentsInsert.Name = "pnlCommentsInsert"
        Me.pnlCommentsInsert.Size = New System.Drawing.Size(547, 16)
        Me.pnlCommentsInsert.TabIndex = 17
        '
        'lblCommentsInsert
        '
        Appearance76.FontData.Name = "Arial"
        Appearance76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance76.Image = CType(resources.GetObject("Appearance100.Image"), Object)
        Me.lblCommentsInsert.Appearance = Appearance76
        Me.lblCommentsInsert.AutoSize = True
        Me.lblCommentsInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCommentsInsert.Location = New System.Drawing.Point(4, 0)
        Me.lblCommentsInsert.Name = "lblCommentsInsert"
        Me.lblCommentsInsert.Size = New System.Drawing.Size(194, 16)
        Me.lblCommentsInsert.TabIndex = 0
        Me.lblCommentsInsert.Text = "Click here to insert the Comments."
        Me.lblCommentsInsert.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pnlDiscussion
        '
        Me.pnlDiscussion.Controls.Add(Me.lblDiscussion)
        Me.pnlDiscussion.Controls.Add(Me.pnlDiscussionBorder)
        Me.pnlDiscussion.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDiscussion.FocusOnClick = True
        Me.pnlDiscussion.Location = New System.Drawing.Point(8, 1410)
        Me.pnlDiscussion.Name = "pnlDiscussion"
        Me.pnlDiscussion.Padding = New System.Windows.Forms.Padding(8, 16, 8, 4)
        Me.pnlDiscussion.Size = New System.Drawing.Size(547, 88)
        Me.pnlDiscussion.TabIndex = 16
        '
        'lblDiscussion
        '
        Appearance115.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance115.TextVAlignAsString = "Middle"
        Me.lblDiscussion.Appearance = Appearance115
        Me.lblDiscussion.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDiscussion.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lblDiscussion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblDiscussion.Location = New System.Drawing.Point(4, 0)
        Me.lblDiscussion.Name = "lblDiscussion"
        Me.lblDiscussion.Size = New System.Drawing.Size(212, 12)
        Me.lblDiscussion.TabIndex = 2
        Me.lblDiscussion.Text = "Discussion:"
        '
        'pnlDiscussionBorder
        '
        Me.pnlDiscussionBorder.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlDiscussionBorder.Controls.Add(Me.fragDiscussion)
        Me.pnlDiscussionBorder.Location = New System.Drawing.Point(4, 12)
        Me.pnlDiscussionBorder.Name = "pnlDiscussionBorder"
        Me.pnlDiscussionBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlDiscussionBorder.Size = New System.Drawing.Size(540, 72)
        Me.pnlDiscussionBorder.TabIndex = 1
        '
        'fragDiscussion
        '
        Me.fragDiscussion.AcceptsTab = True
        Me.fragDiscussion.AutoWordSelection = True
        Me.fragDiscussion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fragDiscussion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fragDiscussion.EnableWordButtonWhenReadOnly = False
        Me.fragDiscussion.FileFormat = "txt"
        Me.fragDiscussion.LanguageGuideLinksEnabled = True
        Me.fragDiscussion.Location = New System.Drawing.Point(1, 1)
        Me.fragDiscussion.Name = "fragDiscussion"
        Me.fragDiscussion.NewFile = True
        Me.fragDiscussion.RightMargin = 650
        Me.fragDiscussion.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.fragDiscussion.ShowCutCopyPasteContextMenu = True
        Me.fragDiscussion.ShowCutCopyPasteContextMenuStrip = True
        Me.fragDiscussion.Size = New System.Drawing.Size(538, 70)
        Me.fragDiscussion.TabIndex = 0
        Me.fragDiscussion.TemplateType = M2Common.TemplateType.Resolution_Discussion
        Me.fragDiscussion.Text = ""
        Me.fragDiscussion.Title = Nothing
        Me.fragDiscussion.UnderlineYOffset = 0
        Me.fragDiscussion.UseAccurateBaselineOffsetMethod = False
        Me.fragDiscussion.UseUndoCompatibleTextAccess = False
        '
        'pnlDiscussionInsert
        '
        Me.pnlDiscussionInsert.Controls.Add(Me.lblDiscussionInsert)
        Me.pnlDiscussionInsert.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDiscussionInsert.FocusOnClick = True
        Me.pnlDiscussionInsert.Location = New System.Drawing.Point(8, 1394)
        Me.pnlDiscussionInsert.Name = "pnlDiscussionInsert"
        Me.pnlDiscussionInsert.Size = New System.Drawing.Size(547, 16)
        Me.pnlDiscussionInsert.TabIndex = 15
        Me.pnlDiscussionInsert.Visible = False
        '
        'lblDiscussionInsert
        '
        Appearance77.FontData.Name = "Arial"
        Appearance77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance77.Image = CType(resources.GetObject("Appearance102.Image"), Object)
        Me.lblDiscussionInsert.Appearance = Appearance77
        Me.lblDiscussionInsert.AutoSize = True
        Me.lblDiscussionInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDiscussionInsert.Location = New System.Drawing.Point(4, 0)
        Me.lblDiscussionInsert.Name = "lblDiscussionInsert"
        Me.lblDiscussionInsert.Size = New System.Drawing.Size(194, 16)
        Me.lblDiscussionInsert.TabIndex = 0
        Me.lblDiscussionInsert.Text = "Click here to insert the Discussion."
        Me.lblDiscussionInsert.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pnlFinImpDetails
        '
        Me.pnlFinImpDetails.Controls.Add(Me.gridResolutionBudgetLine)
        Me.pnlFinImpDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFinImpDetails.FocusOnClick = True
        Me.pnlFinImpDetails.Location = New System.Drawing.Point(8, 1213)
        Me.pnlFinImpDetails.Name = "pnlFinImpDetails"
        Me.pnlFinImpDetails.Size = New System.Drawing.Size(547, 77)
        Me.pnlFinImpDetails.TabIndex = 13
        '
        'gridResolutionBudgetLine
        '
        Me.gridResolutionBudgetLine.DataSource = Me.dsMain.ResolutionBudgetLine
        Appearance117.BackColor = System.Drawing.Color.White
        Appearance117.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridResolutionBudgetLine.DisplayLayout.Appearance = Appearance117
        Me.gridResolutionBudgetLine.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand7.AddButtonCaption = "ResolutionCategoryApproval"
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.Header.VisiblePosition = 0
        UltraGridColumn21.Hidden = True
        UltraGridColumn21.Width = 114
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.Header.VisiblePosition = 1
        UltraGridColumn22.Hidden = True
        UltraGridColumn22.Width = 55
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn23.Header.VisiblePosition = 2
        UltraGridColumn23.Hidden = True
        UltraGridColumn23.Width = 70
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.Header.Caption = "Source"
        UltraGridColumn24.Header.VisiblePosition = 3
        UltraGridColumn24.Width = 176
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.Header.VisiblePosition = 4
        UltraGridColumn25.Width = 125
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance78.TextHAlignAsString = "Right"
        UltraGridColumn26.CellAppearance = Appearance78
        UltraGridColumn26.Format = "C"
        UltraGridColumn26.Header.VisiblePosition = 5
        UltraGridColumn26.MaskInput = ""
        UltraGridColumn26.Width = 121
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.Format = "M/d/yyyy"
        UltraGridColumn27.Header.VisiblePosition = 6
        UltraGridColumn27.MaxWidth = 80
        UltraGridColumn27.MinWidth = 80
        UltraGridColumn27.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        UltraGridColumn27.Width = 80
        UltraGridBand7.Columns.AddRange(New Object() {UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27})
        Me.gridResolutionBudgetLine.DisplayLayout.BandsSerializer.Add(UltraGridBand7)
        Me.gridResolutionBudgetLine.DisplayLayout.MaxBandDepth = 1
        Me.gridResolutionBudgetLine.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridResolutionBudgetLine.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridResolutionBudgetLine.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.gridResolutionBudgetLine.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridResolutionBudgetLine.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance79.BackColor = System.Drawing.Color.White
        Appearance79.BorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance79.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.gridResolutionBudgetLine.DisplayLayout.Override.CellAppearance = Appearance79
        Me.gridResolutionBudgetLine.DisplayLayout.Override.CellPadding = 0
        Appearance80.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridResolutionBudgetLine.DisplayLayout.Override.HeaderAppearance = Appearance80
        Me.gridResolutionBudgetLine.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Appearance81.BorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.gridResolutionBudgetLine.DisplayLayout.Override.RowAppearance = Appearance81
        Me.gridResolutionBudgetLine.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance82.BackColor = System.Drawing.Color.White
        Me.gridResolutionBudgetLine.DisplayLayout.Override.TemplateAddRowAppearance = Appearance82
        Appearance83.BackColor = System.Drawing.Color.White
        Me.gridResolutionBudgetLine.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance83
        Me.gridResolutionBudgetLine.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridResolutionBudgetLine.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList5.Key = "BudgetSource"
        ValueList5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList5.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.gridResolutionBudgetLine.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList5})
        Me.gridResolutionBudgetLine.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridResolutionBudgetLine.EditModeOnEnter = True
        Me.gridResolutionBudgetLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridResolutionBudgetLine.Location = New System.Drawing.Point(4, 8)
        Me.gridResolutionBudgetLine.Name = "gridResolutionBudgetLine"
        Me.gridResolutionBudgetLine.Size = New System.Drawing.Size(540, 68)
        Me.gridResolutionBudgetLine.TabIndex = 2
        '
        'pnlFinImp
        '
        Me.pnlFinImp.Controls.Add(Me.lnkResolutionBudgetCopyDescription)
        Me.pnlFinImp.Controls.Add(Me.lnkResolutionBudgetLineAdd)
        Me.pnlFinImp.Controls.Add(Me.lblResolutionBudgetLineTotal)
        Me.pnlFinImp.Controls.Add(Me.lblFinImpDescription)
        Me.pnlFinImp.Controls.Add(Me.txtFinImpDescription)
        Me.pnlFinImp.Controls.Add(Me.chkFinImpAffectsBudget)
        Me.pnlFinImp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFinImp.FocusOnClick = True
        Me.pnlFinImp.Location = New System.Drawing.Point(8, 1117)
        Me.pnlFinImp.Name = "pnlFinImp"
        Me.pnlFinImp.Size = New System.Drawing.Size(547, 96)
        Me.pnlFinImp.TabIndex = 12
        '
        'lnkResolutionBudgetCopyDescription
        '
        Me.lnkResolutionBudgetCopyDescription.BackColor = System.Drawing.Color.Transparent
        Me.lnkResolutionBudgetCopyDescription.Image = CType(resources.GetObject("lnkResolutionBudgetCopyDescription.Image"), System.Drawing.Image)
        Me.lnkResolutionBudgetCopyDescription.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkResolutionBudgetCopyDescription.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkResolutionBudgetCopyDescription.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkResolutionBudgetCopyDescription.Location = New System.Drawing.Point(160, 80)
        Me.lnkResolutionBudgetCopyDescription.Name = "lnkResolutionBudgetCopyDescription"
        Me.lnkResolutionBudgetCopyDescription.Size = New System.Drawing.Size(80, 16)
        Me.lnkResolutionBudgetCopyDescription.TabIndex = 5
        Me.lnkResolutionBudgetCopyDescription.TabStop = True
        Me.lnkResolutionBudgetCopyDescription.Text = "Copy Table"
        Me.lnkResolutionBudgetCopyDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo5.ToolTipText = "Click this link to copy the Budget Table Lines in a paragraph" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "format to the clipboard.  You can then Paste the description" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "anywhere you like."
        UltraToolTipInfo5.ToolTipTitle = "Copy Budget Table"
        Me.tipMain.SetUltraToolTip(Me.lnkResolutionBudgetCopyDescription, UltraToolTipInfo5)
        '
        'lnkResolutionBudgetLineAdd
        '
        Me.lnkResolutionBudgetLineAdd.BackColor = System.Drawing.Color.Transparent
        Me.lnkResolutionBudgetLineAdd.Image = CType(resources.GetObject("lnkResolutionBudgetLineAdd.Image"), System.Drawing.Image)
        Me.lnkResolutionBudgetLineAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkResolutionBudgetLineAdd.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkResolutionBudgetLineAdd.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkResolutionBudgetLineAdd.Location = New System.Drawing.Point(468, 80)
        Me.lnkResolutionBudgetLineAdd.Name = "lnkResolutionBudgetLineAdd"
        Me.lnkResolutionBudgetLineAdd.Size = New System.Drawing.Size(72, 16)
        Me.lnkResolutionBudgetLineAdd.TabIndex = 4
        Me.lnkResolutionBudgetLineAdd.TabStop = True
        Me.lnkResolutionBudgetLineAdd.Text = "Add Line"
        Me.lnkResolutionBudgetLineAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResolutionBudgetLineTotal
        '
        Appearance84.TextHAlignAsString = "Right"
        Me.lblResolutionBudgetLineTotal.Appearance = Appearance84
        Me.lblResolutionBudgetLineTotal.Location = New System.Drawing.Point(252, 80)
        Me.lblResolutionBudgetLineTotal.Name = "lblResolutionBudgetLineTotal"
        Me.lblResolutionBudgetLineTotal.Size = New System.Drawing.Size(204, 16)
        Me.lblResolutionBudgetLineTotal.TabIndex = 3
        '
        'pnlRecipientTracking
        '
        Me.pnlRecipientTracking.Controls.Add(Me.lnkSelectRecipients)
        Me.pnlRecipientTracking.Controls.Add(Me.gridResolutionRecipient)
        Me.pnlRecipientTracking.Controls.Add(Me.lblRecipientTracking)
        Me.pnlRecipientTracking.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRecipientTracking.FocusOnClick = True
        Me.pnlRecipientTracking.Location = New System.Drawing.Point(8, 997)
        Me.pnlRecipientTracking.Name = "pnlRecipientTracking"
        Me.pnlRecipientTracking.Size = New System.Drawing.Size(547, 100)
        Me.pnlRecipientTracking.TabIndex = 10
        Me.pnlRecipientTracking.Visible = False
        '
        'lnkSelectRecipients
        '
        Me.lnkSelectRecipients.BackColor = System.Drawing.Color.Transparent
        Me.lnkSelectRecipients.Image = CType(resources.GetObject("lnkSelectRecipients.Image"), System.Drawing.Image)
        Me.lnkSelectRecipients.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkSelectRecipients.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSelectRecipients.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkSelectRecipients.Location = New System.Drawing.Point(396, 20)
        Me.lnkSelectRecipients.Name = "lnkSelectRecipients"
        Me.lnkSelectRecipients.Size = New System.Drawing.Size(144, 16)
        Me.lnkSelectRecipients.TabIndex = 1
        Me.lnkSelectRecipients.TabStop = True
        Me.lnkSelectRecipients.Text = "Add/Remove Recipients"
        Me.lnkSelectRecipients.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gridResolutionRecipient
        '
        Me.gridResolutionRecipient.DataSource = Me.dsMain.ResolutionRecipient
        Appearance85.BackColor = System.Drawing.Color.White
        Appearance85.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridResolutionRecipient.DisplayLayout.Appearance = Appearance85
        Me.gridResolutionRecipient.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand8.AddButtonCaption = "ResolutionCategoryApproval"
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.Header.VisiblePosition = 0
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.Width = 55
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn29.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn29.Header.Caption = "Recipient"
        UltraGridColumn29.Header.VisiblePosition = 1
        UltraGridColumn29.Width = 432
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.Header.Caption = "Letter"
        UltraGridColumn30.Header.VisiblePosition = 2
        UltraGridColumn30.MaxWidth = 70
        UltraGridColumn30.MinWidth = 70
        UltraGridColumn30.Width = 70
        UltraGridBand8.Columns.AddRange(New Object() {UltraGridColumn28, UltraGridColumn29, UltraGridColumn30})
        UltraGridBand8.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand8.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridResolutionRecipient.DisplayLayout.BandsSerializer.Add(UltraGridBand8)
        Me.gridResolutionRecipient.DisplayLayout.MaxBandDepth = 1
        Me.gridResolutionRecipient.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridResolutionRecipient.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridResolutionRecipient.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridResolutionRecipient.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridResolutionRecipient.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance86.BackColor = System.Drawing.Color.White
        Appearance86.BorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance86.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.gridResolutionRecipient.DisplayLayout.Override.CellAppearance = Appearance86
        Me.gridResolutionRecipient.DisplayLayout.Override.CellPadding = 0
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridResolutionRecipient.DisplayLayout.Override.HeaderAppearance = Appearance87
        Me.gridResolutionRecipient.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance88.BorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.gridResolutionRecipient.DisplayLayout.Override.RowAppearance = Appearance88
        Me.gridResolutionRecipient.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance89.BackColor = System.Drawing.Color.White
        Me.gridResolutionRecipient.DisplayLayout.Override.TemplateAddRowAppearance = Appearance89
        Appearance90.BackColor = System.Drawing.Color.White
        Me.gridResolutionRecipient.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance90
        Me.gridResolutionRecipient.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridResolutionRecipient.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList6.Key = "Recipient"
        ValueList6.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList6.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.gridResolutionRecipient.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList6})
        Me.gridResolutionRecipient.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridResolutionRecipient.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridResolutionRecipient.Location = New System.Drawing.Point(4, 40)
        Me.gridResolutionRecipient.Name = "gridResolutionRecipient"
        Me.gridResolutionRecipient.Size = New System.Drawing.Size(540, 52)
        Me.gridResolutionRecipient.TabIndex = 1
        '
        'lblRecipientTracking
        '
        Appearance91.Image = CType(resources.GetObject("Appearance117.Image"), Object)
        Appearance91.TextVAlignAsString = "Middle"
        Me.lblRecipientTracking.Appearance = Appearance91
        Me.lblRecipientTracking.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRecipientTracking.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblRecipientTracking.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblRecipientTracking.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblRecipientTracking.Location = New System.Drawing.Point(0, 12)
        Me.lblRecipientTracking.Name = "lblRecipientTracking"
        Me.lblRecipientTracking.Size = New System.Drawing.Size(220, 24)
        Me.lblRecipientTracking.TabIndex = 0
        Me.lblRecipientTracking.Text = "Recipient Tracking"
        '
        'pnlRecipientTrackingInsert
        '
        Me.pnlRecipientTrackingInsert.Controls.Add(Me.lblRecipientTrackingInsert)
        Me.pnlRecipientTrackingInsert.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRecipientTrackingInsert.FocusOnClick = True
        Me.pnlRecipientTrackingInsert.Location = New System.Drawing.Point(8, 977)
        Me.pnlRecipientTrackingInsert.Name = "pnlRecipientTrackingInsert"
        Me.pnlRecipientTrackingInsert.Size = New System.Drawing.Size(547, 20)
        Me.pnlRecipientTrackingInsert.TabIndex = 9
        '
        'lblRecipientTrackingInsert
        '
        Appearance92.FontData.Name = "Arial"
        Appearance92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance92.Image = CType(resources.GetObject("Appearance118.Image"), Object)
        Me.lblRecipientTrackingInsert.Appearance = Appearance92
        Me.lblRecipientTrackingInsert.AutoSize = True
        Me.lblRecipientTrackingInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRecipientTrackingInsert.Location = New System.Drawing.Point(4, 4)
        Me.lblRecipientTrackingInsert.Name = "lblRecipientTrackingInsert"
        Me.lblRecipientTrackingInsert.Size = New System.Drawing.Size(292, 16)
        Me.lblRecipientTrackingInsert.TabIndex = 0
        Me.lblRecipientTrackingInsert.Text = "Click here to insert the Recipient Tracking information."
        Me.lblRecipientTrackingInsert.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pnlAttachment
        '
        Me.pnlAttachment.Controls.Add(Me.lnkSyncAttachments)
        Me.pnlAttachment.Controls.Add(Me.lnkAttachmentAddNote)
        Me.pnlAttachment.Controls.Add(Me.lnkAttachmentAddFile)
        Me.pnlAttachment.Controls.Add(Me.gridAttachment)
        Me.pnlAttachment.Controls.Add(Me.lblAttachment)
        Me.pnlAttachment.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAttachment.FocusOnClick = True
        Me.pnlAttachment.Location = New System.Drawing.Point(8, 878)
        Me.pnlAttachment.Name = "pnlAttachment"
        Me.pnlAttachment.Size = New System.Drawing.Size(547, 99)
        Me.pnlAttachment.TabIndex = 8
        Me.pnlAttachment.Visible = False
        '
        'lnkSyncAttachments
        '
        Me.lnkSyncAttachments.BackColor = System.Drawing.Color.Transparent
        Me.lnkSyncAttachments.Image = CType(resources.GetObject("lnkSyncAttachments.Image"), System.Drawing.Image)
        Me.lnkSyncAttachments.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkSyncAttachments.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSyncAttachments.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkSyncAttachments.Location = New System.Drawing.Point(234, 20)
        Me.lnkSyncAttachments.Name = "lnkSyncAttachments"
        Me.lnkSyncAttachments.Size = New System.Drawing.Size(148, 16)
        Me.lnkSyncAttachments.TabIndex = 4
        Me.lnkSyncAttachments.TabStop = True
        Me.lnkSyncAttachments.Text = "Synchronize Attachments"
        Me.lnkSyncAttachments.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo6.ToolTipText = "New Attachments have been found which may be imported."
        UltraToolTipInfo6.ToolTipTitle = "Synchronize Routing"
        Me.tipMain.SetUltraToolTip(Me.lnkSyncAttachments, UltraToolTipInfo6)
        Me.lnkSyncAttachments.Visible = False
        '
        'lnkAttachmentAddNote
        '
        Me.lnkAttachmentAddNote.BackColor = System.Drawing.Color.Transparent
        Me.lnkAttachmentAddNote.Image = CType(resources.GetObject("lnkAttachmentAddNote.Image"), System.Drawing.Image)
    End Sub

End Class
