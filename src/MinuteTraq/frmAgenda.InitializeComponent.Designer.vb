Partial Class frmAgenda
    Inherits GarnoDor.Controls.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Resolution", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LegiFileTypeID", -1, 104065047)
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortTitle")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingGroupID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingID")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID", -1, 7204469)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionCategoryID", -1, 7205704)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InitiatorUserID")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PreparerUserID")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserText1")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserText2")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup1", -1, 2036634034)
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup2", -1, 2036634034)
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup3", -1, 2036634034)
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup4", -1, 2036634034)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDate1")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDate2")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserUser1", -1, 2036689477)
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserUser2", -1, 2036689477)
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDept1", -1, 2036697152)
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDept2", -1, 2036697152)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormatDiscussion")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdatedDiscussion")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileDataDiscussion")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormatComments")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdatedComments")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileDataComments")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TrackChanges")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Submitted")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Adopted")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Abandoned")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileCompleted")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RevisionNum")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FinImpDescription")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FinImpAffectsBudget")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNum")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNumDate")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNumFormatted")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionStatusID")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Confidential")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Locked")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LockedUserID")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLocked")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLockedUserID")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLockedMeetingID")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SuperLocked")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VotePassBasisID")
        Dim UltraGridColumn105 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim UltraGridColumn106 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Updated")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn107 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UpdatedUserID")
        Dim UltraGridColumn108 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiSelect1")
        Dim UltraGridColumn109 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiSelect2")
        Dim UltraGridColumn110 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiSelect3")
        Dim UltraGridColumn111 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiSelect4")
        Dim UltraGridColumn112 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataColumn1")
        Dim UltraGridColumn113 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionApproval")
        Dim UltraGridColumn114 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionPublicHearing")
        Dim UltraGridColumn115 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionMinutesItem")
        Dim UltraGridColumn116 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionRecipient")
        Dim UltraGridColumn117 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionLegalNotice")
        Dim UltraGridColumn118 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionLetterItem")
        Dim UltraGridColumn119 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionBudgetLine")
        Dim UltraGridColumn120 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionAttachment")
        Dim UltraGridColumn121 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionSponsor")
        Dim UltraGridColumn122 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionTask")
        Dim UltraGridColumn123 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionFunction")
        Dim UltraGridColumn124 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionProject")
        Dim UltraGridColumn125 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResLink")
        Dim UltraGridColumn126 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResLog")
        Dim UltraGridColumn127 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionDocRevision")
        Dim UltraGridColumn128 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Resolution_UserDiscussion")
        Dim UltraGridColumn129 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Resolution_Snapshot")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Preview", 0)
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Functions", 1)
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sponsors", 2)
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Projects", 3)
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RoutingStatus", 4)
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Origin", 5)
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentDepartment", 6)
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReviewGroup", 7)
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Placement", 8)
        Dim UltraGridColumn3A As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNumFormattedOrID", 9, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3B As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Completed", 10)
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList9 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7192360)
        Dim ValueList3 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7204469)
        Dim ValueList8 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7205704)
        Dim ValueList10 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(137002297)
        Dim ValueList4 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(104065047)
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(2036634034)
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(2036689477)
        Dim ValueList11 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(2036697152)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.pgeResolutions = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridResolutions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.dsMain = New M2Common.DB()
        Me.pgePublicHearings = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridPublicHearings = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgeCommunications = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridCommunications = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgeMinutes = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridMinutes = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgePublicSpeakers = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridSpeakers = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgeAddItems = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.tabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.pgeEditor = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlComments = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.pnlCommentsBorder = New System.Windows.Forms.Panel()
        Me.fragComments = New MinuteTraq.GarnoDor.Controls.FragmentEditor()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblStart = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblDurationIncrement = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDuration = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblDuration = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pnlItemTitle = New System.Windows.Forms.Panel()
        Me.txtTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pnlDetailsHeading = New System.Windows.Forms.Panel()
        Me.lblDetailsTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDetailsSubject = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeTime = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridTime = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pnlTimeHeader = New System.Windows.Forms.Panel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblComment = New Infragistics.Win.Misc.UltraLabel()
        Me.pbTile = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.pgeAgendaUpdateRequests = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridUpdateRequests = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.pgeChanges = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridChanges = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Panel4 = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.dtAgendaChanges = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraPictureBox2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.treeMain = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.imlTree = New System.Windows.Forms.ImageList(Me.components)
        Me.lblHeading = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdNextMeeting = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPreviousMeeting = New Infragistics.Win.Misc.UltraButton()
        Me.frmAgenda_Fill_Panel = New System.Windows.Forms.Panel()
        Me.tabOuter = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.splitTree = New System.Windows.Forms.Splitter()
        Me.pnlTree = New System.Windows.Forms.Panel()
        Me.Panel6 = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblEstSize = New MinuteTraq.GarnoDor.Controls.Label()
        Me.btnPass = New Infragistics.Win.Misc.UltraButton()
        Me.btnWarning = New Infragistics.Win.Misc.UltraButton()
        Me.btnFail = New Infragistics.Win.Misc.UltraButton()
        Me.lblMeetingTime = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me._frmAgenda_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAgenda_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAgenda_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAgenda_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.expExcel = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.pgeResolutions.SuspendLayout()
        CType(Me.gridResolutions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgePublicHearings.SuspendLayout()
        CType(Me.gridPublicHearings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeCommunications.SuspendLayout()
        CType(Me.gridCommunications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeMinutes.SuspendLayout()
        CType(Me.gridMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgePublicSpeakers.SuspendLayout()
        CType(Me.gridSpeakers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeAddItems.SuspendLayout()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.pgeEditor.SuspendLayout()
        Me.pnlComments.SuspendLayout()
        Me.pnlCommentsBorder.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlItemTitle.SuspendLayout()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetailsHeading.SuspendLayout()
        Me.pgeTime.SuspendLayout()
        CType(Me.gridTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTimeHeader.SuspendLayout()
        Me.pgeAgendaUpdateRequests.SuspendLayout()
        CType(Me.gridUpdateRequests, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pgeChanges.SuspendLayout()
        CType(Me.gridChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.dtAgendaChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.treeMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAgenda_Fill_Panel.SuspendLayout()
        CType(Me.tabOuter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOuter.SuspendLayout()
        Me.pnlTree.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'pgeResolutions
        '
        Me.pgeResolutions.Controls.Add(Me.gridResolutions)
        Me.pgeResolutions.Location = New System.Drawing.Point(1, 23)
        Me.pgeResolutions.Name = "pgeResolutions"
        Me.pgeResolutions.Size = New System.Drawing.Size(797, 382)
        '
        'gridResolutions
        '
        Me.gridResolutions.AllowDrop = True
        Me.tbForm.SetContextMenuUltra(Me.gridResolutions, "Resolution")
        Me.gridResolutions.DataSource = Me.dsMain.Resolution
        Appearance16.BackColor = System.Drawing.Color.White
        Me.gridResolutions.DisplayLayout.Appearance = Appearance16
        Me.gridResolutions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand3.AutoPreviewField = "Preview"
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.Caption = "File ID"
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.MaxWidth = 70
        UltraGridColumn2.MinWidth = 70
        UltraGridColumn2.Width = 70
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn7.Header.Caption = "File Type"
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridColumn7.MaxWidth = 120
        UltraGridColumn7.MinWidth = 60
        UltraGridColumn7.Width = 61
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn8.Header.VisiblePosition = 6
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 14
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance25.TextTrimming = Infragistics.Win.TextTrimming.Word
        UltraGridColumn9.CellAppearance = Appearance25
        UltraGridColumn9.Header.Caption = "Short Title"
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.MinWidth = 70
        UltraGridColumn9.Width = 224
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn10.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn10.Header.VisiblePosition = 7
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 74
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn3.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn3.Header.Caption = "Meeting"
        UltraGridColumn3.Header.VisiblePosition = 10
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.MaxWidth = 60
        UltraGridColumn3.MinWidth = 60
        UltraGridColumn3.Width = 60
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance1.TextTrimming = Infragistics.Win.TextTrimming.Word
        UltraGridColumn4.CellAppearance = Appearance1
        UltraGridColumn4.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.False
        UltraGridColumn4.Header.Caption = "Department"
        UltraGridColumn4.Header.VisiblePosition = 9
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 94
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance2.TextTrimming = Infragistics.Win.TextTrimming.Word
        UltraGridColumn1.CellAppearance = Appearance2
        UltraGridColumn1.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.False
        UltraGridColumn1.Header.Caption = "Category"
        UltraGridColumn1.Header.VisiblePosition = 67
        UltraGridColumn1.MinWidth = 70
        UltraGridColumn1.Width = 374
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn11.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn11.Header.VisiblePosition = 11
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 17
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn13.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn13.Header.VisiblePosition = CWeightAgendaResolution
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 18
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn14.Header.VisiblePosition = 12
        UltraGridColumn14.Hidden = True
        UltraGridColumn14.MinWidth = 70
        UltraGridColumn14.Width = 77
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn15.Header.VisiblePosition = 13
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.MinWidth = 70
        UltraGridColumn15.Width = 70
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn17.Header.VisiblePosition = 14
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.MinWidth = 70
        UltraGridColumn17.Width = 70
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn18.Header.VisiblePosition = 16
        UltraGridColumn18.Hidden = True
        UltraGridColumn18.MinWidth = 70
        UltraGridColumn18.Width = 70
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn19.Header.VisiblePosition = 17
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.MinWidth = 70
        UltraGridColumn19.Width = 70
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn20.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn20.Header.VisiblePosition = 20
        UltraGridColumn20.Hidden = True
        UltraGridColumn20.MinWidth = 70
        UltraGridColumn20.Width = 70
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn21.Header.VisiblePosition = 24
        UltraGridColumn21.Hidden = True
        UltraGridColumn21.MinWidth = 70
        UltraGridColumn21.Width = 70
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn31.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn31.Header.VisiblePosition = 27
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.MinWidth = 70
        UltraGridColumn31.Width = 75
        UltraGridColumn32.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn32.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn32.Header.Caption = "User 1"
        UltraGridColumn32.Header.VisiblePosition = 18
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.MinWidth = 70
        UltraGridColumn33.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn33.Header.Caption = "User 2"
        UltraGridColumn33.Header.VisiblePosition = 21
        UltraGridColumn33.Hidden = True
        UltraGridColumn33.MinWidth = 70
        UltraGridColumn34.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn34.Header.Caption = "User Dept 1"
        UltraGridColumn34.Header.VisiblePosition = 22
        UltraGridColumn34.Hidden = True
        UltraGridColumn34.MinWidth = 70
        UltraGridColumn35.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn35.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn35.Header.Caption = "User Dept 2"
        UltraGridColumn35.Header.VisiblePosition = 25
        UltraGridColumn35.Hidden = True
        UltraGridColumn35.MinWidth = 70
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn12.Header.VisiblePosition = 19
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.MinWidth = 70
        UltraGridColumn12.Width = 70
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn22.Format = "M/d/yy"
        UltraGridColumn22.Header.VisiblePosition = 26
        UltraGridColumn22.Hidden = True
        UltraGridColumn22.MinWidth = 70
        UltraGridColumn22.Width = 70
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn26.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn26.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn26.Header.VisiblePosition = 30
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 8
        UltraGridColumn46.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn46.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn46.Header.VisiblePosition = 23
        UltraGridColumn46.Hidden = True
        UltraGridColumn46.Width = 62
        UltraGridColumn50.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn50.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn50.Header.VisiblePosition = 28
        UltraGridColumn50.Hidden = True
        UltraGridColumn50.Width = 83
        UltraGridColumn54.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn54.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn54.Header.VisiblePosition = 32
        UltraGridColumn54.Hidden = True
        UltraGridColumn54.Width = 99
        UltraGridColumn58.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn58.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn58.Header.VisiblePosition = 29
        UltraGridColumn58.Hidden = True
        UltraGridColumn58.Width = 60
        UltraGridColumn79.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn79.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn79.Header.VisiblePosition = 31
        UltraGridColumn79.Hidden = True
        UltraGridColumn79.Width = 64
        UltraGridColumn83.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn83.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn83.Header.VisiblePosition = 33
        UltraGridColumn83.Hidden = True
        UltraGridColumn83.Width = 55
        UltraGridColumn87.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn87.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn87.Header.VisiblePosition = 34
        UltraGridColumn87.Hidden = True
        UltraGridColumn87.MinWidth = 70
        UltraGridColumn87.Width = 70
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn24.Format = "M/d/yy"
        UltraGridColumn24.Header.VisiblePosition = 37
        UltraGridColumn24.Hidden = True
        UltraGridColumn24.MaxWidth = 55
        UltraGridColumn24.MinWidth = 55
        UltraGridColumn24.Width = 55
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn25.Format = "M/d/yy"
        UltraGridColumn25.Header.VisiblePosition = 38
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.MaxWidth = 55
        UltraGridColumn25.MinWidth = 55
        UltraGridColumn25.Width = 55
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn27.Header.VisiblePosition = 35
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.MinWidth = 70
        UltraGridColumn27.Width = 70
        UltraGridColumn47.Header.VisiblePosition = 36
        UltraGridColumn47.Hidden = True
        UltraGridColumn48.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn48.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn48.Header.VisiblePosition = 39
        UltraGridColumn48.Hidden = True
        UltraGridColumn48.MinWidth = 70
        UltraGridColumn48.Width = 70
        UltraGridColumn62.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn62.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn62.Header.VisiblePosition = 40
        UltraGridColumn62.Hidden = True
        UltraGridColumn62.MinWidth = 70
        UltraGridColumn62.Width = 70
        UltraGridColumn72.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn72.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn72.Header.VisiblePosition = 41
        UltraGridColumn72.Hidden = True
        UltraGridColumn72.MinWidth = 70
        UltraGridColumn72.Width = 70
        UltraGridColumn55.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn55.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn55.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn55.Header.VisiblePosition = 5
        UltraGridColumn55.Hidden = True
        UltraGridColumn55.Width = 13
        UltraGridColumn68.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn68.Header.VisiblePosition = 42
        UltraGridColumn68.Hidden = True
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance28.FontData.BoldAsString = "False"
        UltraGridColumn5.CellAppearance = Appearance28
        UltraGridColumn5.Header.Caption = "Doc # / ID"
        UltraGridColumn5.Header.ToolTipText = "Document # or ID"
        UltraGridColumn5.Header.VisiblePosition = 2
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.MaxWidth = 100
        UltraGridColumn5.MinWidth = 70
        UltraGridColumn5.Width = 70
        UltraGridColumn69.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn69.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn69.Header.Caption = "Status"
        UltraGridColumn69.Header.VisiblePosition = 4
        UltraGridColumn69.MaxWidth = 65
        UltraGridColumn69.MinWidth = 65
        UltraGridColumn69.Width = 65
        UltraGridColumn89.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn89.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn89.Header.VisiblePosition = 43
        UltraGridColumn89.Hidden = True
        UltraGridColumn89.MinWidth = 70
        UltraGridColumn70.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn70.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn70.Format = "M/d/yy hh:mm"
        UltraGridColumn70.Header.VisiblePosition = 44
        UltraGridColumn70.Hidden = True
        UltraGridColumn70.MinWidth = 70
        UltraGridColumn70.Width = 70
        UltraGridColumn71.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn71.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn71.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn71.Header.VisiblePosition = 45
        UltraGridColumn71.Hidden = True
        UltraGridColumn71.Width = 18
        UltraGridColumn90.Header.VisiblePosition = 46
        UltraGridColumn90.Hidden = True
        UltraGridColumn91.Header.VisiblePosition = 47
        UltraGridColumn91.Hidden = True
        UltraGridColumn92.Header.VisiblePosition = 49
        UltraGridColumn92.Hidden = True
        UltraGridColumn93.Header.VisiblePosition = 50
        UltraGridColumn93.Hidden = True
        UltraGridColumn104.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn104.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn104.Header.VisiblePosition = 48
        UltraGridColumn104.Hidden = True
        UltraGridColumn105.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn105.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn105.Format = "M/d/yy"
        UltraGridColumn105.Header.Caption = "Prepared"
        UltraGridColumn105.Header.VisiblePosition = 51
        UltraGridColumn105.Hidden = True
        UltraGridColumn105.MaxWidth = 55
        UltraGridColumn105.MinWidth = 55
        UltraGridColumn105.Width = 55
        UltraGridColumn106.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn106.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance31.TextHAlignAsString = "Right"
        UltraGridColumn106.CellAppearance = Appearance31
        UltraGridColumn106.Format = "M/d/yy"
        UltraGridColumn106.Header.VisiblePosition = 52
        UltraGridColumn106.Hidden = True
        UltraGridColumn106.MaxWidth = 55
        UltraGridColumn106.MinWidth = 55
        UltraGridColumn106.Width = 55
        UltraGridColumn107.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn107.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn107.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.True
        UltraGridColumn107.Header.VisiblePosition = 53
        UltraGridColumn107.Hidden = True
        UltraGridColumn107.Width = 22
        UltraGridColumn108.Header.VisiblePosition = 55
        UltraGridColumn108.Hidden = True
        UltraGridColumn109.Header.VisiblePosition = 57
        UltraGridColumn109.Hidden = True
        UltraGridColumn110.Header.VisiblePosition = 60
        UltraGridColumn110.Hidden = True
        UltraGridColumn111.Header.VisiblePosition = 62
        UltraGridColumn111.Hidden = True
        UltraGridColumn112.Header.VisiblePosition = 58
        UltraGridColumn112.Hidden = True
        UltraGridColumn113.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn113.Header.VisiblePosition = 70
        UltraGridColumn113.Hidden = True
        UltraGridColumn114.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn114.Header.VisiblePosition = 71
        UltraGridColumn114.Hidden = True
        UltraGridColumn115.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn115.Header.VisiblePosition = 72
        UltraGridColumn115.Hidden = True
        UltraGridColumn116.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn116.Header.VisiblePosition = 73
        UltraGridColumn116.Hidden = True
        UltraGridColumn117.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn117.Header.VisiblePosition = 74
        UltraGridColumn117.Hidden = True
        UltraGridColumn118.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn118.Header.VisiblePosition = 75
        UltraGridColumn118.Hidden = True
        UltraGridColumn119.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn119.Header.VisiblePosition = 76
        UltraGridColumn119.Hidden = True
        UltraGridColumn120.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn120.Header.VisiblePosition = 77
        UltraGridColumn120.Hidden = True
        UltraGridColumn121.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn121.Header.VisiblePosition = 78
        UltraGridColumn121.Hidden = True
        UltraGridColumn122.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn122.Header.VisiblePosition = 80
        UltraGridColumn122.Hidden = True
        UltraGridColumn123.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn123.Header.VisiblePosition = 81
        UltraGridColumn123.Hidden = True
        UltraGridColumn124.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn124.Header.VisiblePosition = 82
        UltraGridColumn124.Hidden = True
        UltraGridColumn125.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn125.Header.VisiblePosition = 83
        UltraGridColumn125.Hidden = True
        UltraGridColumn126.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn126.Header.VisiblePosition = 85
        UltraGridColumn126.Hidden = True
        UltraGridColumn127.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn127.Header.VisiblePosition = 86
        UltraGridColumn127.Hidden = True
        UltraGridColumn128.Header.VisiblePosition = 84
        UltraGridColumn128.Hidden = True
        UltraGridColumn129.Header.VisiblePosition = 79
        UltraGridColumn129.Hidden = True
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn6.Header.VisiblePosition = 54
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.MinWidth = 70
        UltraGridColumn6.Width = 130
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn23.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn23.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.False
        UltraGridColumn23.Header.VisiblePosition = 56
        UltraGridColumn23.Hidden = True
        UltraGridColumn23.MinWidth = 70
        UltraGridColumn23.Width = 100
        UltraGridColumn28.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn28.Header.VisiblePosition = 59
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.MinWidth = 70
        UltraGridColumn28.Width = 100
        UltraGridColumn30.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn30.Header.VisiblePosition = 61
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.MinWidth = 70
        UltraGridColumn30.Width = 70
        UltraGridColumn36.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn36.Header.Caption = "Routing Status"
        UltraGridColumn36.Header.VisiblePosition = 63
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.MinWidth = 70
        UltraGridColumn36.Width = 70
        UltraGridColumn37.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn37.Header.VisiblePosition = 64
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.MinWidth = 70
        UltraGridColumn37.Width = 870
        UltraGridColumn38.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn38.Header.Caption = "Parent"
        UltraGridColumn38.Header.VisiblePosition = 65
        UltraGridColumn38.Hidden = True
        UltraGridColumn38.MinWidth = 70
        UltraGridColumn38.Width = 103
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn39.Header.Caption = "Review Group"
        UltraGridColumn39.Header.VisiblePosition = 66
        UltraGridColumn39.Hidden = True
        UltraGridColumn39.MinWidth = 70
        UltraGridColumn39.Width = 91
        UltraGridColumn60.Header.VisiblePosition = 68
        UltraGridColumn60.Hidden = True
        UltraGridColumn60.MinWidth = 70
        UltraGridColumn60.Width = 95
        UltraGridColumn3A.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3A.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance33.FontData.BoldAsString = "False"
        UltraGridColumn3A.CellAppearance = Appearance33
        UltraGridColumn3A.Header.Caption = "Document # or ID"
        UltraGridColumn3A.Header.VisiblePosition = 1
        UltraGridColumn3A.MaxWidth = 100
        UltraGridColumn3A.MinWidth = 70
        UltraGridColumn3A.Width = 71
        UltraGridColumn3B.DataType = GetType(Date)
        UltraGridColumn3B.Header.VisiblePosition = 69
        UltraGridColumn3B.Hidden = True
        UltraGridColumn3B.Width = 78
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn3, UltraGridColumn4, UltraGridColumn1, UltraGridColumn11, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn12, UltraGridColumn22, UltraGridColumn26, UltraGridColumn46, UltraGridColumn50, UltraGridColumn54, UltraGridColumn58, UltraGridColumn79, UltraGridColumn83, UltraGridColumn87, UltraGridColumn24, UltraGridColumn25, UltraGridColumn27, UltraGridColumn47, UltraGridColumn48, UltraGridColumn62, UltraGridColumn72, UltraGridColumn55, UltraGridColumn68, UltraGridColumn5, UltraGridColumn69, UltraGridColumn89, UltraGridColumn70, UltraGridColumn71, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn104, UltraGridColumn105, UltraGridColumn106, UltraGridColumn107, UltraGridColumn108, UltraGridColumn109, UltraGridColumn110, UltraGridColumn111, UltraGridColumn112, UltraGridColumn113, UltraGridColumn114, UltraGridColumn115, UltraGridColumn116, UltraGridColumn117, UltraGridColumn118, UltraGridColumn119, UltraGridColumn120, UltraGridColumn121, UltraGridColumn122, UltraGridColumn123, UltraGridColumn124, UltraGridColumn125, UltraGridColumn126, UltraGridColumn127, UltraGridColumn128, UltraGridColumn129, UltraGridColumn6, UltraGridColumn23, UltraGridColumn28, UltraGridColumn30, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn60, UltraGridColumn3A, UltraGridColumn3B})
        UltraGridBand3.Header.Caption = ""
        Me.gridResolutions.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.gridResolutions.DisplayLayout.MaxBandDepth = 1
        Me.gridResolutions.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridResolutions.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridResolutions.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridResolutions.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridResolutions.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridResolutions.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridResolutions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridResolutions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridResolutions.DisplayLayout.Override.RowAlternateAppearance = Appearance15
        Appearance17.BackColor = System.Drawing.Color.White
        Me.gridResolutions.DisplayLayout.Override.RowAppearance = Appearance17
        Appearance41.ForeColor = System.Drawing.Color.Blue
        Me.gridResolutions.DisplayLayout.Override.RowPreviewAppearance = Appearance41
        Me.gridResolutions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridResolutions.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.gridResolutions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResolutions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResolutions.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridResolutions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Me.gridResolutions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridResolutions.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridResolutions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        ValueList9.Key = "Meeting"
        ValueList9.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList3.Key = "Department"
        ValueList3.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList8.Key = "ResolutionCategory"
        ValueList8.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList10.Key = "ResolutionStatus"
        ValueList10.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList4.Key = "LegiFileType"
        ValueList4.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList1.Key = "UserLookup"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList2.Key = "UserUser"
        ValueList2.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList11.Key = "UserDepartment"
        ValueList11.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridResolutions.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList9, ValueList3, ValueList8, ValueList10, ValueList4, ValueList1, ValueList2, ValueList11})
        Me.gridResolutions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridResolutions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridResolutions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridResolutions.Location = New System.Drawing.Point(0, 0)
        Me.gridResolutions.Name = "gridResolutions"
        Me.gridResolutions.Size = New System.Drawing.Size(797, 382)
        Me.gridResolutions.TabIndex = 3
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pgePublicHearings
        '
        Me.pgePublicHearings.Controls.Add(Me.gridPublicHearings)
        Me.pgePublicHearings.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgePublicHearings.Name = "pgePublicHearings"
        Me.pgePublicHearings.Size = New System.Drawing.Size(797, 382)
        '
        'gridPublicHearings
        '
        Me.gridPublicHearings.AllowDrop = True
        Me.tbForm.SetContextMenuUltra(Me.gridPublicHearings, "PublicHearing")
        Me.gridPublicHearings.DataSource = Me.dsMain.PublicHearing
        Appearance3.BackColor = System.Drawing.Color.White
        Me.gridPublicHearings.DisplayLayout.Appearance = Appearance3
        Me.gridPublicHearings.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub


End Class
