Partial Class frmAgenda
    Inherits GarnoDor.Controls.Form
    Implements IFormWithOutline

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("AgendaItem", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AgendaItemID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AgendaID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentItemID")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemNum")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sort", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotNumber")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContinuousNumbering")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OutlineFormatID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Start")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Duration")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNum")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumAppendix")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumPublic")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumPublicAppendix")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumBoard")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumBoardAppendix")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumStaff")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumStaffAppendix")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemTypeID")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PublicHearingID")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommunicationID")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AcceptMinutesID")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SpeakerSignupID")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIExpanded")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagID")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AgendaItemAgendaItem")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_AgendaItem_AgendaUpdateRequest")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_AgendaItem_SnapshotUsage")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemTitle", 0)
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DurationMin", 1)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OutlineNum", 2)
        Dim SummarySettings1 As Infragistics.Win.UltraWinGrid.SummarySettings = New Infragistics.Win.UltraWinGrid.SummarySettings("", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Nothing, "DurationMin", 1, False, "AgendaItem", 0, Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, "DurationMin", 1, False)
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7192360)
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7204469)
        Dim ValueList3 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7205704)
        Dim ValueList4 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(137002297)
        Dim ValueList5 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(104065047)
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("AgendaUpdateRequest", -1)
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AgendaUpdateRequestID")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AgendaID")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AgendaItemID")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreatorComment")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkUserID")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkComments")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reviewed")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreatedUserID")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreatedBy", 0)
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Item", 1)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList6 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7192360)
        Dim ValueList7 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7204469)
        Dim ValueList8 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7205704)
        Dim ValueList9 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(137002297)
        Dim ValueList10 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(104065047)
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgenda))
        UltraTab1.Key = "Resolutions"
        UltraTab1.TabPage = Me.pgeResolutions
        UltraTab1.Text = "Legislative Files"
        UltraTab2.Key = "PublicHearings"
        UltraTab2.TabPage = Me.pgePublicHearings
        UltraTab2.Text = "Public Hearings"
        UltraTab3.Key = "Communications"
        UltraTab3.TabPage = Me.pgeCommunications
        UltraTab3.Text = "Communications"
        UltraTab4.Key = "Minutes"
        UltraTab4.TabPage = Me.pgeMinutes
        UltraTab4.Text = "Minutes"
        UltraTab5.Key = "Speakers"
        UltraTab5.TabPage = Me.pgePublicSpeakers
        UltraTab5.Text = "Public Speakers"
        Me.tabMain.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        Me.tabMain.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(797, 382)
        '
        'pgeEditor
        '
        Me.pgeEditor.Controls.Add(Me.pnlComments)
        Me.pgeEditor.Controls.Add(Me.Panel1)
        Me.pgeEditor.Controls.Add(Me.pnlDetailsHeading)
        Me.pgeEditor.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeEditor.Name = "pgeEditor"
        Me.pgeEditor.Size = New System.Drawing.Size(801, 408)
        '
        'pnlComments
        '
        Me.pnlComments.BackColor = System.Drawing.Color.White
        Me.pnlComments.Controls.Add(Me.pnlCommentsBorder)
        Me.pnlComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlComments.FocusOnClick = True
        Me.pnlComments.Location = New System.Drawing.Point(0, 120)
        Me.pnlComments.Name = "pnlComments"
        Me.pnlComments.Padding = New System.Windows.Forms.Padding(8, 2, 10, 10)
        Me.pnlComments.Size = New System.Drawing.Size(801, 288)
        Me.pnlComments.TabIndex = 2
        '
        'pnlCommentsBorder
        '
        Me.pnlCommentsBorder.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlCommentsBorder.Controls.Add(Me.fragComments)
        Me.pnlCommentsBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCommentsBorder.Location = New System.Drawing.Point(8, 2)
        Me.pnlCommentsBorder.Name = "pnlCommentsBorder"
        Me.pnlCommentsBorder.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlCommentsBorder.Size = New System.Drawing.Size(783, 276)
        Me.pnlCommentsBorder.TabIndex = 1
        '
        'fragComments
        '
        Me.fragComments.AcceptsTab = True
        Me.fragComments.AutoWordSelection = True
        Me.fragComments.BackColor = System.Drawing.Color.White
        Me.fragComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fragComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fragComments.EnableWordButtonWhenReadOnly = False
        Me.fragComments.FileFormat = "txt"
        Me.fragComments.LanguageGuideLinksEnabled = True
        Me.fragComments.Location = New System.Drawing.Point(1, 1)
        Me.fragComments.Name = "fragComments"
        Me.fragComments.NewFile = True
        Me.fragComments.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.fragComments.ShowCutCopyPasteContextMenu = True
        Me.fragComments.ShowCutCopyPasteContextMenuStrip = True
        Me.fragComments.Size = New System.Drawing.Size(781, 274)
        Me.fragComments.TabIndex = 0
        Me.fragComments.TemplateType = M2Common.TemplateType.ItemText
        Me.fragComments.Text = ""
        Me.fragComments.Title = Nothing
        Me.fragComments.UnderlineYOffset = 0
        Me.fragComments.UseAccurateBaselineOffsetMethod = False
        Me.fragComments.UseUndoCompatibleTextAccess = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblStart)
        Me.Panel1.Controls.Add(Me.lblDurationIncrement)
        Me.Panel1.Controls.Add(Me.txtDuration)
        Me.Panel1.Controls.Add(Me.lblDuration)
        Me.Panel1.Controls.Add(Me.pnlItemTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Panel1.Size = New System.Drawing.Size(801, 56)
        Me.Panel1.TabIndex = 3
        '
        'Label1
        '
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance1.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance1
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Scheduled Start:"
        '
        'lblStart
        '
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblStart.Appearance = Appearance2
        Me.lblStart.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStart.Location = New System.Drawing.Point(100, 32)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(64, 16)
        Me.lblStart.TabIndex = 5
        '
        'lblDurationIncrement
        '
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblDurationIncrement.Appearance = Appearance3
        Me.lblDurationIncrement.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDurationIncrement.Location = New System.Drawing.Point(304, 32)
        Me.lblDurationIncrement.Name = "lblDurationIncrement"
        Me.lblDurationIncrement.Size = New System.Drawing.Size(44, 16)
        Me.lblDurationIncrement.TabIndex = 4
        Me.lblDurationIncrement.Text = "minutes"
        '
        'txtDuration
        '
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.TextHAlignAsString = "Center"
        Me.txtDuration.Appearance = Appearance4
        Me.txtDuration.BackColor = System.Drawing.Color.White
        Me.txtDuration.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.txtDuration.Location = New System.Drawing.Point(236, 28)
        Me.txtDuration.MaxValue = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.txtDuration.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.Size = New System.Drawing.Size(64, 21)
        Me.txtDuration.SpinIncrementValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDuration.TabIndex = 3
        '
        'lblDuration
        '
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance5.TextVAlignAsString = "Middle"
        Me.lblDuration.Appearance = Appearance5
        Me.lblDuration.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDuration.Location = New System.Drawing.Point(184, 32)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(52, 16)
        Me.lblDuration.TabIndex = 2
        Me.lblDuration.Text = "Duration:"
        '
        'pnlItemTitle
        '
        Me.pnlItemTitle.BackColor = System.Drawing.Color.White
        Me.pnlItemTitle.Controls.Add(Me.txtTitle)
        Me.pnlItemTitle.Controls.Add(Me.lblTitle)
        Me.pnlItemTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlItemTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlItemTitle.Name = "pnlItemTitle"
        Me.pnlItemTitle.Padding = New System.Windows.Forms.Padding(8, 0, 8, 4)
        Me.pnlItemTitle.Size = New System.Drawing.Size(801, 28)
        Me.pnlItemTitle.TabIndex = 1
        '
        'txtTitle
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Me.txtTitle.Appearance = Appearance6
        Me.txtTitle.BackColor = System.Drawing.Color.White
        Me.txtTitle.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.txtTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTitle.Location = New System.Drawing.Point(60, 0)
        Me.txtTitle.MaxLength = 500
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(733, 21)
        Me.txtTitle.TabIndex = 1
        '
        'lblTitle
        '
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance7
        Me.lblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTitle.Location = New System.Drawing.Point(8, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(52, 24)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Title:"
        '
        'pnlDetailsHeading
        '
        Me.pnlDetailsHeading.BackColor = System.Drawing.Color.White
        Me.pnlDetailsHeading.Controls.Add(Me.lblDetailsTitle)
        Me.pnlDetailsHeading.Controls.Add(Me.lblDetailsSubject)
        Me.pnlDetailsHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDetailsHeading.Location = New System.Drawing.Point(0, 0)
        Me.pnlDetailsHeading.Name = "pnlDetailsHeading"
        Me.pnlDetailsHeading.Padding = New System.Windows.Forms.Padding(4, 4, 4, 16)
        Me.pnlDetailsHeading.Size = New System.Drawing.Size(801, 64)
        Me.pnlDetailsHeading.TabIndex = 0
        '
        'lblDetailsTitle
        '
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.SizeInPoints = 18.0!
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Appearance8.TextVAlignAsString = "Bottom"
        Me.lblDetailsTitle.Appearance = Appearance8
        Me.lblDetailsTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetailsTitle.InnerBorderPadding = New System.Drawing.Size(4, 0)
        Me.lblDetailsTitle.Location = New System.Drawing.Point(4, 4)
        Me.lblDetailsTitle.Name = "lblDetailsTitle"
        Me.lblDetailsTitle.Size = New System.Drawing.Size(793, 28)
        Me.lblDetailsTitle.TabIndex = 0
        Me.lblDetailsTitle.Text = "Agenda Item"
        Me.lblDetailsTitle.UseMnemonic = False
        Me.lblDetailsTitle.WrapText = False
        '
        'lblDetailsSubject
        '
        Appearance9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.Word
        Me.lblDetailsSubject.Appearance = Appearance9
        Me.lblDetailsSubject.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDetailsSubject.InnerBorderPadding = New System.Drawing.Size(8, 0)
        Me.lblDetailsSubject.Location = New System.Drawing.Point(4, 32)
        Me.lblDetailsSubject.Name = "lblDetailsSubject"
        Me.lblDetailsSubject.Size = New System.Drawing.Size(793, 16)
        Me.lblDetailsSubject.TabIndex = 1
        Me.lblDetailsSubject.Text = "Edit the text and comments for the currently selected item."
        Me.lblDetailsSubject.UseMnemonic = False
        Me.lblDetailsSubject.WrapText = False
        '
        'pgeTime
        '
        Me.pgeTime.Controls.Add(Me.gridTime)
        Me.pgeTime.Controls.Add(Me.pnlTimeHeader)
        Me.pgeTime.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeTime.Name = "pgeTime"
        Me.pgeTime.Size = New System.Drawing.Size(801, 408)
        '
        'gridTime
        '
        Me.gridTime.DataSource = Me.dsMain.AgendaItem
        Appearance10.BackColor = System.Drawing.Color.White
        Me.gridTime.DisplayLayout.Appearance = Appearance10
        Me.gridTime.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.AutoPreviewField = "Preview"
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 20
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.Header.VisiblePosition = 8
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 17
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.Header.VisiblePosition = 9
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.Width = 21
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn4.Header.VisiblePosition = 11
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 16
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn5.Header.VisiblePosition = 3
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 39
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.VisiblePosition = 4
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 45
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.Header.VisiblePosition = 5
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.VisiblePosition = 6
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 66
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance11.BackColor = System.Drawing.Color.Beige
        Appearance11.TextHAlignAsString = "Center"
        UltraGridColumn9.CellAppearance = Appearance11
        UltraGridColumn9.Format = "hh:mm tt"
        UltraGridColumn9.Header.VisiblePosition = CWeightAgendaResolution
        UltraGridColumn9.MaxWidth = 85
        UltraGridColumn9.MinWidth = 85
        UltraGridColumn9.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.TimeWithSpin
        UltraGridColumn9.Width = 85
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn10.Header.VisiblePosition = 13
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 68
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn11.Header.VisiblePosition = 19
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 13
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn12.Header.VisiblePosition = 21
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 41
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.VisiblePosition = 14
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.VisiblePosition = 16
        UltraGridColumn15.Hidden = True
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.Header.VisiblePosition = 17
        UltraGridColumn16.Hidden = True
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.Header.VisiblePosition = 20
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.Header.VisiblePosition = 22
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn19.Header.VisiblePosition = 23
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.Width = 37
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn20.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn20.Header.Caption = "File ID"
        UltraGridColumn20.Header.VisiblePosition = 7
        UltraGridColumn20.Hidden = True
        UltraGridColumn20.MaxWidth = 70
        UltraGridColumn20.MinWidth = 70
        UltraGridColumn20.Width = 70
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn21.Header.VisiblePosition = 24
        UltraGridColumn21.Hidden = True
        UltraGridColumn21.Width = 33
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn22.Header.VisiblePosition = 26
        UltraGridColumn22.Hidden = True
        UltraGridColumn22.Width = 36
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn23.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn23.Header.VisiblePosition = 27
        UltraGridColumn23.Hidden = True
        UltraGridColumn23.Width = 34
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn24.Header.VisiblePosition = 28
        UltraGridColumn24.Hidden = True
        UltraGridColumn24.Width = 28
        UltraGridColumn25.Header.VisiblePosition = 25
        UltraGridColumn25.Hidden = True
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn26.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn26.Header.VisiblePosition = 10
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 14
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn27.Header.VisiblePosition = 30
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.Width = 29
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn28.Header.VisiblePosition = 29
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.Width = 14
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn29.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn29.Format = "M/d/yy"
        UltraGridColumn29.Header.VisiblePosition = 32
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.Width = 17
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn30.Header.VisiblePosition = 33
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.Width = 8
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn31.Header.VisiblePosition = 31
        UltraGridColumn31.Hidden = True
        UltraGridColumn32.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn32.Header.VisiblePosition = 36
        UltraGridColumn33.Header.VisiblePosition = 34
        UltraGridColumn33.Hidden = True
        UltraGridColumn34.Header.VisiblePosition = 35
        UltraGridColumn34.Hidden = True
        UltraGridColumn35.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn35.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn35.Header.Caption = "Item Title"
        UltraGridColumn35.Header.VisiblePosition = 2
        UltraGridColumn35.Width = 563
        UltraGridColumn36.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance12.BackColor = System.Drawing.Color.Beige
        UltraGridColumn36.CellAppearance = Appearance12
        UltraGridColumn36.DataType = GetType(Integer)
        UltraGridColumn36.Header.Caption = "Duration"
        UltraGridColumn36.Header.VisiblePosition = 18
        UltraGridColumn36.LockedWidth = True
        UltraGridColumn36.MaxWidth = 85
        UltraGridColumn36.MinValue = 0
        UltraGridColumn36.MinWidth = 85
        UltraGridColumn36.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Null
        UltraGridColumn36.Width = 85
        UltraGridColumn37.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn37.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn37.Header.Caption = "Outline #"
        UltraGridColumn37.Header.VisiblePosition = 1
        UltraGridColumn37.MaxWidth = 60
        UltraGridColumn37.MinWidth = 40
        UltraGridColumn37.Width = 49
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37})
        UltraGridBand1.Header.Caption = ""
        Appearance13.TextHAlignAsString = "Center"
        SummarySettings1.Appearance = Appearance13
        SummarySettings1.DisplayFormat = "{0} min."
        SummarySettings1.GroupBySummaryValueAppearance = Appearance14
        SummarySettings1.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.GroupByRowsFooter
        UltraGridBand1.Summaries.AddRange(New Infragistics.Win.UltraWinGrid.SummarySettings() {SummarySettings1})
        UltraGridBand1.SummaryFooterCaption = ""
        Me.gridTime.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridTime.DisplayLayout.MaxBandDepth = 1
        Me.gridTime.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridTime.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance15.BackColor = System.Drawing.Color.Beige
        Me.gridTime.DisplayLayout.Override.ActiveRowAppearance = Appearance15
        Me.gridTime.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridTime.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridTime.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridTime.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridTime.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridTime.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Appearance16.BackColor = System.Drawing.Color.White
        Me.gridTime.DisplayLayout.Override.RowAppearance = Appearance16
        Me.gridTime.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTime.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.gridTime.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTime.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTime.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTime.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTime.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.GroupByRowsFooter
        Me.gridTime.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTime.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridTime.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTime.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList1.Key = "Meeting"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList2.Key = "Department"
        ValueList2.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList3.Key = "ResolutionCategory"
        ValueList3.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList4.Key = "ResolutionStatus"
        ValueList4.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList5.Key = "LegiFileType"
        ValueList5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridTime.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1, ValueList2, ValueList3, ValueList4, ValueList5})
        Me.gridTime.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTime.Location = New System.Drawing.Point(0, 56)
        Me.gridTime.Name = "gridTime"
        Me.gridTime.Size = New System.Drawing.Size(801, 352)
        Me.gridTime.TabIndex = 4
        '
        'pnlTimeHeader
        '
        Me.pnlTimeHeader.BackColor = System.Drawing.Color.White
        Me.pnlTimeHeader.Controls.Add(Me.UltraLabel1)
        Me.pnlTimeHeader.Controls.Add(Me.lblComment)
        Me.pnlTimeHeader.Controls.Add(Me.pbTile)
        Me.pnlTimeHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTimeHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlTimeHeader.Name = "pnlTimeHeader"
        Me.pnlTimeHeader.Size = New System.Drawing.Size(801, 56)
        Me.pnlTimeHeader.TabIndex = 3
        '
        'UltraLabel1
        '
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(237, Byte), Integer))
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.FontData.Name = "Verdana"
        Appearance17.FontData.SizeInPoints = 14.0!
        Appearance17.ForeColor = System.Drawing.Color.SteelBlue
        Appearance17.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance17
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel1.Location = New System.Drawing.Point(68, 0)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(733, 32)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Text = "Time Dimensions"
        Me.UltraLabel1.UseMnemonic = False
        Me.UltraLabel1.WrapText = False
        '
        'lblComment
        '
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(237, Byte), Integer))
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblComment.Appearance = Appearance18
        Me.lblComment.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblComment.Location = New System.Drawing.Point(68, 32)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Size = New System.Drawing.Size(733, 24)
        Me.lblComment.TabIndex = 2
        Me.lblComment.Text = "Plan the meeting Timeline by scheduling your Agenda Items"
        Me.lblComment.UseMnemonic = False
        Me.lblComment.WrapText = False
        '
        'pbTile
        '
        Me.pbTile.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbTile.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbTile.Image = CType(resources.GetObject("pbTile.Image"), System.Drawing.Image)
        Me.pbTile.Location = New System.Drawing.Point(0, 0)
        Me.pbTile.Name = "pbTile"
        Me.pbTile.Size = New System.Drawing.Size(68, 56)
        Me.pbTile.TabIndex = 0
        '
        'pgeAgendaUpdateRequests
        '
        Me.pgeAgendaUpdateRequests.Controls.Add(Me.gridUpdateRequests)
        Me.pgeAgendaUpdateRequests.Controls.Add(Me.Panel2)
        Me.pgeAgendaUpdateRequests.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeAgendaUpdateRequests.Name = "pgeAgendaUpdateRequests"
        Me.pgeAgendaUpdateRequests.Size = New System.Drawing.Size(801, 408)
        '
        'gridUpdateRequests
        '
        Me.tbForm.SetContextMenuUltra(Me.gridUpdateRequests, "AgendaUpdateRequests")
        Me.gridUpdateRequests.DataSource = Me.dsMain.AgendaUpdateRequest
        Appearance19.BackColor = System.Drawing.Color.White
        Me.gridUpdateRequests.DisplayLayout.Appearance = Appearance19
        Me.gridUpdateRequests.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.AutoPreviewEnabled = True
        UltraGridBand2.AutoPreviewField = "CreatorComment"
        UltraGridBand2.AutoPreviewIndentation = 16
        UltraGridColumn38.Header.VisiblePosition = 5
        UltraGridColumn38.Hidden = True
        UltraGridColumn39.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn39.Header.VisiblePosition = 10
        UltraGridColumn39.Hidden = True
        UltraGridColumn39.Width = 17
        UltraGridColumn40.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn40.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn40.Header.VisiblePosition = 6
        UltraGridColumn40.Hidden = True
        UltraGridColumn40.Width = 20
        UltraGridColumn41.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn41.Header.Caption = "Comment"
        UltraGridColumn41.Header.VisiblePosition = 2
        UltraGridColumn41.Hidden = True
        UltraGridColumn41.Width = 330
        UltraGridColumn42.Header.VisiblePosition = 7
        UltraGridColumn42.Hidden = True
        UltraGridColumn43.Header.VisiblePosition = 8
        UltraGridColumn43.Hidden = True
        UltraGridColumn43.Width = 81
        UltraGridColumn44.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn44.Header.VisiblePosition = 4
        UltraGridColumn44.MaxWidth = 80
        UltraGridColumn44.MinWidth = 80
        UltraGridColumn44.Width = 80
        UltraGridColumn45.Header.VisiblePosition = 9
        UltraGridColumn45.Hidden = True
        UltraGridColumn46.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn46.Header.Caption = "Date"
        UltraGridColumn46.Header.VisiblePosition = 3
        UltraGridColumn46.MaxWidth = 80
        UltraGridColumn46.MinWidth = 80
        UltraGridColumn46.Width = 80
        UltraGridColumn47.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn47.Header.Caption = "Created By"
        UltraGridColumn47.Header.VisiblePosition = 1
        UltraGridColumn47.Width = 143
        UltraGridColumn48.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn48.Header.VisiblePosition = 0
        UltraGridColumn48.Width = 479
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48})
        UltraGridBand2.Header.Caption = ""
        UltraGridBand2.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Appearance20.ForeColor = System.Drawing.Color.DarkSlateGray
        UltraGridBand2.Override.RowPreviewAppearance = Appearance20
        UltraGridBand2.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        UltraGridBand2.SummaryFooterCaption = ""
        Me.gridUpdateRequests.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.gridUpdateRequests.DisplayLayout.MaxBandDepth = 1
        Me.gridUpdateRequests.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridUpdateRequests.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance21.BackColor = System.Drawing.Color.Beige
        Appearance21.ForeColor = System.Drawing.Color.Black
        Me.gridUpdateRequests.DisplayLayout.Override.ActiveRowAppearance = Appearance21
        Me.gridUpdateRequests.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridUpdateRequests.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridUpdateRequests.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridUpdateRequests.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridUpdateRequests.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridUpdateRequests.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Appearance22.ForeColor = System.Drawing.Color.Black
        Me.gridUpdateRequests.DisplayLayout.Override.HotTrackRowAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.Color.White
        Me.gridUpdateRequests.DisplayLayout.Override.RowAppearance = Appearance23
        Appearance24.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.gridUpdateRequests.DisplayLayout.Override.RowPreviewAppearance = Appearance24
        Me.gridUpdateRequests.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUpdateRequests.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.gridUpdateRequests.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUpdateRequests.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUpdateRequests.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUpdateRequests.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUpdateRequests.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.GroupByRowsFooter
        Me.gridUpdateRequests.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUpdateRequests.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridUpdateRequests.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridUpdateRequests.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList6.Key = "Meeting"
        ValueList6.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList7.Key = "Department"
        ValueList7.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList8.Key = "ResolutionCategory"
        ValueList8.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList9.Key = "ResolutionStatus"
        ValueList9.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList10.Key = "LegiFileType"
        ValueList10.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridUpdateRequests.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList6, ValueList7, ValueList8, ValueList9, ValueList10})
        Me.gridUpdateRequests.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridUpdateRequests.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridUpdateRequests.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridUpdateRequests.Location = New System.Drawing.Point(0, 69)
        Me.gridUpdateRequests.Name = "gridUpdateRequests"
        Me.gridUpdateRequests.Size = New System.Drawing.Size(801, 339)
        Me.gridUpdateRequests.TabIndex = 8
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.UltraLabel2)
        Me.Panel2.Controls.Add(Me.UltraLabel3)
        Me.Panel2.Controls.Add(Me.UltraPictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(801, 69)
        Me.Panel2.TabIndex = 9
        '
        'UltraLabel2
        '
        Appearance25.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(237, Byte), Integer))
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.FontData.Name = "Verdana"
        Appearance25.FontData.SizeInPoints = 14.0!
        Appearance25.ForeColor = System.Drawing.Color.SteelBlue
        Appearance25.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance25
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraLabel2.Location = New System.Drawing.Point(68, 0)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(733, 45)
        Me.UltraLabel2.TabIndex = 6
        Me.UltraLabel2.Text = "Agenda Update Requests"
        Me.UltraLabel2.UseMnemonic = False
        Me.UltraLabel2.WrapText = False
        '
        'UltraLabel3
        '
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(237, Byte), Integer))
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance26.ForeColor = System.Drawing.Color.SteelBlue
        Me.UltraLabel3.Appearance = Appearance26
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraLabel3.Location = New System.Drawing.Point(68, 45)
    End Sub

End Class
