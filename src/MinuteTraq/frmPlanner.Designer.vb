Imports MinuteTraq.GarnoDor.Controls
Partial Class frmPlanner
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim OptionSet1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchText")
        Dim OptionSet2 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchUser")
        Dim OptionSet3 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchDate")
        Dim OptionSet4 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchOther")
        Dim UltraToolbar7 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Resolution")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Resolution")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchText")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchDate")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchUser")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchOther")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim UltraToolbar8 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionEdit")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionEdit")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionExportExcel")
        Dim StateButtonTool11 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionShowFiltersAdvanced", "")
        Dim PopupMenuTool19 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Resolution")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionNew")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionEdit")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionHistory")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionPrintPreview")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionMiniPacket")
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionShowFiltersAdvanced", "")
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionAutoPreview", "")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewChooseColumns")
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewGroupBy", "")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRefreshList")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionExportExcel")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionNew")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionShowFiltersAdvanced", "")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRefreshList")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionAutoPreview", "")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewChooseColumns")
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewGroupBy", "")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRefreshList")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool12 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchText")
        Dim StateButtonTool12 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextAll", "SearchText")
        Dim StateButtonTool13 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextShortTitle", "SearchText")
        Dim StateButtonTool14 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextFullTitle", "SearchText")
        Dim StateButtonTool15 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextUserText", "SearchText")
        Dim StateButtonTool16 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextUserLookup", "SearchText")
        Dim StateButtonTool17 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextDocNum", "SearchText")
        Dim StateButtonTool18 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextAttachments", "SearchText")
        Dim StateButtonTool19 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextBody", "SearchText")
        Dim PopupMenuTool13 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchDate")
        Dim StateButtonTool20 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateGridOnly", "SearchDate")
        Dim StateButtonTool21 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAll", "SearchDate")
        Dim StateButtonTool22 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateCreated", "SearchDate")
        Dim StateButtonTool23 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateSubmitted", "SearchDate")
        Dim StateButtonTool24 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAdopted", "SearchDate")
        Dim StateButtonTool25 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateMeeting", "SearchDate")
        Dim StateButtonTool26 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateUpdated", "SearchDate")
        Dim StateButtonTool27 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateUserDate", "SearchDate")
        Dim StateButtonTool28 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateLog", "SearchDate")
        Dim StateButtonTool29 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateApprovals", "SearchDate")
        Dim StateButtonTool30 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAnyMeeting", "SearchDate")
        Dim PopupMenuTool14 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchUser")
        Dim StateButtonTool31 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserAll", "SearchUser")
        Dim StateButtonTool32 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserInitiator", "SearchUser")
        Dim StateButtonTool33 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserPreparer", "SearchUser")
        Dim StateButtonTool34 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserSponsors", "SearchUser")
        Dim StateButtonTool35 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextShortTitle", "SearchText")
        Dim StateButtonTool36 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextAll", "SearchText")
        Dim StateButtonTool37 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateSubmitted", "SearchDate")
        Dim StateButtonTool38 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAdopted", "SearchDate")
        Dim StateButtonTool39 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateUpdated", "SearchDate")
        Dim StateButtonTool40 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateCreated", "SearchDate")
        Dim StateButtonTool41 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateMeeting", "SearchDate")
        Dim StateButtonTool42 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAnyMeeting", "SearchDate")
        Dim StateButtonTool43 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserInitiator", "SearchUser")
        Dim StateButtonTool44 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserPreparer", "SearchUser")
        Dim StateButtonTool45 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserAll", "SearchUser")
        Dim StateButtonTool46 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextBody", "SearchText")
        Dim StateButtonTool47 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAll", "SearchDate")
        Dim StateButtonTool48 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserSponsors", "SearchUser")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionHistory")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextFullTitle", "SearchText")
        Dim StateButtonTool59 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateLog", "SearchDate")
        Dim StateButtonTool60 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateApprovals", "SearchDate")
        Dim StateButtonTool61 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionAutoPreview", "")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionPrintPreview")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool15 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchOther")
        Dim StateButtonTool49 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherType", "SearchOther")
        Dim StateButtonTool50 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherFunctionalCategory", "SearchOther")
        Dim StateButtonTool51 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherProject", "SearchOther")
        Dim StateButtonTool52 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherFunctionalCategory", "SearchOther")
        Dim StateButtonTool53 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherProject", "SearchOther")
        Dim StateButtonTool54 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherType", "SearchOther")
        Dim StateButtonTool55 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextDocNum", "SearchText")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewChooseColumns")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewGroupBy", "")
        Dim StateButtonTool62 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextUserText", "SearchText")
        Dim StateButtonTool56 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextAttachments", "SearchText")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionMiniPacket")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool57 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextUserLookup", "SearchText")
        Dim StateButtonTool58 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateUserDate", "SearchDate")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionExportExcel")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewFreezePanes", "")
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateGridOnly", "SearchDate")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Resolution", -1)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LegiFileTypeID", -1, 21402032)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortTitle")
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingGroupID", -1, 7204469)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingID")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID", -1, 7204469)
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionCategoryID", -1, 7205704)
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InitiatorUserID", -1, 7216626)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PreparerUserID", -1, 7216626)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserText1")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserText2")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup1", -1, 4656657)
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup2", -1, 4656657)
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup3", -1, 4656657)
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup4", -1, 4656657)
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDate1")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDate2")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserUser1")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserUser2")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDept1")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDept2")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormatDiscussion")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdatedDiscussion")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileDataDiscussion")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormatComments")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdatedComments")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileDataComments")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TrackChanges")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Submitted")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Adopted")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Abandoned")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RevisionNum")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FinImpDescription")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FinImpAffectsBudget")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNum")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNumDate")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNumFormatted")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionStatusID", -1, 137002297)
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Confidential")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Locked")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LockedUserID", -1, 7216626)
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLocked")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLockedUserID")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLockedMeetingID")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SuperLocked")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VotePassBasisID")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim UltraGridColumn602 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Updated")
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn605 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UpdatedUserID", -1, 7216626)
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionApproval")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionPublicHearing")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionMinutesItem")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionRecipient")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionLegalNotice")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionLetterItem")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionBudgetLine")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionAttachment")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionSponsor")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionTask")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionFunction")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionProject")
        Dim UltraGridColumn607 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResLink")
        Dim UltraGridColumn608 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResLog")
        Dim UltraGridColumn609 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionDocRevision")
        Dim UltraGridColumn604 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Resolution_UserDiscussion")
        Dim UltraGridColumn606 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Resolution_Snapshot")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Preview", 0)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingDate", 1)
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RoutingStatus", 2)
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Origin", 3)
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentDepartment", 4, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, True)
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Projects", 5)
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Functions", 6)
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sponsors", 7)
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReviewGroup", 8)
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Placement", 9)
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentCount", 10, Nothing, 1, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Completed", 11)
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueList4 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7192360)
        Dim ValueList5 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7204469)
        Dim ValueList3 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7205704)
        Dim ValueList6 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7216626)
        Dim ValueList7 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(137002297)
        Dim ValueList9 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(21402032)
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61063063)
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61083719)
        Dim ValueList8 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(4656657)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlanner))
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlFiltersAdvanced = New System.Windows.Forms.Panel
        Me.cmdOther = New Infragistics.Win.Misc.UltraDropDownButton
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.gridMain = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.dsMain = New M2Common.DB
        Me.cmdResolutions = New Infragistics.Win.Misc.UltraDropDownButton
        Me.cboOther = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.txtLimit = New MinuteTraq.GarnoDor.Controls.NumberBox
        Me.lblLimit = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboCategory = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.cmdUser = New Infragistics.Win.Misc.UltraDropDownButton
        Me.cboUser = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label
        Me.txtText = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.cmdText = New Infragistics.Win.Misc.UltraDropDownButton
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboDepartment = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.cboStatus = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.lblStatus = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblMeetingGroup = New MinuteTraq.GarnoDor.Controls.Label
        Me.pnlFilters = New System.Windows.Forms.Panel
        Me.cmdDate = New Infragistics.Win.Misc.UltraDropDownButton
        Me.cboMeetingGroups = New MinuteTraq.GarnoDor.Controls.CSVBox
        Me.cmdRefresh = New Infragistics.Win.Misc.UltraButton
        Me.txtDateTo = New MinuteTraq.GarnoDor.Controls.DateBox
        Me.lblDateTo = New MinuteTraq.GarnoDor.Controls.Label
        Me.txtDateFrom = New MinuteTraq.GarnoDor.Controls.DateBox
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel
        Me.lblSubTitle = New Infragistics.Win.Misc.UltraLabel
        Me.pbTile = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton
        Me.chkShowAdvancedFilters = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblFound = New MinuteTraq.GarnoDor.Controls.Label
        Me._frmResolutionList_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmResolutionList_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmResolutionList_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.TextBox1 = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.tipForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.expExcel = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.pnlFiltersAdvanced.SuspendLayout()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilters.SuspendLayout()
        CType(Me.cboMeetingGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        CType(Me.chkShowAdvancedFilters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFiltersAdvanced
        '
        Me.pnlFiltersAdvanced.BackColor = System.Drawing.Color.Transparent
        Me.pnlFiltersAdvanced.Controls.Add(Me.cmdOther)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cboOther)
        Me.pnlFiltersAdvanced.Controls.Add(Me.txtLimit)
        Me.pnlFiltersAdvanced.Controls.Add(Me.lblLimit)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cboCategory)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cmdUser)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cboUser)
        Me.pnlFiltersAdvanced.Controls.Add(Me.Label1)
        Me.pnlFiltersAdvanced.Controls.Add(Me.txtText)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cmdText)
        Me.pnlFiltersAdvanced.Controls.Add(Me.Label3)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cboDepartment)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cboStatus)
        Me.pnlFiltersAdvanced.Controls.Add(Me.lblStatus)
        Me.pnlFiltersAdvanced.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltersAdvanced.Location = New System.Drawing.Point(0, 142)
        Me.pnlFiltersAdvanced.Name = "pnlFiltersAdvanced"
        Me.pnlFiltersAdvanced.Size = New System.Drawing.Size(640, 76)
        Me.pnlFiltersAdvanced.TabIndex = 1
        Me.pnlFiltersAdvanced.Visible = False
        '
        'cmdOther
        '
        Me.cmdOther.AcceptsFocus = False
        Appearance38.TextHAlignAsString = "Left"
        Me.cmdOther.Appearance = Appearance38
        Me.cmdOther.Location = New System.Drawing.Point(4, 48)
        Me.cmdOther.Name = "cmdOther"
        Me.cmdOther.PopupItemKey = "SearchOther"
        Me.cmdOther.PopupItemProvider = Me.tbForm
        Me.cmdOther.ShowFocusRect = False
        Me.cmdOther.ShowOutline = False
        Me.cmdOther.Size = New System.Drawing.Size(76, 20)
        Me.cmdOther.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdOther.TabIndex = 8
        Me.cmdOther.Text = "Type"
        Me.cmdOther.WrapText = False
        '
        'tbForm
        '
        Me.tbForm.DesignerFlags = 0
        Me.tbForm.DockWithinContainer = Me
        Me.tbForm.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        OptionSet1.AllowAllUp = False
        OptionSet2.AllowAllUp = False
        OptionSet3.AllowAllUp = False
        OptionSet4.AllowAllUp = False
        Me.tbForm.OptionSets.Add(OptionSet1)
        Me.tbForm.OptionSets.Add(OptionSet2)
        Me.tbForm.OptionSets.Add(OptionSet3)
        Me.tbForm.OptionSets.Add(OptionSet4)
        Me.tbForm.ShowFullMenusDelay = 500
        UltraToolbar7.DockedColumn = 0
        UltraToolbar7.DockedRow = 0
        UltraToolbar7.IsMainMenuBar = True
        UltraToolbar7.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3, PopupMenuTool4, PopupMenuTool5, PopupMenuTool6, PopupMenuTool7, PopupMenuTool8})
        UltraToolbar7.Text = "Resolution"
        UltraToolbar8.DockedColumn = 0
        UltraToolbar8.DockedRow = 1
        ButtonTool16.InstanceProps.IsFirstInGroup = True
        UltraToolbar8.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool16, ButtonTool17})
        UltraToolbar8.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar7, UltraToolbar8})
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool5.SharedPropsInternal.AppearancesSmall.Appearance = Appearance2
        ButtonTool5.SharedPropsInternal.Caption = "Delete Document"
        ButtonTool5.SharedPropsInternal.Category = "Resolution"
        ButtonTool5.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool8.SharedPropsInternal.Caption = "Edit"
        ButtonTool8.SharedPropsInternal.Category = "Resolution"
        ButtonTool8.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        PopupMenuTool10.SharedPropsInternal.Caption = "Edit"
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        PopupMenuTool10.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, StateButtonTool11})
        PopupMenuTool19.SharedPropsInternal.Caption = "Resolution"
        PopupMenuTool19.SharedPropsInternal.Category = "Resolution"
        PopupMenuTool19.SharedPropsInternal.Visible = False
        StateButtonTool7.InstanceProps.IsFirstInGroup = True
        StateButtonTool9.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        PopupMenuTool19.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool6, ButtonTool7, StateButtonTool7, StateButtonTool8, ButtonTool22, StateButtonTool9, ButtonTool12, ButtonTool13, ButtonTool14})
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool15.SharedPropsInternal.AppearancesSmall.Appearance = Appearance3
        ButtonTool15.SharedPropsInternal.Caption = "New"
        ButtonTool15.SharedPropsInternal.Category = "Resolution"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        StateButtonTool10.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        StateButtonTool10.SharedPropsInternal.Caption = "Show Advanced Filters"
        StateButtonTool10.SharedPropsInternal.Category = "Resolution"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        ButtonTool18.SharedPropsInternal.AppearancesSmall.Appearance = Appearance5
        ButtonTool18.SharedPropsInternal.Caption = "Refresh List"
        ButtonTool18.SharedPropsInternal.Category = "Resolution"
        ButtonTool18.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        PopupMenuTool9.SharedPropsInternal.Caption = "View"
        StateButtonTool5.InstanceProps.IsFirstInGroup = True
        StateButtonTool6.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool9.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool5, ButtonTool23, StateButtonTool6, ButtonTool21})
        PopupMenuTool11.SharedPropsInternal.Caption = "File"
        ButtonTool19.InstanceProps.IsFirstInGroup = True
        PopupMenuTool11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool19, ButtonTool20})
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        ButtonTool25.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool25.SharedPropsInternal.Caption = "Print List"
        ButtonTool25.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        ButtonTool26.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool26.SharedPropsInternal.Caption = "Print Preview"
        PopupMenuTool12.SharedPropsInternal.Caption = "Text"
        PopupMenuTool12.SharedPropsInternal.Category = "Search"
        PopupMenuTool12.SharedPropsInternal.Visible = False
        StateButtonTool12.Checked = True
        StateButtonTool12.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool13.InstanceProps.IsFirstInGroup = True
        StateButtonTool13.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool14.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool15.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool16.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool17.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool18.InstanceProps.IsFirstInGroup = True
        StateButtonTool18.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool19.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool12.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool12, StateButtonTool13, StateButtonTool14, StateButtonTool15, StateButtonTool16, StateButtonTool17, StateButtonTool18, StateButtonTool19})
        PopupMenuTool13.SharedPropsInternal.Caption = "Date"
        PopupMenuTool13.SharedPropsInternal.Category = "Search"
        PopupMenuTool13.SharedPropsInternal.Visible = False
        StateButtonTool20.Checked = True
        StateButtonTool20.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool21.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool22.InstanceProps.IsFirstInGroup = True
        StateButtonTool22.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool23.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool24.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool25.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool26.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool27.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool28.InstanceProps.IsFirstInGroup = True
        StateButtonTool28.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool29.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool30.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool13.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool20, StateButtonTool21, StateButtonTool22, StateButtonTool23, StateButtonTool24, StateButtonTool25, StateButtonTool26, StateButtonTool27, StateButtonTool28, StateButtonTool29, StateButtonTool30})
        PopupMenuTool14.SharedPropsInternal.Caption = "User"
        PopupMenuTool14.SharedPropsInternal.Category = "Search"
        PopupMenuTool14.SharedPropsInternal.Visible = False
        StateButtonTool31.Checked = True
        StateButtonTool31.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool32.InstanceProps.IsFirstInGroup = True
        StateButtonTool32.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool33.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool34.InstanceProps.IsFirstInGroup = True
        StateButtonTool34.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool14.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool31, StateButtonTool32, StateButtonTool33, StateButtonTool34})
        StateButtonTool35.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool35.OptionSetKey = "SearchText"
        StateButtonTool35.SharedPropsInternal.Caption = "Short Title"
        StateButtonTool35.SharedPropsInternal.Category = "Search"
        StateButtonTool35.SharedPropsInternal.ToolTipText = "Search Resolution Short Title"
        StateButtonTool36.Checked = True
        StateButtonTool36.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool36.OptionSetKey = "SearchText"
        StateButtonTool36.SharedPropsInternal.Caption = "All"
        StateButtonTool36.SharedPropsInternal.Category = "Search"
        StateButtonTool36.SharedPropsInternal.CustomizerDescription = "Text"
        StateButtonTool36.SharedPropsInternal.ToolTipText = "Search Titles and Body for Text"
        StateButtonTool37.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool37.OptionSetKey = "SearchDate"
        StateButtonTool37.SharedPropsInternal.Caption = "Submitted"
        StateButtonTool37.SharedPropsInternal.Category = "Search"
        StateButtonTool37.SharedPropsInternal.ToolTipText = "Search for a Resolution by the Date it was Submitted"
        StateButtonTool38.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool38.OptionSetKey = "SearchDate"
        StateButtonTool38.SharedPropsInternal.Caption = "Adopted"
        StateButtonTool38.SharedPropsInternal.Category = "Search"
        StateButtonTool38.SharedPropsInternal.ToolTipText = "Search for a Resolution by the Date it was Adopted"
        StateButtonTool39.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool39.OptionSetKey = "SearchDate"
        StateButtonTool39.SharedPropsInternal.Caption = "Updated"
        StateButtonTool39.SharedPropsInternal.Category = "Search"
        StateButtonTool39.SharedPropsInternal.ToolTipText = "Search for the Last Date the Resolution was Updated."
        StateButtonTool40.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool40.OptionSetKey = "SearchDate"
        StateButtonTool40.SharedPropsInternal.Caption = "Prepared"
        StateButtonTool40.SharedPropsInternal.Category = "Search"
        StateButtonTool40.SharedPropsInternal.ToolTipText = "Search for a Resolution by the Date it was Prepared"
        StateButtonTool41.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool41.OptionSetKey = "SearchDate"
        StateButtonTool41.SharedPropsInternal.Caption = "Last Meeting"
        StateButtonTool41.SharedPropsInternal.Category = "Search"
        StateButtonTool41.SharedPropsInternal.CustomizerDescription = "Meeting"
        StateButtonTool41.SharedPropsInternal.ToolTipText = "Search using the Last Meeting date that the Resolution was Scheduled for or appea" & _
            "red."
        StateButtonTool42.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool42.OptionSetKey = "SearchDate"
        StateButtonTool42.SharedPropsInternal.Caption = "Any Meeting"
        StateButtonTool42.SharedPropsInternal.Category = "Search"
        StateButtonTool42.SharedPropsInternal.ToolTipText = "Searches all appearances of a resolution including Tabled appearances"
        StateButtonTool43.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool43.OptionSetKey = "SearchUser"
        StateButtonTool43.SharedPropsInternal.Caption = "Initiator"
        StateButtonTool43.SharedPropsInternal.Category = "Search"
        StateButtonTool43.SharedPropsInternal.ToolTipText = "Find a Document by the User that Initiated it"
        StateButtonTool44.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool44.OptionSetKey = "SearchUser"
        StateButtonTool44.SharedPropsInternal.Caption = "Preparer"
        StateButtonTool44.SharedPropsInternal.Category = "Search"
        StateButtonTool44.SharedPropsInternal.ToolTipText = "Find a Document by the User that Prepared it"
        StateButtonTool45.Checked = True
        StateButtonTool45.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool45.OptionSetKey = "SearchUser"
        StateButtonTool45.SharedPropsInternal.Caption = "All"
        StateButtonTool45.SharedPropsInternal.Category = "Search"
        StateButtonTool45.SharedPropsInternal.CustomizerDescription = "User"
        StateButtonTool45.SharedPropsInternal.ToolTipText = "Search all User fields available"
        StateButtonTool46.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool46.OptionSetKey = "SearchText"
        StateButtonTool46.SharedPropsInternal.Caption = "Body"
        StateButtonTool46.SharedPropsInternal.Category = "Search"
        StateButtonTool46.SharedPropsInternal.ToolTipText = "Searches Full Text of Document body"
        StateButtonTool47.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool47.OptionSetKey = "SearchDate"
        StateButtonTool47.SharedPropsInternal.Caption = "All"
        StateButtonTool47.SharedPropsInternal.Category = "Search"
        StateButtonTool47.SharedPropsInternal.CustomizerDescription = "Date"
        StateButtonTool47.SharedPropsInternal.ToolTipText = "Search All Date fields available."
        StateButtonTool48.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool48.OptionSetKey = "SearchUser"
        StateButtonTool48.SharedPropsInternal.Caption = "Sponsors"
        StateButtonTool48.SharedPropsInternal.Category = "Search"
        StateButtonTool48.SharedPropsInternal.ToolTipText = "Find a Document by any of the Sponsors"
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        ButtonTool29.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool29.SharedPropsInternal.Caption = "History"
        ButtonTool29.SharedPropsInternal.Category = "Resolution"
        ButtonTool29.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        StateButtonTool1.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool1.OptionSetKey = "SearchText"
        StateButtonTool1.SharedPropsInternal.Caption = "Full Title"
        StateButtonTool1.SharedPropsInternal.Category = "Search"
        StateButtonTool1.SharedPropsInternal.ToolTipText = "Search Document Full Title"
        StateButtonTool59.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool59.OptionSetKey = "SearchDate"
        StateButtonTool59.SharedPropsInternal.Caption = "Log"
        StateButtonTool59.SharedPropsInternal.Category = "Search"
        StateButtonTool59.SharedPropsInternal.ToolTipText = "Search for Activity in the Comments and Log entries"
        StateButtonTool60.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool60.OptionSetKey = "SearchDate"
        StateButtonTool60.SharedPropsInternal.Caption = "Approvals"
        StateButtonTool60.SharedPropsInternal.Category = "Search"
        StateButtonTool60.SharedPropsInternal.ToolTipText = "Search for department and sponsor Approvals that were last updated"
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        StateButtonTool61.SharedPropsInternal.AppearancesSmall.Appearance = Appearance9
        StateButtonTool61.SharedPropsInternal.Caption = "Auto Preview"
        StateButtonTool61.SharedPropsInternal.Category = "Resolution"
        StateButtonTool61.SharedPropsInternal.ToolTipText = "Show or Hide the Auto Preview Row of the search window."
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        ButtonTool28.SharedPropsInternal.AppearancesSmall.Appearance = Appearance10
        ButtonTool28.SharedPropsInternal.Caption = "Print Preview"
        ButtonTool28.SharedPropsInternal.Category = "Resolution"
        PopupMenuTool15.SharedPropsInternal.Caption = "Other"
        PopupMenuTool15.SharedPropsInternal.Category = "Search"
        PopupMenuTool15.SharedPropsInternal.Visible = False
        StateButtonTool49.Checked = True
        StateButtonTool49.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool50.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool51.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool15.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool49, StateButtonTool50, StateButtonTool51})
        StateButtonTool52.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool52.OptionSetKey = "SearchOther"
        StateButtonTool52.SharedPropsInternal.Caption = "Function"
        StateButtonTool52.SharedPropsInternal.Category = "Search"
        StateButtonTool52.SharedPropsInternal.ToolTipText = "Find a Document by any of the Sponsors"
        StateButtonTool53.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool53.OptionSetKey = "SearchOther"
        StateButtonTool53.SharedPropsInternal.Caption = "Project"
        StateButtonTool53.SharedPropsInternal.Category = "Search"
        StateButtonTool53.SharedPropsInternal.ToolTipText = "Find a Document by any of the Sponsors"
        StateButtonTool54.Checked = True
        StateButtonTool54.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool54.OptionSetKey = "SearchOther"
        StateButtonTool54.SharedPropsInternal.Caption = "Type"
        StateButtonTool54.SharedPropsInternal.Category = "Search"
        StateButtonTool54.SharedPropsInternal.ToolTipText = "Find a Legislative File by the Type."
        StateButtonTool55.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool55.OptionSetKey = "SearchText"
        StateButtonTool55.SharedPropsInternal.Caption = "Doc #"
        StateButtonTool55.SharedPropsInternal.Category = "Search"
        StateButtonTool55.SharedPropsInternal.ToolTipText = "Search Document #"
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        ButtonTool30.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
        ButtonTool30.SharedPropsInternal.Caption = "Choose Columns"
        ButtonTool30.SharedPropsInternal.Category = "View"
        StateButtonTool4.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool4.SharedPropsInternal.Caption = "Show Grouping Options"
        StateButtonTool4.SharedPropsInternal.Category = "View"
        StateButtonTool62.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool62.OptionSetKey = "SearchText"
        StateButtonTool62.SharedPropsInternal.Caption = "User Text"
        StateButtonTool62.SharedPropsInternal.Category = "Search"
        StateButtonTool62.SharedPropsInternal.ToolTipText = "Search User Text Fields"
        StateButtonTool56.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool56.OptionSetKey = "SearchText"
        StateButtonTool56.SharedPropsInternal.Caption = "Attachments"
        StateButtonTool56.SharedPropsInternal.Category = "Search"
        StateButtonTool56.SharedPropsInternal.ToolTipText = "Search Attachments"
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        ButtonTool27.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        ButtonTool27.SharedPropsInternal.Caption = "Generate Mini-Packet (BETA)"
        ButtonTool27.SharedPropsInternal.Category = "Resolution"
        ButtonTool27.SharedPropsInternal.StatusText = "Generates a PDF Packet with Printouts of all the selected documents."
        StateButtonTool57.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool57.OptionSetKey = "SearchText"
        StateButtonTool57.SharedPropsInternal.Caption = "User Lookup"
        StateButtonTool57.SharedPropsInternal.Category = "Search"
        StateButtonTool57.SharedPropsInternal.ToolTipText = "Search User Lookup Fields"
        StateButtonTool58.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool58.OptionSetKey = "SearchDate"
        StateButtonTool58.SharedPropsInternal.Caption = "User Date"
        StateButtonTool58.SharedPropsInternal.Category = "Search"
        StateButtonTool58.SharedPropsInternal.ToolTipText = "Search User Date Fields"
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        ButtonTool24.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        ButtonTool24.SharedPropsInternal.Caption = "Export to Excel"
        ButtonTool24.SharedPropsInternal.Category = "View"
        StateButtonTool2.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool2.SharedPropsInternal.Caption = "Freeze Panes"
        StateButtonTool2.SharedPropsInternal.Category = "View"
        StateButtonTool3.Checked = True
        StateButtonTool3.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool3.OptionSetKey = "SearchDate"
        Appearance37.FontData.BoldAsString = "True"
        StateButtonTool3.SharedPropsInternal.AppearancesSmall.Appearance = Appearance37
        StateButtonTool3.SharedPropsInternal.Caption = "Grid Only"
        StateButtonTool3.SharedPropsInternal.Category = "Search"
        StateButtonTool3.SharedPropsInternal.CustomizerDescription = "Grid"
        StateButtonTool3.SharedPropsInternal.ToolTipText = "Meeting Date Range for Grid Columns Only - No Document Filtering."
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool8, PopupMenuTool10, PopupMenuTool19, ButtonTool15, StateButtonTool10, ButtonTool18, PopupMenuTool9, PopupMenuTool11, ButtonTool25, ButtonTool26, PopupMenuTool12, PopupMenuTool13, PopupMenuTool14, StateButtonTool35, StateButtonTool36, StateButtonTool37, StateButtonTool38, StateButtonTool39, StateButtonTool40, StateButtonTool41, StateButtonTool42, StateButtonTool43, StateButtonTool44, StateButtonTool45, StateButtonTool46, StateButtonTool47, StateButtonTool48, ButtonTool29, StateButtonTool1, StateButtonTool59, StateButtonTool60, StateButtonTool61, ButtonTool28, PopupMenuTool15, StateButtonTool52, StateButtonTool53, StateButtonTool54, StateButtonTool55, ButtonTool30, StateButtonTool4, StateButtonTool62, StateButtonTool56, ButtonTool27, StateButtonTool57, StateButtonTool58, ButtonTool24, StateButtonTool2, StateButtonTool3})
        Me.tbForm.SetContextMenuUltra(Me.gridMain, "Resolution")
        '
        'gridMain
        '
        Me.gridMain.DataSource = Me.dsMain.Resolution
        Appearance23.BackColor = System.Drawing.Color.White
        Me.gridMain.DisplayLayout.Appearance = Appearance23
        UltraGridBand1.AutoPreviewField = "Preview"
        UltraGridColumn13.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn13.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn13.Header.Caption = "Doc ID"
        UltraGridColumn13.Header.VisiblePosition = 0
        UltraGridColumn13.Width = 50
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn3.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn3.Header.Caption = "Type"
        UltraGridColumn3.Header.VisiblePosition = 5
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.Width = 66
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.VisiblePosition = 9
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 150
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance40.TextTrimming = Infragistics.Win.TextTrimming.EllipsisWord
        UltraGridColumn5.CellAppearance = Appearance40
        UltraGridColumn5.Header.Caption = "Short Title"
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Width = 190
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn6.Header.Caption = "Meeting Group"
        UltraGridColumn6.Header.VisiblePosition = 17
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 65
        UltraGridColumn7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn7.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn7.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn7.Header.Caption = "Meeting"
        UltraGridColumn7.Header.VisiblePosition = 19
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 60
        UltraGridColumn8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn8.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance41.TextTrimming = Infragistics.Win.TextTrimming.EllipsisWord
        UltraGridColumn8.CellAppearance = Appearance41
        UltraGridColumn8.Header.Caption = "Department"
        UltraGridColumn8.Header.VisiblePosition = 10
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 74
        UltraGridColumn9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn9.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance42.TextTrimming = Infragistics.Win.TextTrimming.EllipsisWord
        UltraGridColumn9.CellAppearance = Appearance42
        UltraGridColumn9.Header.Caption = "Category"
        UltraGridColumn9.Header.VisiblePosition = 13
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.Width = 135
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn10.Header.Caption = "Initiator"
        UltraGridColumn10.Header.VisiblePosition = 12
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 70
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn11.Header.Caption = "Preparer"
        UltraGridColumn11.Header.VisiblePosition = 28
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 40
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.Header.Caption = "User Text 1"
        UltraGridColumn14.Header.VisiblePosition = 21
        UltraGridColumn14.Hidden = True
        UltraGridColumn14.Width = 84
        UltraGridColumn15.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn15.Header.Caption = "User Text 2"
        UltraGridColumn15.Header.VisiblePosition = 23
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.Width = 47
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn16.Header.Caption = "User Lookup 1"
        UltraGridColumn16.Header.VisiblePosition = 25
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 44
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn17.Header.Caption = "User Lookup 2"
        UltraGridColumn17.Header.VisiblePosition = 27
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.Width = 47
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn18.Header.Caption = "User Lookup 3"
        UltraGridColumn18.Header.VisiblePosition = 29
        UltraGridColumn18.Hidden = True
        UltraGridColumn18.Width = 51
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn19.Header.Caption = "User Lookup 4"
        UltraGridColumn19.Header.VisiblePosition = 30
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.Width = 56
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn20.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn20.Header.Caption = "User Date 1"
        UltraGridColumn20.Header.VisiblePosition = 32
        UltraGridColumn20.Hidden = True
        UltraGridColumn20.Width = 64
        UltraGridColumn21.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn21.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn21.Header.Caption = "User Date 2"
        UltraGridColumn21.Header.VisiblePosition = 34
        UltraGridColumn21.Hidden = True
        UltraGridColumn21.Width = 76
        UltraGridColumn22.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn22.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn22.Header.Caption = "User 1"
        UltraGridColumn22.Header.VisiblePosition = 20
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn23.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn23.Header.Caption = "User 2"
        UltraGridColumn23.Header.VisiblePosition = 22
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn24.Header.Caption = "User Dept 1"
        UltraGridColumn24.Header.VisiblePosition = 24
        UltraGridColumn24.Hidden = True
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn25.Header.Caption = "User Dept 2"
        UltraGridColumn25.Header.VisiblePosition = 26
        UltraGridColumn25.Hidden = True
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn26.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn26.Header.VisiblePosition = 33
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 14
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn27.Format = "M/d/yy"
        UltraGridColumn27.Header.VisiblePosition = 37
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.Width = 50
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn28.Header.VisiblePosition = 42
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.Width = 8
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn29.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn29.Header.VisiblePosition = 31
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.Width = 76
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn30.Format = "M/d/yy"
        UltraGridColumn30.Header.VisiblePosition = 35
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.Width = 80
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn31.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn31.Header.VisiblePosition = 39
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.Width = 68
        UltraGridColumn32.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn32.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn32.Header.VisiblePosition = 36
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.Width = 76
        UltraGridColumn33.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn33.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn33.Format = "M/d/yy"
        UltraGridColumn33.Header.VisiblePosition = 38
        UltraGridColumn33.Hidden = True
        UltraGridColumn33.Width = 80
        UltraGridColumn34.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn34.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn34.Header.VisiblePosition = 41
        UltraGridColumn34.Hidden = True
        UltraGridColumn34.Width = 68
        UltraGridColumn35.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn35.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn35.Header.VisiblePosition = 44
        UltraGridColumn35.Hidden = True
        UltraGridColumn35.Width = 19
        UltraGridColumn36.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn36.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn36.Format = "M/d/yy"
        UltraGridColumn36.Header.VisiblePosition = 46
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.Width = 55
        UltraGridColumn37.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn37.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn37.Format = "M/d/yy"
        UltraGridColumn37.Header.VisiblePosition = 48
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.Width = 55
        UltraGridColumn38.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn38.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn38.Format = "M/d/yy"
        UltraGridColumn38.Header.VisiblePosition = 45
        UltraGridColumn38.Hidden = True
        UltraGridColumn38.Width = 70
        UltraGridColumn39.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn39.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn39.Header.VisiblePosition = 50
        UltraGridColumn39.Hidden = True
        UltraGridColumn39.Width = 50
        UltraGridColumn40.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn40.Header.Caption = "Fiscal Description"
        UltraGridColumn40.Header.VisiblePosition = 52
        UltraGridColumn40.Hidden = True
        UltraGridColumn40.Width = 100
        UltraGridColumn41.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn41.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn41.ColumnChooserCaption = "Budget Affected"
        UltraGridColumn41.Header.Caption = "Budget"
        UltraGridColumn41.Header.ToolTipText = "Budget Affected"
        UltraGridColumn41.Header.VisiblePosition = 54
        UltraGridColumn41.Hidden = True
        UltraGridColumn41.Width = 50
        UltraGridColumn42.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn42.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn42.Header.VisiblePosition = 7
        UltraGridColumn42.Hidden = True
        UltraGridColumn42.Width = 50
        UltraGridColumn43.Header.VisiblePosition = 40
        UltraGridColumn43.Hidden = True
        UltraGridColumn44.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn44.Header.Caption = "Doc #"
        UltraGridColumn44.Header.VisiblePosition = 8
        UltraGridColumn44.Hidden = True
        UltraGridColumn44.Width = 92
        UltraGridColumn45.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn45.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn45.Header.Caption = "Status"
        UltraGridColumn45.Header.VisiblePosition = 6
        UltraGridColumn45.Hidden = True
        UltraGridColumn45.Width = 69
        UltraGridColumn46.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn46.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn46.Header.VisiblePosition = 43
        UltraGridColumn46.Hidden = True
        UltraGridColumn47.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn47.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn47.Format = "M/d/yy h:mm tt"
        UltraGridColumn47.Header.VisiblePosition = 56
        UltraGridColumn47.Hidden = True
        UltraGridColumn47.Width = 50
        UltraGridColumn48.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn48.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn48.Header.Caption = "Locked By"
        UltraGridColumn48.Header.VisiblePosition = 57
        UltraGridColumn48.Hidden = True
        UltraGridColumn48.Width = 50
        UltraGridColumn49.Header.VisiblePosition = 47
        UltraGridColumn49.Hidden = True
        UltraGridColumn50.Header.VisiblePosition = 49
        UltraGridColumn50.Hidden = True
        UltraGridColumn51.Header.VisiblePosition = 51
        UltraGridColumn51.Hidden = True
        UltraGridColumn52.Header.VisiblePosition = 53
        UltraGridColumn52.Hidden = True
        UltraGridColumn53.Header.VisiblePosition = 55
        UltraGridColumn53.Hidden = True
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn12.Format = "M/d/yy"
        UltraGridColumn12.Header.Caption = "Prepared"
        UltraGridColumn12.Header.VisiblePosition = 58
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 55
        UltraGridColumn602.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn602.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        Appearance43.TextHAlignAsString = "Right"
        UltraGridColumn602.CellAppearance = Appearance43
        UltraGridColumn602.Format = "M/d/yy"
        UltraGridColumn602.Header.VisiblePosition = 59
        UltraGridColumn602.Hidden = True
        UltraGridColumn602.Width = 55
        UltraGridColumn605.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn605.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn605.Header.Caption = "Updated By"
        UltraGridColumn605.Header.VisiblePosition = 60
        UltraGridColumn605.Hidden = True
        UltraGridColumn605.Width = 50
        UltraGridColumn54.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn54.Header.VisiblePosition = 81
        UltraGridColumn55.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn55.Header.VisiblePosition = 80
        UltraGridColumn56.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn56.Header.VisiblePosition = 79
        UltraGridColumn57.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn57.Header.VisiblePosition = 78
        UltraGridColumn58.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn58.Header.VisiblePosition = 77
        UltraGridColumn59.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn59.Header.VisiblePosition = 75
        UltraGridColumn60.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn60.Header.VisiblePosition = 74
        UltraGridColumn61.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn61.Header.VisiblePosition = 72
        UltraGridColumn62.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn62.Header.VisiblePosition = 70
        UltraGridColumn63.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn63.Header.VisiblePosition = 67
        UltraGridColumn64.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn64.Header.VisiblePosition = 66
        UltraGridColumn65.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn65.Header.VisiblePosition = 65
        UltraGridColumn607.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn607.Header.VisiblePosition = 68
        UltraGridColumn607.Hidden = True
        UltraGridColumn608.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn608.Header.VisiblePosition = 71
        UltraGridColumn608.Hidden = True
        UltraGridColumn609.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn609.Header.VisiblePosition = 73
        UltraGridColumn609.Hidden = True
        UltraGridColumn604.Header.VisiblePosition = 69
        UltraGridColumn604.Hidden = True
        UltraGridColumn606.Header.VisiblePosition = 76
        UltraGridColumn606.Hidden = True
        UltraGridColumn68.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn68.Header.VisiblePosition = 61
        UltraGridColumn68.Hidden = True
        UltraGridColumn68.Width = 130
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn2.DataType = GetType(Date)
        UltraGridColumn2.Format = "MM/dd/yy hh:mm tt"
        UltraGridColumn2.Header.Caption = "Meeting"
        UltraGridColumn2.Header.VisiblePosition = 18
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 99
        UltraGridColumn67.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn67.Header.Caption = "Routing Status"
        UltraGridColumn67.Header.VisiblePosition = 1
        UltraGridColumn67.Width = 95
        UltraGridColumn69.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn69.Header.VisiblePosition = 2
        UltraGridColumn69.Width = 75
        UltraGridColumn70.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn70.Header.Caption = "Parent"
        UltraGridColumn70.Header.VisiblePosition = 11
        UltraGridColumn70.Width = 100
        UltraGridColumn71.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn71.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn71.Header.VisiblePosition = 15
        UltraGridColumn71.Hidden = True
        UltraGridColumn71.Width = 100
        UltraGridColumn72.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn72.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn72.Header.VisiblePosition = 16
        UltraGridColumn72.Hidden = True
        UltraGridColumn72.Width = 100
        UltraGridColumn73.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn73.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn73.Header.VisiblePosition = 14
        UltraGridColumn73.Hidden = True
        UltraGridColumn73.Width = 100
        UltraGridColumn74.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn74.Header.Caption = "Review Group"
        UltraGridColumn74.Header.VisiblePosition = 62
        UltraGridColumn74.Hidden = True
        UltraGridColumn75.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn75.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
        UltraGridColumn75.Header.VisiblePosition = 63
        UltraGridColumn75.Hidden = True
        UltraGridColumn76.ColumnChooserCaption = "Attachments"
        UltraGridColumn76.DataType = GetType(Bitmap)
        Appearance44.Image = CType(resources.GetObject("Appearance60.Image"), Object)
        Appearance44.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn76.Header.Appearance = Appearance44
        UltraGridColumn76.Header.Caption = ""
        UltraGridColumn76.Header.VisiblePosition = 3
        UltraGridColumn76.Hidden = True
        UltraGridColumn76.MaxWidth = 22
        UltraGridColumn76.MinWidth = 22
        UltraGridColumn76.Width = 22
        UltraGridColumn77.DataType = GetType(Date)
        UltraGridColumn77.Header.VisiblePosition = 64
        UltraGridColumn77.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn13, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn12, UltraGridColumn602, UltraGridColumn605, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn607, UltraGridColumn608, UltraGridColumn609, UltraGridColumn604, UltraGridColumn606, UltraGridColumn68, UltraGridColumn2, UltraGridColumn67, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77})
        UltraGridBand1.Header.Caption = ""
        Me.gridMain.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridMain.DisplayLayout.ColumnChooserEnabled = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridMain.DisplayLayout.GroupByBox.Hidden = True
        Me.gridMain.DisplayLayout.MaxBandDepth = 1
        Me.gridMain.DisplayLayout.MaxColScrollRegions = 2
        Me.gridMain.DisplayLayout.MaxRowScrollRegions = 2
        Me.gridMain.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridMain.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridMain.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridMain.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridMain.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridMain.DisplayLayout.Override.GroupByColumnsHidden = Infragistics.Win.DefaultableBoolean.[True]
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance45.FontData.BoldAsString = "True"
        Appearance45.ForeColor = System.Drawing.Color.SteelBlue
        Me.gridMain.DisplayLayout.Override.GroupByRowAppearance = Appearance45
        Me.gridMain.DisplayLayout.Override.GroupByRowDescriptionMask = "[value]"
        Me.gridMain.DisplayLayout.Override.GroupByRowInitialExpansionState = Infragistics.Win.UltraWinGrid.GroupByRowInitialExpansionState.Expanded
        Me.gridMain.DisplayLayout.Override.GroupByRowSpacingAfter = 1
        Me.gridMain.DisplayLayout.Override.GroupByRowSpacingBefore = 3
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(130, Byte), Integer))
        Appearance46.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(68, Byte), Integer))
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance46.ForeColor = System.Drawing.Color.White
        Appearance46.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.gridMain.DisplayLayout.Override.HeaderAppearance = Appearance46
        Me.gridMain.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance47.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridMain.DisplayLayout.Override.RowAlternateAppearance = Appearance47
        Appearance48.BackColor = System.Drawing.Color.White
        Me.gridMain.DisplayLayout.Override.RowAppearance = Appearance48
        Appearance49.ForeColor = System.Drawing.Color.Blue
        Me.gridMain.DisplayLayout.Override.RowPreviewAppearance = Appearance49
        Me.gridMain.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFixed
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance50.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(142, Byte), Integer))
        Appearance50.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance50.ForeColor = System.Drawing.Color.Black
        Me.gridMain.DisplayLayout.Override.SelectedRowAppearance = Appearance50
        Me.gridMain.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMain.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMain.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMain.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridMain.DisplayLayout.Override.WrapHeaderText = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridMain.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridMain.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Appearance51.BackColor = System.Drawing.SystemColors.Control
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gridMain.DisplayLayout.SplitterBarHorizontalAppearance = Appearance51
        Appearance52.BackColor = System.Drawing.SystemColors.Control
        Appearance52.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gridMain.DisplayLayout.SplitterBarVerticalAppearance = Appearance52
        Me.gridMain.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        ValueList4.Key = "Meeting"
        ValueList4.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList5.Key = "Department"
        ValueList5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList3.Key = "ResolutionCategory"
        ValueList3.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList6.Key = "User"
        ValueList6.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList7.Key = "ResolutionStatus"
        ValueList7.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList9.Key = "LegiFileType"
        ValueList9.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList1.Key = "FunctionalCategory"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList2.Key = "Project"
        ValueList2.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList8.Key = "LegiLookup"
        ValueList8.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridMain.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList4, ValueList5, ValueList3, ValueList6, ValueList7, ValueList9, ValueList1, ValueList2, ValueList8})
        Me.gridMain.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridMain.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.gridMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridMain.Location = New System.Drawing.Point(0, 218)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.Size = New System.Drawing.Size(640, 216)
        Me.gridMain.TabIndex = 2
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdResolutions
        '
        Appearance14.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        Me.cmdResolutions.Appearance = Appearance14
        Me.cmdResolutions.BackColorInternal = System.Drawing.Color.Transparent
        Me.tbForm.SetContextMenuUltra(Me.cmdResolutions, "Resolution")
        Me.cmdResolutions.Location = New System.Drawing.Point(8, 4)
        Me.cmdResolutions.Name = "cmdResolutions"
        Me.cmdResolutions.PopupItemKey = "Resolution"
        Me.cmdResolutions.PopupItemProvider = Me.tbForm
        Me.cmdResolutions.Size = New System.Drawing.Size(104, 24)
        Me.cmdResolutions.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdResolutions.TabIndex = 0
        Me.cmdResolutions.Text = "Document"
        Me.cmdResolutions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cboOther
        '
        Me.cboOther.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboOther.LimitToList = False
        Me.cboOther.Location = New System.Drawing.Point(80, 48)
        Me.cboOther.MaxDropDownItems = 20
        Me.cboOther.Name = "cboOther"
        Me.cboOther.SelectedValue = Nothing
        Me.cboOther.Size = New System.Drawing.Size(204, 21)
        Me.cboOther.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboOther.TabIndex = 9
        '
        'txtLimit
        '
        Appearance15.TextHAlignAsString = "Right"
        Me.txtLimit.Appearance = Appearance15
        Me.txtLimit.Location = New System.Drawing.Point(512, 48)
        Me.txtLimit.MaxLength = 5
        Me.txtLimit.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtLimit.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtLimit.Name = "txtLimit"
        Me.txtLimit.Size = New System.Drawing.Size(44, 21)
        Me.txtLimit.SpinIncrementValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtLimit.TabIndex = 13
        Me.txtLimit.Text = "100"
        '
        'lblLimit
        '
        Me.lblLimit.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLimit.Location = New System.Drawing.Point(484, 52)
        Me.lblLimit.Name = "lblLimit"
        Me.lblLimit.Size = New System.Drawing.Size(28, 16)
        Me.lblLimit.TabIndex = 12
        Me.lblLimit.Text = "Limit"
        '
        'cboCategory
        '
        Me.cboCategory.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboCategory.LimitToList = False
        Me.cboCategory.Location = New System.Drawing.Point(356, 24)
        Me.cboCategory.MaxDropDownItems = 20
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.SelectedValue = Nothing
        Me.cboCategory.Size = New System.Drawing.Size(200, 21)
        Me.cboCategory.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboCategory.TabIndex = 7
        '
        'cmdUser
        '
        Me.cmdUser.AcceptsFocus = False
        Appearance16.TextHAlignAsString = "Left"
        Me.cmdUser.Appearance = Appearance16
        Me.cmdUser.Location = New System.Drawing.Point(4, 24)
        Me.cmdUser.Name = "cmdUser"
        Me.cmdUser.PopupItemKey = "SearchUser"
        Me.cmdUser.PopupItemProvider = Me.tbForm
        Me.cmdUser.ShowFocusRect = False
        Me.cmdUser.ShowOutline = False
        Me.cmdUser.Size = New System.Drawing.Size(76, 20)
        Me.cmdUser.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdUser.TabIndex = 4
        Me.cmdUser.Text = "User"
        Me.cmdUser.WrapText = False
        '
        'cboUser
        '
        Me.cboUser.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboUser.LimitToList = False
        Me.cboUser.Location = New System.Drawing.Point(80, 24)
        Me.cboUser.MaxDropDownItems = 20
        Me.cboUser.Name = "cboUser"
        Me.cboUser.SelectedValue = Nothing
        Me.cboUser.Size = New System.Drawing.Size(204, 21)
        Me.cboUser.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(292, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Category"
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(80, 0)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(204, 21)
        Me.txtText.TabIndex = 1
        '
        'cmdText
        '
        Me.cmdText.AcceptsFocus = False
        Appearance17.TextHAlignAsString = "Left"
        Me.cmdText.Appearance = Appearance17
        Me.cmdText.Location = New System.Drawing.Point(4, 0)
        Me.cmdText.Name = "cmdText"
        Me.cmdText.PopupItemKey = "SearchText"
        Me.cmdText.PopupItemProvider = Me.tbForm
        Me.cmdText.ShowFocusRect = False
        Me.cmdText.ShowOutline = False
        Me.cmdText.Size = New System.Drawing.Size(76, 20)
        Me.cmdText.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdText.TabIndex = 0
        Me.cmdText.Text = "Title"
        Me.cmdText.WrapText = False
        '
        'Label3
        '
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(292, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Department"
        '
        'cboDepartment
        '
        Me.cboDepartment.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboDepartment.LimitToList = False
        Me.cboDepartment.Location = New System.Drawing.Point(356, 0)
        Me.cboDepartment.MaxDropDownItems = 20
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.SelectedValue = Nothing
        Me.cboDepartment.Size = New System.Drawing.Size(200, 21)
        Me.cboDepartment.TabIndex = 3
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        ValueListItem1.DataValue = ""
        ValueListItem1.DisplayText = ""
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(21, Byte), Integer))
        ValueListItem2.Appearance = Appearance18
        ValueListItem2.DataValue = "MyApproval"
        ValueListItem2.DisplayText = "Needs My Approval"
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(206, Byte), Integer))
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem3.Appearance = Appearance19
        ValueListItem3.DataValue = "1-99"
        ValueListItem3.DisplayText = "Active"
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem4.Appearance = Appearance20
        ValueListItem4.DataValue = "10"
        ValueListItem4.DisplayText = "Draft"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem5.Appearance = Appearance21
        ValueListItem5.DataValue = "20"
        ValueListItem5.DisplayText = "Submitted"
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem6.Appearance = Appearance22
        ValueListItem6.DataValue = "30"
        ValueListItem6.DisplayText = "Rejected"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem7.Appearance = Appearance24
        ValueListItem7.DataValue = "40"
        ValueListItem7.DisplayText = "Reviewed"
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem8.Appearance = Appearance25
        ValueListItem8.DataValue = "50"
        ValueListItem8.DisplayText = "Scheduled"
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem9.Appearance = Appearance26
        ValueListItem9.DataValue = "70"
        ValueListItem9.DisplayText = "Tabled"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance27.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem10.Appearance = Appearance27
        ValueListItem10.DataValue = "100-250"
        ValueListItem10.DisplayText = "Final"
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem11.Appearance = Appearance28
        ValueListItem11.DataValue = "110"
        ValueListItem11.DisplayText = "Abandoned"
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem12.Appearance = Appearance29
        ValueListItem12.DataValue = "120"
        ValueListItem12.DisplayText = "Withdrawn"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem13.Appearance = Appearance30
        ValueListItem13.DataValue = "130"
        ValueListItem13.DisplayText = "Defeated"
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem14.Appearance = Appearance31
        ValueListItem14.DataValue = "140"
        ValueListItem14.DisplayText = "Adopted"
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem15.Appearance = Appearance32
        ValueListItem15.DataValue = "150"
        ValueListItem15.DisplayText = "Completed"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(189, Byte), Integer))
        Appearance33.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance33.FontData.BoldAsString = "True"
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem16.Appearance = Appearance33
        ValueListItem16.DataValue = "200-250"
        ValueListItem16.DisplayText = "Post Adoption"
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem17.Appearance = Appearance34
        ValueListItem17.DataValue = "200"
        ValueListItem17.DisplayText = "Amended"
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem18.Appearance = Appearance35
        ValueListItem18.DataValue = "210"
        ValueListItem18.DisplayText = "Replaced"
        Appearance53.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem19.Appearance = Appearance53
        ValueListItem19.DataValue = "220"
        ValueListItem19.DisplayText = "Rescinded"
        Me.cboStatus.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15, ValueListItem16, ValueListItem17, ValueListItem18, ValueListItem19})
        Me.cboStatus.Location = New System.Drawing.Point(356, 48)
        Me.cboStatus.MaxDropDownItems = 20
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.SelectedValue = Nothing
        Me.cboStatus.Size = New System.Drawing.Size(124, 21)
        Me.cboStatus.TabIndex = 11
        '
        'lblStatus
        '
        Me.lblStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(292, 52)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(60, 16)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = "Status"
        '
        'lblMeetingGroup
        '
        Me.lblMeetingGroup.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingGroup.Location = New System.Drawing.Point(292, 8)
        Me.lblMeetingGroup.Name = "lblMeetingGroup"
        Me.lblMeetingGroup.Size = New System.Drawing.Size(60, 16)
        Me.lblMeetingGroup.TabIndex = 4
        Me.lblMeetingGroup.Text = "Groups"
        Me.tipForm.SetToolTip(Me.lblMeetingGroup, "Meeting Group")
        '
        'pnlFilters
        '
        Me.pnlFilters.BackColor = System.Drawing.Color.Transparent
        Me.pnlFilters.Controls.Add(Me.cmdDate)
        Me.pnlFilters.Controls.Add(Me.cboMeetingGroups)
        Me.pnlFilters.Controls.Add(Me.cmdRefresh)
        Me.pnlFilters.Controls.Add(Me.txtDateTo)
        Me.pnlFilters.Controls.Add(Me.lblDateTo)
        Me.pnlFilters.Controls.Add(Me.txtDateFrom)
        Me.pnlFilters.Controls.Add(Me.lblMeetingGroup)
        Me.pnlFilters.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFilters.Location = New System.Drawing.Point(0, 112)
        Me.pnlFilters.Name = "pnlFilters"
        Me.pnlFilters.Size = New System.Drawing.Size(640, 30)
        Me.pnlFilters.TabIndex = 0
        '
        'cmdDate
        '
        Me.cmdDate.AcceptsFocus = False
        Appearance54.TextHAlignAsString = "Left"
        Me.cmdDate.Appearance = Appearance54
        Me.cmdDate.Location = New System.Drawing.Point(4, 5)
        Me.cmdDate.Name = "cmdDate"
        Me.cmdDate.PopupItemKey = "SearchDate"
        Me.cmdDate.PopupItemProvider = Me.tbForm
        Me.cmdDate.ShowFocusRect = False
        Me.cmdDate.ShowOutline = False
        Me.cmdDate.Size = New System.Drawing.Size(76, 20)
        Me.cmdDate.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdDate.TabIndex = 0
        Me.cmdDate.Text = "Meeting"
        Me.cmdDate.WrapText = False
        '
        'cboMeetingGroups
        '
        Me.cboMeetingGroups.Location = New System.Drawing.Point(356, 5)
        Me.cboMeetingGroups.Name = "cboMeetingGroups"
        Me.cboMeetingGroups.Size = New System.Drawing.Size(200, 21)
        Me.cboMeetingGroups.TabIndex = 5
        '
        'cmdRefresh
        '
        Appearance39.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        Me.cmdRefresh.Appearance = Appearance39
        Me.cmdRefresh.Location = New System.Drawing.Point(560, 4)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(72, 24)
        Me.cmdRefresh.TabIndex = 6
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(196, 4)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(88, 21)
        Me.txtDateTo.TabIndex = 3
        '
        'lblDateTo
        '
        Me.lblDateTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateTo.Location = New System.Drawing.Point(172, 8)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(20, 16)
        Me.lblDateTo.TabIndex = 2
        Me.lblDateTo.Text = "To"
        '
        'txtDateFrom
        '
        Me.txtDateFrom.Location = New System.Drawing.Point(80, 4)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.Size = New System.Drawing.Size(88, 21)
        Me.txtDateFrom.TabIndex = 1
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
        Me.pnlHeader.Size = New System.Drawing.Size(640, 64)
        Me.pnlHeader.TabIndex = 3
        '
        'lblTitle
        '
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance36.FontData.BoldAsString = "True"
        Appearance36.FontData.Name = "Verdana"
        Appearance36.FontData.SizeInPoints = 14.0!
        Appearance36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance36.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance36
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Location = New System.Drawing.Point(64, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(576, 40)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Work Planner"
        Me.lblTitle.UseMnemonic = False
        Me.lblTitle.WrapText = False
        '
        'lblSubTitle
        '
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSubTitle.Appearance = Appearance1
        Me.lblSubTitle.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSubTitle.Location = New System.Drawing.Point(64, 40)
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Size = New System.Drawing.Size(576, 24)
        Me.lblSubTitle.TabIndex = 2
        Me.lblSubTitle.Text = "Plan your agenda items across your entire organization."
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
        Me.pbTile.Size = New System.Drawing.Size(64, 64)
        Me.pbTile.TabIndex = 0
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.cmdClose)
        Me.pnlFooter.Controls.Add(Me.cmdResolutions)
        Me.pnlFooter.Controls.Add(Me.chkShowAdvancedFilters)
        Me.pnlFooter.Controls.Add(Me.lblFound)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 434)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(640, 32)
        Me.pnlFooter.TabIndex = 3
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(308, 4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(44, 20)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        Me.cmdClose.Visible = False
        '
        'chkShowAdvancedFilters
        '
        Me.chkShowAdvancedFilters.BackColor = System.Drawing.Color.Transparent
        Me.chkShowAdvancedFilters.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkShowAdvancedFilters.Location = New System.Drawing.Point(136, 8)
        Me.chkShowAdvancedFilters.Name = "chkShowAdvancedFilters"
        Me.chkShowAdvancedFilters.Size = New System.Drawing.Size(156, 16)
        Me.chkShowAdvancedFilters.TabIndex = 1
        Me.chkShowAdvancedFilters.Text = "Show Advanced Filters"
        '
        'lblFound
        '
        Appearance102.TextHAlignAsString = "Right"
        Appearance102.TextVAlignAsString = "Middle"
        Me.lblFound.Appearance = Appearance102
        Me.lblFound.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFound.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFound.Location = New System.Drawing.Point(460, 0)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(180, 32)
        Me.lblFound.TabIndex = 0
        '
        '_frmResolutionList_Toolbars_Dock_Area_Left
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.White
        Me._frmResolutionList_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmResolutionList_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmResolutionList_Toolbars_Dock_Area_Left.Name = "_frmResolutionList_Toolbars_Dock_Area_Left"
        Me._frmResolutionList_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 418)
        Me._frmResolutionList_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionList_Toolbars_Dock_Area_Right
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
        Me._frmResolutionList_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmResolutionList_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(640, 48)
        Me._frmResolutionList_Toolbars_Dock_Area_Right.Name = "_frmResolutionList_Toolbars_Dock_Area_Right"
        Me._frmResolutionList_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 418)
        Me._frmResolutionList_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionList_Toolbars_Dock_Area_Top
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
        Me._frmResolutionList_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmResolutionList_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmResolutionList_Toolbars_Dock_Area_Top.Name = "_frmResolutionList_Toolbars_Dock_Area_Top"
        Me._frmResolutionList_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(640, 48)
        Me._frmResolutionList_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionList_Toolbars_Dock_Area_Bottom
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 466)
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.Name = "_frmResolutionList_Toolbars_Dock_Area_Bottom"
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(640, 0)
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(64, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(132, 21)
        Me.TextBox1.TabIndex = 7
        '
        'expExcel
        '
        Me.expExcel.FileLimitBehaviour = Infragistics.Win.UltraWinGrid.ExcelExport.FileLimitBehaviour.TruncateData
        '
        'frmPlanner
        '
        Me.AcceptButton = Me.cmdRefresh
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(640, 466)
        Me.tbForm.SetContextMenuUltra(Me, "Resolution")
        Me.Controls.Add(Me.gridMain)
        Me.Controls.Add(Me.pnlFiltersAdvanced)
        Me.Controls.Add(Me.pnlFilters)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPlanner"
        Me.Text = "Planner"
        Me.pnlFiltersAdvanced.ResumeLayout(False)
        Me.pnlFiltersAdvanced.PerformLayout()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilters.ResumeLayout(False)
        Me.pnlFilters.PerformLayout()
        CType(Me.cboMeetingGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        CType(Me.chkShowAdvancedFilters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Private components As System.ComponentModel.IContainer
    Friend WithEvents cmdResolutions As Infragistics.Win.Misc.UltraDropDownButton
    Friend WithEvents lblLimit As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents Label3 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblStatus As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblMeetingGroup As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents pnlFilters As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblSubTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pbTile As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionList_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents TextBox1 As MinuteTraq.GarnoDor.Controls.TextBox
End Class
