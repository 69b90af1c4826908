Partial Class frmAttachment
    Inherits MinuteTraq.GarnoDor.Controls.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttachment))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("AttachmentReview", -1)
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentReviewID")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Instructions")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DueDate", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentReviewStatusID")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Updated")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UpdatedUserID", -1, CType(61157047, Object))
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StatusUpdated")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StatusUpdatedUserID")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StatusUpdatedConnectionID")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Approver", 0)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Approve", 1)
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reject", 2)
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UpdatedInfo", 3)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DueDateMeeting", 4)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TypeDescription", 5)
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Status", 6)
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList3 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(362318032)
        Dim ValueList4 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61157047)
        Dim ValueList5 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(259781766)
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Check this if you have selected a Group or Department" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and you want all the Reviewers in this group added to the list" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "instead of the group itself.", Infragistics.Win.ToolTipImage.[Default], "Expand Group to Users", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ResLog", -1)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResLogID")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionSaveReasonID")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Comment", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID", -1, CType(61157047, Object))
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61157047)
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DocRevision", -1)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DocRevisionID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TemplateID")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RevisionNum")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ValidThrough")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileSize")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID", -1, CType(61157047, Object))
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Size", 0)
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61157047)
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("AccessLog", -1)
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RecordTypeID")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ID")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserID", -1, CType(61157047, Object), 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TimesOpened")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FirstAccess")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LastAccess")
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList7 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61157047)
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("SnapshotUsage", -1)
        Dim UltraGridColumn130 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SnapshotUsageID")
        Dim UltraGridColumn131 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AgendaItemID")
        Dim UltraGridColumn132 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MinutesItemID")
        Dim UltraGridColumn133 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SnapshotID")
        Dim UltraGridColumn134 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Date", 0)
        Dim UltraGridColumn135 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Meeting", 1)
        Dim UltraGridColumn136 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("File", 2)
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList8 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61157047)
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Internal & Public security options will work like" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Confidential until the parent is changed.", Infragistics.Win.ToolTipImage.[Error], "Parent Document is Confidential", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], "Internal Agenda Include Options", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("optIncludeInternal.UltraToolTip"), Infragistics.Win.ToolTipImage.[Default], "Internal Agenda Include Options", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], "Agenda Include Options", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance1010 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("optIncludeAgenda.UltraToolTip"), Infragistics.Win.ToolTipImage.[Default], "Agenda Include Options", Infragistics.Win.DefaultableBoolean.[Default])
        Me.pgeEditor = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlEditorBorder = New System.Windows.Forms.Panel()
        Me.fragEditor = New MinuteTraq.GarnoDor.Controls.FragmentEditor()
        Me.pgeGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grpESignatureLocked = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lnkRefreshESignatureLock = New System.Windows.Forms.LinkLabel()
        Me.lblESignatureProgress = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSentForSigningOn = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label16 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label17 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblAttachmentESignatureLockedMsg = New MinuteTraq.GarnoDor.Controls.Label()
        Me.UltraPictureBox2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.grpLocked = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblAutoUnlock = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lnkLockRefresh = New System.Windows.Forms.LinkLabel()
        Me.txtLockedDuration = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtLocked = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblLocked = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtLockedUserPhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtLockedUserName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lnkLockedUserEmail = New System.Windows.Forms.LinkLabel()
        Me.lblLockedUserEmail = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblLockedUserPhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblLockedUserName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.grpPath = New Infragistics.Win.Misc.UltraGroupBox()
        Me.imgConverting = New System.Windows.Forms.PictureBox()
        Me.lnkWatermark = New System.Windows.Forms.LinkLabel()
        Me.picPDF = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lnkConvertToPDF = New System.Windows.Forms.LinkLabel()
        Me.lnkSaveAs = New System.Windows.Forms.LinkLabel()
        Me.lnkConvertToNote = New System.Windows.Forms.LinkLabel()
        Me.optFileUpload = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.lblSize = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblPath = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPath = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.pnlTitle = New System.Windows.Forms.Panel()
        Me.txtTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pgeReview = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridAttachmentReview = New MinuteTraq.GarnoDor.Controls.Grid()
        Me.dsMain = New M2Common.DB()
        Me.imlStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlReviewAdd = New System.Windows.Forms.Panel()
        Me.cmdReviewCancel = New Infragistics.Win.Misc.UltraButton()
        Me.txtReviewInstructions = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblReviewInstructions = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblReviewer = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboReviewDescription = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblReviewDueDate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtReviewDueDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.cboReviewer = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblReviewDescription = New MinuteTraq.GarnoDor.Controls.Label()
        Me.chkReviewExpand = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdReviewUpdate = New Infragistics.Win.Misc.UltraButton()
        Me.pnlReviewTop = New System.Windows.Forms.Panel()
        Me.lnkSendEmail = New System.Windows.Forms.LinkLabel()
        Me.lnkAddReview = New System.Windows.Forms.LinkLabel()
        Me.pgeHistory = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.gridHistory = New MinuteTraq.GarnoDor.Controls.Grid()
        Me.splitHistory2 = New System.Windows.Forms.Splitter()
        Me.pnlRevisions = New System.Windows.Forms.Panel()
        Me.lblRevisions = New MinuteTraq.GarnoDor.Controls.Label()
        Me.gridRevisions = New MinuteTraq.GarnoDor.Controls.Grid()
        Me.splitHistory = New System.Windows.Forms.Splitter()
        Me.pnlAccessLog = New System.Windows.Forms.Panel()
        Me.lblAccessLog = New MinuteTraq.GarnoDor.Controls.Label()
        Me.gridAccessLog = New MinuteTraq.GarnoDor.Controls.Grid()
        Me.splitHistorySnapshots = New System.Windows.Forms.Splitter()
        Me.pnlSnapshots = New System.Windows.Forms.Panel()
        Me.Label4 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.gridSnapshots = New MinuteTraq.GarnoDor.Controls.Grid()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.pnlHistoryTop = New System.Windows.Forms.Panel()
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lnkAddComment = New System.Windows.Forms.LinkLabel()
        Me.pgeOptions = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grpSecurity = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblParentConfidential = New MinuteTraq.GarnoDor.Controls.Label()
        Me.picParentConfidential = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblSecurityConfidential = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblSecurityPublic = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblDepartmentID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSecurityInternal = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSecurityDepartmental = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblSecurityPrivate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.optSecurity = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.grpInclude = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblIncludeInternalID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.optIncludeInternal = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.lblIncludeLetterID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblIncludeAgendaID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.optIncludeLetter = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.chkIncludeRange = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtIncludeRange = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.optIncludeAgenda = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.pgeESignature = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lnkESignature_SaveCertificate = New System.Windows.Forms.LinkLabel()
        Me.lnkESignature_SaveSignedCopy = New System.Windows.Forms.LinkLabel()
        Me.btnVoid = New Infragistics.Win.Misc.UltraButton()
        Me.lnkESignatureTab_RefresESignature = New System.Windows.Forms.LinkLabel()
        Me.pnlESignatureStatusInfo = New System.Windows.Forms.Panel()
        Me.lblESignatureFolderStatus = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pnlRecipientsStatuses = New System.Windows.Forms.Panel()
        Me.lblStatusESignatureStatusText = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblNotSentMessage = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmbPrepareOptions = New Infragistics.Win.Misc.UltraButton()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.frmResolutionReference_Fill_Panel = New System.Windows.Forms.Panel()
        Me.tabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.pgeShared = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.cmdReviewed = New Infragistics.Win.Misc.UltraButton()
        Me.cmdOpen = New Infragistics.Win.Misc.UltraButton()
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdBrowse = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLockAndOpen = New Infragistics.Win.Misc.UltraButton()
        Me.Label21 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdLockUnlock = New Infragistics.Win.Misc.UltraButton()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pbESignatureAdvertisement = New System.Windows.Forms.PictureBox()
        Me.lblHeaderComment = New Infragistics.Win.Misc.UltraLabel()
        Me.lblHeading = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pbTile = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me._frmAttachment_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAttachment_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAttachment_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmAttachment_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.timLockInfo = New System.Windows.Forms.Timer(Me.components)
        Me.tip = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.lmESignatureRecipientStatuses = New Infragistics.Win.Misc.UltraFlowLayoutManager(Me.components)
        Me.pgeEditor.SuspendLayout()
        Me.pnlEditorBorder.SuspendLayout()
        Me.pgeGeneral.SuspendLayout()
        CType(Me.grpESignatureLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpESignatureLocked.SuspendLayout()
        CType(Me.grpLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLocked.SuspendLayout()
        CType(Me.grpPath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPath.SuspendLayout()
        CType(Me.imgConverting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFileUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTitle.SuspendLayout()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeReview.SuspendLayout()
        CType(Me.gridAttachmentReview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReviewAdd.SuspendLayout()
        CType(Me.txtReviewInstructions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReviewDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReviewDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReviewer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReviewExpand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReviewTop.SuspendLayout()
        Me.pgeHistory.SuspendLayout()
        CType(Me.gridHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRevisions.SuspendLayout()
        CType(Me.gridRevisions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAccessLog.SuspendLayout()
        CType(Me.gridAccessLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSnapshots.SuspendLayout()
        CType(Me.gridSnapshots, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHistoryTop.SuspendLayout()
        Me.pgeOptions.SuspendLayout()
        CType(Me.grpSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSecurity.SuspendLayout()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpInclude, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInclude.SuspendLayout()
        CType(Me.optIncludeInternal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optIncludeLetter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncludeRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncludeRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optIncludeAgenda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeESignature.SuspendLayout()
        Me.pnlESignatureStatusInfo.SuspendLayout()
        Me.frmResolutionReference_Fill_Panel.SuspendLayout()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.pgeShared.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.pbESignatureAdvertisement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lmESignatureRecipientStatuses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgeEditor
        '
        Me.pgeEditor.Controls.Add(Me.pnlEditorBorder)
        Me.pgeEditor.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeEditor.Name = "pgeEditor"
        Me.pgeEditor.Padding = New System.Windows.Forms.Padding(12)
        Me.pgeEditor.Size = New System.Drawing.Size(508, 456)
        '
        'pnlEditorBorder
        '
        Me.pnlEditorBorder.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlEditorBorder.Controls.Add(Me.fragEditor)
        Me.pnlEditorBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEditorBorder.Location = New System.Drawing.Point(12, 12)
        Me.pnlEditorBorder.Name = "pnlEditorBorder"
        Me.pnlEditorBorder.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlEditorBorder.Size = New System.Drawing.Size(484, 432)
        Me.pnlEditorBorder.TabIndex = 1
        '
        'fragEditor
        '
        Me.fragEditor.AcceptsTab = True
        Me.fragEditor.AutoWordSelection = True
        Me.fragEditor.BackColor = System.Drawing.SystemColors.Window
        Me.fragEditor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.fragEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fragEditor.EnableWordButtonWhenReadOnly = False
        Me.fragEditor.FileFormat = "txt"
        Me.fragEditor.LanguageGuideLinksEnabled = False
        Me.fragEditor.Location = New System.Drawing.Point(2, 2)
        Me.fragEditor.Name = "fragEditor"
        Me.fragEditor.NewFile = True
        Me.fragEditor.RequiredFieldText = "The Note Body is a required field and can not be blank."
        Me.fragEditor.ShowCutCopyPasteContextMenu = True
        Me.fragEditor.ShowCutCopyPasteContextMenuStrip = True
        Me.fragEditor.Size = New System.Drawing.Size(480, 428)
        Me.fragEditor.TabIndex = 1
        Me.fragEditor.TemplateType = M2Common.TemplateType.Attachment
        Me.fragEditor.Text = ""
        Me.fragEditor.Title = Nothing
        Me.fragEditor.UnderlineYOffset = 0
        Me.fragEditor.UseAccurateBaselineOffsetMethod = False
        Me.fragEditor.UseUndoCompatibleTextAccess = False
        '
        'pgeGeneral
        '
        Me.pgeGeneral.AutoScroll = True
        Me.pgeGeneral.Controls.Add(Me.grpESignatureLocked)
        Me.pgeGeneral.Controls.Add(Me.grpLocked)
        Me.pgeGeneral.Controls.Add(Me.grpPath)
        Me.pgeGeneral.Controls.Add(Me.pnlTitle)
        Me.pgeGeneral.Location = New System.Drawing.Point(1, 25)
        Me.pgeGeneral.Name = "pgeGeneral"
        Me.pgeGeneral.Padding = New System.Windows.Forms.Padding(12)
        Me.pgeGeneral.Size = New System.Drawing.Size(508, 456)
        '
        'grpESignatureLocked
        '
        Me.grpESignatureLocked.BackColorInternal = System.Drawing.Color.Transparent
        Me.grpESignatureLocked.Controls.Add(Me.lnkRefreshESignatureLock)
        Me.grpESignatureLocked.Controls.Add(Me.lblESignatureProgress)
        Me.grpESignatureLocked.Controls.Add(Me.lblSentForSigningOn)
        Me.grpESignatureLocked.Controls.Add(Me.Label16)
        Me.grpESignatureLocked.Controls.Add(Me.Label17)
        Me.grpESignatureLocked.Controls.Add(Me.lblAttachmentESignatureLockedMsg)
        Me.grpESignatureLocked.Controls.Add(Me.UltraPictureBox2)
        Me.grpESignatureLocked.Location = New System.Drawing.Point(12, 208)
        Me.grpESignatureLocked.Name = "grpESignatureLocked"
        Me.grpESignatureLocked.Size = New System.Drawing.Size(464, 111)
        Me.grpESignatureLocked.TabIndex = 16
        Me.grpESignatureLocked.Text = "Attachment Locked"
        Me.grpESignatureLocked.Visible = False
        '
        'lnkRefreshESignatureLock
        '
        Me.lnkRefreshESignatureLock.BackColor = System.Drawing.Color.Transparent
        Me.lnkRefreshESignatureLock.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkRefreshESignatureLock.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkRefreshESignatureLock.Location = New System.Drawing.Point(13, 83)
        Me.lnkRefreshESignatureLock.Name = "lnkRefreshESignatureLock"
        Me.lnkRefreshESignatureLock.Size = New System.Drawing.Size(44, 16)
        Me.lnkRefreshESignatureLock.TabIndex = 18
        Me.lnkRefreshESignatureLock.TabStop = True
        Me.lnkRefreshESignatureLock.Text = "Refresh"
        '
        'lblESignatureProgress
        '
        Me.lblESignatureProgress.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblESignatureProgress.Location = New System.Drawing.Point(136, 83)
        Me.lblESignatureProgress.Name = "lblESignatureProgress"
        Me.lblESignatureProgress.Size = New System.Drawing.Size(312, 16)
        Me.lblESignatureProgress.TabIndex = 5
        '
        'lblSentForSigningOn
        '
        Me.lblSentForSigningOn.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSentForSigningOn.Location = New System.Drawing.Point(188, 60)
        Me.lblSentForSigningOn.Name = "lblSentForSigningOn"
        Me.lblSentForSigningOn.Size = New System.Drawing.Size(260, 16)
        Me.lblSentForSigningOn.TabIndex = 3
        '
        'Label16
        '
        Appearance1.FontData.BoldAsString = "True"
        Me.Label16.Appearance = Appearance1
        Me.Label16.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(76, 83)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Progress:"
        '
        'Label17
        '
        Appearance9.FontData.BoldAsString = "True"
        Me.Label17.Appearance = Appearance9
        Me.Label17.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(76, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 16)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Sent for signing on: "
        '
        'lblAttachmentESignatureLockedMsg
        '
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblAttachmentESignatureLockedMsg.Appearance = Appearance3
        Me.lblAttachmentESignatureLockedMsg.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAttachmentESignatureLockedMsg.Location = New System.Drawing.Point(76, 24)
        Me.lblAttachmentESignatureLockedMsg.Name = "lblAttachmentESignatureLockedMsg"
        Me.lblAttachmentESignatureLockedMsg.Size = New System.Drawing.Size(372, 28)
        Me.lblAttachmentESignatureLockedMsg.TabIndex = 1
        Me.lblAttachmentESignatureLockedMsg.Text = "This Attachment is currently waiting to be eSigned and is now locked. Once all eSi" & _
            "gnatures have been completed, the attachment will re-open."
        '
        'UltraPictureBox2
        '
        Me.UltraPictureBox2.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox2.Image = CType(resources.GetObject("UltraPictureBox2.Image"), Object)
        Me.UltraPictureBox2.Location = New System.Drawing.Point(8, 20)
        Me.UltraPictureBox2.Name = "UltraPictureBox2"
        Me.UltraPictureBox2.Size = New System.Drawing.Size(52, 60)
        Me.UltraPictureBox2.TabIndex = 0
        '
        'grpLocked
        '
        Me.grpLocked.BackColorInternal = System.Drawing.Color.Transparent
        Me.grpLocked.Controls.Add(Me.lblAutoUnlock)
        Me.grpLocked.Controls.Add(Me.lnkLockRefresh)
        Me.grpLocked.Controls.Add(Me.txtLockedDuration)
        Me.grpLocked.Controls.Add(Me.txtLocked)
        Me.grpLocked.Controls.Add(Me.lblLocked)
        Me.grpLocked.Controls.Add(Me.txtLockedUserPhone)
        Me.grpLocked.Controls.Add(Me.txtLockedUserName)
        Me.grpLocked.Controls.Add(Me.lnkLockedUserEmail)
        Me.grpLocked.Controls.Add(Me.lblLockedUserEmail)
        Me.grpLocked.Controls.Add(Me.lblLockedUserPhone)
        Me.grpLocked.Controls.Add(Me.lblLockedUserName)
        Me.grpLocked.Controls.Add(Me.Label1)
        Me.grpLocked.Controls.Add(Me.UltraPictureBox1)
        Me.grpLocked.Location = New System.Drawing.Point(12, 208)
        Me.grpLocked.Name = "grpLocked"
        Me.grpLocked.Size = New System.Drawing.Size(464, 184)
        Me.grpLocked.TabIndex = 15
        Me.grpLocked.Text = "Attachment Locked"
        Me.grpLocked.Visible = False
        '
        'lblAutoUnlock
        '
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblAutoUnlock.Appearance = Appearance4
        Me.lblAutoUnlock.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAutoUnlock.Location = New System.Drawing.Point(76, 160)
        Me.lblAutoUnlock.Name = "lblAutoUnlock"
        Me.lblAutoUnlock.Size = New System.Drawing.Size(372, 16)
        Me.lblAutoUnlock.TabIndex = 19
        Me.lblAutoUnlock.Text = "This attachment will automatically be Unlocked when this form is closed."
        Me.lblAutoUnlock.Visible = False
        '
        'lnkLockRefresh
        '
        Me.lnkLockRefresh.BackColor = System.Drawing.Color.Transparent
        Me.lnkLockRefresh.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkLockRefresh.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkLockRefresh.Location = New System.Drawing.Point(12, 100)
        Me.lnkLockRefresh.Name = "lnkLockRefresh"
        Me.lnkLockRefresh.Size = New System.Drawing.Size(44, 16)
        Me.lnkLockRefresh.TabIndex = 18
        Me.lnkLockRefresh.TabStop = True
        Me.lnkLockRefresh.Text = "Refresh"
        '
        'txtLockedDuration
        '
        Appearance5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtLockedDuration.Appearance = Appearance5
        Me.txtLockedDuration.BackColorInternal = System.Drawing.Color.Transparent
        Me.txtLockedDuration.Location = New System.Drawing.Point(136, 140)
        Me.txtLockedDuration.Name = "txtLockedDuration"
        Me.txtLockedDuration.Size = New System.Drawing.Size(312, 16)
        Me.txtLockedDuration.TabIndex = 10
        '
        'txtLocked
        '
        Me.txtLocked.BackColorInternal = System.Drawing.Color.Transparent
        Me.txtLocked.Location = New System.Drawing.Point(136, 120)
        Me.txtLocked.Name = "txtLocked"
        Me.txtLocked.Size = New System.Drawing.Size(312, 16)
        Me.txtLocked.TabIndex = 9
        '
        'lblLocked
        '
        Appearance6.FontData.BoldAsString = "True"
        Me.lblLocked.Appearance = Appearance6
        Me.lblLocked.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLocked.Location = New System.Drawing.Point(76, 120)
        Me.lblLocked.Name = "lblLocked"
        Me.lblLocked.Size = New System.Drawing.Size(56, 16)
        Me.lblLocked.TabIndex = 8
        Me.lblLocked.Text = "When:"
        '
        'txtLockedUserPhone
        '
        Me.txtLockedUserPhone.BackColorInternal = System.Drawing.Color.Transparent
        Me.txtLockedUserPhone.Location = New System.Drawing.Point(136, 80)
        Me.txtLockedUserPhone.Name = "txtLockedUserPhone"
        Me.txtLockedUserPhone.Size = New System.Drawing.Size(312, 16)
        Me.txtLockedUserPhone.TabIndex = 5
        '
        'txtLockedUserName
        '
        Me.txtLockedUserName.BackColorInternal = System.Drawing.Color.Transparent
        Me.txtLockedUserName.Location = New System.Drawing.Point(136, 60)
        Me.txtLockedUserName.Name = "txtLockedUserName"
        Me.txtLockedUserName.Size = New System.Drawing.Size(312, 16)
        Me.txtLockedUserName.TabIndex = 3
        '
        'lnkLockedUserEmail
        '
        Me.lnkLockedUserEmail.BackColor = System.Drawing.Color.Transparent
        Me.lnkLockedUserEmail.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkLockedUserEmail.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkLockedUserEmail.Location = New System.Drawing.Point(136, 100)
        Me.lnkLockedUserEmail.Name = "lnkLockedUserEmail"
        Me.lnkLockedUserEmail.Size = New System.Drawing.Size(312, 16)
        Me.lnkLockedUserEmail.TabIndex = 7
        '
        'lblLockedUserEmail
        '
        Appearance7.FontData.BoldAsString = "True"
        Me.lblLockedUserEmail.Appearance = Appearance7
        Me.lblLockedUserEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLockedUserEmail.Location = New System.Drawing.Point(76, 100)
        Me.lblLockedUserEmail.Name = "lblLockedUserEmail"
        Me.lblLockedUserEmail.Size = New System.Drawing.Size(56, 16)
        Me.lblLockedUserEmail.TabIndex = 6
        Me.lblLockedUserEmail.Text = "Email:"
        '
        'lblLockedUserPhone
        '
        Appearance16.FontData.BoldAsString = "True"
        Me.lblLockedUserPhone.Appearance = Appearance16
        Me.lblLockedUserPhone.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLockedUserPhone.Location = New System.Drawing.Point(76, 80)
        Me.lblLockedUserPhone.Name = "lblLockedUserPhone"
        Me.lblLockedUserPhone.Size = New System.Drawing.Size(56, 16)
        Me.lblLockedUserPhone.TabIndex = 4
        Me.lblLockedUserPhone.Text = "Phone:"
        '
        'lblLockedUserName
        '
        Appearance17.FontData.BoldAsString = "True"
        Me.lblLockedUserName.Appearance = Appearance17
        Me.lblLockedUserName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLockedUserName.Location = New System.Drawing.Point(76, 60)
        Me.lblLockedUserName.Name = "lblLockedUserName"
        Me.lblLockedUserName.Size = New System.Drawing.Size(56, 16)
        Me.lblLockedUserName.TabIndex = 2
        Me.lblLockedUserName.Text = "Name: "
        '
        'Label1
        '
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Appearance = Appearance18
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(76, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(372, 28)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "This Attachment is being worked on by another user and is now Locked.  Please re-" & _
            "open later or unlock the attachment before editing."
        '
        'UltraPictureBox1
        '
        Me.UltraPictureBox1.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox1.Image = CType(resources.GetObject("UltraPictureBox1.Image"), Object)
        Me.UltraPictureBox1.Location = New System.Drawing.Point(8, 20)
        Me.UltraPictureBox1.Name = "UltraPictureBox1"
        Me.UltraPictureBox1.Size = New System.Drawing.Size(52, 60)
        Me.UltraPictureBox1.TabIndex = 0
        '
        'grpPath
        '
        Me.grpPath.BackColorInternal = System.Drawing.Color.Transparent
        Me.grpPath.Controls.Add(Me.imgConverting)
        Me.grpPath.Controls.Add(Me.lnkWatermark)
        Me.grpPath.Controls.Add(Me.picPDF)
        Me.grpPath.Controls.Add(Me.lnkConvertToPDF)
        Me.grpPath.Controls.Add(Me.lnkSaveAs)
        Me.grpPath.Controls.Add(Me.lnkConvertToNote)
        Me.grpPath.Controls.Add(Me.optFileUpload)
        Me.grpPath.Controls.Add(Me.lblSize)
        Me.grpPath.Controls.Add(Me.lblPath)
        Me.grpPath.Controls.Add(Me.txtPath)
        Me.grpPath.Location = New System.Drawing.Point(12, 60)
        Me.grpPath.Name = "grpPath"
        Me.grpPath.Size = New System.Drawing.Size(464, 136)
        Me.grpPath.TabIndex = 14
        Me.grpPath.Text = "File Path or Web Address"
        '
        'imgConverting
        '
        Me.imgConverting.Image = CType(resources.GetObject("imgConverting.Image"), System.Drawing.Image)
        Me.imgConverting.Location = New System.Drawing.Point(201, 112)
        Me.imgConverting.Name = "imgConverting"
        Me.imgConverting.Size = New System.Drawing.Size(16, 16)
        Me.imgConverting.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgConverting.TabIndex = 21
        Me.imgConverting.TabStop = False
        '
        'lnkWatermark
        '
        Me.lnkWatermark.BackColor = System.Drawing.Color.Transparent
        Me.lnkWatermark.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkWatermark.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkWatermark.Location = New System.Drawing.Point(311, 112)
        Me.lnkWatermark.Name = "lnkWatermark"
        Me.lnkWatermark.Size = New System.Drawing.Size(100, 16)
        Me.lnkWatermark.TabIndex = 20
        Me.lnkWatermark.TabStop = True
        Me.lnkWatermark.Text = "Set Watermark..."
        Me.tipMain.SetToolTip(Me.lnkWatermark, "Add or modify the watermark on this file.")
        '
        'picPDF
        '
        Me.picPDF.BorderShadowColor = System.Drawing.Color.Empty
        Me.picPDF.DrawBorderShadow = True
        Me.picPDF.Image = CType(resources.GetObject("picPDF.Image"), Object)
        Me.picPDF.Location = New System.Drawing.Point(12, 60)
        Me.picPDF.Name = "picPDF"
        Me.picPDF.Size = New System.Drawing.Size(44, 40)
        Me.picPDF.TabIndex = 19
        Me.tipMain.SetToolTip(Me.picPDF, "This attachment is in PDF format.")
        Me.picPDF.Visible = False
        '
        'lnkConvertToPDF
        '
        Me.lnkConvertToPDF.BackColor = System.Drawing.Color.Transparent
        Me.lnkConvertToPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkConvertToPDF.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkConvertToPDF.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkConvertToPDF.Location = New System.Drawing.Point(120, 112)
        Me.lnkConvertToPDF.Name = "lnkConvertToPDF"
        Me.lnkConvertToPDF.Size = New System.Drawing.Size(88, 16)
        Me.lnkConvertToPDF.TabIndex = 18
        Me.lnkConvertToPDF.TabStop = True
        Me.lnkConvertToPDF.Text = "Convert to PDF"
        '
        'lnkSaveAs
        '
        Me.lnkSaveAs.BackColor = System.Drawing.Color.Transparent
        Me.lnkSaveAs.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSaveAs.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkSaveAs.Location = New System.Drawing.Point(220, 112)
        Me.lnkSaveAs.Name = "lnkSaveAs"
        Me.lnkSaveAs.Size = New System.Drawing.Size(76, 16)
        Me.lnkSaveAs.TabIndex = 17
        Me.lnkSaveAs.TabStop = True
        Me.lnkSaveAs.Text = "Save Copy..."
        Me.tipMain.SetToolTip(Me.lnkSaveAs, "Click to Save a copy of the attachment to another file.")
        '
        'lnkConvertToNote
        '
        Me.lnkConvertToNote.BackColor = System.Drawing.Color.Transparent
        Me.lnkConvertToNote.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkConvertToNote.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkConvertToNote.Location = New System.Drawing.Point(12, 112)
        Me.lnkConvertToNote.Name = "lnkConvertToNote"
        Me.lnkConvertToNote.Size = New System.Drawing.Size(96, 16)
        Me.lnkConvertToNote.TabIndex = 16
        Me.lnkConvertToNote.TabStop = True
        Me.lnkConvertToNote.Text = "Convert to Note"
        '
        'optFileUpload
        '
        Appearance19.ForeColor = System.Drawing.Color.MidnightBlue
        Me.optFileUpload.Appearance = Appearance19
        Me.optFileUpload.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        ValueListItem5.DataValue = CType("Upload", Object)
        ValueListItem5.DisplayText = "Upload File to Database"
        ValueListItem6.DataValue = CType("Link", Object)
        ValueListItem6.DisplayText = "File (Path Only)"
        Me.optFileUpload.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem5, ValueListItem6})
        Me.optFileUpload.ItemSpacingHorizontal = 20
        Me.optFileUpload.ItemSpacingVertical = 8
        Me.optFileUpload.Location = New System.Drawing.Point(300, 60)
        Me.optFileUpload.Name = "optFileUpload"
        Me.optFileUpload.Size = New System.Drawing.Size(152, 48)
        Me.optFileUpload.TabIndex = 14
        Me.optFileUpload.TextIndentation = 4
        Me.optFileUpload.Visible = False
        '
        'lblSize
        '
        Me.lblSize.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSize.Location = New System.Drawing.Point(64, 64)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(148, 16)
        Me.lblSize.TabIndex = 13
        Me.lblSize.Text = "Size: "
        '
        'lblPath
        '
        Me.lblPath.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPath.Location = New System.Drawing.Point(12, 32)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(44, 16)
        Me.lblPath.TabIndex = 3
        Me.lblPath.Text = "Path:"
        '
        'txtPath
        '
        Appearance12.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.txtPath.Appearance = Appearance12
        Me.txtPath.Location = New System.Drawing.Point(56, 28)
        Me.txtPath.MaxLength = 250
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(396, 21)
        Me.txtPath.TabIndex = 4
        '
        'pnlTitle
        '
        Me.pnlTitle.BackColor = System.Drawing.Color.Transparent
        Me.pnlTitle.Controls.Add(Me.txtTitle)
        Me.pnlTitle.Controls.Add(Me.lblTitle)
        Me.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitle.Location = New System.Drawing.Point(12, 12)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Padding = New System.Windows.Forms.Padding(8, 8, 10, 10)
        Me.pnlTitle.Size = New System.Drawing.Size(484, 36)
        Me.pnlTitle.TabIndex = 0
        '
        'txtTitle
        '
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.FontData.Name = "Arial"
        Me.txtTitle.Appearance = Appearance13
        Me.txtTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTitle.Location = New System.Drawing.Point(50, 8)
        Me.txtTitle.MaxLength = 200
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.RequiredField = True
        Me.txtTitle.Size = New System.Drawing.Size(424, 21)
        Me.txtTitle.TabIndex = 1
        '
        'lblTitle
        '
        Appearance14.FontData.BoldAsString = "True"
        Appearance14.TextVAlignAsString = "Bottom"
        Me.lblTitle.Appearance = Appearance14
        Me.lblTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(42, 18)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Title:"
        '
        'pgeReview
        '
        Me.pgeReview.Controls.Add(Me.gridAttachmentReview)
        Me.pgeReview.Controls.Add(Me.pnlReviewAdd)
        Me.pgeReview.Controls.Add(Me.pnlReviewTop)
        Me.pgeReview.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeReview.Name = "pgeReview"
        Me.pgeReview.Padding = New System.Windows.Forms.Padding(8)
        Me.pgeReview.Size = New System.Drawing.Size(508, 456)
        '
        'gridAttachmentReview
        '
        Me.gridAttachmentReview.DataSource = Me.dsMain.AttachmentReview
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.gridAttachmentReview.DisplayLayout.Appearance = Appearance15
        Me.gridAttachmentReview.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand3.AddButtonCaption = "ResolutionCategoryApproval"
        UltraGridBand3.AutoPreviewEnabled = True
        UltraGridBand3.AutoPreviewField = "Comment"
        UltraGridBand3.AutoPreviewIndentation = 10
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.Header.VisiblePosition = 0
        UltraGridColumn25.Hidden = True
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn26.Header.VisiblePosition = 1
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 70
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn27.Header.VisiblePosition = 6
        UltraGridColumn27.MinWidth = 100
        UltraGridColumn27.Width = 121
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.Header.VisiblePosition = 8
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.Width = 48
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn29.Header.VisiblePosition = 3
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.Width = 131
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.Header.VisiblePosition = 4
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.Width = 50
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn31.Format = "MM/dd/yy"
        UltraGridColumn31.Header.Caption = "Due Date"
        UltraGridColumn31.Header.VisiblePosition = 9
        UltraGridColumn31.MinWidth = 50
        UltraGridColumn31.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownCalendar
        UltraGridColumn31.Width = 102
        UltraGridColumn32.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn32.Header.VisiblePosition = 5
        UltraGridColumn32.Hidden = True
        UltraGridColumn33.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn33.Format = "M/d/yyyy h:mm tt"
        UltraGridColumn33.Header.VisiblePosition = 14
        UltraGridColumn33.Hidden = True
        UltraGridColumn33.MinWidth = 75
        UltraGridColumn33.Width = 108
        UltraGridColumn34.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn34.Header.Caption = "Updated By"
        UltraGridColumn34.Header.VisiblePosition = 17
        UltraGridColumn34.Hidden = True
        UltraGridColumn34.Width = 62
        UltraGridColumn35.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn35.Header.VisiblePosition = 12
        UltraGridColumn35.Hidden = True
        UltraGridColumn35.Width = 52
        UltraGridColumn36.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn36.Header.VisiblePosition = 15
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.Width = 80
        UltraGridColumn37.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn37.Header.VisiblePosition = 16
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.Width = 121
        UltraGridColumn38.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn38.Header.VisiblePosition = 11
        UltraGridColumn38.Hidden = True
        UltraGridColumn38.MinWidth = 100
        UltraGridColumn38.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Edit
        UltraGridColumn38.Width = 100
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.Header.Caption = "Reviewer"
        UltraGridColumn1.Header.VisiblePosition = 2
        UltraGridColumn1.MinWidth = 100
        UltraGridColumn1.Width = 130
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance65.ForeColor = System.Drawing.Color.Green
        Appearance65.TextHAlignAsString = "Center"
        Appearance65.TextVAlignAsString = "Middle"
        UltraGridColumn13.CellAppearance = Appearance65
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance64.ForeColor = System.Drawing.Color.White
        Appearance64.TextHAlignAsString = "Center"
        Appearance64.TextVAlignAsString = "Middle"
        Appearance64.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        UltraGridColumn13.CellButtonAppearance = Appearance64
        UltraGridColumn13.Header.Caption = ""
        UltraGridColumn13.Header.VisiblePosition = 18
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.LockedWidth = True
        UltraGridColumn13.MaxWidth = 60
        UltraGridColumn13.MinWidth = 60
        UltraGridColumn13.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn13.Width = 60
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance40.TextHAlignAsString = "Center"
        Appearance40.TextVAlignAsString = "Middle"
        UltraGridColumn3.CellAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance41.ForeColor = System.Drawing.Color.White
        Appearance41.TextHAlignAsString = "Center"
        Appearance41.TextVAlignAsString = "Middle"
        Appearance41.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        UltraGridColumn3.CellButtonAppearance = Appearance41
        UltraGridColumn3.Header.Caption = ""
        UltraGridColumn3.Header.VisiblePosition = 19
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.LockedWidth = True
        UltraGridColumn3.MaxWidth = 60
        UltraGridColumn3.MinWidth = 60
        UltraGridColumn3.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn3.Width = 60
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.Header.Caption = ""
        UltraGridColumn2.Header.ToolTipText = "e-Signature"
        UltraGridColumn2.Header.VisiblePosition = 20
        UltraGridColumn2.LockedWidth = True
        UltraGridColumn2.MaxWidth = 20
        UltraGridColumn2.MinWidth = 20
        UltraGridColumn2.Width = 20
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn4.DataType = GetType(Date)
        UltraGridColumn4.Format = "MM/dd/yy hh:mm tt"
        UltraGridColumn4.Header.Caption = "Due Date"
        UltraGridColumn4.Header.ToolTipText = "Due Date or Meeting Date"
        UltraGridColumn4.Header.VisiblePosition = 10
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.MaxWidth = 100
        UltraGridColumn4.MinWidth = 75
        UltraGridColumn4.Width = 88
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn5.Header.Caption = "Description"
        UltraGridColumn5.Header.VisiblePosition = 7
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 147
        UltraGridColumn39.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance36.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance36.TextVAlignAsString = "Middle"
        UltraGridColumn39.CellAppearance = Appearance36
        UltraGridColumn39.Header.VisiblePosition = 13
        UltraGridColumn39.MaxWidth = 100
        UltraGridColumn39.MinWidth = 100
        UltraGridColumn39.Width = 100
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn1, UltraGridColumn13, UltraGridColumn3, UltraGridColumn2, UltraGridColumn4, UltraGridColumn5, UltraGridColumn39})
        UltraGridBand3.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand3.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridAttachmentReview.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.gridAttachmentReview.DisplayLayout.MaxBandDepth = 1
        Me.gridAttachmentReview.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridAttachmentReview.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridAttachmentReview.DisplayLayout.Override.ActiveRowAppearance = Appearance37
        Me.gridAttachmentReview.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridAttachmentReview.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridAttachmentReview.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance44.BackColor = System.Drawing.Color.White
        Appearance44.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance44.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridAttachmentReview.DisplayLayout.Override.CellAppearance = Appearance44
        Me.gridAttachmentReview.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridAttachmentReview.DisplayLayout.Override.CellPadding = 0
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridAttachmentReview.DisplayLayout.Override.HeaderAppearance = Appearance20
        Me.gridAttachmentReview.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.gridAttachmentReview.DisplayLayout.Override.RowAppearance = Appearance21
        Appearance22.ForeColor = System.Drawing.Color.Gray
        Me.gridAttachmentReview.DisplayLayout.Override.RowPreviewAppearance = Appearance22
        Me.gridAttachmentReview.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridAttachmentReview.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.gridAttachmentReview.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridAttachmentReview.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridAttachmentReview.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridAttachmentReview.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance23.BackColor = System.Drawing.Color.White
        Me.gridAttachmentReview.DisplayLayout.Override.TemplateAddRowAppearance = Appearance23
        Appearance24.BackColor = System.Drawing.Color.White
        Me.gridAttachmentReview.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance24
        Me.gridAttachmentReview.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridAttachmentReview.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList3.Key = "ResolutionApprovalStatus"
        ValueList3.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList4.Key = "UserAccount"
        ValueList4.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList5.Key = "Meeting"
        ValueList5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridAttachmentReview.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList3, ValueList4, ValueList5})
        Me.gridAttachmentReview.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridAttachmentReview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAttachmentReview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridAttachmentReview.ImageList = Me.imlStatus
        Me.gridAttachmentReview.Location = New System.Drawing.Point(8, 192)
        Me.gridAttachmentReview.Name = "gridAttachmentReview"
        Me.gridAttachmentReview.Size = New System.Drawing.Size(492, 256)
        Me.gridAttachmentReview.TabIndex = 6
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'imlStatus
        '
        Me.imlStatus.ImageStream = CType(resources.GetObject("imlStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.imlStatus.Images.SetKeyName(0, "")
        Me.imlStatus.Images.SetKeyName(1, "")
        Me.imlStatus.Images.SetKeyName(2, "")
        Me.imlStatus.Images.SetKeyName(3, "")
        Me.imlStatus.Images.SetKeyName(4, "")
        Me.imlStatus.Images.SetKeyName(5, "")
        Me.imlStatus.Images.SetKeyName(6, "")
        Me.imlStatus.Images.SetKeyName(7, "")
        '
        'pnlReviewAdd
        '
        Me.pnlReviewAdd.BackColor = System.Drawing.Color.Transparent
        Me.pnlReviewAdd.Controls.Add(Me.cmdReviewCancel)
        Me.pnlReviewAdd.Controls.Add(Me.txtReviewInstructions)
        Me.pnlReviewAdd.Controls.Add(Me.lblReviewInstructions)
        Me.pnlReviewAdd.Controls.Add(Me.lblReviewer)
        Me.pnlReviewAdd.Controls.Add(Me.cboReviewDescription)
        Me.pnlReviewAdd.Controls.Add(Me.lblReviewDueDate)
        Me.pnlReviewAdd.Controls.Add(Me.txtReviewDueDate)
        Me.pnlReviewAdd.Controls.Add(Me.cboReviewer)
        Me.pnlReviewAdd.Controls.Add(Me.lblReviewDescription)
        Me.pnlReviewAdd.Controls.Add(Me.chkReviewExpand)
        Me.pnlReviewAdd.Controls.Add(Me.cmdReviewUpdate)
        Me.pnlReviewAdd.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlReviewAdd.Location = New System.Drawing.Point(8, 40)
        Me.pnlReviewAdd.Name = "pnlReviewAdd"
        Me.pnlReviewAdd.Padding = New System.Windows.Forms.Padding(8, 4, 8, 4)
        Me.pnlReviewAdd.Size = New System.Drawing.Size(492, 152)
        Me.pnlReviewAdd.TabIndex = 7
        Me.pnlReviewAdd.Visible = False
        '
        'cmdReviewCancel
        '
        Me.cmdReviewCancel.Location = New System.Drawing.Point(396, 44)
        Me.cmdReviewCancel.Name = "cmdReviewCancel"
        Me.cmdReviewCancel.Size = New System.Drawing.Size(76, 28)
        Me.cmdReviewCancel.TabIndex = 10
        Me.cmdReviewCancel.Text = "Cancel"
        '
        'txtReviewInstructions
        '
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtReviewInstructions.Appearance = Appearance25
        Me.txtReviewInstructions.Location = New System.Drawing.Point(76, 92)
        Me.txtReviewInstructions.MaxLength = 1000
        Me.txtReviewInstructions.Multiline = True
        Me.txtReviewInstructions.Name = "txtReviewInstructions"
        Me.txtReviewInstructions.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReviewInstructions.Size = New System.Drawing.Size(300, 44)
        Me.txtReviewInstructions.TabIndex = 8
        '
        'lblReviewInstructions
        '
        Me.lblReviewInstructions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReviewInstructions.Location = New System.Drawing.Point(8, 96)
        Me.lblReviewInstructions.Name = "lblReviewInstructions"
        Me.lblReviewInstructions.Size = New System.Drawing.Size(68, 14)
        Me.lblReviewInstructions.TabIndex = 7
        Me.lblReviewInstructions.Text = "Instructions:"
        '
        'lblReviewer
        '
        Me.lblReviewer.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReviewer.Location = New System.Drawing.Point(8, 12)
        Me.lblReviewer.Name = "lblReviewer"
        Me.lblReviewer.Size = New System.Drawing.Size(68, 14)
        Me.lblReviewer.TabIndex = 0
        Me.lblReviewer.Text = "Reviewer:"
        '
        'cboReviewDescription
        '
        Appearance8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboReviewDescription.Appearance = Appearance8
        Me.cboReviewDescription.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboReviewDescription.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.cboReviewDescription.LimitToList = False
        Me.cboReviewDescription.Location = New System.Drawing.Point(76, 36)
        Me.cboReviewDescription.MaxLength = 50
        Me.cboReviewDescription.Name = "cboReviewDescription"
        Me.cboReviewDescription.SelectedValue = Nothing
        Me.cboReviewDescription.Size = New System.Drawing.Size(300, 21)
        Me.cboReviewDescription.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboReviewDescription.TabIndex = 4
        Me.cboReviewDescription.Text = "Review"
        '
        'lblReviewDueDate
        '
        Me.lblReviewDueDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReviewDueDate.Location = New System.Drawing.Point(8, 68)
        Me.lblReviewDueDate.Name = "lblReviewDueDate"
        Me.lblReviewDueDate.Size = New System.Drawing.Size(68, 14)
        Me.lblReviewDueDate.TabIndex = 5
        Me.lblReviewDueDate.Text = "Due Date:"
        '
        'txtReviewDueDate
        '
        Appearance43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtReviewDueDate.Appearance = Appearance43
        Me.txtReviewDueDate.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtReviewDueDate.Location = New System.Drawing.Point(76, 64)
        Me.txtReviewDueDate.Name = "txtReviewDueDate"
        Me.txtReviewDueDate.Size = New System.Drawing.Size(172, 21)
        Me.txtReviewDueDate.TabIndex = 6
        '
        'cboReviewer
        '
        Me.cboReviewer.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboReviewer.Location = New System.Drawing.Point(76, 8)
        Me.cboReviewer.Name = "cboReviewer"
        Me.cboReviewer.SelectedValue = Nothing
        Me.cboReviewer.Size = New System.Drawing.Size(232, 21)
        Me.cboReviewer.TabIndex = 1
        '
        'lblReviewDescription
        '
        Me.lblReviewDescription.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReviewDescription.Location = New System.Drawing.Point(8, 40)
        Me.lblReviewDescription.Name = "lblReviewDescription"
        Me.lblReviewDescription.Size = New System.Drawing.Size(68, 14)
        Me.lblReviewDescription.TabIndex = 3
        Me.lblReviewDescription.Text = "Description:"
        '
        'chkReviewExpand
        '
        Me.chkReviewExpand.Location = New System.Drawing.Point(316, 12)
        Me.chkReviewExpand.Name = "chkReviewExpand"
        Me.chkReviewExpand.Size = New System.Drawing.Size(64, 16)
        Me.chkReviewExpand.TabIndex = 2
        Me.chkReviewExpand.Text = "Expand"
        UltraToolTipInfo3.ToolTipText = "Check this if you have selected a Group or Department" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and you want all the Reviewers in this gro" & _
            "up added to the list" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "instead of the group itself."
        UltraToolTipInfo3.ToolTipTitle = "Expand Group to Users"
        Me.tip.SetUltraToolTip(Me.chkReviewExpand, UltraToolTipInfo3)
        '
        'cmdReviewUpdate
        '
        Appearance10.Image = CType(resources.GetObject("Appearance99.Image"), Object)
        Me.cmdReviewUpdate.Appearance = Appearance10
        Me.cmdReviewUpdate.Location = New System.Drawing.Point(396, 8)
        Me.cmdReviewUpdate.Name = "cmdReviewUpdate"
        Me.cmdReviewUpdate.Size = New System.Drawing.Size(76, 28)
        Me.cmdReviewUpdate.TabIndex = 9
        Me.cmdReviewUpdate.Text = "Insert"
        '
        'pnlReviewTop
        '
        Me.pnlReviewTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlReviewTop.Controls.Add(Me.lnkSendEmail)
        Me.pnlReviewTop.Controls.Add(Me.lnkAddReview)
        Me.pnlReviewTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlReviewTop.Location = New System.Drawing.Point(8, 8)
        Me.pnlReviewTop.Name = "pnlReviewTop"
        Me.pnlReviewTop.Size = New System.Drawing.Size(492, 32)
        Me.pnlReviewTop.TabIndex = 5
        '
        'lnkSendEmail
        '
        Me.lnkSendEmail.BackColor = System.Drawing.Color.Transparent
        Me.lnkSendEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkSendEmail.Image = CType(resources.GetObject("lnkSendEmail.Image"), System.Drawing.Image)
        Me.lnkSendEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkSendEmail.LinkArea = New System.Windows.Forms.LinkArea(8, 17)
        Me.lnkSendEmail.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSendEmail.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkSendEmail.Location = New System.Drawing.Point(136, 8)
        Me.lnkSendEmail.Name = "lnkSendEmail"
        Me.lnkSendEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lnkSendEmail.Size = New System.Drawing.Size(128, 16)
        Me.lnkSendEmail.TabIndex = 18
        Me.lnkSendEmail.TabStop = True
        Me.lnkSendEmail.Text = "        Send Email Notice"
        Me.lnkSendEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkSendEmail.UseCompatibleTextRendering = True
        '
        'lnkAddReview
        '
        Me.lnkAddReview.BackColor = System.Drawing.Color.Transparent
        Me.lnkAddReview.Image = CType(resources.GetObject("lnkAddReview.Image"), System.Drawing.Image)
        Me.lnkAddReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkAddReview.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAddReview.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkAddReview.Location = New System.Drawing.Point(4, 8)
        Me.lnkAddReview.Name = "lnkAddReview"
        Me.lnkAddReview.Size = New System.Drawing.Size(112, 16)
        Me.lnkAddReview.TabIndex = 4
        Me.lnkAddReview.TabStop = True
        Me.lnkAddReview.Text = "Add Review Items"
        Me.lnkAddReview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pgeHistory
        '
        Me.pgeHistory.AutoScroll = True
        Me.pgeHistory.Controls.Add(Me.gridHistory)
        Me.pgeHistory.Controls.Add(Me.splitHistory2)
        Me.pgeHistory.Controls.Add(Me.pnlRevisions)
        Me.pgeHistory.Controls.Add(Me.splitHistory)
        Me.pgeHistory.Controls.Add(Me.pnlAccessLog)
        Me.pgeHistory.Controls.Add(Me.pnlHistoryTop)
        Me.pgeHistory.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeHistory.Name = "pgeHistory"
        Me.pgeHistory.Padding = New System.Windows.Forms.Padding(8)
        Me.pgeHistory.Size = New System.Drawing.Size(508, 456)
        '
        'gridHistory
        '
        Me.gridHistory.DataSource = Me.dsMain.ResLog
        Appearance11.BackColor = System.Drawing.Color.White
        Appearance11.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.gridHistory.DisplayLayout.Appearance = Appearance11
        Me.gridHistory.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand2.AddButtonCaption = "ResolutionCategoryApproval"
        UltraGridBand2.AutoPreviewField = "Comment"
        UltraGridBand2.AutoPreviewIndentation = 10
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.VisiblePosition = 0
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.VisiblePosition = 1
        UltraGridColumn15.Hidden = True
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.Header.VisiblePosition = 2
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 70
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraGridColumn17.CellAppearance = Appearance84
        UltraGridColumn17.Format = "MM/dd/yy hh:mm tt"
        UltraGridColumn17.Header.Caption = "Date"
        UltraGridColumn17.Header.VisiblePosition = 3
        UltraGridColumn17.Width = 56
        UltraGridColumn40.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn40.Header.VisiblePosition = 4
        UltraGridColumn40.Hidden = True
        UltraGridColumn41.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn41.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn41.Header.VisiblePosition = 6
        UltraGridColumn41.MinWidth = 100
        UltraGridColumn41.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Edit
        UltraGridColumn41.Width = 332
        UltraGridColumn42.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn42.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        UltraGridColumn42.CellAppearance = Appearance29
        UltraGridColumn42.Header.Caption = "User"
        UltraGridColumn42.Header.VisiblePosition = 5
        UltraGridColumn42.Width = 85
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42})
        UltraGridBand2.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand2.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridHistory.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.gridHistory.DisplayLayout.MaxBandDepth = 1
        Me.gridHistory.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridHistory.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridHistory.DisplayLayout.Override.ActiveRowAppearance = Appearance30
        Me.gridHistory.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridHistory.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridHistory.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance31.BackColor = System.Drawing.Color.White
        Appearance31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance31.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridHistory.DisplayLayout.Override.CellAppearance = Appearance31
        Me.gridHistory.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridHistory.DisplayLayout.Override.CellPadding = 0
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridHistory.DisplayLayout.Override.HeaderAppearance = Appearance32
        Me.gridHistory.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.gridHistory.DisplayLayout.Override.RowAppearance = Appearance33
        Appearance34.ForeColor = System.Drawing.Color.Gray
        Me.gridHistory.DisplayLayout.Override.RowPreviewAppearance = Appearance34
        Me.gridHistory.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridHistory.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.gridHistory.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridHistory.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridHistory.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridHistory.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance35.BackColor = System.Drawing.Color.White
        Me.gridHistory.DisplayLayout.Override.TemplateAddRowAppearance = Appearance35
        Appearance26.BackColor = System.Drawing.Color.White
        Me.gridHistory.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance26
        Me.gridHistory.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridHistory.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList1.Key = "UserAccount"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridHistory.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1})
        Me.gridHistory.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridHistory.Location = New System.Drawing.Point(8, 32)
        Me.gridHistory.Name = "gridHistory"
        Me.gridHistory.Size = New System.Drawing.Size(492, 105)
        Me.gridHistory.TabIndex = 1
        '
        'splitHistory2
        '
        Me.splitHistory2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.splitHistory2.Location = New System.Drawing.Point(8, 137)
        Me.splitHistory2.MinExtra = 100
        Me.splitHistory2.MinSize = 100
        Me.splitHistory2.Name = "splitHistory2"
        Me.splitHistory2.Size = New System.Drawing.Size(492, 10)
        Me.splitHistory2.TabIndex = 2
        Me.splitHistory2.TabStop = False
        Me.splitHistory2.Visible = False
        '
        'pnlRevisions
        '
        Me.pnlRevisions.BackColor = System.Drawing.Color.Transparent
        Me.pnlRevisions.Controls.Add(Me.lblRevisions)
        Me.pnlRevisions.Controls.Add(Me.gridRevisions)
        Me.pnlRevisions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlRevisions.Location = New System.Drawing.Point(8, 147)
        Me.pnlRevisions.Name = "pnlRevisions"
        Me.pnlRevisions.Padding = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.pnlRevisions.Size = New System.Drawing.Size(492, 107)
        Me.pnlRevisions.TabIndex = 3
        Me.pnlRevisions.Visible = False
        '
        'lblRevisions
        '
        Appearance28.FontData.BoldAsString = "True"
        Appearance28.FontData.SizeInPoints = 10.0!
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblRevisions.Appearance = Appearance28
        Me.lblRevisions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRevisions.Location = New System.Drawing.Point(0, 0)
        Me.lblRevisions.Name = "lblRevisions"
        Me.lblRevisions.Size = New System.Drawing.Size(148, 16)
        Me.lblRevisions.TabIndex = 9
        Me.lblRevisions.Text = "Revisions"
        '
        'gridRevisions
        '
        Me.tbForm.SetContextMenuUltra(Me.gridRevisions, "Revision")
        Me.gridRevisions.DataSource = Me.dsMain.DocRevision
        Appearance27.BackColor = System.Drawing.Color.White
        Appearance27.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.gridRevisions.DisplayLayout.Appearance = Appearance27
        Me.gridRevisions.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.AddButtonCaption = "ResolutionCategoryApproval"
        UltraGridBand1.AutoPreviewField = "Comment"
        UltraGridBand1.AutoPreviewIndentation = 10
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.Header.VisiblePosition = 0
        UltraGridColumn6.Hidden = True
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.Header.VisiblePosition = 1
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 2
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.Header.VisiblePosition = 3
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn10.Header.Caption = "Rev #"
        UltraGridColumn10.Header.ToolTipText = "Revision #"
        UltraGridColumn10.Header.VisiblePosition = 4
        UltraGridColumn10.Width = 57
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn11.Format = "MM/dd/yy hh:mm tt"
        UltraGridColumn11.Header.Caption = "Valid Through"
        UltraGridColumn11.Header.VisiblePosition = 5
        UltraGridColumn11.Width = 105
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn18.Header.Caption = "Format"
        UltraGridColumn18.Header.VisiblePosition = 8
        UltraGridColumn18.Width = 61
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn12.Format = "MM/dd/yy hh:mm tt"
        UltraGridColumn12.Header.Caption = "Last Modified"
        UltraGridColumn12.Header.VisiblePosition = 6
        UltraGridColumn12.Width = 101
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn19.Header.Caption = "File Size"
        UltraGridColumn19.Header.VisiblePosition = 9
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.Width = 59
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn20.Header.VisiblePosition = 10
        UltraGridColumn20.Hidden = True
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn21.Header.Caption = "User"
        UltraGridColumn21.Header.VisiblePosition = 7
        UltraGridColumn21.Width = 88
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn22.Header.Caption = "File Size"
        UltraGridColumn22.Header.VisiblePosition = 11
        UltraGridColumn22.Width = 61
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn18, UltraGridColumn12, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22})
        UltraGridBand1.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand1.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridRevisions.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridRevisions.DisplayLayout.MaxBandDepth = 1
        Me.gridRevisions.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridRevisions.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridRevisions.DisplayLayout.Override.ActiveRowAppearance = Appearance52
        Me.gridRevisions.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridRevisions.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridRevisions.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance53.BackColor = System.Drawing.Color.White
        Appearance53.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance53.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridRevisions.DisplayLayout.Override.CellAppearance = Appearance53
        Me.gridRevisions.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridRevisions.DisplayLayout.Override.CellPadding = 0
        Appearance54.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridRevisions.DisplayLayout.Override.HeaderAppearance = Appearance54
        Me.gridRevisions.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance55.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.gridRevisions.DisplayLayout.Override.RowAppearance = Appearance55
        Appearance56.ForeColor = System.Drawing.Color.Gray
        Me.gridRevisions.DisplayLayout.Override.RowPreviewAppearance = Appearance56
        Me.gridRevisions.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridRevisions.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.gridRevisions.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridRevisions.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridRevisions.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridRevisions.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance50.BackColor = System.Drawing.Color.White
        Me.gridRevisions.DisplayLayout.Override.TemplateAddRowAppearance = Appearance50
        Appearance51.BackColor = System.Drawing.Color.White
        Me.gridRevisions.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance51
        Me.gridRevisions.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridRevisions.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList2.Key = "UserAccount"
        ValueList2.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridRevisions.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList2})
        Me.gridRevisions.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridRevisions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRevisions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridRevisions.Location = New System.Drawing.Point(0, 20)
        Me.gridRevisions.Name = "gridRevisions"
        Me.gridRevisions.Size = New System.Drawing.Size(492, 87)
        Me.gridRevisions.TabIndex = 8
        '
        'splitHistory
        '
        Me.splitHistory.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.splitHistory.Location = New System.Drawing.Point(8, 254)
        Me.splitHistory.MinExtra = 100
        Me.splitHistory.MinSize = 100
        Me.splitHistory.Name = "splitHistory"
        Me.splitHistory.Size = New System.Drawing.Size(492, 12)
        Me.splitHistory.TabIndex = 4
        Me.splitHistory.TabStop = False
        Me.splitHistory.Visible = False
        '
        'pnlAccessLog
        '
        Me.pnlAccessLog.BackColor = System.Drawing.Color.Transparent
        Me.pnlAccessLog.Controls.Add(Me.lblAccessLog)
        Me.pnlAccessLog.Controls.Add(Me.gridAccessLog)
        Me.pnlAccessLog.Controls.Add(Me.splitHistorySnapshots)
        Me.pnlAccessLog.Controls.Add(Me.pnlSnapshots)
        Me.pnlAccessLog.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAccessLog.Location = New System.Drawing.Point(8, 266)
        Me.pnlAccessLog.Name = "pnlAccessLog"
        Me.pnlAccessLog.Padding = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.pnlAccessLog.Size = New System.Drawing.Size(492, 182)
        Me.pnlAccessLog.TabIndex = 5
        Me.pnlAccessLog.Visible = False
        '
        'lblAccessLog
        '
        Appearance49.FontData.BoldAsString = "True"
        Appearance49.FontData.SizeInPoints = 10.0!
        Appearance49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.lblAccessLog.Appearance = Appearance49
        Me.lblAccessLog.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAccessLog.Location = New System.Drawing.Point(0, 0)
        Me.lblAccessLog.Name = "lblAccessLog"
        Me.lblAccessLog.Size = New System.Drawing.Size(148, 16)
        Me.lblAccessLog.TabIndex = 9
        Me.lblAccessLog.Text = "Access Log"
        '
        'gridAccessLog
        '
        Me.gridAccessLog.DataSource = Me.dsMain.AccessLog
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.gridAccessLog.DisplayLayout.Appearance = Appearance48
        Me.gridAccessLog.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand4.AddButtonCaption = "ResolutionCategoryApproval"
        UltraGridBand4.AutoPreviewField = "Comment"
        UltraGridBand4.AutoPreviewIndentation = 10
        UltraGridColumn43.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn43.Header.VisiblePosition = 0
        UltraGridColumn43.Hidden = True
        UltraGridColumn44.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn44.Header.VisiblePosition = 1
        UltraGridColumn44.Hidden = True
        UltraGridColumn45.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn45.Header.Caption = "User"
        UltraGridColumn45.Header.VisiblePosition = 2
        UltraGridColumn45.Width = 195
        UltraGridColumn46.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn46.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn46.Header.Caption = "Views"
        UltraGridColumn46.Header.VisiblePosition = 3
        UltraGridColumn46.Width = 67
        UltraGridColumn47.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn47.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn47.Format = "MM/dd/yy hh:mm tt"
        UltraGridColumn47.Header.Caption = "First Access"
        UltraGridColumn47.Header.VisiblePosition = 4
        UltraGridColumn47.Width = 112
        UltraGridColumn48.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn48.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn48.Format = "MM/dd/yy hh:mm tt"
        UltraGridColumn48.Header.Caption = "Last Access"
        UltraGridColumn48.Header.VisiblePosition = 5
        UltraGridColumn48.Width = 99
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48})
        UltraGridBand4.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand4.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridAccessLog.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.gridAccessLog.DisplayLayout.MaxBandDepth = 1
        Me.gridAccessLog.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridAccessLog.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance75.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridAccessLog.DisplayLayout.Override.ActiveRowAppearance = Appearance75
        Me.gridAccessLog.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridAccessLog.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridAccessLog.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance69.BackColor = System.Drawing.Color.White
        Appearance69.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance69.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridAccessLog.DisplayLayout.Override.CellAppearance = Appearance69
        Me.gridAccessLog.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridAccessLog.DisplayLayout.Override.CellPadding = 0
        Appearance70.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridAccessLog.DisplayLayout.Override.HeaderAppearance = Appearance70
        Me.gridAccessLog.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance71.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.gridAccessLog.DisplayLayout.Override.RowAppearance = Appearance71
        Appearance72.ForeColor = System.Drawing.Color.Gray
        Me.gridAccessLog.DisplayLayout.Override.RowPreviewAppearance = Appearance72
        Me.gridAccessLog.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridAccessLog.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.gridAccessLog.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridAccessLog.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridAccessLog.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridAccessLog.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance73.BackColor = System.Drawing.Color.White
        Me.gridAccessLog.DisplayLayout.Override.TemplateAddRowAppearance = Appearance73
        Appearance74.BackColor = System.Drawing.Color.White
        Me.gridAccessLog.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance74
        Me.gridAccessLog.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridAccessLog.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList7.Key = "UserAccount"
        ValueList7.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridAccessLog.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList7})
        Me.gridAccessLog.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridAccessLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAccessLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridAccessLog.Location = New System.Drawing.Point(0, 20)
        Me.gridAccessLog.Name = "gridAccessLog"
        Me.gridAccessLog.Size = New System.Drawing.Size(492, 71)
        Me.gridAccessLog.TabIndex = 8
        '
        'splitHistorySnapshots
        '
        Me.splitHistorySnapshots.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.splitHistorySnapshots.Location = New System.Drawing.Point(0, 91)
        Me.splitHistorySnapshots.MinExtra = 100
        Me.splitHistorySnapshots.MinSize = 100
        Me.splitHistorySnapshots.Name = "splitHistorySnapshots"
        Me.splitHistorySnapshots.Size = New System.Drawing.Size(492, 10)
        Me.splitHistorySnapshots.TabIndex = 10
        Me.splitHistorySnapshots.TabStop = False
        Me.splitHistorySnapshots.Visible = False
        '
        'pnlSnapshots
        '
        Me.pnlSnapshots.BackColor = System.Drawing.Color.Transparent
        Me.pnlSnapshots.Controls.Add(Me.Label4)
        Me.pnlSnapshots.Controls.Add(Me.gridSnapshots)
        Me.pnlSnapshots.Controls.Add(Me.Splitter2)
        Me.pnlSnapshots.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSnapshots.Location = New System.Drawing.Point(0, 101)
        Me.pnlSnapshots.Name = "pnlSnapshots"
        Me.pnlSnapshots.Padding = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.pnlSnapshots.Size = New System.Drawing.Size(492, 81)
        Me.pnlSnapshots.TabIndex = 11
        Me.pnlSnapshots.Visible = False
        '
        'Label4
        '
        Appearance77.FontData.BoldAsString = "True"
        Appearance77.FontData.SizeInPoints = 10.0!
        Appearance77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label4.Appearance = Appearance77
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Meeting Snapshots"
        '
        'gridSnapshots
        '
        Me.gridSnapshots.DataSource = Me.dsMain.SnapshotUsage
        Appearance66.BackColor = System.Drawing.Color.White
        Appearance66.ThemedElementAlpha = Infragistics.Win.Alpha.UseAlphaLevel
        Me.gridSnapshots.DisplayLayout.Appearance = Appearance66
        Me.gridSnapshots.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand6.AddButtonCaption = "ResolutionCategoryApproval"
        UltraGridBand6.AutoPreviewField = "Comment"
        UltraGridBand6.AutoPreviewIndentation = 10
        UltraGridColumn130.Header.VisiblePosition = 0
        UltraGridColumn130.Hidden = True
        UltraGridColumn131.Header.VisiblePosition = 1
        UltraGridColumn131.Hidden = True
        UltraGridColumn132.Header.VisiblePosition = 2
        UltraGridColumn132.Hidden = True
        UltraGridColumn133.Header.VisiblePosition = 3
        UltraGridColumn133.Hidden = True
        UltraGridColumn134.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn134.Header.VisiblePosition = 4
        UltraGridColumn134.MaxWidth = 128
        UltraGridColumn134.MinWidth = 128
        UltraGridColumn134.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.URL
        UltraGridColumn134.Width = 128
        UltraGridColumn135.Header.VisiblePosition = 5
        UltraGridColumn135.Width = 145
        Appearance79.FontData.BoldAsString = "True"
        Appearance79.ForeColor = System.Drawing.Color.Blue
        UltraGridColumn136.CellAppearance = Appearance79
        UltraGridColumn136.Header.VisiblePosition = 6
        UltraGridColumn136.MaxWidth = 200
        UltraGridColumn136.MinWidth = 200
        UltraGridColumn136.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn136.Width = 200
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn130, UltraGridColumn131, UltraGridColumn132, UltraGridColumn133, UltraGridColumn134, UltraGridColumn135, UltraGridColumn136})
        UltraGridBand6.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand6.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridSnapshots.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.gridSnapshots.DisplayLayout.MaxBandDepth = 1
        Me.gridSnapshots.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridSnapshots.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Appearance80.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridSnapshots.DisplayLayout.Override.ActiveRowAppearance = Appearance80
        Me.gridSnapshots.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridSnapshots.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridSnapshots.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance81.BackColor = System.Drawing.Color.White
        Appearance81.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance81.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridSnapshots.DisplayLayout.Override.CellAppearance = Appearance81
        Me.gridSnapshots.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridSnapshots.DisplayLayout.Override.CellPadding = 0
        Appearance82.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridSnapshots.DisplayLayout.Override.HeaderAppearance = Appearance82
        Me.gridSnapshots.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance83.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.gridSnapshots.DisplayLayout.Override.RowAppearance = Appearance83
        Appearance85.ForeColor = System.Drawing.Color.Gray
        Me.gridSnapshots.DisplayLayout.Override.RowPreviewAppearance = Appearance85
        Me.gridSnapshots.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridSnapshots.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.gridSnapshots.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridSnapshots.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridSnapshots.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridSnapshots.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance86.BackColor = System.Drawing.Color.White
        Me.gridSnapshots.DisplayLayout.Override.TemplateAddRowAppearance = Appearance86
        Appearance78.BackColor = System.Drawing.Color.White
        Me.gridSnapshots.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance78
        Me.gridSnapshots.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridSnapshots.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList8.Key = "UserAccount"
        ValueList8.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridSnapshots.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList8})
        Me.gridSnapshots.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridSnapshots.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSnapshots.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridSnapshots.Location = New System.Drawing.Point(0, 20)
        Me.gridSnapshots.Name = "gridSnapshots"
        Me.gridSnapshots.Size = New System.Drawing.Size(492, 49)
        Me.gridSnapshots.TabIndex = 8
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 69)
        Me.Splitter2.MinExtra = 100
        Me.Splitter2.MinSize = 100
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(492, 12)
        Me.Splitter2.TabIndex = 10
        Me.Splitter2.TabStop = False
        Me.Splitter2.Visible = False
        '
        'pnlHistoryTop
        '
        Me.pnlHistoryTop.BackColor = System.Drawing.Color.Transparent
        Me.pnlHistoryTop.Controls.Add(Me.Label3)
        Me.pnlHistoryTop.Controls.Add(Me.LinkLabel1)
        Me.pnlHistoryTop.Controls.Add(Me.lnkAddComment)
        Me.pnlHistoryTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHistoryTop.Location = New System.Drawing.Point(8, 8)
        Me.pnlHistoryTop.Name = "pnlHistoryTop"
        Me.pnlHistoryTop.Size = New System.Drawing.Size(492, 24)
        Me.pnlHistoryTop.TabIndex = 0
        '
        'Label3
        '
        Appearance88.FontData.BoldAsString = "True"
        Appearance88.FontData.SizeInPoints = 10.0!
        Appearance88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label3.Appearance = Appearance88
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(0, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 16)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Comment & Audit Log"
        Me.Label3.UseMnemonic = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Image = CType(resources.GetObject("LinkLabel1.Image"), System.Drawing.Image)
        Me.LinkLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(8, 17)
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.RoyalBlue
        Me.LinkLabel1.Location = New System.Drawing.Point(220, 4)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LinkLabel1.Size = New System.Drawing.Size(128, 16)
        Me.LinkLabel1.TabIndex = 18
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "        Send Email Notice"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel1.UseCompatibleTextRendering = True
        Me.LinkLabel1.Visible = False
        '
        'lnkAddComment
        '
        Me.lnkAddComment.BackColor = System.Drawing.Color.Transparent
        Me.lnkAddComment.Image = CType(resources.GetObject("lnkAddComment.Image"), System.Drawing.Image)
        Me.lnkAddComment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkAddComment.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAddComment.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkAddComment.Location = New System.Drawing.Point(376, 4)
        Me.lnkAddComment.Name = "lnkAddComment"
        Me.lnkAddComment.Size = New System.Drawing.Size(92, 16)
        Me.lnkAddComment.TabIndex = 4
        Me.lnkAddComment.TabStop = True
        Me.lnkAddComment.Text = "Add Comment"
        Me.lnkAddComment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pgeOptions
        '
        Me.pgeOptions.Controls.Add(Me.grpSecurity)
        Me.pgeOptions.Controls.Add(Me.grpInclude)
        Me.pgeOptions.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeOptions.Name = "pgeOptions"
        Me.pgeOptions.Padding = New System.Windows.Forms.Padding(12)
        Me.pgeOptions.Size = New System.Drawing.Size(508, 456)
        '
        'grpSecurity
        '
        Me.grpSecurity.BackColorInternal = System.Drawing.Color.Transparent
        Me.grpSecurity.Controls.Add(Me.lblParentConfidential)
        Me.grpSecurity.Controls.Add(Me.picParentConfidential)
        Me.grpSecurity.Controls.Add(Me.lblSecurityConfidential)
        Me.grpSecurity.Controls.Add(Me.cboDepartmentID)
        Me.grpSecurity.Controls.Add(Me.lblSecurityPublic)
        Me.grpSecurity.Controls.Add(Me.lblDepartmentID)
        Me.grpSecurity.Controls.Add(Me.lblSecurityInternal)
        Me.grpSecurity.Controls.Add(Me.lblSecurityDepartmental)
        Me.grpSecurity.Controls.Add(Me.lblSecurityPrivate)
        Me.grpSecurity.Controls.Add(Me.optSecurity)
        Me.grpSecurity.Location = New System.Drawing.Point(20, 148)
        Me.grpSecurity.Name = "grpSecurity"
        Me.grpSecurity.Size = New System.Drawing.Size(456, 213)
        Me.grpSecurity.TabIndex = 1
        Me.grpSecurity.Text = "Security"
        '
        'lblParentConfidential
        '
        Appearance87.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblParentConfidential.Appearance = Appearance87
        Me.lblParentConfidential.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblParentConfidential.Location = New System.Drawing.Point(128, 177)
        Me.lblParentConfidential.Name = "lblParentConfidential"
        Me.lblParentConfidential.Size = New System.Drawing.Size(322, 33)
        Me.lblParentConfidential.TabIndex = 22
        Me.lblParentConfidential.Text = "Parent Document is Confidential.  Internal && Public security options will work l" & _
            "ike Confidential until the parent is changed."
        Me.lblParentConfidential.Visible = False
        '
        'picParentConfidential
        '
        Me.picParentConfidential.BackColor = System.Drawing.Color.Transparent
        Me.picParentConfidential.BorderShadowColor = System.Drawing.Color.Empty
        Me.picParentConfidential.Image = CType(resources.GetObject("picParentConfidential.Image"), Object)
        Me.picParentConfidential.Location = New System.Drawing.Point(108, 174)
        Me.picParentConfidential.Name = "picParentConfidential"
        Me.picParentConfidential.Size = New System.Drawing.Size(20, 20)
        Me.picParentConfidential.TabIndex = 21
        UltraToolTipInfo2.ToolTipImage = Infragistics.Win.ToolTipImage.[Error]
        UltraToolTipInfo2.ToolTipText = "Internal & Public security options will work like" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Confidential until the parent is changed."
        UltraToolTipInfo2.ToolTipTitle = "Parent Document is Confidential"
        Me.tip.SetUltraToolTip(Me.picParentConfidential, UltraToolTipInfo2)
        Me.picParentConfidential.Visible = False
        '
        'lblSecurityConfidential
        '
        Appearance46.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblSecurityConfidential.Appearance = Appearance46
        Me.lblSecurityConfidential.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSecurityConfidential.Location = New System.Drawing.Point(128, 103)
        Me.lblSecurityConfidential.Name = "lblSecurityConfidential"
        Me.lblSecurityConfidential.Size = New System.Drawing.Size(322, 16)
        Me.lblSecurityConfidential.TabIndex = 7
        Me.lblSecurityConfidential.Text = "Submitting Dept, Sponsors, Reviewers && Board Members."
        '
        'cboDepartmentID
        '
        Me.cboDepartmentID.Location = New System.Drawing.Point(124, 24)
        Me.cboDepartmentID.Name = "cboDepartmentID"
        Me.cboDepartmentID.RequiredField = True
        Me.cboDepartmentID.SelectedValue = Nothing
        Me.cboDepartmentID.Size = New System.Drawing.Size(208, 21)
        Me.cboDepartmentID.TabIndex = 1
        Me.tipMain.SetToolTip(Me.cboDepartmentID, "The department or group that owns this attachment.")
        '
        'lblSecurityPublic
        '
        Appearance45.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblSecurityPublic.Appearance = Appearance45
        Me.lblSecurityPublic.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSecurityPublic.Location = New System.Drawing.Point(128, 148)
        Me.lblSecurityPublic.Name = "lblSecurityPublic"
        Me.lblSecurityPublic.Size = New System.Drawing.Size(322, 16)
        Me.lblSecurityPublic.TabIndex = 6
        Me.lblSecurityPublic.Text = "Same as Parent document up to public."
        '
        'lblDepartmentID
        '
        Me.lblDepartmentID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepartmentID.Location = New System.Drawing.Point(28, 28)
        Me.lblDepartmentID.Name = "lblDepartmentID"
        Me.lblDepartmentID.Size = New System.Drawing.Size(92, 16)
        Me.lblDepartmentID.TabIndex = 0
        Me.lblDepartmentID.Text = "Owner Group:"
        Me.tipMain.SetToolTip(Me.lblDepartmentID, "The department or group that owns this attachment.")
        '
        'lblSecurityInternal
        '
        Appearance47.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblSecurityInternal.Appearance = Appearance47
        Me.lblSecurityInternal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSecurityInternal.Location = New System.Drawing.Point(128, 126)
        Me.lblSecurityInternal.Name = "lblSecurityInternal"
        Me.lblSecurityInternal.Size = New System.Drawing.Size(322, 16)
        Me.lblSecurityInternal.TabIndex = 5
        Me.lblSecurityInternal.Text = "Same as Parent document except public."
        '
        'lblSecurityDepartmental
        '
        Appearance38.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblSecurityDepartmental.Appearance = Appearance38
        Me.lblSecurityDepartmental.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSecurityDepartmental.Location = New System.Drawing.Point(128, 80)
        Me.lblSecurityDepartmental.Name = "lblSecurityDepartmental"
        Me.lblSecurityDepartmental.Size = New System.Drawing.Size(322, 16)
        Me.lblSecurityDepartmental.TabIndex = 4
        Me.lblSecurityDepartmental.Text = "Only users from the owner group."
        '
        'lblSecurityPrivate
        '
        Appearance39.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblSecurityPrivate.Appearance = Appearance39
        Me.lblSecurityPrivate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSecurityPrivate.Location = New System.Drawing.Point(128, 56)
        Me.lblSecurityPrivate.Name = "lblSecurityPrivate"
        Me.lblSecurityPrivate.Size = New System.Drawing.Size(322, 16)
        Me.lblSecurityPrivate.TabIndex = 3
        Me.lblSecurityPrivate.Text = "Only Me"
        '
        'optSecurity
        '
        Appearance42.BackColorDisabled = System.Drawing.Color.Transparent
        Me.optSecurity.Appearance = Appearance42
        Me.optSecurity.BackColor = System.Drawing.Color.Transparent
        Me.optSecurity.BackColorInternal = System.Drawing.Color.Transparent
        Me.optSecurity.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        ValueListItem1.DataValue = CType(20, Byte)
        ValueListItem1.DisplayText = "Private"
        ValueListItem2.DataValue = CType(40, Byte)
        ValueListItem2.DisplayText = "Departmental"
        ValueListItem3.DataValue = CType(50, Byte)
        ValueListItem3.DisplayText = "Confidential"
        ValueListItem4.DataValue = CType(60, Byte)
        ValueListItem4.DisplayText = "Internal"
        ValueListItem7.DataValue = CType(80, Byte)
        ValueListItem7.DisplayText = "Public"
        Me.optSecurity.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem7})
        Me.optSecurity.ItemSpacingVertical = 9
        Me.optSecurity.Location = New System.Drawing.Point(28, 52)
        Me.optSecurity.Name = "optSecurity"
        Me.optSecurity.Size = New System.Drawing.Size(102, 115)
        Me.optSecurity.TabIndex = 2
        Me.optSecurity.TextIndentation = 4
        '
        'grpInclude
        '
        Me.grpInclude.BackColorInternal = System.Drawing.Color.Transparent
        Me.grpInclude.Controls.Add(Me.lblIncludeInternalID)
        Me.grpInclude.Controls.Add(Me.optIncludeInternal)
        Me.grpInclude.Controls.Add(Me.lblIncludeLetterID)
        Me.grpInclude.Controls.Add(Me.lblIncludeAgendaID)
        Me.grpInclude.Controls.Add(Me.optIncludeLetter)
        Me.grpInclude.Controls.Add(Me.chkIncludeRange)
        Me.grpInclude.Controls.Add(Me.txtIncludeRange)
        Me.grpInclude.Controls.Add(Me.optIncludeAgenda)
        Me.grpInclude.Location = New System.Drawing.Point(20, 20)
        Me.grpInclude.Name = "grpInclude"
        Me.grpInclude.Size = New System.Drawing.Size(456, 112)
        Me.grpInclude.TabIndex = 0
        Me.grpInclude.Text = "Agenda Options"
        Me.grpInclude.UseMnemonic = False
        '
        'lblIncludeInternalID
        '
        Me.lblIncludeInternalID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblIncludeInternalID.Location = New System.Drawing.Point(16, 60)
        Me.lblIncludeInternalID.Name = "lblIncludeInternalID"
        Me.lblIncludeInternalID.Size = New System.Drawing.Size(96, 16)
        Me.lblIncludeInternalID.TabIndex = 6
        Me.lblIncludeInternalID.Text = "Internal Agendas:"
        UltraToolTipInfo1.ToolTipTitle = "Internal Agenda Include Options"
        Me.tip.SetUltraToolTip(Me.lblIncludeInternalID, UltraToolTipInfo1)
        Me.lblIncludeInternalID.Visible = False
        '
        'optIncludeInternal
        '
        Appearance2.BackColorDisabled = System.Drawing.Color.Transparent
        Me.optIncludeInternal.Appearance = Appearance2
        Me.optIncludeInternal.BackColor = System.Drawing.Color.Transparent
        Me.optIncludeInternal.BackColorInternal = System.Drawing.Color.Transparent
        Me.optIncludeInternal.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        ValueListItem8.DataValue = CType(10, Byte)
        ValueListItem8.DisplayText = "None"
        ValueListItem9.DataValue = CType(20, Byte)
        ValueListItem9.DisplayText = "Reference Only"
        ValueListItem10.DataValue = CType(30, Byte)
        ValueListItem10.DisplayText = "Include"
        Me.optIncludeInternal.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem8, ValueListItem9, ValueListItem10})
        Me.optIncludeInternal.ItemSpacingHorizontal = 24
        Me.optIncludeInternal.Location = New System.Drawing.Point(116, 60)
        Me.optIncludeInternal.Name = "optIncludeInternal"
        Me.optIncludeInternal.Size = New System.Drawing.Size(304, 16)
        Me.optIncludeInternal.TabIndex = 7
        Me.optIncludeInternal.TextIndentation = 4
        UltraToolTipInfo5.ToolTipText = resources.GetString("UltraToolTipInfo3.ToolTipText")
        UltraToolTipInfo5.ToolTipTitle = "Internal Agenda Include Options"
        Me.tip.SetUltraToolTip(Me.optIncludeInternal, UltraToolTipInfo5)
        Me.optIncludeInternal.Visible = False
        '
        'lblIncludeLetterID
        '
        Me.lblIncludeLetterID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblIncludeLetterID.Location = New System.Drawing.Point(16, 92)
        Me.lblIncludeLetterID.Name = "lblIncludeLetterID"
        Me.lblIncludeLetterID.Size = New System.Drawing.Size(48, 16)
        Me.lblIncludeLetterID.TabIndex = 2
        Me.lblIncludeLetterID.Text = "Letters:"
        Me.lblIncludeLetterID.Visible = False
        '
        'lblIncludeAgendaID
        '
        Me.lblIncludeAgendaID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblIncludeAgendaID.Location = New System.Drawing.Point(16, 32)
        Me.lblIncludeAgendaID.Name = "lblIncludeAgendaID"
        Me.lblIncludeAgendaID.Size = New System.Drawing.Size(96, 16)
        Me.lblIncludeAgendaID.TabIndex = 0
        Me.lblIncludeAgendaID.Text = "Agendas:"
        UltraToolTipInfo4.ToolTipTitle = "Agenda Include Options"
        Me.tip.SetUltraToolTip(Me.lblIncludeAgendaID, UltraToolTipInfo4)
        '
        'optIncludeLetter
        '
        Appearance1010.BackColorDisabled = System.Drawing.Color.Transparent
        Me.optIncludeLetter.Appearance = Appearance1010
        Me.optIncludeLetter.BackColor = System.Drawing.Color.Transparent
        Me.optIncludeLetter.BackColorInternal = System.Drawing.Color.Transparent
        Me.optIncludeLetter.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        ValueListItem11.DataValue = CType(10, Byte)
        ValueListItem11.DisplayText = "None"
        ValueListItem12.DataValue = CType(20, Byte)
        ValueListItem12.DisplayText = "Reference Only"
        ValueListItem13.DataValue = CType(30, Byte)
        ValueListItem13.DisplayText = "Include"
        Me.optIncludeLetter.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem11, ValueListItem12, ValueListItem13})
        Me.optIncludeLetter.ItemSpacingHorizontal = 24
        Me.optIncludeLetter.Location = New System.Drawing.Point(116, 92)
        Me.optIncludeLetter.Name = "optIncludeLetter"
        Me.optIncludeLetter.Size = New System.Drawing.Size(304, 16)
        Me.optIncludeLetter.TabIndex = 3
        Me.optIncludeLetter.TextIndentation = 4
        Me.optIncludeLetter.Visible = False
        '
        'chkIncludeRange
        '
        Me.chkIncludeRange.BackColor = System.Drawing.Color.Transparent
        Me.chkIncludeRange.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkIncludeRange.Enabled = False
        Me.chkIncludeRange.Location = New System.Drawing.Point(84, 88)
        Me.chkIncludeRange.Name = "chkIncludeRange"
        Me.chkIncludeRange.Size = New System.Drawing.Size(68, 20)
        Me.chkIncludeRange.TabIndex = 4
        Me.chkIncludeRange.Text = "Range"
        Me.chkIncludeRange.Visible = False
        '
        'txtIncludeRange
        '
        Me.txtIncludeRange.Enabled = False
        Me.txtIncludeRange.Location = New System.Drawing.Point(152, 88)
        Me.txtIncludeRange.MaxLength = 100
        Me.txtIncludeRange.Name = "txtIncludeRange"
        Me.txtIncludeRange.Size = New System.Drawing.Size(268, 21)
        Me.txtIncludeRange.TabIndex = 5
        Me.txtIncludeRange.Visible = False
        '
        'optIncludeAgenda
        '
        Appearance60.BackColorDisabled = System.Drawing.Color.Transparent
        Me.optIncludeAgenda.Appearance = Appearance60
        Me.optIncludeAgenda.BackColor = System.Drawing.Color.Transparent
        Me.optIncludeAgenda.BackColorInternal = System.Drawing.Color.Transparent
        Me.optIncludeAgenda.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        ValueListItem14.DataValue = CType(10, Byte)
        ValueListItem14.DisplayText = "None"
        ValueListItem15.DataValue = CType(20, Byte)
        ValueListItem15.DisplayText = "Linked"
        ValueListItem16.DataValue = CType(30, Byte)
        ValueListItem16.DisplayText = "Include"
        Me.optIncludeAgenda.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem14, ValueListItem15, ValueListItem16})
        Me.optIncludeAgenda.ItemSpacingHorizontal = 24
        Me.optIncludeAgenda.Location = New System.Drawing.Point(116, 32)
        Me.optIncludeAgenda.Name = "optIncludeAgenda"
        Me.optIncludeAgenda.Size = New System.Drawing.Size(304, 16)
        Me.optIncludeAgenda.TabIndex = 1
        Me.optIncludeAgenda.TextIndentation = 4
        UltraToolTipInfo6.ToolTipText = resources.GetString("UltraToolTipInfo5.ToolTipText")
        UltraToolTipInfo6.ToolTipTitle = "Agenda Include Options"
        Me.tip.SetUltraToolTip(Me.optIncludeAgenda, UltraToolTipInfo6)
        InitializeComponentPart2()
    End Sub

End Class
