Imports MinuteTraq.GarnoDor.Controls
Imports M2Common.MiscUI
Imports M2Common.MiscUI.EMeeting
Imports MinuteTraq.MiscUI.EMeeting
Imports Infragistics.Win.UltraWinGrid
Imports MinuteTraq.Minutes
Imports M2Common.MiscUI.ResourceView
Imports MinuteTraq.MiscUI
Imports MinuteTraq.MiscUI.Template
Imports Infragistics.Win.FormattedLinkLabel
Imports M2Common.MiscUI.LegiFile
Imports MinuteTraq.MiscUI.Minutes
Imports TallerioBroadcastCS.Meeting.Media.Broadcast
Imports M2Common.ItemImporter
Imports M2Common.Objects

Partial Class frmMinutes

    Inherits MinuteTraq.GarnoDor.Controls.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMinutes))
        Dim ValueList6 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(631480987)
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueList4 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(987589664)
        Dim Appearance152 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("MinutesItem", -1)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemID")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesID")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentItemID")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemNum")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sort", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotNumber")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContinuousNumbering")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OutlineFormatID")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Start")
        Dim Appearance153 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Duration")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNum")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumAppendix")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumPublic")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumPublicAppendix")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumBoard")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumBoardAppendix")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumStaff")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumStaffAppendix")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemTypeID")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PublicHearingID")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AcceptMinutesID")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommunicationID")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SpeakerSignupID")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VoteResultID")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NextMeetingID")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIExpanded")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MediaPosition")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FlagStatusID")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagID")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_MinutesItem_ResolutionApproval")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemMinutesItem")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemMinutesItemVote")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_MinutesItem_SnapshotUsage")
        Dim SummarySettings8 As Infragistics.Win.UltraWinGrid.SummarySettings = New Infragistics.Win.UltraWinGrid.SummarySettings("", Infragistics.Win.UltraWinGrid.SummaryType.Sum, Nothing, "DurationMin", -40, False, "MinutesItem", 0, Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn, "DurationMin", -40, False)
        Dim Appearance154 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance155 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance156 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance157 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7192360)
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7204469)
        Dim ValueList3 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7205704)
        Dim ValueList5 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(137002297)
        Dim ValueList7 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(104065047)
        Dim Appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("MinutesItem", -1)
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemID")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesID")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentItemID")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemNum")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sort")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotNumber")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ContinuousNumbering")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OutlineFormatID")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Start")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Duration")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNum")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumAppendix")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumPublic")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumPublicAppendix")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumBoard")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumBoardAppendix")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumStaff")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PageNumStaffAppendix")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemTypeID")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PublicHearingID")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AcceptMinutesID")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CommunicationID")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SpeakerSignupID")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VoteResultID")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NextMeetingID")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GUIExpanded")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MediaPosition")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FlagStatusID")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TagID")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_MinutesItem_ResolutionApproval")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemMinutesItem")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemMinutesItemVote")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_MinutesItem_SnapshotUsage")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemTitle", 0)
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UpdatedBy", 1)
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Updated", 2)
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Log", 3)
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemType", 4)
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList8 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7192360)
        Dim ValueList9 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7204469)
        Dim ValueList10 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7205704)
        Dim ValueList11 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(137002297)
        Dim ValueList12 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(104065047)
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab(True)
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.gridSpeakers.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.gridSpeakers.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridSpeakers.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridSpeakers.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Me.gridSpeakers.DisplayLayout.Override.SupportDataErrorInfo = Infragistics.Win.UltraWinGrid.SupportDataErrorInfo.RowsAndCells
        Me.gridSpeakers.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Me.gridSpeakers.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridSpeakers.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        ValueList6.Key = "SpeakerPosition"
        ValueList6.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueListItem13.DataValue = ""
        ValueListItem13.DisplayText = "-"
        ValueListItem14.DataValue = False
        ValueListItem14.DisplayText = "Against"
        ValueListItem15.DataValue = True
        ValueListItem15.DisplayText = "For"
        ValueList6.ValueListItems.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem13, ValueListItem14, ValueListItem15})
        ValueList4.Key = "TreeItems"
        ValueList4.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridSpeakers.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList6, ValueList4})
        Me.gridSpeakers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSpeakers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridSpeakers.Location = New System.Drawing.Point(0, 0)
        Me.gridSpeakers.Name = "gridSpeakers"
        Me.gridSpeakers.Size = New System.Drawing.Size(872, 620)
        Me.gridSpeakers.TabIndex = 114
        Me.pgeCancelMeeting.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeCancelMeeting.Name = "pgeCancelMeeting"
        Me.pgeCancelMeeting.Size = New System.Drawing.Size(872, 620)
        '
        'pgeTime
        '
        Me.pgeTime.Controls.Add(Me.gridTime)
        Me.pgeTime.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeTime.Name = "pgeTime"
        Me.pgeTime.Size = New System.Drawing.Size(872, 620)
        Me.tbForm.SetContextMenuUltra(Me.gridTime, "TimeDimensions")
        '
        'gridTime
        '
        Appearance152.BackColor = System.Drawing.Color.White
        Me.gridTime.DisplayLayout.Appearance = Appearance152
        Me.gridTime.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.AutoPreviewField = "Preview"
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn11.Header.VisiblePosition = 0
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 52
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn12.Header.VisiblePosition = 1
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 39
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn13.Header.VisiblePosition = 10
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 21
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn14.Header.VisiblePosition = 17
        UltraGridColumn14.Hidden = True
        UltraGridColumn14.Width = 16
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn15.Header.VisiblePosition = 6
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.Width = 39
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn16.Header.VisiblePosition = 2
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 51
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn17.Header.VisiblePosition = 3
        UltraGridColumn17.Hidden = True
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn18.Header.VisiblePosition = 4
        UltraGridColumn18.Hidden = True
        UltraGridColumn18.Width = 71
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Appearance153.BackColor = System.Drawing.Color.Beige
        Appearance153.TextHAlignAsString = "Center"
        UltraGridColumn19.CellAppearance = Appearance153
        UltraGridColumn19.Format = "hh:mm:ss tt"
        UltraGridColumn19.Header.VisiblePosition = 5
        UltraGridColumn19.MaskInput = "{longtime}"
        UltraGridColumn19.MaxWidth = 95
        UltraGridColumn19.MinWidth = 95
        UltraGridColumn19.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Time
        UltraGridColumn19.Width = 95
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn20.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn20.Header.VisiblePosition = 7
        UltraGridColumn20.Hidden = True
        UltraGridColumn20.Width = 54
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn21.Header.VisiblePosition = 19
        UltraGridColumn21.Hidden = True
        UltraGridColumn21.Width = 13
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn22.Header.VisiblePosition = 13
        UltraGridColumn22.Hidden = True
        UltraGridColumn22.Width = 85
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn23.Header.VisiblePosition = 8
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn24.Header.VisiblePosition = 11
        UltraGridColumn24.Hidden = True
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn25.Header.VisiblePosition = 12
        UltraGridColumn25.Hidden = True
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn26.Header.VisiblePosition = 14
        UltraGridColumn26.Hidden = True
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn27.Header.VisiblePosition = 15
        UltraGridColumn27.Hidden = True
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn28.Header.VisiblePosition = 18
        UltraGridColumn28.Hidden = True
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn29.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn29.Header.VisiblePosition = 23
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.Width = 37
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn30.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn30.Header.Caption = "File ID"
        UltraGridColumn30.Header.VisiblePosition = 9
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.MaxWidth = 70
        UltraGridColumn30.MinWidth = 70
        UltraGridColumn30.Width = 70
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn31.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn31.Header.VisiblePosition = 24
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.Width = 33
        UltraGridColumn32.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn32.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn32.Header.VisiblePosition = 26
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.Width = 34
        UltraGridColumn33.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn33.Header.VisiblePosition = 25
        UltraGridColumn33.Hidden = True
        UltraGridColumn33.Width = 36
        UltraGridColumn34.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn34.Header.VisiblePosition = 27
        UltraGridColumn34.Hidden = True
        UltraGridColumn34.Width = 28
        UltraGridColumn35.Header.VisiblePosition = 20
        UltraGridColumn35.Hidden = True
        UltraGridColumn36.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn36.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn36.Header.VisiblePosition = 21
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.Width = 48
        UltraGridColumn37.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn37.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn37.Header.VisiblePosition = 22
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.Width = 53
        UltraGridColumn38.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn38.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn38.Header.VisiblePosition = 16
        UltraGridColumn38.Hidden = True
        UltraGridColumn38.Width = 14
        UltraGridColumn39.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn39.Header.VisiblePosition = 32
        UltraGridColumn39.Hidden = True
        UltraGridColumn39.Width = 29
        UltraGridColumn40.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn40.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn40.Header.VisiblePosition = 28
        UltraGridColumn40.Hidden = True
        UltraGridColumn40.Width = 14
        UltraGridColumn41.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn41.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn41.Format = "M/d/yy"
        UltraGridColumn41.Header.VisiblePosition = 33
        UltraGridColumn41.Hidden = True
        UltraGridColumn41.Width = 17
        UltraGridColumn42.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn42.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn42.Header.VisiblePosition = 34
        UltraGridColumn42.Hidden = True
        UltraGridColumn42.Width = 8
        UltraGridColumn43.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn43.Header.Caption = "Media Position"
        UltraGridColumn43.Header.VisiblePosition = 30
        UltraGridColumn43.Hidden = True
        UltraGridColumn43.MaxWidth = 75
        UltraGridColumn43.MinValue = 0
        UltraGridColumn43.MinWidth = 75
        UltraGridColumn43.Nullable = Infragistics.Win.UltraWinGrid.Nullable.Null
        UltraGridColumn43.Width = 75
        UltraGridColumn44.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn44.Header.VisiblePosition = 29
        UltraGridColumn44.Hidden = True
        UltraGridColumn44.Width = 62
        UltraGridColumn45.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn45.Header.VisiblePosition = 31
        UltraGridColumn45.Hidden = True
        UltraGridColumn46.Header.VisiblePosition = 35
        UltraGridColumn46.Hidden = True
        UltraGridColumn47.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn47.Header.VisiblePosition = 38
        UltraGridColumn47.Width = 350
        UltraGridColumn48.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn48.Header.VisiblePosition = 37
        UltraGridColumn48.Width = 408
        UltraGridColumn49.Header.VisiblePosition = 36
        UltraGridColumn49.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49})
        UltraGridBand1.Header.Caption = ""
        Appearance154.TextHAlignAsString = "Center"
        SummarySettings8.Appearance = Appearance154
        SummarySettings8.DisplayFormat = "{0} min."
        SummarySettings8.GroupBySummaryValueAppearance = Appearance155
        SummarySettings8.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.GroupByRowsFooter
        UltraGridBand1.Summaries.AddRange(New Infragistics.Win.UltraWinGrid.SummarySettings() {SummarySettings8})
        UltraGridBand1.SummaryFooterCaption = ""
        Me.gridTime.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridTime.DisplayLayout.MaxBandDepth = 1
        Me.gridTime.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridTime.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance156.BackColor = System.Drawing.Color.Beige
        Me.gridTime.DisplayLayout.Override.ActiveRowAppearance = Appearance156
        Me.gridTime.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridTime.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridTime.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridTime.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridTime.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridTime.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Appearance157.BackColor = System.Drawing.Color.White
        Me.gridTime.DisplayLayout.Override.RowAppearance = Appearance157
        Me.gridTime.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTime.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.gridTime.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTime.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTime.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTime.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTime.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.GroupByRowsFooter
        Me.gridTime.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTime.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridTime.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridTime.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList1.Key = "Meeting"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList2.Key = "Department"
        ValueList2.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList3.Key = "ResolutionCategory"
        ValueList3.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList5.Key = "ResolutionStatus"
        ValueList5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList7.Key = "LegiFileType"
        ValueList7.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridTime.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1, ValueList2, ValueList3, ValueList5, ValueList7})
        Me.gridTime.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTime.Location = New System.Drawing.Point(0, 0)
        Me.gridTime.Name = "gridTime"
        Me.gridTime.Size = New System.Drawing.Size(872, 620)
        Me.gridTime.TabIndex = 28
        '
        'pgeChanges
        '
        Me.pgeChanges.Controls.Add(Me.gridChanges)
        Me.pgeChanges.Controls.Add(Me.Panel4)
        Me.pgeChanges.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeChanges.Name = "pgeChanges"
        Me.pgeChanges.Size = New System.Drawing.Size(872, 620)
        Me.tbForm.SetContextMenuUltra(Me.gridChanges, "ChangeIndicator")
        '
        'gridChanges
        '
        Me.gridChanges.DataSource = Me.dsMain.MinutesItem
        Appearance158.BackColor = System.Drawing.Color.White
        Me.gridChanges.DisplayLayout.Appearance = Appearance158
        Me.gridChanges.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.AutoPreviewEnabled = True
        UltraGridBand2.AutoPreviewField = "CreatorComment"
        UltraGridBand2.AutoPreviewIndentation = 16
        UltraGridColumn50.Header.VisiblePosition = 0
        UltraGridColumn50.Hidden = True
        UltraGridColumn51.Header.VisiblePosition = 2
        UltraGridColumn51.Hidden = True
        UltraGridColumn52.Header.VisiblePosition = 1
        UltraGridColumn52.Hidden = True
        UltraGridColumn53.Header.VisiblePosition = 3
        UltraGridColumn53.Hidden = True
        UltraGridColumn54.Header.VisiblePosition = 4
        UltraGridColumn54.Hidden = True
        UltraGridColumn55.Header.VisiblePosition = 5
        UltraGridColumn55.Hidden = True
        UltraGridColumn56.Header.VisiblePosition = 6
        UltraGridColumn56.Hidden = True
        UltraGridColumn57.Header.VisiblePosition = 7
        UltraGridColumn57.Hidden = True
        UltraGridColumn58.Header.VisiblePosition = 8
        UltraGridColumn58.Hidden = True
        UltraGridColumn59.Header.VisiblePosition = 9
        UltraGridColumn59.Hidden = True
        UltraGridColumn60.Header.VisiblePosition = 10
        UltraGridColumn60.Hidden = True
        UltraGridColumn61.Header.VisiblePosition = 11
        UltraGridColumn61.Hidden = True
        UltraGridColumn62.Header.VisiblePosition = 12
        UltraGridColumn62.Hidden = True
        UltraGridColumn63.Header.VisiblePosition = 13
        UltraGridColumn63.Hidden = True
        UltraGridColumn64.Header.VisiblePosition = 14
        UltraGridColumn64.Hidden = True
        UltraGridColumn65.Header.VisiblePosition = 15
        UltraGridColumn65.Hidden = True
        UltraGridColumn66.Header.VisiblePosition = 16
        UltraGridColumn66.Hidden = True
        UltraGridColumn67.Header.VisiblePosition = 17
        UltraGridColumn67.Hidden = True
        UltraGridColumn68.Header.VisiblePosition = 18
        UltraGridColumn68.Hidden = True
        UltraGridColumn69.Header.VisiblePosition = 19
        UltraGridColumn69.Hidden = True
        UltraGridColumn70.Header.VisiblePosition = 20
        UltraGridColumn70.Hidden = True
        UltraGridColumn71.Header.VisiblePosition = 22
        UltraGridColumn71.Hidden = True
        UltraGridColumn72.Header.VisiblePosition = 21
        UltraGridColumn72.Hidden = True
        UltraGridColumn73.Header.VisiblePosition = 23
        UltraGridColumn73.Hidden = True
        UltraGridColumn74.Header.VisiblePosition = 24
        UltraGridColumn74.Hidden = True
        UltraGridColumn75.Header.VisiblePosition = 25
        UltraGridColumn75.Hidden = True
        UltraGridColumn76.Header.VisiblePosition = 27
        UltraGridColumn76.Hidden = True
        UltraGridColumn77.Header.VisiblePosition = 26
        UltraGridColumn77.Hidden = True
        UltraGridColumn78.Header.VisiblePosition = 28
        UltraGridColumn78.Hidden = True
        UltraGridColumn79.Header.VisiblePosition = 29
        UltraGridColumn79.Hidden = True
        UltraGridColumn80.Header.VisiblePosition = 30
        UltraGridColumn80.Hidden = True
        UltraGridColumn81.Header.VisiblePosition = 31
        UltraGridColumn81.Hidden = True
        UltraGridColumn82.Header.VisiblePosition = 33
        UltraGridColumn82.Hidden = True
        UltraGridColumn83.Header.VisiblePosition = 36
        UltraGridColumn83.Hidden = True
        UltraGridColumn84.Header.VisiblePosition = 32
        UltraGridColumn84.Hidden = True
        UltraGridColumn85.Header.VisiblePosition = 40
        UltraGridColumn85.Hidden = True
        UltraGridColumn86.Header.VisiblePosition = 41
        UltraGridColumn86.Hidden = True
        UltraGridColumn87.Header.VisiblePosition = 42
        UltraGridColumn87.Hidden = True
        UltraGridColumn88.Header.VisiblePosition = 43
        UltraGridColumn88.Hidden = True
        UltraGridColumn89.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn89.Header.Caption = "Title"
        UltraGridColumn89.Header.VisiblePosition = 35
        UltraGridColumn89.Width = 169
        UltraGridColumn90.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn90.Header.Caption = "Updated By"
        UltraGridColumn90.Header.VisiblePosition = 37
        UltraGridColumn90.Width = 198
        UltraGridColumn91.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn91.Header.VisiblePosition = 38
        UltraGridColumn91.MaxWidth = 120
        UltraGridColumn91.MinWidth = 120
        UltraGridColumn91.Width = 120
        UltraGridColumn92.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn92.Header.VisiblePosition = 39
        UltraGridColumn92.Width = 246
        UltraGridColumn93.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn93.Header.Caption = "Item Type"
        UltraGridColumn93.Header.VisiblePosition = 34
        UltraGridColumn93.MaxWidth = 120
        UltraGridColumn93.MinWidth = 120
        UltraGridColumn93.Width = 120
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93})
        UltraGridBand2.Header.Caption = ""
        UltraGridBand2.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
        Appearance159.ForeColor = System.Drawing.Color.DarkSlateGray
        UltraGridBand2.Override.RowPreviewAppearance = Appearance159
        UltraGridBand2.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        UltraGridBand2.SummaryFooterCaption = ""
        Me.gridChanges.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.gridChanges.DisplayLayout.MaxBandDepth = 1
        Me.gridChanges.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridChanges.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance160.BackColor = System.Drawing.Color.Beige
        Appearance160.ForeColor = System.Drawing.Color.Black
        Me.gridChanges.DisplayLayout.Override.ActiveRowAppearance = Appearance160
        Me.gridChanges.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridChanges.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridChanges.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridChanges.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridChanges.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridChanges.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Appearance161.ForeColor = System.Drawing.Color.Black
        Me.gridChanges.DisplayLayout.Override.HotTrackRowAppearance = Appearance161
        Appearance162.BackColor = System.Drawing.Color.White
        Me.gridChanges.DisplayLayout.Override.RowAppearance = Appearance162
        Appearance163.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.gridChanges.DisplayLayout.Override.RowPreviewAppearance = Appearance163
        Me.gridChanges.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridChanges.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Me.gridChanges.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridChanges.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridChanges.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridChanges.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridChanges.DisplayLayout.Override.SummaryDisplayArea = Infragistics.Win.UltraWinGrid.SummaryDisplayAreas.GroupByRowsFooter
        Me.gridChanges.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridChanges.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridChanges.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridChanges.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList8.Key = "Meeting"
        ValueList8.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList9.Key = "Department"
        ValueList9.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList10.Key = "ResolutionCategory"
        ValueList10.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList11.Key = "ResolutionStatus"
        ValueList11.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList12.Key = "LegiFileType"
        ValueList12.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridChanges.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList8, ValueList9, ValueList10, ValueList11, ValueList12})
        Me.gridChanges.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridChanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridChanges.Location = New System.Drawing.Point(0, 35)
        Me.gridChanges.Name = "gridChanges"
        Me.gridChanges.Size = New System.Drawing.Size(872, 585)
        Me.gridChanges.TabIndex = 28
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.dtMinutesChanges)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(872, 35)
        Me.Panel4.TabIndex = 29
        '
        'Label2
        '
        Appearance164.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance164.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance164
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Show Items Modified Since:"
        '
        'dtMinutesChanges
        '
        Me.dtMinutesChanges.Location = New System.Drawing.Point(160, 6)
        Me.dtMinutesChanges.Name = "dtMinutesChanges"
        Me.dtMinutesChanges.Size = New System.Drawing.Size(232, 21)
        Me.dtMinutesChanges.TabIndex = 0
        '
        'lblDetailError
        '
        Appearance165.ForeColor = System.Drawing.Color.Maroon
        Appearance165.TextVAlignAsString = "Middle"
        Me.lblDetailError.Appearance = Appearance165
        Me.lblDetailError.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDetailError.InnerBorderPadding = New System.Drawing.Size(5, 0)
        Me.lblDetailError.Location = New System.Drawing.Point(0, 597)
        Me.lblDetailError.Name = "lblDetailError"
        Me.lblDetailError.Size = New System.Drawing.Size(872, 23)
        Me.lblDetailError.TabIndex = 26
        Me.tipMain.SetToolTip(Me.lblDetailError, "Double-Click to Re-Validate this Item.")
        Me.lblDetailError.Visible = False
        '
        'pnlDetailsHeading
        '
        Me.pnlDetailsHeading.BackColor = System.Drawing.Color.White
        Me.pnlDetailsHeading.Controls.Add(Me.lblDetailsTitle)
        Me.pnlDetailsHeading.Controls.Add(Me.lblDetailsSubject)
        Me.pnlDetailsHeading.Controls.Add(Me.pnlDetailsTile)
        Me.pnlDetailsHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDetailsHeading.Location = New System.Drawing.Point(0, 0)
        Me.pnlDetailsHeading.Name = "pnlDetailsHeading"
        Me.pnlDetailsHeading.Padding = New System.Windows.Forms.Padding(4, 4, 4, 16)
        Me.pnlDetailsHeading.Size = New System.Drawing.Size(872, 72)
        Me.pnlDetailsHeading.TabIndex = 1
        '
        'lblDetailsTitle
        '
        Appearance166.FontData.BoldAsString = "True"
        Appearance166.FontData.SizeInPoints = 18.0!
        Appearance166.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Appearance166.TextVAlignAsString = "Bottom"
        Me.lblDetailsTitle.Appearance = Appearance166
        Me.lblDetailsTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetailsTitle.InnerBorderPadding = New System.Drawing.Size(4, 0)
        Me.lblDetailsTitle.Location = New System.Drawing.Point(56, 4)
        Me.lblDetailsTitle.Name = "lblDetailsTitle"
        Me.lblDetailsTitle.Size = New System.Drawing.Size(812, 36)
        Me.lblDetailsTitle.TabIndex = 0
        Me.lblDetailsTitle.Text = "Minutes Information"
        Me.lblDetailsTitle.UseMnemonic = False
        Me.lblDetailsTitle.WrapText = False
        '
        'lblDetailsSubject
        '
        Appearance167.ForeColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Appearance167.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.lblDetailsSubject.Appearance = Appearance167
        Me.lblDetailsSubject.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDetailsSubject.InnerBorderPadding = New System.Drawing.Size(8, 0)
        Me.lblDetailsSubject.Location = New System.Drawing.Point(56, 40)
        Me.lblDetailsSubject.Name = "lblDetailsSubject"
        Me.lblDetailsSubject.Size = New System.Drawing.Size(812, 16)
        Me.lblDetailsSubject.TabIndex = 1
        Me.lblDetailsSubject.Text = "General Information & Tasks for the Minutes"
        Me.lblDetailsSubject.UseMnemonic = False
        Me.lblDetailsSubject.WrapText = False
        '
        'pnlDetailsTile
        '
        Me.pnlDetailsTile.BackColor = System.Drawing.Color.Transparent
        Me.pnlDetailsTile.BackgroundImage = CType(resources.GetObject("pnlDetailsTile.BackgroundImage"), System.Drawing.Image)
        Me.pnlDetailsTile.Controls.Add(Me.pbDetailsTile)
        Me.pnlDetailsTile.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlDetailsTile.Location = New System.Drawing.Point(4, 4)
        Me.pnlDetailsTile.Name = "pnlDetailsTile"
        Me.pnlDetailsTile.Size = New System.Drawing.Size(52, 52)
        Me.pnlDetailsTile.TabIndex = 7
        '
        'pbDetailsTile
        '
        Me.pbDetailsTile.BackColor = System.Drawing.Color.Transparent
        Me.pbDetailsTile.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbDetailsTile.DefaultImage = CType(resources.GetObject("pbDetailsTile.DefaultImage"), System.Drawing.Image)
        Me.pbDetailsTile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbDetailsTile.Location = New System.Drawing.Point(0, 0)
        Me.pbDetailsTile.Name = "pbDetailsTile"
        Me.pbDetailsTile.Size = New System.Drawing.Size(52, 52)
        Me.pbDetailsTile.TabIndex = 0
        Me.pbDetailsTile.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'tabDetails
        '
        Me.tabDetails.BackColorInternal = System.Drawing.Color.White
        Me.tabDetails.Controls.Add(Me.pgeDetailsShared)
        Me.tabDetails.Controls.Add(Me.pgeResolutions)
        Me.tabDetails.Controls.Add(Me.pgePublicHearings)
        Me.tabDetails.Controls.Add(Me.pgeCommunications)
        Me.tabDetails.Controls.Add(Me.pgeMinutes)
        Me.tabDetails.Controls.Add(Me.pgeMinutesItem)
        Me.tabDetails.Controls.Add(Me.pgeGeneral)
        Me.tabDetails.Controls.Add(Me.pgeCancelMeeting)
        Me.tabDetails.Controls.Add(Me.pgeTime)
        Me.tabDetails.Controls.Add(Me.pgeSpeakers)
        Me.tabDetails.Controls.Add(Me.pgeChanges)
        Me.tabDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDetails.Location = New System.Drawing.Point(1, 1)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.SharedControls.AddRange(New System.Windows.Forms.Control() {Me.lblMeetingCancelledAlert, Me.lblDetailError, Me.pnlDetailsHeading})
        Me.tabDetails.SharedControlsPage = Me.pgeDetailsShared
        Me.tabDetails.Size = New System.Drawing.Size(872, 620)
        Me.tabDetails.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Excel
        Me.tabDetails.TabIndex = 4
        UltraTab1.ExcludedSharedControls.AddRange(New System.Windows.Forms.Control() {Me.lblMeetingCancelledAlert})
        UltraTab1.Key = "General"
        UltraTab1.TabPage = Me.pgeGeneral
        UltraTab1.Text = "Minutes Information"
        UltraTab2.Key = "MinutesItem"
        UltraTab2.TabPage = Me.pgeMinutesItem
        UltraTab2.Text = "Minutes Item"
        UltraTab3.Key = "Resolutions"
        UltraTab3.TabPage = Me.pgeResolutions
        UltraTab3.Text = "Legislative Files"
        UltraTab4.Key = "PublicHearings"
        UltraTab4.TabPage = Me.pgePublicHearings
        UltraTab4.Text = "Public Hearings"
        UltraTab5.Key = "Communications"
        UltraTab5.TabPage = Me.pgeCommunications
        UltraTab5.Text = "Communications"
        UltraTab6.Key = "Minutes"
        UltraTab6.TabPage = Me.pgeMinutes
        UltraTab6.Text = "Minutes"
        UltraTab9.Key = "Speakers"
        UltraTab9.TabPage = Me.pgeSpeakers
        UltraTab9.Text = "Speakers"
        UltraTab7.Key = "CancelMeeting"
        UltraTab7.TabPage = Me.pgeCancelMeeting
        UltraTab7.Text = "Cancel Meeting"
        UltraTab8.Key = "TimeMode"
        UltraTab8.TabPage = Me.pgeTime
        UltraTab8.Text = "Time Dimensions"
        UltraTab10.Key = "Changes"
        UltraTab10.TabPage = Me.pgeChanges
        UltraTab10.Text = "Changes"
        Me.tabDetails.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab9, UltraTab7, UltraTab8, UltraTab10})
        Me.tabDetails.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pgeDetailsShared
        '
        Me.pgeDetailsShared.Controls.Add(Me.lblMeetingCancelledAlert)
        Me.pgeDetailsShared.Controls.Add(Me.lblDetailError)
    End Sub
End Class
