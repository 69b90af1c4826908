Partial Class frmDashboard
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDashboard))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim OptionSet2 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchUser")
        Dim OptionSet1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchOther")
        Dim OptionSet3 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchText")
        Dim OptionSet4 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchDate")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Resolution")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Resolution")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionEdit")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionEdit")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionShowFiltersAdvanced", "")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Resolution")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionEdit")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewRefresh")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionNew")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionShowFiltersAdvanced", "")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewRefresh")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewRefresh")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ResolutionView")
        Dim ListTool1 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("ResolutionViewList")
        Dim ListTool2 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("ResolutionViewList")
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("IncludeSkipped", "")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("DateFilter")
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("IncludeSkipped", "")
        Dim ListTool3 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("DateFilterList")
        Dim ListTool4 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("DateFilterList")
        Dim ListToolItem1 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem("1")
        Dim ListToolItem2 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem("3")
        Dim ListToolItem3 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem("6")
        Dim ListToolItem4 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem("12")
        Dim ListToolItem5 As Infragistics.Win.UltraWinToolbars.ListToolItem = New Infragistics.Win.UltraWinToolbars.ListToolItem("-1")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Attachment", -1)
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentID")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sort")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentTypeID", -1, 362318032)
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FormalNumber")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentVisibilityID")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IncludeAgendaID")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IncludeLetterID")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IncludeRange")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Path")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileSize")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Locked")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LockedUserID")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RevisionNum")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentCategoryID")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreatedUserID")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Updated")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UpdatedUserID")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentResolutionApproval")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentAgendaItem")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentMinutesItem")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentAttachmentReview")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentResLog")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentDocRevision")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Attachment_Snapshot")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Visibility", 0)
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lock", 1)
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReviewStatus", 2)
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Progress", 3)
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(362318032)
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Resolution", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LegiFileTypeID", -1, 21402032)
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortTitle")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingGroupID", -1, 7204469)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID", -1, 7204469)
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionCategoryID", -1, 7205704)
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InitiatorUserID", -1, 7216626)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PreparerUserID", -1, 7216626)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserText1")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserText2")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup1", -1, 4656657)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup2", -1, 4656657)
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup3", -1, 4656657)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup4", -1, 4656657)
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDate1")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDate2")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserUser1", -1, 7216626)
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserUser2", -1, 7216626)
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDept1", -1, 7204469)
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDept2", -1, 7204469)
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormatDiscussion")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdatedDiscussion")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileDataDiscussion")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormatComments")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdatedComments")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileDataComments")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TrackChanges")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Submitted")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Adopted")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Abandoned")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RevisionNum")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FinImpDescription")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FinImpAffectsBudget")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNum")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNumDate")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNumFormatted")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionStatusID", -1, 137002297, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Confidential")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Locked")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LockedUserID", -1, 7216626)
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLocked")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLockedUserID")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLockedMeetingID")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SuperLocked")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VotePassBasisID")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Updated")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UpdatedUserID", -1, 7216626)
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionApproval")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionPublicHearing")
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionMinutesItem")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionRecipient")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionLegalNotice")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionLetterItem")
        Dim UltraGridColumn105 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionBudgetLine")
        Dim UltraGridColumn106 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionAttachment")
        Dim UltraGridColumn107 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionSponsor")
        Dim UltraGridColumn108 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionTask")
        Dim UltraGridColumn109 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionFunction")
        Dim UltraGridColumn110 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionProject")
        Dim UltraGridColumn111 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResLink")
        Dim UltraGridColumn112 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResLog")
        Dim UltraGridColumn113 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionDocRevision")
        Dim UltraGridColumn114 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Resolution_UserDiscussion")
        Dim UltraGridColumn115 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Resolution_Snapshot")
        Dim UltraGridColumn3X As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Preview", 0)
        Dim UltraGridColumn2X As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingDate", 1)
        Dim UltraGridColumn1X As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RoutingStatus", 2)
        Dim UltraGridColumn116 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Origin", 3)
        Dim UltraGridColumn117 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentDepartment", 4)
        Dim UltraGridColumn118 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Projects", 5)
        Dim UltraGridColumn119 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Functions", 6)
        Dim UltraGridColumn120 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sponsors", 7)
        Dim UltraGridColumn121 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReviewGroup", 8)
        Dim UltraGridColumn122 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Placement", 9)
        Dim UltraGridColumn123 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentCount", 10)
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn124 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionSelect", 11)
        Dim UltraGridColumn125 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionRejected", 12)
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn126 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Completed", 13)
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7192360)
        Dim ValueList3 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7204469)
        Dim ValueList4 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7205704)
        Dim ValueList5 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7216626)
        Dim ValueList6 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(137002297)
        Dim ValueList7 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(21402032)
        Dim ValueList8 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61063063)
        Dim ValueList9 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61083719)
        Dim ValueList10 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(4656657)
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Task", -1)
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaskID")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Subject")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaskStatusID")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TaskPriorityID")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PercentCompleted")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DueDate")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("StartDate")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CompletionDate")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReminderDate")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EstimatedWork")
        Dim UltraGridColumn127 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ActualWork")
        Dim UltraGridColumn128 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn129 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Summary")
        Dim UltraGridColumn130 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn131 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn132 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated")
        Dim UltraGridColumn133 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim UltraGridColumn134 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreatedUserID")
        Dim UltraGridColumn135 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Updated")
        Dim UltraGridColumn136 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UpdatedUserID")
        Dim UltraGridColumn137 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Task_TaskAssignment")
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueList11 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(10624782)
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance354 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueList12 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(12267297)
        Me.cmdRefresh = New Infragistics.Win.Misc.UltraButton
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel
        Me.lblSubTitle = New Infragistics.Win.Misc.UltraLabel
        Me.pbTile = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.tipForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.pnlRes = New System.Windows.Forms.Panel
        Me.cmdLegiFileFilter = New Infragistics.Win.Misc.UltraDropDownButton
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.gridAttachment = New MinuteTraq.GarnoDor.Controls.Grid
        Me.dsMain = New M2Common.DB
        Me.gridRes = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cmdApprove = New Infragistics.Win.Misc.UltraButton
        Me.cmdDateFilter = New Infragistics.Win.Misc.UltraDropDownButton
        Me.pnlTask = New System.Windows.Forms.Panel
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label
        Me.pnlMain = New MinuteTraq.GarnoDor.Controls.Panel
        Me.pnlAttachment = New System.Windows.Forms.Panel
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label
        Me.gridTask = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me._frmResolutionList_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmResolutionList_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmResolutionList_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TextBox1 = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.pnlHeader.SuspendLayout()
        Me.pnlRes.SuspendLayout()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.pnlTask.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlAttachment.SuspendLayout()
        CType(Me.gridTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRefresh
        '
        Appearance1.Image = CType(resources.GetObject("Appearance164.Image"), Object)
        Me.cmdRefresh.Appearance = Appearance1
        Me.cmdRefresh.Location = New System.Drawing.Point(123, 12)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(72, 24)
        Me.cmdRefresh.TabIndex = 6
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdClose
        '
        Me.cmdClose.AcceptsFocus = False
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(44, 36)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.ShowFocusRect = False
        Me.cmdClose.ShowOutline = False
        Me.cmdClose.Size = New System.Drawing.Size(0, 0)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.White
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Controls.Add(Me.lblSubTitle)
        Me.pnlHeader.Controls.Add(Me.pbTile)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 48)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(843, 58)
        Me.pnlHeader.TabIndex = 3
        '
        'lblTitle
        '
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Verdana"
        Appearance2.FontData.SizeInPoints = 14.0!
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance2
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Location = New System.Drawing.Point(56, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(787, 34)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Dashboard"
        Me.lblTitle.UseMnemonic = False
        Me.lblTitle.WrapText = False
        '
        'lblSubTitle
        '
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSubTitle.Appearance = Appearance3
        Me.lblSubTitle.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSubTitle.Location = New System.Drawing.Point(56, 34)
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Size = New System.Drawing.Size(787, 24)
        Me.lblSubTitle.TabIndex = 2
        Me.lblSubTitle.Text = "View all your open tasks and item reviews here."
        Me.lblSubTitle.UseMnemonic = False
        Me.lblSubTitle.WrapText = False
        '
        'pbTile
        '
        Me.pbTile.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbTile.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbTile.Image = CType(resources.GetObject("pbTile.Image"), Object)
        Me.pbTile.Location = New System.Drawing.Point(0, 0)
        Me.pbTile.Name = "pbTile"
        Me.pbTile.Size = New System.Drawing.Size(56, 58)
        Me.pbTile.TabIndex = 0
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.Transparent
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(679, 106)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(164, 450)
        Me.pnlRight.TabIndex = 25
        Me.pnlRight.Visible = False
        '
        'pnlRes
        '
        Me.pnlRes.BackColor = System.Drawing.Color.Transparent
        Me.pnlRes.Controls.Add(Me.cmdLegiFileFilter)
        Me.pnlRes.Controls.Add(Me.Panel4)
        Me.pnlRes.Controls.Add(Me.cmdDateFilter)
        Me.pnlRes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRes.Location = New System.Drawing.Point(8, 0)
        Me.pnlRes.Name = "pnlRes"
        Me.pnlRes.Size = New System.Drawing.Size(646, 44)
        Me.pnlRes.TabIndex = 0
        '
        'cmdLegiFileFilter
        '
        Me.cmdLegiFileFilter.AcceptsFocus = False
        Appearance4.ForeColor = System.Drawing.Color.DarkBlue
        Appearance4.Image = CType(resources.GetObject("Appearance88.Image"), Object)
        Appearance4.TextHAlignAsString = "Left"
        Me.cmdLegiFileFilter.Appearance = Appearance4
        Me.cmdLegiFileFilter.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLegiFileFilter.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdLegiFileFilter.Location = New System.Drawing.Point(0, 12)
        Me.cmdLegiFileFilter.Name = "cmdLegiFileFilter"
        Me.cmdLegiFileFilter.PopupItemKey = "ResolutionView"
        Me.cmdLegiFileFilter.PopupItemProvider = Me.tbForm
        Me.cmdLegiFileFilter.ShowFocusRect = False
        Me.cmdLegiFileFilter.ShowOutline = False
        Me.cmdLegiFileFilter.Size = New System.Drawing.Size(244, 26)
        Me.cmdLegiFileFilter.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnRight
        Me.cmdLegiFileFilter.TabIndex = 8
        Me.cmdLegiFileFilter.Text = "Waiting for My Approval"
        Me.cmdLegiFileFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'tbForm
        '
        Me.tbForm.DesignerFlags = 0
        Me.tbForm.DockWithinContainer = Me
        Me.tbForm.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        OptionSet2.AllowAllUp = False
        OptionSet1.AllowAllUp = False
        OptionSet3.AllowAllUp = False
        OptionSet4.AllowAllUp = False
        Me.tbForm.OptionSets.Add(OptionSet2)
        Me.tbForm.OptionSets.Add(OptionSet1)
        Me.tbForm.OptionSets.Add(OptionSet3)
        Me.tbForm.OptionSets.Add(OptionSet4)
        Me.tbForm.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3, PopupMenuTool4})
        UltraToolbar1.Text = "Resolution"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2})
        UltraToolbar2.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        Appearance30.Image = CType(resources.GetObject("Appearance66.Image"), Object)
        ButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance30
        ButtonTool3.SharedPropsInternal.Caption = "Delete Document"
        ButtonTool3.SharedPropsInternal.Category = "Resolution"
        ButtonTool3.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool4.SharedPropsInternal.Caption = "Edit"
        ButtonTool4.SharedPropsInternal.Category = "Resolution"
        ButtonTool4.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        PopupMenuTool5.SharedPropsInternal.Caption = "Edit"
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        PopupMenuTool5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, StateButtonTool1})
        PopupMenuTool6.SharedPropsInternal.Caption = "Resolution"
        PopupMenuTool6.SharedPropsInternal.Category = "Resolution"
        PopupMenuTool6.SharedPropsInternal.Visible = False
        PopupMenuTool6.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8})
        Appearance5.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool9.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool9.SharedPropsInternal.Caption = "New"
        ButtonTool9.SharedPropsInternal.Category = "Resolution"
        Appearance6.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        StateButtonTool2.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        StateButtonTool2.SharedPropsInternal.Caption = "Show Advanced Filters"
        StateButtonTool2.SharedPropsInternal.Category = "Resolution"
        Appearance7.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool10.SharedPropsInternal.Caption = "Refresh Dashboard"
        ButtonTool10.SharedPropsInternal.Category = "Resolution"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        PopupMenuTool7.SharedPropsInternal.Caption = "View"
        PopupMenuTool7.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11})
        PopupMenuTool8.SharedPropsInternal.Caption = "File"
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        PopupMenuTool8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool13})
        Appearance8.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool14.SharedPropsInternal.Caption = "Print List"
        ButtonTool14.SharedPropsInternal.Enabled = False
        ButtonTool14.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Appearance9.Image = CType(resources.GetObject("Appearance80.Image"), Object)
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance9
        ButtonTool15.SharedPropsInternal.Caption = "Print Preview"
        ButtonTool15.SharedPropsInternal.Enabled = False
        PopupMenuTool9.SharedPropsInternal.Caption = "ResolutionView"
        PopupMenuTool9.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ListTool1})
        ListTool2.SharedPropsInternal.Caption = "ResolutionViewList"
        StateButtonTool3.SharedPropsInternal.Caption = "Include Skipped Items"
        PopupMenuTool10.SharedPropsInternal.Caption = "Date Filter"
        PopupMenuTool10.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool4, ListTool3})
        ListToolItem1.Key = "1"
        ListToolItem1.Text = "Past Month"
        ListToolItem2.Key = "3"
        ListToolItem2.Text = "Past Three Months"
        ListToolItem3.Key = "6"
        ListToolItem3.Text = "Past Six Months"
        ListToolItem4.Key = "12"
        ListToolItem4.Text = "Past Year"
        ListToolItem5.Key = "-1"
        ListToolItem5.Text = "All Time"
        ListTool4.ListToolItemsInternal.Add(ListToolItem1)
        ListTool4.ListToolItemsInternal.Add(ListToolItem2)
        ListTool4.ListToolItemsInternal.Add(ListToolItem3)
        ListTool4.ListToolItemsInternal.Add(ListToolItem4)
        ListTool4.ListToolItemsInternal.Add(ListToolItem5)
        ListTool4.SharedPropsInternal.Caption = "Date Filter List"
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool4, PopupMenuTool5, PopupMenuTool6, ButtonTool9, StateButtonTool2, _
                ButtonTool10, PopupMenuTool7, PopupMenuTool8, ButtonTool14, ButtonTool15, PopupMenuTool9, ListTool2, StateButtonTool3, _
                PopupMenuTool10, ListTool4})
        Me.tbForm.SetContextMenuUltra(Me.gridAttachment, "Attach")
        '
        'gridAttachment
        '
        Me.gridAttachment.DataSource = Me.dsMain.Attachment
        Appearance10.BackColor = System.Drawing.Color.White
        Appearance10.BorderColor = System.Drawing.Color.DimGray
        Appearance10.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridAttachment.DisplayLayout.Appearance = Appearance10
        Me.gridAttachment.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn47.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn47.Header.VisiblePosition = 0
        UltraGridColumn47.Hidden = True
        UltraGridColumn47.Width = 22
        UltraGridColumn48.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn48.Header.Caption = "Doc ID"
        UltraGridColumn48.Header.VisiblePosition = 1
        UltraGridColumn48.MaxWidth = 75
        UltraGridColumn48.MinWidth = 75
        UltraGridColumn48.Width = 75
        UltraGridColumn49.Header.VisiblePosition = 2
        UltraGridColumn49.Hidden = True
        UltraGridColumn50.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn50.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn50.Header.Caption = ""
        UltraGridColumn50.Header.ToolTipText = "Type of Attachment"
        UltraGridColumn50.Header.VisiblePosition = 3
        UltraGridColumn50.Hidden = True
        UltraGridColumn50.MaxWidth = 20
        UltraGridColumn50.MinWidth = 20
        UltraGridColumn50.Width = 20
        UltraGridColumn51.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn51.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn51.Header.VisiblePosition = 5
        UltraGridColumn51.Width = 278
        UltraGridColumn52.Header.VisiblePosition = 6
        UltraGridColumn52.Hidden = True
        UltraGridColumn53.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn53.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn53.Header.Appearance = Appearance11
        UltraGridColumn53.Header.Fixed = True
        UltraGridColumn53.Header.VisiblePosition = 7
        UltraGridColumn53.Hidden = True
        UltraGridColumn53.Width = 17
        UltraGridColumn54.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn54.Header.VisiblePosition = 10
        UltraGridColumn54.Hidden = True
        UltraGridColumn54.Width = 37
        UltraGridColumn55.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn55.Header.VisiblePosition = 8
        UltraGridColumn55.Hidden = True
        UltraGridColumn55.Width = 36
        UltraGridColumn56.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn56.Header.VisiblePosition = 9
        UltraGridColumn56.Hidden = True
        UltraGridColumn56.Width = 39
        UltraGridColumn57.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn57.Header.VisiblePosition = 11
        UltraGridColumn57.Hidden = True
        UltraGridColumn57.Width = 46
        UltraGridColumn58.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn58.Header.VisiblePosition = 12
        UltraGridColumn58.Hidden = True
        UltraGridColumn58.Width = 49
        UltraGridColumn59.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn59.Header.VisiblePosition = 13
        UltraGridColumn59.Hidden = True
        UltraGridColumn59.Width = 53
        UltraGridColumn60.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn60.Header.VisiblePosition = 14
        UltraGridColumn60.Hidden = True
        UltraGridColumn60.Width = 54
        UltraGridColumn61.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn61.Header.VisiblePosition = 15
        UltraGridColumn61.Hidden = True
        UltraGridColumn61.Width = 35
        UltraGridColumn62.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn62.Header.VisiblePosition = 16
        UltraGridColumn62.Hidden = True
        UltraGridColumn62.Width = 66
        UltraGridColumn63.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn63.Header.VisiblePosition = 17
        UltraGridColumn63.Hidden = True
        UltraGridColumn63.Width = 65
        UltraGridColumn64.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn64.Header.VisiblePosition = 18
        UltraGridColumn64.Hidden = True
        UltraGridColumn64.Width = 75
        UltraGridColumn65.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance12.TextHAlignAsString = "Center"
        UltraGridColumn65.CellAppearance = Appearance12
        UltraGridColumn65.Header.Caption = "Rev #"
        UltraGridColumn65.Header.VisiblePosition = 19
        UltraGridColumn65.MaxWidth = 40
        UltraGridColumn65.MinWidth = 40
        UltraGridColumn65.Width = 40
        UltraGridColumn66.Header.VisiblePosition = 20
        UltraGridColumn66.Hidden = True
        UltraGridColumn67.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn67.Header.VisiblePosition = 21
        UltraGridColumn67.Hidden = True
        UltraGridColumn67.Width = 58
        UltraGridColumn68.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn68.Header.VisiblePosition = 22
        UltraGridColumn68.Hidden = True
        UltraGridColumn68.Width = 67
        UltraGridColumn69.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn69.Header.VisiblePosition = 23
        UltraGridColumn69.Hidden = True
        UltraGridColumn69.Width = 76
        UltraGridColumn70.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn70.Header.VisiblePosition = 24
        UltraGridColumn70.Hidden = True
        UltraGridColumn70.Width = 94
        UltraGridColumn71.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn71.Header.VisiblePosition = 32
        UltraGridColumn72.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn72.Header.VisiblePosition = 34
        UltraGridColumn73.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn73.Header.VisiblePosition = 31
        UltraGridColumn74.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn74.Header.VisiblePosition = 28
        UltraGridColumn75.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn75.Header.VisiblePosition = 30
        UltraGridColumn76.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn76.Header.VisiblePosition = 29
        UltraGridColumn77.Header.VisiblePosition = 33
        UltraGridColumn77.Hidden = True
        UltraGridColumn78.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn78.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn78.CellAppearance = Appearance13
        UltraGridColumn78.DataType = GetType(System.Drawing.Bitmap)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn78.Header.Appearance = Appearance14
        UltraGridColumn78.Header.Caption = ""
        UltraGridColumn78.Header.Fixed = True
        UltraGridColumn78.Header.ToolTipText = "Visibility"
        UltraGridColumn78.Header.VisiblePosition = 4
        UltraGridColumn78.Hidden = True
        UltraGridColumn78.MaxWidth = 20
        UltraGridColumn78.MinWidth = 20
        UltraGridColumn78.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Image
        UltraGridColumn78.Width = 20
        UltraGridColumn79.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn79.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn79.CellAppearance = Appearance15
        UltraGridColumn79.DataType = GetType(System.Drawing.Bitmap)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn79.Header.Appearance = Appearance16
        UltraGridColumn79.Header.Caption = ""
        UltraGridColumn79.Header.Fixed = True
        UltraGridColumn79.Header.ToolTipText = "Locked"
        UltraGridColumn79.Header.VisiblePosition = 27
        UltraGridColumn79.LockedWidth = True
        UltraGridColumn79.MaxWidth = 20
        UltraGridColumn79.MinWidth = 20
        UltraGridColumn79.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Image
        UltraGridColumn79.Width = 20
        UltraGridColumn80.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn80.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance17.TextVAlignAsString = "Middle"
        UltraGridColumn80.CellAppearance = Appearance17
        UltraGridColumn80.Header.Caption = "Review Status"
        UltraGridColumn80.Header.VisiblePosition = 25
        UltraGridColumn80.MinWidth = 75
        UltraGridColumn80.Width = 176
        UltraGridColumn81.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn81.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance18.TextHAlignAsString = "Center"
        UltraGridColumn81.CellAppearance = Appearance18
        UltraGridColumn81.Header.VisiblePosition = 26
        UltraGridColumn81.MaxWidth = 55
        UltraGridColumn81.MinWidth = 55
        UltraGridColumn81.Width = 55
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81})
        Me.gridAttachment.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.gridAttachment.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridAttachment.DisplayLayout.MaxBandDepth = 1
        Me.gridAttachment.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridAttachment.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridAttachment.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridAttachment.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridAttachment.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridAttachment.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance19.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.gridAttachment.DisplayLayout.Override.CellAppearance = Appearance19
        Me.gridAttachment.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridAttachment.DisplayLayout.Override.CellPadding = 0
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridAttachment.DisplayLayout.Override.HeaderAppearance = Appearance20
        Me.gridAttachment.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridAttachment.DisplayLayout.Override.HotTrackRowAppearance = Appearance21
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.gridAttachment.DisplayLayout.Override.RowAppearance = Appearance22
        Me.gridAttachment.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridAttachment.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.gridAttachment.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridAttachment.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridAttachment.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridAttachment.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance23.BackColor = System.Drawing.Color.White
        Me.gridAttachment.DisplayLayout.Override.TemplateAddRowAppearance = Appearance23
        Appearance24.BackColor = System.Drawing.Color.White
        Me.gridAttachment.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance24
        Me.gridAttachment.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridAttachment.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList1.Key = "AttachmentType"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList1.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.gridAttachment.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1})
        Me.gridAttachment.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridAttachment.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridAttachment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridAttachment.Location = New System.Drawing.Point(8, 371)
        Me.gridAttachment.Name = "gridAttachment"
        Me.gridAttachment.Size = New System.Drawing.Size(646, 92)
        Me.gridAttachment.TabIndex = 28
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'gridRes
        '
        Me.tbForm.SetContextMenuUltra(Me.gridRes, "Resolution")
        Me.gridRes.DataSource = Me.dsMain.Resolution
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BorderColor = System.Drawing.Color.DimGray
        Appearance25.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridRes.DisplayLayout.Appearance = Appearance25
        Me.gridRes.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand5.AutoPreviewField = "Preview"
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.Header.Caption = "Doc ID"
        UltraGridColumn1.Header.VisiblePosition = 1
        UltraGridColumn1.LockedWidth = True
        UltraGridColumn1.MinWidth = 54
        UltraGridColumn1.Width = 62
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.Header.Caption = "Type"
        UltraGridColumn2.Header.VisiblePosition = 2
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 66
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn3.Header.VisiblePosition = 8
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.Width = 14
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance26.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        UltraGridColumn4.CellAppearance = Appearance26
        UltraGridColumn4.Header.Caption = "Short Title"
        UltraGridColumn4.Header.VisiblePosition = 9
        UltraGridColumn4.Width = 458
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn5.Header.Caption = "Meeting Group"
        UltraGridColumn5.Header.VisiblePosition = 17
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 65
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn6.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn6.Header.Caption = "Meeting"
        UltraGridColumn6.Header.VisiblePosition = 19
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 60
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance27.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        UltraGridColumn7.CellAppearance = Appearance27
        UltraGridColumn7.Header.Caption = "Department"
        UltraGridColumn7.Header.VisiblePosition = 10
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 36
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance28.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        UltraGridColumn8.CellAppearance = Appearance28
        UltraGridColumn8.Header.Caption = "Category"
        UltraGridColumn8.Header.VisiblePosition = 13
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 135
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn9.Header.Caption = "Initiator"
        UltraGridColumn9.Header.VisiblePosition = 24
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.Width = 90
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn10.Header.Caption = "Preparer"
        UltraGridColumn10.Header.VisiblePosition = 29
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 90
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.Header.Caption = "User Text 1"
        UltraGridColumn11.Header.VisiblePosition = 20
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 84
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.Header.Caption = "User Text 2"
        UltraGridColumn12.Header.VisiblePosition = 22
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 47
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn13.Header.Caption = "User Lookup 1"
        UltraGridColumn13.Header.VisiblePosition = 26
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 44
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn14.Header.Caption = "User Lookup 2"
        UltraGridColumn14.Header.VisiblePosition = 28
        UltraGridColumn14.Hidden = True
        UltraGridColumn14.Width = 47
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn15.Header.Caption = "User Lookup 3"
        UltraGridColumn15.Header.VisiblePosition = 30
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.Width = 51
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn16.Header.Caption = "User Lookup 4"
        UltraGridColumn16.Header.VisiblePosition = 31
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 56
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn17.Header.Caption = "User Date 1"
        UltraGridColumn17.Header.VisiblePosition = 33
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.Width = 64
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn18.Header.Caption = "User Date 2"
        UltraGridColumn18.Header.VisiblePosition = 35
        UltraGridColumn18.Hidden = True
        UltraGridColumn18.Width = 76
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn19.Header.Caption = "User 1"
        UltraGridColumn19.Header.VisiblePosition = 21
        UltraGridColumn19.Hidden = True
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn20.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn20.Header.Caption = "User 2"
        UltraGridColumn20.Header.VisiblePosition = 23
        UltraGridColumn20.Hidden = True
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn21.Header.Caption = "User Dept 1"
        UltraGridColumn21.Header.VisiblePosition = 25
        UltraGridColumn21.Hidden = True
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn22.Header.Caption = "User Dept 2"
        UltraGridColumn22.Header.VisiblePosition = 27
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn23.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn23.Header.VisiblePosition = 34
        UltraGridColumn23.Hidden = True
        UltraGridColumn23.Width = 14
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn24.Format = "M/d/yy"
        UltraGridColumn24.Header.VisiblePosition = 38
        UltraGridColumn24.Hidden = True
        UltraGridColumn24.Width = 17
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn25.Header.VisiblePosition = 43
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.Width = 8
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn26.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn26.Header.VisiblePosition = 32
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 76
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn27.Format = "M/d/yy"
        UltraGridColumn27.Header.VisiblePosition = 36
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.Width = 80
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn28.Header.VisiblePosition = 41
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.Width = 68
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn29.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn29.Header.VisiblePosition = 37
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.Width = 76
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn30.Format = "M/d/yy"
        UltraGridColumn30.Header.VisiblePosition = 39
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.Width = 80
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn31.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn31.Header.VisiblePosition = 42
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.Width = 68
        UltraGridColumn32.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn32.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn32.Header.VisiblePosition = 45
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.Width = 19
        UltraGridColumn33.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn33.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn33.Format = "M/d/yy"
        UltraGridColumn33.Header.VisiblePosition = 48
        UltraGridColumn33.Hidden = True
        UltraGridColumn33.Width = 55
        UltraGridColumn34.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn34.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn34.Format = "M/d/yy"
        UltraGridColumn34.Header.VisiblePosition = 50
        UltraGridColumn34.Hidden = True
        UltraGridColumn34.Width = 55
        UltraGridColumn35.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn35.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn35.Format = "M/d/yy"
        UltraGridColumn35.Header.VisiblePosition = 46
        UltraGridColumn35.Hidden = True
        UltraGridColumn35.Width = 70
        UltraGridColumn36.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn36.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn36.Header.VisiblePosition = 52
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.Width = 16
        UltraGridColumn37.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn37.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn37.Header.VisiblePosition = 54
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.Width = 16
        UltraGridColumn38.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn38.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn38.ColumnChooserCaption = "Budget Affected"
        UltraGridColumn38.Header.Caption = "Budget"
        UltraGridColumn38.Header.ToolTipText = "Budget Affected"
        UltraGridColumn38.Header.VisiblePosition = 56
        UltraGridColumn38.Hidden = True
        UltraGridColumn38.Width = 18
        UltraGridColumn39.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn39.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn39.Header.VisiblePosition = 5
        UltraGridColumn39.Hidden = True
        UltraGridColumn39.Width = 13
        UltraGridColumn40.Header.VisiblePosition = 40
        UltraGridColumn40.Hidden = True
        UltraGridColumn41.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn41.Header.Caption = "Doc #"
        UltraGridColumn41.Header.VisiblePosition = 6
        UltraGridColumn41.Hidden = True
        UltraGridColumn41.Width = 94
        UltraGridColumn42.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn42.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn42.Header.Caption = "Status"
        UltraGridColumn42.Header.VisiblePosition = 3
        UltraGridColumn42.Hidden = True
        UltraGridColumn42.Width = 23
        UltraGridColumn43.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn43.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn43.Header.VisiblePosition = 44
        UltraGridColumn43.Hidden = True
        UltraGridColumn44.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn44.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn44.Format = "M/d/yy h:mm tt"
        UltraGridColumn44.Header.VisiblePosition = 57
        UltraGridColumn44.Hidden = True
        UltraGridColumn44.Width = 55
        UltraGridColumn45.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn45.Header.Caption = "Locked By"
        UltraGridColumn45.Header.VisiblePosition = 58
        UltraGridColumn45.Hidden = True
        UltraGridColumn45.Width = 90
        UltraGridColumn46.Header.VisiblePosition = 47
        UltraGridColumn46.Hidden = True
        UltraGridColumn86.Header.VisiblePosition = 49
        UltraGridColumn86.Hidden = True
        UltraGridColumn90.Header.VisiblePosition = 51
        UltraGridColumn90.Hidden = True
        UltraGridColumn92.Header.VisiblePosition = 53
        UltraGridColumn92.Hidden = True
        UltraGridColumn94.Header.VisiblePosition = 55
        UltraGridColumn94.Hidden = True
        UltraGridColumn96.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn96.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn96.Format = "M/d/yy"
        UltraGridColumn96.Header.Caption = "Prepared"
        UltraGridColumn96.Header.VisiblePosition = 59
        UltraGridColumn96.Hidden = True
        UltraGridColumn96.Width = 55
        UltraGridColumn97.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn97.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance29.TextHAlignAsString = "Right"
        UltraGridColumn97.CellAppearance = Appearance29
        UltraGridColumn97.Format = "M/d/yy"
        UltraGridColumn97.Header.VisiblePosition = 60
        UltraGridColumn97.Hidden = True
        UltraGridColumn97.Width = 55
        UltraGridColumn98.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn98.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn98.Header.Caption = "Updated By"
        UltraGridColumn98.Header.VisiblePosition = 61
        UltraGridColumn98.Hidden = True
        UltraGridColumn98.Width = 90
        UltraGridColumn99.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn99.Header.VisiblePosition = 83
        UltraGridColumn100.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn100.Header.VisiblePosition = 82
        UltraGridColumn101.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn101.Header.VisiblePosition = 81
        UltraGridColumn102.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn102.Header.VisiblePosition = 80
        UltraGridColumn103.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn103.Header.VisiblePosition = 79
        UltraGridColumn104.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn104.Header.VisiblePosition = 78
        UltraGridColumn105.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn105.Header.VisiblePosition = 77
        UltraGridColumn106.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn106.Header.VisiblePosition = 75
        UltraGridColumn107.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn107.Header.VisiblePosition = 74
        UltraGridColumn108.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn108.Header.VisiblePosition = 73
        UltraGridColumn109.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn109.Header.VisiblePosition = 72
        UltraGridColumn110.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn110.Header.VisiblePosition = 71
        UltraGridColumn111.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn111.Header.VisiblePosition = 69
        UltraGridColumn112.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn112.Header.VisiblePosition = 68
        UltraGridColumn113.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn113.Header.VisiblePosition = 67
        UltraGridColumn114.Header.VisiblePosition = 70
        UltraGridColumn114.Hidden = True
        UltraGridColumn115.Header.VisiblePosition = 76
        UltraGridColumn115.Hidden = True
        UltraGridColumn3X.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3X.Header.VisiblePosition = 62
        UltraGridColumn3X.Hidden = True
        UltraGridColumn3X.Width = 130
        UltraGridColumn2X.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2X.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2X.DataType = GetType(Date)
        UltraGridColumn2X.Format = "MM/dd/yy hh:mm tt"
        UltraGridColumn2X.Header.Caption = "Meeting"
        UltraGridColumn2X.Header.VisiblePosition = 18
        UltraGridColumn2X.Hidden = True
        UltraGridColumn2X.Width = 53
        UltraGridColumn1X.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1X.Header.Caption = "Routing Status"
        UltraGridColumn1X.Header.VisiblePosition = 4
        UltraGridColumn1X.Hidden = True
        UltraGridColumn1X.MinWidth = 100
        UltraGridColumn1X.Width = 100
        UltraGridColumn116.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn116.Header.VisiblePosition = 12
        UltraGridColumn116.Hidden = True
        UltraGridColumn116.Width = 75
        UltraGridColumn117.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn117.Header.Caption = "Parent"
        UltraGridColumn117.Header.VisiblePosition = 11
        UltraGridColumn117.Hidden = True
        UltraGridColumn117.Width = 100
        UltraGridColumn118.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn118.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn118.Header.VisiblePosition = 15
        UltraGridColumn118.Hidden = True
        UltraGridColumn118.Width = 100
        UltraGridColumn119.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn119.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn119.Header.VisiblePosition = 16
        UltraGridColumn119.Hidden = True
        UltraGridColumn119.Width = 100
        UltraGridColumn120.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn120.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn120.Header.VisiblePosition = 14
        UltraGridColumn120.Hidden = True
        UltraGridColumn120.Width = 100
        UltraGridColumn121.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn121.Header.Caption = "Review Group"
        UltraGridColumn121.Header.VisiblePosition = 63
        UltraGridColumn121.Hidden = True
        UltraGridColumn121.Width = 91
        UltraGridColumn122.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn122.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn122.Header.VisiblePosition = 64
        UltraGridColumn122.Hidden = True
        UltraGridColumn122.Width = 91
        UltraGridColumn123.ColumnChooserCaption = "Attachments"
        UltraGridColumn123.DataType = GetType(System.Drawing.Bitmap)
        Appearance31.Image = CType(resources.GetObject("Appearance56.Image"), Object)
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn123.Header.Appearance = Appearance31
        UltraGridColumn123.Header.Caption = ""
        UltraGridColumn123.Header.ToolTipText = "Attachments"
        UltraGridColumn123.Header.VisiblePosition = 7
        UltraGridColumn123.Hidden = True
        UltraGridColumn123.MaxWidth = 22
        UltraGridColumn123.MinWidth = 22
        UltraGridColumn123.Width = 22
        UltraGridColumn124.DataType = GetType(Boolean)
        UltraGridColumn124.DefaultCellValue = False
        UltraGridColumn124.Header.Caption = ""
        UltraGridColumn124.Header.VisiblePosition = 0
        UltraGridColumn124.LockedWidth = True
        UltraGridColumn124.MinWidth = 20
        UltraGridColumn124.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
        UltraGridColumn124.Width = 28
        Appearance32.FontData.BoldAsString = "True"
        Appearance32.ForeColor = System.Drawing.Color.Maroon
        Appearance32.TextHAlignAsString = "Center"
        Appearance32.TextVAlignAsString = "Middle"
        UltraGridColumn125.CellAppearance = Appearance32
        UltraGridColumn125.Header.Caption = ""
        UltraGridColumn125.Header.VisiblePosition = 65
        UltraGridColumn125.LockedWidth = True
        UltraGridColumn125.MinWidth = 83
        UltraGridColumn125.Width = 96
        UltraGridColumn126.DataType = GetType(Date)
        UltraGridColumn126.Header.VisiblePosition = 66
        UltraGridColumn126.Hidden = True
        UltraGridColumn126.Width = 88
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn86, UltraGridColumn90, UltraGridColumn92, UltraGridColumn94, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100, UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104, UltraGridColumn105, UltraGridColumn106, UltraGridColumn107, UltraGridColumn108, UltraGridColumn109, UltraGridColumn110, UltraGridColumn111, UltraGridColumn112, UltraGridColumn113, UltraGridColumn114, UltraGridColumn115, UltraGridColumn3X, UltraGridColumn2X, UltraGridColumn1X, UltraGridColumn116, UltraGridColumn117, UltraGridColumn118, UltraGridColumn119, UltraGridColumn120, UltraGridColumn121, UltraGridColumn122, UltraGridColumn123, UltraGridColumn124, UltraGridColumn125, UltraGridColumn126})
        UltraGridBand5.Header.Caption = ""
        Me.gridRes.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.gridRes.DisplayLayout.GroupByBox.Hidden = True
        Me.gridRes.DisplayLayout.MaxBandDepth = 1
        Me.gridRes.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridRes.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridRes.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridRes.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Appearance33.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance33.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.gridRes.DisplayLayout.Override.CellAppearance = Appearance33
        Me.gridRes.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridRes.DisplayLayout.Override.CellPadding = 0
        Me.gridRes.DisplayLayout.Override.GroupByColumnsHidden = Infragistics.Win.DefaultableBoolean.[True]
        Appearance34.FontData.BoldAsString = "True"
        Appearance34.ForeColor = System.Drawing.Color.Navy
        Me.gridRes.DisplayLayout.Override.GroupByRowAppearance = Appearance34
        Me.gridRes.DisplayLayout.Override.GroupByRowInitialExpansionState = Infragistics.Win.UltraWinGrid.GroupByRowInitialExpansionState.Expanded
        Me.gridRes.DisplayLayout.Override.GroupByRowSpacingBefore = 2
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridRes.DisplayLayout.Override.HeaderAppearance = Appearance35
        Me.gridRes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridRes.DisplayLayout.Override.HotTrackRowAppearance = Appearance36
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.gridRes.DisplayLayout.Override.RowAppearance = Appearance37
        Appearance38.ForeColor = System.Drawing.Color.Blue
        Me.gridRes.DisplayLayout.Override.RowPreviewAppearance = Appearance38
        Me.gridRes.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridRes.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.gridRes.DisplayLayout.Override.RowSizingAutoMaxLines = 10
        Me.gridRes.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridRes.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridRes.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridRes.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridRes.DisplayLayout.Scrollbars = Infragistics.Win.UltraWinGrid.Scrollbars.None
        Me.gridRes.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridRes.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        ValueList2.Key = "Meeting"
        ValueList2.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList3.Key = "Department"
        ValueList3.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList4.Key = "ResolutionCategory"
        ValueList4.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList5.Key = "User"
        ValueList5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList6.Key = "ResolutionStatus"
        ValueList6.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList7.Key = "LegiFileType"
        ValueList7.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList8.Key = "FunctionalCategory"
        ValueList8.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList9.Key = "Project"
        ValueList9.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList10.Key = "LegiLookup"
        ValueList10.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridRes.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList2, ValueList3, ValueList4, ValueList5, ValueList6, ValueList7, ValueList8, ValueList9, ValueList10})
        Me.gridRes.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridRes.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.gridRes.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridRes.Location = New System.Drawing.Point(8, 44)
        Me.gridRes.Name = "gridRes"
        Me.gridRes.Size = New System.Drawing.Size(646, 147)
        Me.gridRes.TabIndex = 9
        Me.gridRes.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmdApprove)
        Me.Panel4.Controls.Add(Me.cmdRefresh)
        Me.Panel4.Controls.Add(Me.cmdClose)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(448, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(198, 44)
        Me.Panel4.TabIndex = 7
        '
        'cmdApprove
        '
        Appearance39.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        Me.cmdApprove.Appearance = Appearance39
        Me.cmdApprove.Location = New System.Drawing.Point(44, 12)
        Me.cmdApprove.Name = "cmdApprove"
        Me.cmdApprove.Size = New System.Drawing.Size(72, 24)
        Me.cmdApprove.TabIndex = 7
        Me.cmdApprove.Text = "Approve"
        Me.cmdApprove.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.cmdApprove.Visible = False
        '
        'cmdDateFilter
        '
        Me.cmdDateFilter.AcceptsFocus = False
        Appearance40.ForeColor = System.Drawing.Color.DarkBlue
        Appearance40.Image = CType(resources.GetObject("Appearance102.Image"), Object)
        Appearance40.TextHAlignAsString = "Left"
        Me.cmdDateFilter.Appearance = Appearance40
        Me.cmdDateFilter.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDateFilter.ImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDateFilter.Location = New System.Drawing.Point(255, 12)
        Me.cmdDateFilter.Name = "cmdDateFilter"
        Me.cmdDateFilter.PopupItemKey = "DateFilter"
        Me.cmdDateFilter.PopupItemProvider = Me.tbForm
        Me.cmdDateFilter.ShowFocusRect = False
        Me.cmdDateFilter.ShowOutline = False
        Me.cmdDateFilter.Size = New System.Drawing.Size(191, 26)
        Me.cmdDateFilter.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnRight
        Me.cmdDateFilter.TabIndex = 9
        Me.cmdDateFilter.Text = "Past Three Months"
        Me.cmdDateFilter.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'pnlTask
        '
        Me.pnlTask.Controls.Add(Me.Label1)
        Me.pnlTask.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTask.Location = New System.Drawing.Point(8, 191)
        Me.pnlTask.Name = "pnlTask"
        Me.pnlTask.Size = New System.Drawing.Size(646, 44)
        Me.pnlTask.TabIndex = 26
        '
        'Label1
        '
        Appearance41.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        Appearance41.TextVAlignAsString = "Middle"
        Me.Label1.Appearance = Appearance41
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label1.ImageSize = New System.Drawing.Size(24, 24)
        Me.Label1.Location = New System.Drawing.Point(4, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Tasks"
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.gridAttachment)
        Me.pnlMain.Controls.Add(Me.pnlAttachment)
        Me.pnlMain.Controls.Add(Me.gridTask)
        Me.pnlMain.Controls.Add(Me.pnlTask)
        Me.pnlMain.Controls.Add(Me.gridRes)
        Me.pnlMain.Controls.Add(Me.pnlRes)
        Me.pnlMain.DisableScrollToControl = True
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 106)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        Me.pnlMain.Size = New System.Drawing.Size(679, 450)
        Me.pnlMain.TabIndex = 31
        '
        'pnlAttachment
        '
        Me.pnlAttachment.BackColor = System.Drawing.Color.Transparent
        Me.pnlAttachment.Controls.Add(Me.Label2)
        Me.pnlAttachment.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAttachment.Location = New System.Drawing.Point(8, 327)
        Me.pnlAttachment.Name = "pnlAttachment"
        Me.pnlAttachment.Size = New System.Drawing.Size(646, 44)
        Me.pnlAttachment.TabIndex = 27
        '
        'Label2
        '
        Appearance42.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        Appearance42.TextVAlignAsString = "Middle"
        Me.Label2.Appearance = Appearance42
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label2.ImageSize = New System.Drawing.Size(24, 24)
        Me.Label2.Location = New System.Drawing.Point(4, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(248, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Attachment Review"
        '
        'gridTask
        '
        Me.gridTask.DataSource = Me.dsMain.Task
        Appearance43.BackColor = System.Drawing.Color.White
        Appearance43.BorderColor = System.Drawing.Color.DimGray
        Appearance43.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridTask.DisplayLayout.Appearance = Appearance43
        Me.gridTask.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn82.Header.VisiblePosition = 0
        UltraGridColumn82.Hidden = True
        UltraGridColumn83.Header.VisiblePosition = 1
        UltraGridColumn83.Width = 561
        UltraGridColumn84.Header.VisiblePosition = 2
        UltraGridColumn84.Hidden = True
        UltraGridColumn85.Header.VisiblePosition = 3
        UltraGridColumn85.Hidden = True
        UltraGridColumn87.Header.VisiblePosition = 4
        UltraGridColumn87.Hidden = True
        UltraGridColumn88.Header.VisiblePosition = 5
        UltraGridColumn88.Width = 83
        UltraGridColumn89.Header.VisiblePosition = 6
        UltraGridColumn89.Hidden = True
        UltraGridColumn91.Header.VisiblePosition = 7
        UltraGridColumn91.Hidden = True
        UltraGridColumn93.Header.VisiblePosition = 8
        UltraGridColumn93.Hidden = True
        UltraGridColumn95.Header.VisiblePosition = 9
        UltraGridColumn95.Hidden = True
        UltraGridColumn127.Header.VisiblePosition = 10
        UltraGridColumn127.Hidden = True
        UltraGridColumn128.Header.VisiblePosition = 11
        UltraGridColumn128.Hidden = True
        UltraGridColumn129.Header.VisiblePosition = 12
        UltraGridColumn129.Hidden = True
        UltraGridColumn130.Header.VisiblePosition = 13
        UltraGridColumn130.Hidden = True
        UltraGridColumn131.Header.VisiblePosition = 14
        UltraGridColumn131.Hidden = True
        UltraGridColumn132.Header.VisiblePosition = 15
        UltraGridColumn132.Hidden = True
        UltraGridColumn133.Header.VisiblePosition = 16
        UltraGridColumn133.Hidden = True
        UltraGridColumn134.Header.VisiblePosition = 17
        UltraGridColumn134.Hidden = True
        UltraGridColumn135.Header.VisiblePosition = 18
        UltraGridColumn135.Hidden = True
        UltraGridColumn136.Header.VisiblePosition = 19
        UltraGridColumn136.Hidden = True
        UltraGridColumn137.Header.VisiblePosition = 20
        UltraGridColumn137.Hidden = True
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn91, UltraGridColumn93, UltraGridColumn95, UltraGridColumn127, UltraGridColumn128, UltraGridColumn129, UltraGridColumn130, UltraGridColumn131, UltraGridColumn132, UltraGridColumn133, UltraGridColumn134, UltraGridColumn135, UltraGridColumn136, UltraGridColumn137})
        Me.gridTask.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.gridTask.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.gridTask.DisplayLayout.MaxBandDepth = 1
        Me.gridTask.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridTask.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridTask.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridTask.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridTask.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTask.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Appearance44.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance44.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.gridTask.DisplayLayout.Override.CellAppearance = Appearance44
        Me.gridTask.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridTask.DisplayLayout.Override.CellPadding = 0
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridTask.DisplayLayout.Override.HeaderAppearance = Appearance45
        Me.gridTask.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.gridTask.DisplayLayout.Override.HotTrackRowAppearance = Appearance46
        Appearance47.BorderColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.gridTask.DisplayLayout.Override.RowAppearance = Appearance47
        Me.gridTask.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridTask.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.gridTask.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTask.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTask.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridTask.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance48.BackColor = System.Drawing.Color.White
        Me.gridTask.DisplayLayout.Override.TemplateAddRowAppearance = Appearance48
        Appearance49.BackColor = System.Drawing.Color.White
        Me.gridTask.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance49
        Me.gridTask.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridTask.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        ValueList11.DisplayStyle = Infragistics.Win.ValueListDisplayStyle.DisplayTextAndPicture
        ValueList11.Key = "TaskPriority"
        ValueList11.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Appearance354.Image = CType(resources.GetObject("Appearance46.Image"), Object)
        ValueListItem1.Appearance = Appearance354
        ValueListItem1.DataValue = CType(20, Byte)
        ValueListItem1.DisplayText = "Low"
        ValueListItem2.DataValue = CType(40, Byte)
        ValueListItem2.DisplayText = "Normal"
        Appearance50.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        ValueListItem3.Appearance = Appearance50
        ValueListItem3.DataValue = CType(60, Byte)
        ValueListItem3.DisplayText = "High"
        ValueList11.ValueListItems.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        ValueList12.Key = "TaskStatus"
        ValueList12.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridTask.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList11, ValueList12})
        Me.gridTask.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridTask.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridTask.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridTask.Location = New System.Drawing.Point(8, 235)
        Me.gridTask.Name = "gridTask"
        Me.gridTask.Size = New System.Drawing.Size(646, 92)
        Me.gridTask.TabIndex = 19
        '
        '_frmResolutionList_Toolbars_Dock_Area_Left
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmResolutionList_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmResolutionList_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmResolutionList_Toolbars_Dock_Area_Left.Name = "_frmResolutionList_Toolbars_Dock_Area_Left"
        Me._frmResolutionList_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 508)
        Me._frmResolutionList_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionList_Toolbars_Dock_Area_Right
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmResolutionList_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmResolutionList_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(843, 48)
        Me._frmResolutionList_Toolbars_Dock_Area_Right.Name = "_frmResolutionList_Toolbars_Dock_Area_Right"
        Me._frmResolutionList_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 508)
        Me._frmResolutionList_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionList_Toolbars_Dock_Area_Top
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmResolutionList_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmResolutionList_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmResolutionList_Toolbars_Dock_Area_Top.Name = "_frmResolutionList_Toolbars_Dock_Area_Top"
        Me._frmResolutionList_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(843, 48)
        Me._frmResolutionList_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionList_Toolbars_Dock_Area_Bottom
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 556)
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.Name = "_frmResolutionList_Toolbars_Dock_Area_Bottom"
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(843, 0)
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(64, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(132, 21)
        Me.TextBox1.TabIndex = 7
        '
        'frmDashboard
        '
        Me.AcceptButton = Me.cmdRefresh
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(843, 556)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDashboard"
        Me.Text = "Dashboard"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlRes.ResumeLayout(False)
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.pnlTask.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlAttachment.ResumeLayout(False)
        CType(Me.gridTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblSubTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pbTile As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents tipForm As System.Windows.Forms.ToolTip
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlMain As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents Label2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TextBox1 As MinuteTraq.GarnoDor.Controls.TextBox
End Class
