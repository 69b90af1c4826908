Partial Class frmResolution
    Inherits MinuteTraq.GarnoDor.Controls.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResolution))
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ResLink", -1)
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResLinkID")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ToResolutionID")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResLinkTypeID", -1, CType(362318032, Object))
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Memo")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DocID", 0)
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title", 1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance143 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance144 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance145 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim m_ResLinkTypeValueList As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(362318032)
        Dim Appearance146 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance147 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Returns to the normal view.", Infragistics.Win.ToolTipImage.[Default], "Edit View", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Allows you to edit the placement of each work item.", Infragistics.Win.ToolTipImage.[Default], "Edit View", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The Routing information in this document is different" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "than the default workflow that is defin" & _
                "ed from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selected fields." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click he" & _
                "re to reload the default workflow.", Infragistics.Win.ToolTipImage.[Default], "Synchronize Routing", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance148 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance149 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance150 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance151 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lnkAttachmentAddNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkAttachmentAddNote.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAttachmentAddNote.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkAttachmentAddNote.Location = New System.Drawing.Point(468, 20)
        Me.lnkAttachmentAddNote.Name = "lnkAttachmentAddNote"
        Me.lnkAttachmentAddNote.Size = New System.Drawing.Size(72, 16)
        Me.lnkAttachmentAddNote.TabIndex = 2
        Me.lnkAttachmentAddNote.TabStop = True
        Me.lnkAttachmentAddNote.Text = "Add Note"
        Me.lnkAttachmentAddNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkAttachmentAddFile
        '
        Me.lnkAttachmentAddFile.BackColor = System.Drawing.Color.Transparent
        Me.lnkAttachmentAddFile.Image = CType(resources.GetObject("lnkAttachmentAddFile.Image"), System.Drawing.Image)
        Me.lnkAttachmentAddFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkAttachmentAddFile.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAttachmentAddFile.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkAttachmentAddFile.Location = New System.Drawing.Point(388, 20)
        Me.lnkAttachmentAddFile.Name = "lnkAttachmentAddFile"
        Me.lnkAttachmentAddFile.Size = New System.Drawing.Size(68, 16)
        Me.lnkAttachmentAddFile.TabIndex = 1
        Me.lnkAttachmentAddFile.TabStop = True
        Me.lnkAttachmentAddFile.Text = "Add File"
        Me.lnkAttachmentAddFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAttachment
        '
        Appearance133.Image = resources.GetObject("Appearance119.Image")
        Appearance133.TextVAlignAsString = "Middle"
        Me.lblAttachment.Appearance = Appearance133
        Me.lblAttachment.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAttachment.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblAttachment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblAttachment.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblAttachment.Location = New System.Drawing.Point(0, 12)
        Me.lblAttachment.Name = "lblAttachment"
        Me.lblAttachment.Size = New System.Drawing.Size(187, 24)
        Me.lblAttachment.TabIndex = 0
        Me.lblAttachment.Text = "Attachments"
        '
        'pnlAttachmentInsert
        '
        Me.pnlAttachmentInsert.Controls.Add(Me.lblAttachmentInsert)
        Me.pnlAttachmentInsert.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAttachmentInsert.FocusOnClick = True
        Me.pnlAttachmentInsert.Location = New System.Drawing.Point(8, 858)
        Me.pnlAttachmentInsert.Name = "pnlAttachmentInsert"
        Me.pnlAttachmentInsert.Size = New System.Drawing.Size(547, 20)
        Me.pnlAttachmentInsert.TabIndex = 7
        '
        'lblAttachmentInsert
        '
        Appearance134.FontData.Name = "Arial"
        Appearance134.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance134.Image = resources.GetObject("Appearance120.Image")
        Me.lblAttachmentInsert.Appearance = Appearance134
        Me.lblAttachmentInsert.AutoSize = True
        Me.lblAttachmentInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAttachmentInsert.Location = New System.Drawing.Point(4, 4)
        Me.lblAttachmentInsert.Name = "lblAttachmentInsert"
        Me.lblAttachmentInsert.Size = New System.Drawing.Size(183, 16)
        Me.lblAttachmentInsert.TabIndex = 0
        Me.lblAttachmentInsert.Text = "Click here to insert Attachments."
        Me.lblAttachmentInsert.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pnlResLink
        '
        Me.pnlResLink.Controls.Add(Me.ctlResolutionLinkAutocomplete)
        Me.pnlResLink.Controls.Add(Me.lnkResLinkAdd)
        Me.pnlResLink.Controls.Add(Me.gridLink)
        Me.pnlResLink.Controls.Add(Me.lblResLink)
        Me.pnlResLink.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResLink.FocusOnClick = True
        Me.pnlResLink.Location = New System.Drawing.Point(8, 758)
        Me.pnlResLink.Name = "pnlResLink"
        Me.pnlResLink.Size = New System.Drawing.Size(547, 100)
        Me.pnlResLink.TabIndex = 6
        Me.pnlResLink.Visible = False
        '
        'ctlResolutionLinkAutocomplete
        '
        Me.ctlResolutionLinkAutocomplete.Location = New System.Drawing.Point(79, 10)
        Me.ctlResolutionLinkAutocomplete.Name = "ctlResolutionLinkAutocomplete"
        Me.ctlResolutionLinkAutocomplete.Size = New System.Drawing.Size(29, 24)
        Me.ctlResolutionLinkAutocomplete.TabIndex = 6
        '
        'lnkResLinkAdd
        '
        Me.lnkResLinkAdd.BackColor = System.Drawing.Color.Transparent
        Me.lnkResLinkAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkResLinkAdd.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkResLinkAdd.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkResLinkAdd.Location = New System.Drawing.Point(472, 20)
        Me.lnkResLinkAdd.Name = "lnkResLinkAdd"
        Me.lnkResLinkAdd.Size = New System.Drawing.Size(68, 16)
        Me.lnkResLinkAdd.TabIndex = 5
        Me.lnkResLinkAdd.TabStop = True
        Me.lnkResLinkAdd.Text = "Add Link"
        Me.lnkResLinkAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gridLink
        '
        Me.gridLink.DataSource = Me.dsMain.ResLink
        Appearance135.BackColor = System.Drawing.Color.White
        Appearance135.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridLink.DisplayLayout.Appearance = Appearance135
        Me.gridLink.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand5.AddButtonCaption = "ResolutionCategoryApproval"
        UltraGridColumn62.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn62.Header.VisiblePosition = 0
        UltraGridColumn62.Hidden = True
        UltraGridColumn63.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn63.Header.VisiblePosition = 1
        UltraGridColumn63.Hidden = True
        UltraGridColumn63.Width = 55
        UltraGridColumn64.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn64.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        UltraGridColumn64.Header.VisiblePosition = 2
        UltraGridColumn64.Hidden = True
        UltraGridColumn64.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Null
        UltraGridColumn64.Width = 57
        UltraGridColumn65.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn65.Header.Caption = "Link Type"
        UltraGridColumn65.Header.VisiblePosition = 3
        UltraGridColumn65.Width = 60
        UltraGridColumn66.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn66.Header.VisiblePosition = 6
        UltraGridColumn66.Width = 210
        UltraGridColumn67.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn67.DataType = GetType(Long)
        UltraGridColumn67.Header.Caption = "Doc ID"
        UltraGridColumn67.Header.VisiblePosition = 4
        UltraGridColumn67.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Null
        UltraGridColumn67.Width = 60
        UltraGridColumn68.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn68.CellDisplayStyle = Infragistics.Win.UltraWinGrid.CellDisplayStyle.FullEditorDisplay
        UltraGridColumn68.Header.VisiblePosition = 5
        UltraGridColumn68.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDown
        UltraGridColumn68.Width = 171
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68})
        UltraGridBand5.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand5.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance138.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        UltraGridBand5.Override.ReadOnlyCellAppearance = Appearance138
        Me.gridLink.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.gridLink.DisplayLayout.MaxBandDepth = 1
        Me.gridLink.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridLink.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridLink.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.gridLink.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridLink.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance139.BackColor = System.Drawing.Color.White
        Appearance139.BorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance139.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.gridLink.DisplayLayout.Override.CellAppearance = Appearance139
        Me.gridLink.DisplayLayout.Override.CellPadding = 0
        Appearance140.BackColor = System.Drawing.Color.Salmon
        Me.gridLink.DisplayLayout.Override.DataErrorCellAppearance = Appearance140
        Appearance141.BackColor = System.Drawing.Color.MistyRose
        Me.gridLink.DisplayLayout.Override.DataErrorRowAppearance = Appearance141
        Appearance142.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridLink.DisplayLayout.Override.HeaderAppearance = Appearance142
        Me.gridLink.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance143.BorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.gridLink.DisplayLayout.Override.RowAppearance = Appearance143
        Me.gridLink.DisplayLayout.Override.RowSelectorWidth = 20
        Me.gridLink.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.gridLink.DisplayLayout.Override.SupportDataErrorInfo = Infragistics.Win.UltraWinGrid.SupportDataErrorInfo.RowsAndCells
        Appearance144.BackColor = System.Drawing.Color.White
        Me.gridLink.DisplayLayout.Override.TemplateAddRowAppearance = Appearance144
        Appearance145.BackColor = System.Drawing.Color.White
        Me.gridLink.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance145
        Me.gridLink.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridLink.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        m_ResLinkTypeValueList.Key = "LinkType"
        m_ResLinkTypeValueList.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        m_ResLinkTypeValueList.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.gridLink.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {m_ResLinkTypeValueList})
        Me.gridLink.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridLink.Location = New System.Drawing.Point(4, 40)
        Me.gridLink.Name = "gridLink"
        Me.gridLink.Size = New System.Drawing.Size(540, 52)
        Me.gridLink.TabIndex = 4
        '
        'lblResLink
        '
        Appearance146.Image = resources.GetObject("Appearance129.Image")
        Appearance146.TextVAlignAsString = "Middle"
        Me.lblResLink.Appearance = Appearance146
        Me.lblResLink.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResLink.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblResLink.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblResLink.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblResLink.Location = New System.Drawing.Point(0, 12)
        Me.lblResLink.Name = "lblResLink"
        Me.lblResLink.Size = New System.Drawing.Size(204, 24)
        Me.lblResLink.TabIndex = 0
        Me.lblResLink.Text = "Links"
        '
        'pnlResLinkInsert
        '
        Me.pnlResLinkInsert.Controls.Add(Me.lblResLinkInsert)
        Me.pnlResLinkInsert.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResLinkInsert.FocusOnClick = True
        Me.pnlResLinkInsert.Location = New System.Drawing.Point(8, 738)
        Me.pnlResLinkInsert.Name = "pnlResLinkInsert"
        Me.pnlResLinkInsert.Size = New System.Drawing.Size(547, 20)
        Me.pnlResLinkInsert.TabIndex = 5
        '
        'lblResLinkInsert
        '
        Appearance147.FontData.Name = "Arial"
        Appearance147.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance147.Image = resources.GetObject("Appearance130.Image")
        Me.lblResLinkInsert.Appearance = Appearance147
        Me.lblResLinkInsert.AutoSize = True
        Me.lblResLinkInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblResLinkInsert.Location = New System.Drawing.Point(4, 4)
        Me.lblResLinkInsert.Name = "lblResLinkInsert"
        Me.lblResLinkInsert.Size = New System.Drawing.Size(219, 16)
        Me.lblResLinkInsert.TabIndex = 0
        Me.lblResLinkInsert.Text = "Click here to insert the Link information."
        Me.lblResLinkInsert.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pnlResolutionApproval
        '
        Me.pnlResolutionApproval.Controls.Add(Me.lnkWorkflowNormalView)
        Me.pnlResolutionApproval.Controls.Add(Me.lnkWorkflowEditView)
        Me.pnlResolutionApproval.Controls.Add(Me.lnkSynchRouting)
        Me.pnlResolutionApproval.Controls.Add(Me.lnkResolutionApprovalAdd)
        Me.pnlResolutionApproval.Controls.Add(Me.gridResolutionApproval)
        Me.pnlResolutionApproval.Controls.Add(Me.lblResolutionApproval)
        Me.pnlResolutionApproval.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResolutionApproval.FocusOnClick = True
        Me.pnlResolutionApproval.Location = New System.Drawing.Point(8, 639)
        Me.pnlResolutionApproval.Name = "pnlResolutionApproval"
        Me.pnlResolutionApproval.Size = New System.Drawing.Size(547, 99)
        Me.pnlResolutionApproval.TabIndex = 4
        Me.pnlResolutionApproval.Visible = False
        '
        'lnkWorkflowNormalView
        '
        Me.lnkWorkflowNormalView.BackColor = System.Drawing.Color.Transparent
        Me.lnkWorkflowNormalView.Image = CType(resources.GetObject("lnkWorkflowNormalView.Image"), System.Drawing.Image)
        Me.lnkWorkflowNormalView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkWorkflowNormalView.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkWorkflowNormalView.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkWorkflowNormalView.Location = New System.Drawing.Point(341, 20)
        Me.lnkWorkflowNormalView.Name = "lnkWorkflowNormalView"
        Me.lnkWorkflowNormalView.Size = New System.Drawing.Size(87, 16)
        Me.lnkWorkflowNormalView.TabIndex = 5
        Me.lnkWorkflowNormalView.TabStop = True
        Me.lnkWorkflowNormalView.Text = "Normal View"
        Me.lnkWorkflowNormalView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo1.ToolTipText = "Returns to the normal view."
        UltraToolTipInfo1.ToolTipTitle = "Edit View"
        Me.tipMain.SetUltraToolTip(Me.lnkWorkflowNormalView, UltraToolTipInfo1)
        Me.lnkWorkflowNormalView.Visible = False
        '
        'lnkWorkflowEditView
        '
        Me.lnkWorkflowEditView.BackColor = System.Drawing.Color.Transparent
        Me.lnkWorkflowEditView.Image = CType(resources.GetObject("lnkWorkflowEditView.Image"), System.Drawing.Image)
        Me.lnkWorkflowEditView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkWorkflowEditView.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkWorkflowEditView.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkWorkflowEditView.Location = New System.Drawing.Point(341, 20)
        Me.lnkWorkflowEditView.Name = "lnkWorkflowEditView"
        Me.lnkWorkflowEditView.Size = New System.Drawing.Size(72, 16)
        Me.lnkWorkflowEditView.TabIndex = 4
        Me.lnkWorkflowEditView.TabStop = True
        Me.lnkWorkflowEditView.Text = "Edit View"
        Me.lnkWorkflowEditView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo2.ToolTipText = "Allows you to edit the placement of each work item."
        UltraToolTipInfo2.ToolTipTitle = "Edit View"
        Me.tipMain.SetUltraToolTip(Me.lnkWorkflowEditView, UltraToolTipInfo2)
        Me.lnkWorkflowEditView.Visible = False
        '
        'lnkSynchRouting
        '
        Me.lnkSynchRouting.BackColor = System.Drawing.Color.Transparent
        Me.lnkSynchRouting.Image = CType(resources.GetObject("lnkSynchRouting.Image"), System.Drawing.Image)
        Me.lnkSynchRouting.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkSynchRouting.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSynchRouting.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkSynchRouting.Location = New System.Drawing.Point(184, 20)
        Me.lnkSynchRouting.Name = "lnkSynchRouting"
        Me.lnkSynchRouting.Size = New System.Drawing.Size(124, 16)
        Me.lnkSynchRouting.TabIndex = 0
        Me.lnkSynchRouting.TabStop = True
        Me.lnkSynchRouting.Text = "Synchronize Routing"
        Me.lnkSynchRouting.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo3.ToolTipText = "The Routing information in this document is different" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "than the default workflow that is defin" & _
            "ed from the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "selected fields." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click he" & _
            "re to reload the default workflow."
        UltraToolTipInfo3.ToolTipTitle = "Synchronize Routing"
        Me.tipMain.SetUltraToolTip(Me.lnkSynchRouting, UltraToolTipInfo3)
        Me.lnkSynchRouting.Visible = False
        '
        'lnkResolutionApprovalAdd
        '
        Me.lnkResolutionApprovalAdd.BackColor = System.Drawing.Color.Transparent
        Me.lnkResolutionApprovalAdd.Image = CType(resources.GetObject("lnkResolutionApprovalAdd.Image"), System.Drawing.Image)
        Me.lnkResolutionApprovalAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkResolutionApprovalAdd.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkResolutionApprovalAdd.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkResolutionApprovalAdd.Location = New System.Drawing.Point(448, 20)
        Me.lnkResolutionApprovalAdd.Name = "lnkResolutionApprovalAdd"
        Me.lnkResolutionApprovalAdd.Size = New System.Drawing.Size(96, 16)
        Me.lnkResolutionApprovalAdd.TabIndex = 3
        Me.lnkResolutionApprovalAdd.TabStop = True
        Me.lnkResolutionApprovalAdd.Text = "Add Work Item"
        Me.lnkResolutionApprovalAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResolutionApproval
        '
        Appearance148.Image = resources.GetObject("Appearance131.Image")
        Appearance148.TextVAlignAsString = "Middle"
        Me.lblResolutionApproval.Appearance = Appearance148
        Me.lblResolutionApproval.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResolutionApproval.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblResolutionApproval.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblResolutionApproval.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblResolutionApproval.Location = New System.Drawing.Point(0, 12)
        Me.lblResolutionApproval.Name = "lblResolutionApproval"
        Me.lblResolutionApproval.Size = New System.Drawing.Size(248, 24)
        Me.lblResolutionApproval.TabIndex = 1
        Me.lblResolutionApproval.Text = "Workflow"
        '
        'pnlResolutionApprovalInsert
        '
        Me.pnlResolutionApprovalInsert.Controls.Add(Me.lblResolutionApprovalInsert)
        Me.pnlResolutionApprovalInsert.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlResolutionApprovalInsert.FocusOnClick = True
        Me.pnlResolutionApprovalInsert.Location = New System.Drawing.Point(8, 619)
        Me.pnlResolutionApprovalInsert.Name = "pnlResolutionApprovalInsert"
        Me.pnlResolutionApprovalInsert.Size = New System.Drawing.Size(547, 20)
        Me.pnlResolutionApprovalInsert.TabIndex = 3
        '
        'lblResolutionApprovalInsert
        '
        Appearance149.FontData.Name = "Arial"
        Appearance149.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Appearance149.Image = resources.GetObject("Appearance132.Image")
        Me.lblResolutionApprovalInsert.Appearance = Appearance149
        Me.lblResolutionApprovalInsert.AutoSize = True
        Me.lblResolutionApprovalInsert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblResolutionApprovalInsert.Location = New System.Drawing.Point(4, 4)
        Me.lblResolutionApprovalInsert.Name = "lblResolutionApprovalInsert"
        Me.lblResolutionApprovalInsert.Size = New System.Drawing.Size(245, 16)
        Me.lblResolutionApprovalInsert.TabIndex = 0
        Me.lblResolutionApprovalInsert.Text = "Click here to insert the Workflow information."
        Me.lblResolutionApprovalInsert.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pnlUserFields
        '
        Me.pnlUserFields.BackColor = System.Drawing.Color.White
        Me.pnlUserFields.Controls.Add(Me.txtUserMultiSelect4)
        Me.pnlUserFields.Controls.Add(Me.lblUserMultiSelect4)
        Me.pnlUserFields.Controls.Add(Me.txtUserMultiSelect2)
        Me.pnlUserFields.Controls.Add(Me.lblUserMultiSelect2)
        Me.pnlUserFields.Controls.Add(Me.txtUserMultiSelect3)
        Me.pnlUserFields.Controls.Add(Me.lblUserMultiSelect3)
        Me.pnlUserFields.Controls.Add(Me.txtUserMultiSelect1)
        Me.pnlUserFields.Controls.Add(Me.lblUserMultiSelect1)
        Me.pnlUserFields.Controls.Add(Me.lblUserDept2)
        Me.pnlUserFields.Controls.Add(Me.cboUserDept2)
        Me.pnlUserFields.Controls.Add(Me.lblUserDept1)
        Me.pnlUserFields.Controls.Add(Me.cboUserDept1)
        Me.pnlUserFields.Controls.Add(Me.lblUserUser2)
        Me.pnlUserFields.Controls.Add(Me.cboUserUser2)
        Me.pnlUserFields.Controls.Add(Me.lblUserUser1)
        Me.pnlUserFields.Controls.Add(Me.cboUserUser1)
        Me.pnlUserFields.Controls.Add(Me.lblPnlUserFieldsHeading)
        Me.pnlUserFields.Controls.Add(Me.lblUserDate2)
        Me.pnlUserFields.Controls.Add(Me.txtUserDate2)
        Me.pnlUserFields.Controls.Add(Me.lblUserDate1)
        Me.pnlUserFields.Controls.Add(Me.txtUserDate1)
        Me.pnlUserFields.Controls.Add(Me.lblUserLookup4)
        Me.pnlUserFields.Controls.Add(Me.cboUserLookup4)
        Me.pnlUserFields.Controls.Add(Me.lblUserLookup3)
        Me.pnlUserFields.Controls.Add(Me.cboUserLookup3)
        Me.pnlUserFields.Controls.Add(Me.lblUserLookup2)
        Me.pnlUserFields.Controls.Add(Me.cboUserLookup2)
        Me.pnlUserFields.Controls.Add(Me.lblUserLookup1)
        Me.pnlUserFields.Controls.Add(Me.cboUserLookup1)
        Me.pnlUserFields.Controls.Add(Me.txtUserText2)
        Me.pnlUserFields.Controls.Add(Me.lblUserText2)
        Me.pnlUserFields.Controls.Add(Me.txtUserText1)
        Me.pnlUserFields.Controls.Add(Me.lblUserText1)
        Me.pnlUserFields.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUserFields.FocusOnClick = True
        Me.pnlUserFields.Location = New System.Drawing.Point(8, 236)
        Me.pnlUserFields.Name = "pnlUserFields"
        Me.pnlUserFields.Size = New System.Drawing.Size(547, 383)
        Me.pnlUserFields.TabIndex = 2
        Me.pnlUserFields.Visible = False
        '
        'txtUserMultiSelect4
        '
        Me.txtUserMultiSelect4.Location = New System.Drawing.Point(344, 347)
        Me.txtUserMultiSelect4.Name = "txtUserMultiSelect4"
        Me.txtUserMultiSelect4.Size = New System.Drawing.Size(188, 21)
        Me.txtUserMultiSelect4.TabIndex = 32
        Me.txtUserMultiSelect4.Visible = False
        '
        'lblUserMultiSelect4
        '
        Me.lblUserMultiSelect4.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserMultiSelect4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserMultiSelect4.Location = New System.Drawing.Point(344, 329)
        Me.lblUserMultiSelect4.Name = "lblUserMultiSelect4"
        Me.lblUserMultiSelect4.Size = New System.Drawing.Size(188, 12)
        Me.lblUserMultiSelect4.TabIndex = 31
        Me.lblUserMultiSelect4.Text = "User MultiSelect 4:"
        Me.lblUserMultiSelect4.UseMnemonic = False
        Me.lblUserMultiSelect4.Visible = False
        '
        'txtUserMultiSelect2
        '
        Me.txtUserMultiSelect2.Location = New System.Drawing.Point(344, 301)
        Me.txtUserMultiSelect2.Name = "txtUserMultiSelect2"
        Me.txtUserMultiSelect2.Size = New System.Drawing.Size(188, 21)
        Me.txtUserMultiSelect2.TabIndex = 30
        Me.txtUserMultiSelect2.Visible = False
        '
        'lblUserMultiSelect2
        '
        Me.lblUserMultiSelect2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserMultiSelect2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserMultiSelect2.Location = New System.Drawing.Point(344, 283)
        Me.lblUserMultiSelect2.Name = "lblUserMultiSelect2"
        Me.lblUserMultiSelect2.Size = New System.Drawing.Size(188, 12)
        Me.lblUserMultiSelect2.TabIndex = 29
        Me.lblUserMultiSelect2.Text = "User MultiSelect 2:"
        Me.lblUserMultiSelect2.UseMnemonic = False
        Me.lblUserMultiSelect2.Visible = False
        '
        'txtUserMultiSelect3
        '
        Me.txtUserMultiSelect3.Location = New System.Drawing.Point(8, 347)
        Me.txtUserMultiSelect3.Name = "txtUserMultiSelect3"
        Me.txtUserMultiSelect3.Size = New System.Drawing.Size(324, 21)
        Me.txtUserMultiSelect3.TabIndex = 28
        Me.txtUserMultiSelect3.Visible = False
        '
        'lblUserMultiSelect3
        '
        Me.lblUserMultiSelect3.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserMultiSelect3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserMultiSelect3.Location = New System.Drawing.Point(8, 329)
        Me.lblUserMultiSelect3.Name = "lblUserMultiSelect3"
        Me.lblUserMultiSelect3.Size = New System.Drawing.Size(324, 12)
        Me.lblUserMultiSelect3.TabIndex = 27
        Me.lblUserMultiSelect3.Text = "User MultiSelect 3:"
        Me.lblUserMultiSelect3.UseMnemonic = False
        Me.lblUserMultiSelect3.Visible = False
        '
        'txtUserMultiSelect1
        '
        Me.txtUserMultiSelect1.Location = New System.Drawing.Point(8, 301)
        Me.txtUserMultiSelect1.Name = "txtUserMultiSelect1"
        Me.txtUserMultiSelect1.Size = New System.Drawing.Size(324, 21)
        Me.txtUserMultiSelect1.TabIndex = 26
        Me.txtUserMultiSelect1.Visible = False
        '
        'lblUserMultiSelect1
        '
        Me.lblUserMultiSelect1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserMultiSelect1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserMultiSelect1.Location = New System.Drawing.Point(8, 283)
        Me.lblUserMultiSelect1.Name = "lblUserMultiSelect1"
        Me.lblUserMultiSelect1.Size = New System.Drawing.Size(324, 12)
        Me.lblUserMultiSelect1.TabIndex = 25
        Me.lblUserMultiSelect1.Text = "User MultiSelect 1:"
        Me.lblUserMultiSelect1.UseMnemonic = False
        Me.lblUserMultiSelect1.Visible = False
        '
        'lblUserDept2
        '
        Me.lblUserDept2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserDept2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserDept2.Location = New System.Drawing.Point(344, 244)
        Me.lblUserDept2.Name = "lblUserDept2"
        Me.lblUserDept2.Size = New System.Drawing.Size(184, 12)
        Me.lblUserDept2.TabIndex = 23
        Me.lblUserDept2.Text = "User Dept 2:"
        Me.lblUserDept2.UseMnemonic = False
        Me.lblUserDept2.Visible = False
        '
        'cboUserDept2
        '
        Me.cboUserDept2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboUserDept2.Location = New System.Drawing.Point(344, 256)
        Me.cboUserDept2.MaxDropDownItems = 12
        Me.cboUserDept2.Name = "cboUserDept2"
        Me.cboUserDept2.SelectedValue = Nothing
        Me.cboUserDept2.Size = New System.Drawing.Size(184, 21)
        Me.cboUserDept2.TabIndex = 24
        Me.cboUserDept2.Visible = False
        '
        'lblUserDept1
        '
        Me.lblUserDept1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserDept1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserDept1.Location = New System.Drawing.Point(8, 244)
        Me.lblUserDept1.Name = "lblUserDept1"
        Me.lblUserDept1.Size = New System.Drawing.Size(324, 12)
        Me.lblUserDept1.TabIndex = 21
        Me.lblUserDept1.Text = "User Dept 1:"
        Me.lblUserDept1.UseMnemonic = False
        Me.lblUserDept1.Visible = False
        '
        'cboUserDept1
        '
        Me.cboUserDept1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboUserDept1.Location = New System.Drawing.Point(8, 256)
        Me.cboUserDept1.MaxDropDownItems = 12
        Me.cboUserDept1.Name = "cboUserDept1"
        Me.cboUserDept1.SelectedValue = Nothing
        Me.cboUserDept1.Size = New System.Drawing.Size(324, 21)
        Me.cboUserDept1.TabIndex = 22
        Me.cboUserDept1.Visible = False
        '
        'lblUserUser2
        '
        Me.lblUserUser2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserUser2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserUser2.Location = New System.Drawing.Point(344, 204)
        Me.lblUserUser2.Name = "lblUserUser2"
        Me.lblUserUser2.Size = New System.Drawing.Size(184, 12)
        Me.lblUserUser2.TabIndex = 19
        Me.lblUserUser2.Text = "User User 2:"
        Me.lblUserUser2.UseMnemonic = False
        Me.lblUserUser2.Visible = False
        '
        'cboUserUser2
        '
        Me.cboUserUser2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboUserUser2.Location = New System.Drawing.Point(344, 216)
        Me.cboUserUser2.MaxDropDownItems = 12
        Me.cboUserUser2.Name = "cboUserUser2"
        Me.cboUserUser2.SelectedValue = Nothing
        Me.cboUserUser2.Size = New System.Drawing.Size(184, 21)
        Me.cboUserUser2.TabIndex = 20
        Me.cboUserUser2.Visible = False
        '
        'lblUserUser1
        '
        Me.lblUserUser1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserUser1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserUser1.Location = New System.Drawing.Point(8, 204)
        Me.lblUserUser1.Name = "lblUserUser1"
        Me.lblUserUser1.Size = New System.Drawing.Size(324, 12)
        Me.lblUserUser1.TabIndex = 17
        Me.lblUserUser1.Text = "User User 1:"
        Me.lblUserUser1.UseMnemonic = False
        Me.lblUserUser1.Visible = False
        '
        'cboUserUser1
        '
        Me.cboUserUser1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboUserUser1.Location = New System.Drawing.Point(8, 216)
        Me.cboUserUser1.MaxDropDownItems = 12
        Me.cboUserUser1.Name = "cboUserUser1"
        Me.cboUserUser1.SelectedValue = Nothing
        Me.cboUserUser1.Size = New System.Drawing.Size(324, 21)
        Me.cboUserUser1.TabIndex = 18
        Me.cboUserUser1.Visible = False
        '
        'lblPnlUserFieldsHeading
        '
        Appearance150.Image = resources.GetObject("Appearance133.Image")
        Appearance150.TextVAlignAsString = "Middle"
        Me.lblPnlUserFieldsHeading.Appearance = Appearance150
        Me.lblPnlUserFieldsHeading.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPnlUserFieldsHeading.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblPnlUserFieldsHeading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblPnlUserFieldsHeading.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblPnlUserFieldsHeading.Location = New System.Drawing.Point(0, 16)
        Me.lblPnlUserFieldsHeading.Name = "lblPnlUserFieldsHeading"
        Me.lblPnlUserFieldsHeading.Size = New System.Drawing.Size(248, 24)
        Me.lblPnlUserFieldsHeading.TabIndex = 0
        Me.lblPnlUserFieldsHeading.Text = "Details"
        '
        'lblUserDate2
        '
        Me.lblUserDate2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserDate2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserDate2.Location = New System.Drawing.Point(344, 164)
        Me.lblUserDate2.Name = "lblUserDate2"
        Me.lblUserDate2.Size = New System.Drawing.Size(184, 12)
        Me.lblUserDate2.TabIndex = 15
        Me.lblUserDate2.Text = "User Date 2:"
        Me.lblUserDate2.UseMnemonic = False
        Me.lblUserDate2.Visible = False
        '
        'txtUserDate2
        '
        Me.txtUserDate2.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtUserDate2.Location = New System.Drawing.Point(344, 176)
        Me.txtUserDate2.Name = "txtUserDate2"
        Me.txtUserDate2.Size = New System.Drawing.Size(184, 21)
        Me.txtUserDate2.TabIndex = 16
        Me.txtUserDate2.Visible = False
        '
        'lblUserDate1
        '
        Me.lblUserDate1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserDate1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserDate1.Location = New System.Drawing.Point(8, 164)
        Me.lblUserDate1.Name = "lblUserDate1"
        Me.lblUserDate1.Size = New System.Drawing.Size(320, 12)
        Me.lblUserDate1.TabIndex = 13
        Me.lblUserDate1.Text = "User Date 1:"
        Me.lblUserDate1.UseMnemonic = False
        Me.lblUserDate1.Visible = False
        '
        'txtUserDate1
        '
        Me.txtUserDate1.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtUserDate1.Location = New System.Drawing.Point(8, 176)
        Me.txtUserDate1.Name = "txtUserDate1"
        Me.txtUserDate1.Size = New System.Drawing.Size(324, 21)
        Me.txtUserDate1.TabIndex = 14
        Me.txtUserDate1.Visible = False
        '
        'lblUserLookup4
        '
        Me.lblUserLookup4.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserLookup4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserLookup4.Location = New System.Drawing.Point(344, 124)
        Me.lblUserLookup4.Name = "lblUserLookup4"
        Me.lblUserLookup4.Size = New System.Drawing.Size(184, 12)
        Me.lblUserLookup4.TabIndex = 11
        Me.lblUserLookup4.Text = "User Lookup 4:"
        Me.lblUserLookup4.UseMnemonic = False
        Me.lblUserLookup4.Visible = False
        '
        'cboUserLookup4
        '
        Me.cboUserLookup4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboUserLookup4.Location = New System.Drawing.Point(344, 136)
        Me.cboUserLookup4.MaxDropDownItems = 12
        Me.cboUserLookup4.Name = "cboUserLookup4"
        Me.cboUserLookup4.SelectedValue = Nothing
        Me.cboUserLookup4.Size = New System.Drawing.Size(184, 21)
        Me.cboUserLookup4.TabIndex = 12
        Me.cboUserLookup4.Visible = False
        '
        'lblUserLookup3
        '
        Me.lblUserLookup3.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserLookup3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserLookup3.Location = New System.Drawing.Point(8, 124)
        Me.lblUserLookup3.Name = "lblUserLookup3"
        Me.lblUserLookup3.Size = New System.Drawing.Size(324, 12)
        Me.lblUserLookup3.TabIndex = 9
        Me.lblUserLookup3.Text = "User Lookup 3:"
        Me.lblUserLookup3.UseMnemonic = False
        Me.lblUserLookup3.Visible = False
        '
        'cboUserLookup3
        '
        Me.cboUserLookup3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboUserLookup3.Location = New System.Drawing.Point(8, 136)
        Me.cboUserLookup3.MaxDropDownItems = 12
        Me.cboUserLookup3.Name = "cboUserLookup3"
        Me.cboUserLookup3.SelectedValue = Nothing
        Me.cboUserLookup3.Size = New System.Drawing.Size(324, 21)
        Me.cboUserLookup3.TabIndex = 10
        Me.cboUserLookup3.Visible = False
        '
        'lblUserLookup2
        '
        Me.lblUserLookup2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserLookup2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserLookup2.Location = New System.Drawing.Point(344, 84)
        Me.lblUserLookup2.Name = "lblUserLookup2"
        Me.lblUserLookup2.Size = New System.Drawing.Size(184, 12)
        Me.lblUserLookup2.TabIndex = 7
        Me.lblUserLookup2.Text = "User Lookup 2:"
        Me.lblUserLookup2.UseMnemonic = False
        Me.lblUserLookup2.Visible = False
        '
        'cboUserLookup2
        '
        Me.cboUserLookup2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboUserLookup2.Location = New System.Drawing.Point(344, 96)
        Me.cboUserLookup2.MaxDropDownItems = 12
        Me.cboUserLookup2.Name = "cboUserLookup2"
        Me.cboUserLookup2.SelectedValue = Nothing
        Me.cboUserLookup2.Size = New System.Drawing.Size(184, 21)
        Me.cboUserLookup2.TabIndex = 8
        Me.cboUserLookup2.Visible = False
        '
        'lblUserLookup1
        '
        Me.lblUserLookup1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserLookup1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserLookup1.Location = New System.Drawing.Point(8, 84)
        Me.lblUserLookup1.Name = "lblUserLookup1"
        Me.lblUserLookup1.Size = New System.Drawing.Size(324, 12)
        Me.lblUserLookup1.TabIndex = 5
        Me.lblUserLookup1.Text = "User Lookup 1:"
        Me.lblUserLookup1.UseMnemonic = False
        Me.lblUserLookup1.Visible = False
        '
        'cboUserLookup1
        '
        Me.cboUserLookup1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.cboUserLookup1.Location = New System.Drawing.Point(8, 96)
        Me.cboUserLookup1.MaxDropDownItems = 12
        Me.cboUserLookup1.Name = "cboUserLookup1"
        Me.cboUserLookup1.SelectedValue = Nothing
        Me.cboUserLookup1.Size = New System.Drawing.Size(324, 21)
        Me.cboUserLookup1.TabIndex = 6
        Me.cboUserLookup1.Visible = False
        '
        'txtUserText2
        '
        Me.txtUserText2.CharacterCasing = GarnoDor.Controls.CharacterCasing.Proper
        Me.txtUserText2.Location = New System.Drawing.Point(344, 56)
        Me.txtUserText2.MaxLength = 500
        Me.txtUserText2.Name = "txtUserText2"
        Me.txtUserText2.Size = New System.Drawing.Size(184, 21)
        Me.txtUserText2.TabIndex = 4
        Me.txtUserText2.Visible = False
        '
        'lblUserText2
        '
        Me.lblUserText2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserText2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserText2.Location = New System.Drawing.Point(344, 44)
        Me.lblUserText2.Name = "lblUserText2"
        Me.lblUserText2.Size = New System.Drawing.Size(180, 12)
        Me.lblUserText2.TabIndex = 3
        Me.lblUserText2.Text = "User Text 2:"
        Me.lblUserText2.UseMnemonic = False
        Me.lblUserText2.Visible = False
        '
        'txtUserText1
        '
        Me.txtUserText1.CharacterCasing = GarnoDor.Controls.CharacterCasing.Proper
        Me.txtUserText1.Location = New System.Drawing.Point(8, 56)
        Me.txtUserText1.MaxLength = 500
        Me.txtUserText1.Name = "txtUserText1"
        Me.txtUserText1.Size = New System.Drawing.Size(324, 21)
        Me.txtUserText1.TabIndex = 2
        Me.txtUserText1.Visible = False
        '
        'lblUserText1
        '
        Me.lblUserText1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserText1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblUserText1.Location = New System.Drawing.Point(8, 44)
        Me.lblUserText1.Name = "lblUserText1"
        Me.lblUserText1.Size = New System.Drawing.Size(324, 12)
        Me.lblUserText1.TabIndex = 1
        Me.lblUserText1.Text = "User Text 1:"
        Me.lblUserText1.UseMnemonic = False
        Me.lblUserText1.Visible = False
        '
        'pnlWarnings
        '
        Me.pnlWarnings.Controls.Add(Me.pnlWarningsShading)
        Me.pnlWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlWarnings.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlWarnings.Location = New System.Drawing.Point(8, 212)
        Me.pnlWarnings.Name = "pnlWarnings"
        Me.pnlWarnings.Size = New System.Drawing.Size(547, 24)
        Me.pnlWarnings.TabIndex = 1
        Me.pnlWarnings.Visible = False
        '
        'pnlWarningsShading
        '
        Me.pnlWarningsShading.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(174, Byte), Integer))
        Me.pnlWarningsShading.Controls.Add(Me.lblWarnings)
        Me.pnlWarningsShading.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlWarningsShading.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlWarningsShading.Location = New System.Drawing.Point(0, 0)
        Me.pnlWarningsShading.Name = "pnlWarningsShading"
        Me.pnlWarningsShading.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.pnlWarningsShading.Size = New System.Drawing.Size(544, 24)
        Me.pnlWarningsShading.TabIndex = 0
        '
        'lblWarnings
        '
        Appearance151.ForeColor = System.Drawing.Color.White
        Appearance151.TextTrimming = Infragistics.Win.TextTrimming.Word
        Appearance151.TextVAlignAsString = "Middle"
        Me.lblWarnings.Appearance = Appearance151
        Me.lblWarnings.AutoSize = True
        Me.lblWarnings.BackColorInternal = System.Drawing.Color.Transparent
    End Sub

End Class
