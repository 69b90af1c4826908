Imports MinuteTraq.GarnoDor.Controls
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTree

Partial Class frmMinutes
    Inherits MinuteTraq.GarnoDor.Controls.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Attendance", -1)
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttendanceID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingID")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttendanceStatusID")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sort")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Voter")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FullName", -1, 13551297)
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Organization")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Arrived")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Departed")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Chairperson", 0)
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(13551297)
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(13551407)
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand16 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("MinutesItemVote", -1)
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemVoteID")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemID")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID", -1, 62171547)
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VoteID", -1, 62143172)
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VoterRoleID", -1, 62051485)
        Dim ValueList15 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(62051485)
        Dim ValueList16 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(62143172)
        Dim ValueList17 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(62171547)
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMinutes))
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ultraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Click to Add a new Work Item to the Routing for this item.", Infragistics.Win.ToolTipImage.[Default], "Add Work Item", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ultraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Click here to convert the item type into a Motion so a vote" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "result can be recorded.", Infragistics.Win.ToolTipImage.[Default], "Make Motion", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.pgeAttendance = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlAttendanceBody = New System.Windows.Forms.Panel()
        Me.gridAttendance = New MinuteTraq.GarnoDor.Controls.Grid()
        Me.dsMain = New M2Common.DB()
        Me.pgeVoteInfo = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlVote = New System.Windows.Forms.Panel()
        Me.gridMinutesItemVote = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pnlVoteResult = New System.Windows.Forms.Panel()
        Me.lnkEditWorkItems = New Infragistics.Win.Misc.UltraLabel()
        Me.cboNextMeetingID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblNextMeetingID = New Infragistics.Win.Misc.UltraLabel()
        Me.cboVoteResultID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblVoteResultID = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlPublicHearing = New System.Windows.Forms.Panel()
        Me.cboPublicHearingMeetingID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblPublicHearingDelete = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPublicHearingMeetingID = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPublicHearingEdit = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlLegalNotice = New System.Windows.Forms.Panel()
        Me.txtLegalNoticePublish = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblLegalNoticeDelete = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLegalNoticePublish = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLegalNoticeEdit = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeStatement = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lnkMakeMotion = New System.Windows.Forms.LinkLabel()
        Me.lblMeetingCancelledAlert = New Infragistics.Win.Misc.UltraLabel()
        Me.pgeGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblMeetingCancelledAlert2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtClosed = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblClosed = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblUpdated = New Infragistics.Win.Misc.UltraLabel()
        Me.lblOpenedUserID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboOpenedUserID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.txtOpened = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblOpened = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeMinutesItem = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlComments = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.pnlCommentsBorder = New System.Windows.Forms.Panel()
        Me.fragComments = New MinuteTraq.GarnoDor.Controls.FragmentEditor()
        Me.pnlCommentsHeading = New System.Windows.Forms.Panel()
        Me.pnlActualStarted = New System.Windows.Forms.Panel()
        Me.lblDurationIncrement = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDuration = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblDuration = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblStart = New Infragistics.Win.Misc.UltraLabel()
        Me.txtStart = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.linComments = New System.Windows.Forms.Label()
        Me.lblComments = New Infragistics.Win.Misc.UltraLabel()
        Me.splitVote = New System.Windows.Forms.Splitter()
        Me.tabItemDetails = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.pnlItemTitle = New System.Windows.Forms.Panel()
        Me.txtTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeResolutions = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridResolutions = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgePublicHearings = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridPublicHearings = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgeCommunications = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridCommunications = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgeMinutes = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridMinutes = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgeSpeakers = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridSpeakers = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgeCancelMeeting = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeTime = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridTime = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.pgeChanges = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridChanges = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Panel4 = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.dtMinutesChanges = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblDetailError = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlDetailsHeading = New System.Windows.Forms.Panel()
        Me.lblDetailsTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDetailsSubject = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlDetailsTile = New System.Windows.Forms.Panel()
        Me.pbDetailsTile = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.tabDetails = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.pgeDetailsShared = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.treeMain = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.imlTree = New System.Windows.Forms.ImageList(Me.components)
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblHeading = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdNextMeeting = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPreviousMeeting = New Infragistics.Win.Misc.UltraButton()
        Me.frmMinutes_Fill_Panel = New System.Windows.Forms.Panel()
        Me.pnlDetails = New System.Windows.Forms.Panel()
        Me.splitTree = New System.Windows.Forms.Splitter()
        Me.pnlNavigator = New System.Windows.Forms.Panel()
        Me.Panel1 = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.Panel2 = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.lblEstSize = New MinuteTraq.GarnoDor.Controls.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btnPass = New Infragistics.Win.Misc.UltraButton()
        Me.btnWarning = New Infragistics.Win.Misc.UltraButton()
        Me.btnFail = New Infragistics.Win.Misc.UltraButton()
        Me.lblMeetingTime = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me._frmMinutes_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMinutes_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMinutes_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMinutes_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.tip = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.timAutoSave = New System.Windows.Forms.Timer(Me.components)
        Me.timFootPedal = New System.Timers.Timer()
        Me.timEBRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.expExcel = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.pgeAttendance.SuspendLayout()
        Me.pnlAttendanceBody.SuspendLayout()
        CType(Me.gridAttendance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeVoteInfo.SuspendLayout()
        Me.pnlVote.SuspendLayout()
        CType(Me.gridMinutesItemVote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVoteResult.SuspendLayout()
        CType(Me.cboNextMeetingID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVoteResultID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPublicHearing.SuspendLayout()
        CType(Me.cboPublicHearingMeetingID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLegalNotice.SuspendLayout()
        CType(Me.txtLegalNoticePublish, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeStatement.SuspendLayout()
        Me.pgeGeneral.SuspendLayout()
        CType(Me.txtClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOpenedUserID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpened, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeMinutesItem.SuspendLayout()
        Me.pnlComments.SuspendLayout()
        Me.pnlCommentsBorder.SuspendLayout()
        Me.pnlCommentsHeading.SuspendLayout()
        Me.pnlActualStarted.SuspendLayout()
        CType(Me.txtDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabItemDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabItemDetails.SuspendLayout()
        Me.pnlItemTitle.SuspendLayout()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeResolutions.SuspendLayout()
        CType(Me.gridResolutions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgePublicHearings.SuspendLayout()
        CType(Me.gridPublicHearings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeCommunications.SuspendLayout()
        CType(Me.gridCommunications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeMinutes.SuspendLayout()
        CType(Me.gridMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeSpeakers.SuspendLayout()
        CType(Me.gridSpeakers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeTime.SuspendLayout()
        CType(Me.gridTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeChanges.SuspendLayout()
        CType(Me.gridChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.dtMinutesChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetailsHeading.SuspendLayout()
        Me.pnlDetailsTile.SuspendLayout()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetails.SuspendLayout()
        Me.pgeDetailsShared.SuspendLayout()
        CType(Me.treeMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmMinutes_Fill_Panel.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        Me.pnlNavigator.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.timFootPedal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgeAttendance
        '
        Me.pgeAttendance.Controls.Add(Me.pnlAttendanceBody)
        Me.pgeAttendance.Location = New System.Drawing.Point(0, 0)
        Me.pgeAttendance.Name = "pgeAttendance"
        Me.pgeAttendance.Size = New System.Drawing.Size(872, 194)
        '
        'pnlAttendanceBody
        '
        Me.pnlAttendanceBody.Controls.Add(Me.gridAttendance)
        Me.pnlAttendanceBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAttendanceBody.Location = New System.Drawing.Point(0, 0)
        Me.pnlAttendanceBody.Name = "pnlAttendanceBody"
        Me.pnlAttendanceBody.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlAttendanceBody.Size = New System.Drawing.Size(872, 194)
        Me.pnlAttendanceBody.TabIndex = 8
        '
        'gridAttendance
        '
        Me.gridAttendance.DataSource = Me.dsMain.Attendance
        Me.gridAttendance.DisplayLayout.AddNewBox.Prompt = "Add ..."
        Me.gridAttendance.DisplayLayout.AddNewBox.Style = Infragistics.Win.UltraWinGrid.AddNewBoxStyle.Compact
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.gridAttendance.DisplayLayout.Appearance = Appearance1
        Me.gridAttendance.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.AddButtonCaption = "Table1"
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.Header.VisiblePosition = 0
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.Header.VisiblePosition = 1
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.Header.VisiblePosition = 2
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 43
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.Caption = "Status"
        UltraGridColumn11.Header.VisiblePosition = 9
        UltraGridColumn11.MaxWidth = 75
        UltraGridColumn11.MinWidth = 65
        UltraGridColumn11.Width = 74
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.Header.VisiblePosition = 3
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 41
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.Header.VisiblePosition = 8
        UltraGridColumn13.LockedWidth = True
        UltraGridColumn13.MaxWidth = 40
        UltraGridColumn13.MinWidth = 32
        UltraGridColumn13.Width = 40
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.Caption = "Name"
        UltraGridColumn14.Header.VisiblePosition = 4
        UltraGridColumn14.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDown
        UltraGridColumn14.Width = 79
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.VisiblePosition = 5
        UltraGridColumn15.MinWidth = 50
        UltraGridColumn15.Width = 196
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.Header.VisiblePosition = 6
        UltraGridColumn16.Width = 271
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance6.TextHAlignAsString = "Right"
        UltraGridColumn18.CellAppearance = Appearance6
        UltraGridColumn18.Format = "h:mm tt"
        UltraGridColumn18.Header.VisiblePosition = 10
        UltraGridColumn18.MaskInput = "hh:mm tt"
        UltraGridColumn18.MaxWidth = 60
        UltraGridColumn18.MinWidth = 50
        UltraGridColumn18.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Edit
        UltraGridColumn18.Width = 59
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance7.TextHAlignAsString = "Right"
        UltraGridColumn19.CellAppearance = Appearance7
        UltraGridColumn19.Format = "h:mm tt"
        UltraGridColumn19.Header.VisiblePosition = 11
        UltraGridColumn19.MaskInput = "hh:mm tt"
        UltraGridColumn19.MaxWidth = 60
        UltraGridColumn19.MinWidth = 50
        UltraGridColumn19.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Edit
        UltraGridColumn19.Width = 59
        UltraGridColumn17.DataType = GetType(Boolean)
        UltraGridColumn17.DefaultCellValue = False
        UltraGridColumn17.Header.Caption = "Chair"
        UltraGridColumn17.Header.VisiblePosition = 7
        UltraGridColumn17.MaxWidth = 40
        UltraGridColumn17.MinWidth = 32
        UltraGridColumn17.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn17.Width = 40
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn18, UltraGridColumn19, UltraGridColumn17})
        Me.gridAttendance.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridAttendance.DisplayLayout.GroupByBox.Prompt = "Drag a column header here to group by that column."
        Me.gridAttendance.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridAttendance.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridAttendance.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
        Me.gridAttendance.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridAttendance.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridAttendance.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridAttendance.DisplayLayout.Override.NullText = ""
        Me.gridAttendance.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridAttendance.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridAttendance.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList1.Key = "User"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList2.Key = "AttendanceStatus"
        ValueList2.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridAttendance.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1, ValueList2})
        Me.gridAttendance.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridAttendance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAttendance.EditModeOnEnter = True
        Me.gridAttendance.ExcelArrowNavigation = True
        Me.gridAttendance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridAttendance.Location = New System.Drawing.Point(8, 8)
        Me.gridAttendance.Name = "gridAttendance"
        Me.gridAttendance.Size = New System.Drawing.Size(856, 178)
        Me.gridAttendance.TabIndex = 7
        Me.gridAttendance.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pgeVoteInfo
        '
        Me.pgeVoteInfo.Controls.Add(Me.pnlVote)
        Me.pgeVoteInfo.Controls.Add(Me.pnlPublicHearing)
        Me.pgeVoteInfo.Controls.Add(Me.pnlLegalNotice)
        Me.pgeVoteInfo.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeVoteInfo.Name = "pgeVoteInfo"
        Me.pgeVoteInfo.Size = New System.Drawing.Size(872, 194)
        '
        'pnlVote
        '
        Me.pnlVote.Controls.Add(Me.gridMinutesItemVote)
        Me.pnlVote.Controls.Add(Me.pnlVoteResult)
        Me.pnlVote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlVote.Location = New System.Drawing.Point(0, 0)
        Me.pnlVote.Name = "pnlVote"
        Me.pnlVote.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.pnlVote.Size = New System.Drawing.Size(872, 139)
        Me.pnlVote.TabIndex = 2
        '
        'gridMinutesItemVote
        '
        Me.gridMinutesItemVote.DataSource = Me.dsMain.MinutesItemVote
        Me.gridMinutesItemVote.DisplayLayout.AddNewBox.Prompt = "Add ..."
        Appearance33.BackColor = System.Drawing.Color.White
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(81, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.gridMinutesItemVote.DisplayLayout.Appearance = Appearance33
        Me.gridMinutesItemVote.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand16.AddButtonCaption = "Table1"
        UltraGridColumn52.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn52.Header.VisiblePosition = 0
        UltraGridColumn52.Hidden = True
        UltraGridColumn55.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn55.Header.VisiblePosition = 1
        UltraGridColumn55.Hidden = True
        UltraGridColumn56.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn56.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn56.Header.Caption = "Voter"
        UltraGridColumn56.Header.VisiblePosition = 2
        UltraGridColumn56.Width = 513
        UltraGridColumn53.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn53.Header.Caption = "Vote"
        UltraGridColumn53.Header.VisiblePosition = 4
        UltraGridColumn53.MaxWidth = 120
        UltraGridColumn53.MinWidth = 120
        UltraGridColumn53.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        UltraGridColumn53.Width = 120
        UltraGridColumn54.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn54.Header.Caption = "Role"
        UltraGridColumn54.Header.VisiblePosition = 3
        UltraGridColumn54.MaxWidth = 70
        UltraGridColumn54.MinWidth = 70
        UltraGridColumn54.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        UltraGridColumn54.Width = 70
        UltraGridBand16.Columns.AddRange(New Object() {UltraGridColumn52, UltraGridColumn55, UltraGridColumn56, UltraGridColumn53, UltraGridColumn54})
        Me.gridMinutesItemVote.DisplayLayout.BandsSerializer.Add(UltraGridBand16)
        Me.gridMinutesItemVote.DisplayLayout.GroupByBox.Prompt = "Drag a column header here to group by that column."
        Me.gridMinutesItemVote.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridMinutesItemVote.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridMinutesItemVote.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.gridMinutesItemVote.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMinutesItemVote.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridMinutesItemVote.DisplayLayout.Override.NullText = ""
        Me.gridMinutesItemVote.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMinutesItemVote.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        ValueList15.Key = "VoterRole"
        ValueList15.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList16.Key = "Vote"
        ValueList16.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList17.Key = "Voters"
        ValueList17.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridMinutesItemVote.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList15, ValueList16, ValueList17})
        Me.gridMinutesItemVote.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridMinutesItemVote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMinutesItemVote.Location = New System.Drawing.Point(140, 0)
        Me.gridMinutesItemVote.Name = "gridMinutesItemVote"
        Me.gridMinutesItemVote.Size = New System.Drawing.Size(722, 139)
        Me.gridMinutesItemVote.TabIndex = 1
        Me.gridMinutesItemVote.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pnlVoteResult
        '
        Me.pnlVoteResult.Controls.Add(Me.lnkEditWorkItems)
        Me.pnlVoteResult.Controls.Add(Me.cboNextMeetingID)
        Me.pnlVoteResult.Controls.Add(Me.lblNextMeetingID)
        Me.pnlVoteResult.Controls.Add(Me.cboVoteResultID)
        Me.pnlVoteResult.Controls.Add(Me.lblVoteResultID)
        Me.pnlVoteResult.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlVoteResult.Location = New System.Drawing.Point(0, 0)
        Me.pnlVoteResult.MaximumSize = New System.Drawing.Size(550, 0)
        Me.pnlVoteResult.MinimumSize = New System.Drawing.Size(140, 0)
        Me.pnlVoteResult.Name = "pnlVoteResult"
        Me.pnlVoteResult.Size = New System.Drawing.Size(140, 139)
        Me.pnlVoteResult.TabIndex = 0
        '
        'lnkEditWorkItems
        '
        Appearance72.BackColor = System.Drawing.Color.Transparent
        Appearance72.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance72.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance72.TextVAlignAsString = "Middle"
        Me.lnkEditWorkItems.Appearance = Appearance72
        Appearance73.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Me.lnkEditWorkItems.HotTrackAppearance = Appearance73
        Me.lnkEditWorkItems.Location = New System.Drawing.Point(8, 91)
        Me.lnkEditWorkItems.Name = "lnkEditWorkItems"
        Me.lnkEditWorkItems.Size = New System.Drawing.Size(122, 20)
        Me.lnkEditWorkItems.TabIndex = 8
        Me.lnkEditWorkItems.Text = "Edit Work Item"
        ultraToolTipInfo3.ToolTipText = "Click to Add a new Work Item to the Routing for this item."
        ultraToolTipInfo3.ToolTipTitle = "Add Work Item"
        Me.tip.SetUltraToolTip(Me.lnkEditWorkItems, ultraToolTipInfo3)
        Me.lnkEditWorkItems.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lnkEditWorkItems.Visible = False
        Me.lnkEditWorkItems.WrapText = False
        '
        'cboNextMeetingID
        '
        Me.cboNextMeetingID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNextMeetingID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboNextMeetingID.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.cboNextMeetingID.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.cboNextMeetingID.DropDownListWidth = 280
        Me.cboNextMeetingID.Location = New System.Drawing.Point(8, 64)
        Me.cboNextMeetingID.Name = "cboNextMeetingID"
        Me.cboNextMeetingID.NullText = "Type here"
        Appearance41.ForeColor = System.Drawing.Color.Gray
        Me.cboNextMeetingID.NullTextAppearance = Appearance41
        Me.cboNextMeetingID.SelectedValue = Nothing
        Me.cboNextMeetingID.Size = New System.Drawing.Size(122, 21)
        Me.cboNextMeetingID.TabIndex = 3
        Me.cboNextMeetingID.Visible = False
        '
        'lblNextMeetingID
        '
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblNextMeetingID.Appearance = Appearance20
        Me.lblNextMeetingID.Location = New System.Drawing.Point(8, 48)
        Me.lblNextMeetingID.Name = "lblNextMeetingID"
        Me.lblNextMeetingID.Size = New System.Drawing.Size(84, 16)
        Me.lblNextMeetingID.TabIndex = 2
        Me.lblNextMeetingID.Text = "Next Meeting:"
        Me.lblNextMeetingID.Visible = False
        '
        'cboVoteResultID
        '
        Me.cboVoteResultID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboVoteResultID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboVoteResultID.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.cboVoteResultID.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.cboVoteResultID.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboVoteResultID.Location = New System.Drawing.Point(8, 24)
        Me.cboVoteResultID.Name = "cboVoteResultID"
        Me.cboVoteResultID.NullText = "Click here"
        Appearance139.ForeColor = System.Drawing.Color.Gray
        Me.cboVoteResultID.NullTextAppearance = Appearance139
        Me.cboVoteResultID.SelectedValue = Nothing
        Me.cboVoteResultID.Size = New System.Drawing.Size(122, 21)
        Me.cboVoteResultID.TabIndex = 1
        '
        'lblVoteResultID
        '
        Appearance121.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblVoteResultID.Appearance = Appearance121
        Me.lblVoteResultID.Location = New System.Drawing.Point(8, 8)
        Me.lblVoteResultID.Name = "lblVoteResultID"
        Me.lblVoteResultID.Size = New System.Drawing.Size(88, 16)
        Me.lblVoteResultID.TabIndex = 0
        Me.lblVoteResultID.Text = "Result / Action:"
        '
        'pnlPublicHearing
        '
        Me.pnlPublicHearing.Controls.Add(Me.cboPublicHearingMeetingID)
        Me.pnlPublicHearing.Controls.Add(Me.lblPublicHearingDelete)
        Me.pnlPublicHearing.Controls.Add(Me.lblPublicHearingMeetingID)
        Me.pnlPublicHearing.Controls.Add(Me.lblPublicHearingEdit)
        Me.pnlPublicHearing.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPublicHearing.Location = New System.Drawing.Point(0, 139)
        Me.pnlPublicHearing.Name = "pnlPublicHearing"
        Me.pnlPublicHearing.Size = New System.Drawing.Size(872, 29)
        Me.pnlPublicHearing.TabIndex = 4
        Me.pnlPublicHearing.Visible = False
        '
        'cboPublicHearingMeetingID
        '
        Me.cboPublicHearingMeetingID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboPublicHearingMeetingID.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.cboPublicHearingMeetingID.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.cboPublicHearingMeetingID.Location = New System.Drawing.Point(136, 4)
        Me.cboPublicHearingMeetingID.Name = "cboPublicHearingMeetingID"
        Me.cboPublicHearingMeetingID.SelectedValue = Nothing
        Me.cboPublicHearingMeetingID.Size = New System.Drawing.Size(120, 21)
        Me.cboPublicHearingMeetingID.TabIndex = 1
        '
        'lblPublicHearingDelete
        '
        Appearance128.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance128.TextVAlignAsString = "Middle"
        Me.lblPublicHearingDelete.Appearance = Appearance128
        Me.lblPublicHearingDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPublicHearingDelete.Location = New System.Drawing.Point(352, 8)
        Me.lblPublicHearingDelete.Name = "lblPublicHearingDelete"
        Me.lblPublicHearingDelete.Size = New System.Drawing.Size(40, 14)
        Me.lblPublicHearingDelete.TabIndex = 3
        Me.lblPublicHearingDelete.Text = "Delete"
        Me.lblPublicHearingDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblPublicHearingDelete.UseMnemonic = False
        '
        'lblPublicHearingMeetingID
        '
        Appearance124.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance124.TextVAlignAsString = "Middle"
        Me.lblPublicHearingMeetingID.Appearance = Appearance124
        Me.lblPublicHearingMeetingID.Location = New System.Drawing.Point(8, 8)
        Me.lblPublicHearingMeetingID.Name = "lblPublicHearingMeetingID"
        Me.lblPublicHearingMeetingID.Size = New System.Drawing.Size(128, 16)
        Me.lblPublicHearingMeetingID.TabIndex = 0
        Me.lblPublicHearingMeetingID.Text = "Public Hearing Meeting:"
        Me.lblPublicHearingMeetingID.UseMnemonic = False
        '
        'lblPublicHearingEdit
        '
        Appearance126.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance126.TextVAlignAsString = "Middle"
        Me.lblPublicHearingEdit.Appearance = Appearance126
        Me.lblPublicHearingEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPublicHearingEdit.Location = New System.Drawing.Point(272, 8)
        Me.lblPublicHearingEdit.Name = "lblPublicHearingEdit"
        Me.lblPublicHearingEdit.Size = New System.Drawing.Size(58, 14)
        Me.lblPublicHearingEdit.TabIndex = 2
        Me.lblPublicHearingEdit.Text = "View / Edit"
        Me.lblPublicHearingEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblPublicHearingEdit.UseMnemonic = False
        '
        'pnlLegalNotice
        '
        Me.pnlLegalNotice.Controls.Add(Me.txtLegalNoticePublish)
        Me.pnlLegalNotice.Controls.Add(Me.lblLegalNoticeDelete)
        Me.pnlLegalNotice.Controls.Add(Me.lblLegalNoticePublish)
        Me.pnlLegalNotice.Controls.Add(Me.lblLegalNoticeEdit)
        Me.pnlLegalNotice.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLegalNotice.Location = New System.Drawing.Point(0, 168)
        Me.pnlLegalNotice.Name = "pnlLegalNotice"
        Me.pnlLegalNotice.Size = New System.Drawing.Size(872, 26)
        Me.pnlLegalNotice.TabIndex = 5
        Me.pnlLegalNotice.Visible = False
        '
        'txtLegalNoticePublish
        '
        Me.txtLegalNoticePublish.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.OfficeXP
        Me.txtLegalNoticePublish.Location = New System.Drawing.Point(136, 4)
        Me.txtLegalNoticePublish.Name = "txtLegalNoticePublish"
        Me.txtLegalNoticePublish.Size = New System.Drawing.Size(120, 21)
        Me.txtLegalNoticePublish.TabIndex = 1
        '
        'lblLegalNoticeDelete
        '
        Appearance127.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance127.TextVAlignAsString = "Middle"
        Me.lblLegalNoticeDelete.Appearance = Appearance127
        Me.lblLegalNoticeDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLegalNoticeDelete.Location = New System.Drawing.Point(352, 8)
        Me.lblLegalNoticeDelete.Name = "lblLegalNoticeDelete"
        Me.lblLegalNoticeDelete.Size = New System.Drawing.Size(40, 14)
        Me.lblLegalNoticeDelete.TabIndex = 3
        Me.lblLegalNoticeDelete.Text = "Delete"
        Me.lblLegalNoticeDelete.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblLegalNoticeDelete.UseMnemonic = False
        '
        'lblLegalNoticePublish
        '
        Appearance132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance132.TextVAlignAsString = "Middle"
        Me.lblLegalNoticePublish.Appearance = Appearance132
        Me.lblLegalNoticePublish.Location = New System.Drawing.Point(8, 8)
        Me.lblLegalNoticePublish.Name = "lblLegalNoticePublish"
        Me.lblLegalNoticePublish.Size = New System.Drawing.Size(128, 16)
        Me.lblLegalNoticePublish.TabIndex = 0
        Me.lblLegalNoticePublish.Text = "Publish Legal Notice:"
        Me.lblLegalNoticePublish.UseMnemonic = False
        '
        'lblLegalNoticeEdit
        '
        Appearance122.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance122.TextVAlignAsString = "Middle"
        Me.lblLegalNoticeEdit.Appearance = Appearance122
        Me.lblLegalNoticeEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLegalNoticeEdit.Location = New System.Drawing.Point(272, 8)
        Me.lblLegalNoticeEdit.Name = "lblLegalNoticeEdit"
        Me.lblLegalNoticeEdit.Size = New System.Drawing.Size(58, 14)
        Me.lblLegalNoticeEdit.TabIndex = 2
        Me.lblLegalNoticeEdit.Text = "View / Edit"
        Me.lblLegalNoticeEdit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.lblLegalNoticeEdit.UseMnemonic = False
        '
        'pgeStatement
        '
        Me.pgeStatement.Controls.Add(Me.lnkMakeMotion)
        Me.pgeStatement.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeStatement.Name = "pgeStatement"
        Me.pgeStatement.Size = New System.Drawing.Size(872, 194)
        '
        'lnkMakeMotion
        '
        Me.lnkMakeMotion.BackColor = System.Drawing.Color.Transparent
        Me.lnkMakeMotion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkMakeMotion.Image = CType(resources.GetObject("lnkMakeMotion.Image"), System.Drawing.Image)
        Me.lnkMakeMotion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkMakeMotion.LinkArea = New System.Windows.Forms.LinkArea(7, 17)
        Me.lnkMakeMotion.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkMakeMotion.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkMakeMotion.Location = New System.Drawing.Point(8, 4)
        Me.lnkMakeMotion.Name = "lnkMakeMotion"
        Me.lnkMakeMotion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lnkMakeMotion.Size = New System.Drawing.Size(92, 16)
        Me.lnkMakeMotion.TabIndex = 18
        Me.lnkMakeMotion.TabStop = True
        Me.lnkMakeMotion.Text = "       Make Motion"
        Me.lnkMakeMotion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        ultraToolTipInfo2.ToolTipText = "Click here to convert the item type into a Motion so a vote" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "result can be recorded."
        ultraToolTipInfo2.ToolTipTitle = "Make Motion"
        Me.tip.SetUltraToolTip(Me.lnkMakeMotion, ultraToolTipInfo2)
        Me.lnkMakeMotion.UseCompatibleTextRendering = True
        '
        'lblMeetingCancelledAlert
        '
        Appearance123.ForeColor = System.Drawing.Color.Maroon
        Appearance123.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance123.TextVAlignAsString = "Middle"
        Me.lblMeetingCancelledAlert.Appearance = Appearance123
        Me.lblMeetingCancelledAlert.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMeetingCancelledAlert.InnerBorderPadding = New System.Drawing.Size(5, 0)
        Me.lblMeetingCancelledAlert.Location = New System.Drawing.Point(0, 574)
        Me.lblMeetingCancelledAlert.Name = "lblMeetingCancelledAlert"
        Me.lblMeetingCancelledAlert.Size = New System.Drawing.Size(872, 23)
        Me.lblMeetingCancelledAlert.TabIndex = 27
        Me.lblMeetingCancelledAlert.Text = "This Meeting was Cancelled."
        Me.tipMain.SetToolTip(Me.lblMeetingCancelledAlert, "Double-Click to Re-Validate this Item.")
        Me.lblMeetingCancelledAlert.Visible = False
        '
        'pgeGeneral
        '
        Me.pgeGeneral.Controls.Add(Me.lblMeetingCancelledAlert2)
        Me.pgeGeneral.Controls.Add(Me.txtClosed)
        Me.pgeGeneral.Controls.Add(Me.lblClosed)
        Me.pgeGeneral.Controls.Add(Me.lblUpdated)
        Me.pgeGeneral.Controls.Add(Me.lblOpenedUserID)
        Me.pgeGeneral.Controls.Add(Me.cboOpenedUserID)
        Me.pgeGeneral.Controls.Add(Me.txtOpened)
        Me.pgeGeneral.Controls.Add(Me.lblOpened)
        Me.pgeGeneral.Location = New System.Drawing.Point(0, 0)
        Me.pgeGeneral.Name = "pgeGeneral"
        Me.pgeGeneral.Size = New System.Drawing.Size(872, 620)
        '
        'lblMeetingCancelledAlert2
        '
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.Name = "Arial"
        Appearance28.FontData.SizeInPoints = 12.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance28.Image = CType(resources.GetObject("Appearance123.Image"), Object)
        Appearance28.TextVAlignAsString = "Middle"
        Me.lblMeetingCancelledAlert2.Appearance = Appearance28
        Me.lblMeetingCancelledAlert2.ImageSize = New System.Drawing.Size(32, 32)
        Me.lblMeetingCancelledAlert2.Location = New System.Drawing.Point(56, 180)
        Me.lblMeetingCancelledAlert2.Name = "lblMeetingCancelledAlert2"
        Me.lblMeetingCancelledAlert2.Size = New System.Drawing.Size(272, 32)
        Me.lblMeetingCancelledAlert2.TabIndex = 29
        Me.lblMeetingCancelledAlert2.Text = "This Meeting was Cancelled ! "
        Me.lblMeetingCancelledAlert2.Visible = False
        '
        'txtClosed
        '
        Appearance140.TextHAlignAsString = "Center"
        Me.txtClosed.Appearance = Appearance140
        Me.txtClosed.DateFormat = "h:mm tt"
        Me.txtClosed.Location = New System.Drawing.Point(144, 124)
        Me.txtClosed.Name = "txtClosed"
        Me.txtClosed.ShowCalendarButton = False
        Me.txtClosed.Size = New System.Drawing.Size(60, 21)
        Me.txtClosed.SpinIncrement = MinuteTraq.GarnoDor.Controls.SpinIncrement.Minute
        Me.txtClosed.TabIndex = 28
        '
        'lblClosed
        '
        Me.lblClosed.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblClosed.Location = New System.Drawing.Point(4, 128)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(140, 16)
        Me.lblClosed.TabIndex = 27
        Me.lblClosed.Text = "This meeting was closed at "
        '
        'lblUpdated
        '
        Appearance125.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance125.Image = CType(resources.GetObject("Appearance125.Image"), Object)
        Appearance125.TextVAlignAsString = "Middle"
        Me.lblUpdated.Appearance = Appearance125
        Me.lblUpdated.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblUpdated.Location = New System.Drawing.Point(0, 596)
        Me.lblUpdated.Name = "lblUpdated"
        Me.lblUpdated.Padding = New System.Drawing.Size(4, 0)
        Me.lblUpdated.Size = New System.Drawing.Size(872, 24)
        Me.lblUpdated.TabIndex = 11
        Me.lblUpdated.Visible = False
        '
        'lblOpenedUserID
        '
        Me.lblOpenedUserID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOpenedUserID.Location = New System.Drawing.Point(248, 92)
        Me.lblOpenedUserID.Name = "lblOpenedUserID"
        Me.lblOpenedUserID.Size = New System.Drawing.Size(20, 16)
        Me.lblOpenedUserID.TabIndex = 10
        Me.lblOpenedUserID.Text = "by"
        '
        'cboOpenedUserID
        '
        Me.cboOpenedUserID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboOpenedUserID.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.cboOpenedUserID.Location = New System.Drawing.Point(268, 88)
        Me.cboOpenedUserID.Name = "cboOpenedUserID"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
