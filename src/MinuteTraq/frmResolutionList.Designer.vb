Partial Class frmResolutionList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Resolution", -1)
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionID")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LegiFileTypeID", -1, 21402032)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Title")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ShortTitle", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingGroupID", -1, 7204469)
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingID")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DepartmentID", -1, 7204469)
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionCategoryID", -1, 7205704)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InitiatorUserID", -1, 7216626)
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PreparerUserID", -1, 7216626)
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserText1")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserText2")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup1", -1, 4656657)
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup2", -1, 4656657)
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup3", -1, 4656657)
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserLookup4", -1, 4656657)
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDate1")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDate2")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserUser1", -1, 7216626)
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserUser2", -1, 7216626)
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDept1", -1, 7204469)
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserDept2", -1, 7204469)
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormat")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdated")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileData")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormatDiscussion")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdatedDiscussion")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileDataDiscussion")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileFormatComments")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileUpdatedComments")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileDataComments")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TrackChanges")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Submitted")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Adopted")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Abandoned")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FileCompleted")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RevisionNum")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FinImpDescription")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FinImpAffectsBudget")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNum")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNumDate")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionNumFormatted")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionStatusID", -1, 137002297)
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Confidential")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Locked")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LockedUserID", -1, 7216626)
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLocked")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLockedUserID")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ClerkLockedMeetingID")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SuperLocked")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VotePassBasisID")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Created")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Updated")
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UpdatedUserID", -1, 7216626)
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiSelect1")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiSelect2")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiSelect3")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiSelect4")
        Dim UltraGridColumn145 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionApproval")
        Dim UltraGridColumn146 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionPublicHearing")
        Dim UltraGridColumn147 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionMinutesItem")
        Dim UltraGridColumn148 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionRecipient")
        Dim UltraGridColumn149 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionLegalNotice")
        Dim UltraGridColumn150 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionLetterItem")
        Dim UltraGridColumn151 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionBudgetLine")
        Dim UltraGridColumn152 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionAttachment")
        Dim UltraGridColumn153 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionSponsor")
        Dim UltraGridColumn154 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionTask")
        Dim UltraGridColumn155 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionFunction")
        Dim UltraGridColumn156 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResolutionProject")
        Dim UltraGridColumn157 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResLink")
        Dim UltraGridColumn158 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionResLog")
        Dim UltraGridColumn159 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ResolutionDocRevision")
        Dim UltraGridColumn160 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Resolution_UserDiscussion")
        Dim UltraGridColumn161 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FK_Resolution_Snapshot")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Preview", 0)
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MeetingDate", 1)
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RoutingStatus", 2)
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Origin", 3)
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ParentDepartment", 4)
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Projects", 5)
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Functions", 6)
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sponsors", 7)
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReviewGroup", 8)
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Placement", 9)
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AttachmentCount", 10)
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tags", 11)
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SkippedSteps", 12)
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiselectText1", 13)
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiselectText2", 14)
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiselectText3", 15)
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UserMultiselectText4", 16)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7192360)
        Dim ValueList8 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7204469)
        Dim ValueList2 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7205704)
        Dim ValueList13 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(7216626)
        Dim ValueList7 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(137002297)
        Dim ValueList5 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(21402032)
        Dim ValueList3 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61063063)
        Dim ValueList9 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(61083719)
        Dim ValueList15 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(4656657)
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim OptionSet1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchText")
        Dim OptionSet2 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchUser")
        Dim OptionSet3 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchDate")
        Dim OptionSet4 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchOther")
        Dim OptionSet5 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("SearchStatus")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Resolution")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Resolution")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchText")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchDate")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchUser")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchOther")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool70 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool71 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionEdit")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionEdit")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDuplicate")
        Dim ButtonTool72 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionExportExcel")
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionShowFiltersAdvanced", "")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Resolution")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionNew")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionEdit")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDuplicate")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDelete")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionHistory")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionPrintPreview")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionMiniPacket")
        Dim StateButtonTool32 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionShowFiltersAdvanced", "")
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionAutoPreview", "")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewChooseColumns")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewGroupBy", "")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRefreshList")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionExportExcel")
        Dim ButtonTool73 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionNew")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StateButtonTool33 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionShowFiltersAdvanced", "")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRefreshList")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim StateButtonTool34 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionAutoPreview", "")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewChooseColumns")
        Dim StateButtonTool35 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewGroupBy", "")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionRefreshList")
        Dim PopupMenuTool12 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool60 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool13 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchText")
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextAll", "SearchText")
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextShortTitle", "SearchText")
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextFullTitle", "SearchText")
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextUserText", "SearchText")
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextUserLookup", "SearchText")
        Dim StateButtonTool10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextDocNum", "SearchText")
        Dim StateButtonTool11 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextAttachments", "SearchText")
        Dim StateButtonTool12 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextBody", "SearchText")
        Dim PopupMenuTool14 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchDate")
        Dim StateButtonTool13 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAll", "SearchDate")
        Dim StateButtonTool17 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateCreated", "SearchDate")
        Dim StateButtonTool19 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateSubmitted", "SearchDate")
        Dim StateButtonTool20 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAdopted", "SearchDate")
        Dim StateButtonTool26 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateMeeting", "SearchDate")
        Dim StateButtonTool14 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateUpdated", "SearchDate")
        Dim StateButtonTool15 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateUserDate", "SearchDate")
        Dim StateButtonTool16 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateLog", "SearchDate")
        Dim StateButtonTool21 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateApprovals", "SearchDate")
        Dim StateButtonTool24 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAnyMeeting", "SearchDate")
        Dim PopupMenuTool15 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchUser")
        Dim StateButtonTool27 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserAll", "SearchUser")
        Dim StateButtonTool28 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserInitiator", "SearchUser")
        Dim StateButtonTool29 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserPreparer", "SearchUser")
        Dim StateButtonTool30 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserUser", "SearchUser")
        Dim StateButtonTool31 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserSponsors", "SearchUser")
        Dim StateButtonTool46 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextShortTitle", "SearchText")
        Dim StateButtonTool47 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextAll", "SearchText")
        Dim StateButtonTool48 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateSubmitted", "SearchDate")
        Dim StateButtonTool52 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAdopted", "SearchDate")
        Dim StateButtonTool54 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateUpdated", "SearchDate")
        Dim StateButtonTool49 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateCreated", "SearchDate")
        Dim StateButtonTool51 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateMeeting", "SearchDate")
        Dim StateButtonTool53 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAnyMeeting", "SearchDate")
        Dim StateButtonTool39 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserInitiator", "SearchUser")
        Dim StateButtonTool50 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserPreparer", "SearchUser")
        Dim StateButtonTool38 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserAll", "SearchUser")
        Dim StateButtonTool56 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextBody", "SearchText")
        Dim StateButtonTool58 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateAll", "SearchDate")
        Dim StateButtonTool55 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserSponsors", "SearchUser")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionHistory")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StateButtonTool36 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextFullTitle", "SearchText")
        Dim StateButtonTool57 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateLog", "SearchDate")
        Dim StateButtonTool59 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateApprovals", "SearchDate")
        Dim StateButtonTool37 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionAutoPreview", "")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool69 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionPrintPreview")
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim PopupMenuTool16 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("SearchOther")
        Dim StateButtonTool25 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherType", "SearchOther")
        Dim StateButtonTool22 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherFunctionalCategory", "SearchOther")
        Dim StateButtonTool23 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherProject", "SearchOther")
        Dim StateButtonTool60 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherTag", "SearchOther")
        Dim StateButtonTool40 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherFunctionalCategory", "SearchOther")
        Dim StateButtonTool18 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherProject", "SearchOther")
        Dim StateButtonTool41 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherType", "SearchOther")
        Dim StateButtonTool42 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextDocNum", "SearchText")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewChooseColumns")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StateButtonTool43 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewGroupBy", "")
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextUserText", "SearchText")
        Dim StateButtonTool61 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextAttachments", "SearchText")
        Dim ButtonTool68 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionMiniPacket")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StateButtonTool44 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchTextUserLookup", "SearchText")
        Dim StateButtonTool62 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchDateUserDate", "SearchDate")
        Dim ButtonTool75 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionExportExcel")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionDuplicate")
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StateButtonTool45 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchUserUser", "SearchUser")
        Dim StateButtonTool63 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchOtherTag", "SearchOther")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("StatusOrVote")
        Dim StateButtonTool69 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchByStatus", "SearchStatus")
        Dim StateButtonTool70 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchByResult", "SearchStatus")
        Dim StateButtonTool71 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchByStatus", "SearchStatus")
        Dim StateButtonTool72 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("SearchByResult", "SearchStatus")
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem57 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem58 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem59 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem60 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem61 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem62 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem63 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem64 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem65 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem66 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem67 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem68 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem69 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem70 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem71 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem72 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem73 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem74 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem75 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem76 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem77 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResolutionList))
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.gridMain = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.dsMain = New M2Common.DB()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.pnlFooter = New System.Windows.Forms.Panel()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.cmdResolutions = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.chkShowAdvancedFilters = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblFound = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pnlFilters = New System.Windows.Forms.Panel()
        Me.cboVoteResult = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cmdStatus = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.txtText = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdText = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.cboStatus = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cmdRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.txtDateTo = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.cmdDate = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.lblDateTo = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDateFrom = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDepartment = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.pnlFiltersAdvanced = New System.Windows.Forms.Panel()
        Me.cboMeetingGroup = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMeetingGroup = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdOther = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.cboOther = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.txtLimit = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblLimit = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboCategory = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cmdUser = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.cboUser = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.tipForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.expExcel = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me._frmResolutionList_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmResolutionList_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmResolutionList_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.TextBox1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowAdvancedFilters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilters.SuspendLayout()
        CType(Me.cboVoteResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFiltersAdvanced.SuspendLayout()
        CType(Me.cboMeetingGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridMain
        '
        Me.tbForm.SetContextMenuUltra(Me.gridMain, "Resolution")
        Me.gridMain.DataSource = Me.dsMain.Resolution
        Appearance14.BackColor = System.Drawing.Color.White
        Me.gridMain.DisplayLayout.Appearance = Appearance14
        Me.gridMain.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.AutoPreviewField = "Preview"
        UltraGridColumn39.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn39.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn39.Header.Caption = "Doc ID"
        UltraGridColumn39.Header.VisiblePosition = 0
        UltraGridColumn39.MaxWidth = 90
        UltraGridColumn39.MinWidth = 90
        UltraGridColumn39.Width = 90
        UltraGridColumn42.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn42.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn42.Header.Caption = "Type"
        UltraGridColumn42.Header.VisiblePosition = 1
        UltraGridColumn42.Hidden = True
        UltraGridColumn42.Width = 66
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridColumn11.Header.VisiblePosition = 7
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 14
        UltraGridColumn3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.Word
        UltraGridColumn3.CellAppearance = Appearance9
        UltraGridColumn3.Header.Caption = "Short Title"
        UltraGridColumn3.Header.VisiblePosition = 8
        UltraGridColumn3.Width = 234
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.Header.Caption = "Meeting Group"
        UltraGridColumn1.Header.VisiblePosition = 16
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 65
        UltraGridColumn41.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn41.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn41.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn41.Header.Caption = "Meeting"
        UltraGridColumn41.Header.VisiblePosition = 18
        UltraGridColumn41.Hidden = True
        UltraGridColumn41.Width = 60
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance48.TextTrimming = Infragistics.Win.TextTrimming.Word
        UltraGridColumn5.CellAppearance = Appearance48
        UltraGridColumn5.Header.Caption = "Department"
        UltraGridColumn5.Header.VisiblePosition = 9
        UltraGridColumn5.Width = 64
        UltraGridColumn43.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn43.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance5.TextTrimming = Infragistics.Win.TextTrimming.Word
        UltraGridColumn43.CellAppearance = Appearance5
        UltraGridColumn43.Header.Caption = "Category"
        UltraGridColumn43.Header.VisiblePosition = 12
        UltraGridColumn43.Hidden = True
        UltraGridColumn43.Width = 135
        UltraGridColumn44.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn44.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn44.Header.Caption = "Initiator"
        UltraGridColumn44.Header.VisiblePosition = 23
        UltraGridColumn44.Hidden = True
        UltraGridColumn44.Width = 90
        UltraGridColumn6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn6.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn6.Header.Caption = "Preparer"
        UltraGridColumn6.Header.VisiblePosition = 28
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 90
        UltraGridColumn47.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn47.Header.Caption = "User Text 1"
        UltraGridColumn47.Header.VisiblePosition = 19
        UltraGridColumn47.Hidden = True
        UltraGridColumn47.Width = 84
        UltraGridColumn50.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn50.Header.Caption = "User Text 2"
        UltraGridColumn50.Header.VisiblePosition = 21
        UltraGridColumn50.Hidden = True
        UltraGridColumn50.Width = 47
        UltraGridColumn17.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn17.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn17.Header.Caption = "User Lookup 1"
        UltraGridColumn17.Header.VisiblePosition = 25
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.Width = 44
        UltraGridColumn19.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn19.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn19.Header.Caption = "User Lookup 2"
        UltraGridColumn19.Header.VisiblePosition = 27
        UltraGridColumn19.Hidden = True
        UltraGridColumn19.Width = 47
        UltraGridColumn23.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn23.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn23.Header.Caption = "User Lookup 3"
        UltraGridColumn23.Header.VisiblePosition = 29
        UltraGridColumn23.Hidden = True
        UltraGridColumn23.Width = 51
        UltraGridColumn25.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn25.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn25.Header.Caption = "User Lookup 4"
        UltraGridColumn25.Header.VisiblePosition = 30
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.Width = 56
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn28.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn28.Header.Caption = "User Date 1"
        UltraGridColumn28.Header.VisiblePosition = 32
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.Width = 64
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn30.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn30.Header.Caption = "User Date 2"
        UltraGridColumn30.Header.VisiblePosition = 34
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.Width = 76
        UltraGridColumn52.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn52.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn52.Header.Caption = "User 1"
        UltraGridColumn52.Header.VisiblePosition = 20
        UltraGridColumn52.Hidden = True
        UltraGridColumn56.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn56.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn56.Header.Caption = "User 2"
        UltraGridColumn56.Header.VisiblePosition = 22
        UltraGridColumn56.Hidden = True
        UltraGridColumn59.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn59.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn59.Header.Caption = "User Dept 1"
        UltraGridColumn59.Header.VisiblePosition = 24
        UltraGridColumn59.Hidden = True
        UltraGridColumn61.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn61.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn61.Header.Caption = "User Dept 2"
        UltraGridColumn61.Header.VisiblePosition = 26
        UltraGridColumn61.Hidden = True
        UltraGridColumn62.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn62.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn62.Header.VisiblePosition = 33
        UltraGridColumn62.Hidden = True
        UltraGridColumn62.Width = 14
        UltraGridColumn66.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn66.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn66.Format = "M/d/yy"
        UltraGridColumn66.Header.VisiblePosition = 38
        UltraGridColumn66.Hidden = True
        UltraGridColumn66.Width = 17
        UltraGridColumn70.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn70.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn70.Header.VisiblePosition = 43
        UltraGridColumn70.Hidden = True
        UltraGridColumn70.Width = 8
        UltraGridColumn45.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn45.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn45.Header.VisiblePosition = 31
        UltraGridColumn45.Hidden = True
        UltraGridColumn45.Width = 76
        UltraGridColumn34.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn34.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn34.Format = "M/d/yy"
        UltraGridColumn34.Header.VisiblePosition = 35
        UltraGridColumn34.Hidden = True
        UltraGridColumn34.Width = 80
        UltraGridColumn38.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn38.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn38.Header.VisiblePosition = 40
        UltraGridColumn38.Hidden = True
        UltraGridColumn38.Width = 68
        UltraGridColumn64.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn64.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn64.Header.VisiblePosition = 37
        UltraGridColumn64.Hidden = True
        UltraGridColumn64.Width = 76
        UltraGridColumn36.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn36.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn36.Format = "M/d/yy"
        UltraGridColumn36.Header.VisiblePosition = 39
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.Width = 80
        UltraGridColumn67.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn67.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn67.Header.VisiblePosition = 42
        UltraGridColumn67.Hidden = True
        UltraGridColumn67.Width = 68
        UltraGridColumn55.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn55.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn55.Header.VisiblePosition = 45
        UltraGridColumn55.Hidden = True
        UltraGridColumn55.Width = 19
        UltraGridColumn72.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn72.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn72.Format = "M/d/yy"
        UltraGridColumn72.Header.VisiblePosition = 49
        UltraGridColumn72.Hidden = True
        UltraGridColumn72.Width = 55
        UltraGridColumn76.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn76.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn76.Format = "M/d/yy"
        UltraGridColumn76.Header.VisiblePosition = 51
        UltraGridColumn76.Hidden = True
        UltraGridColumn76.Width = 55
        UltraGridColumn74.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn74.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn74.Format = "M/d/yy"
        UltraGridColumn74.Header.VisiblePosition = 46
        UltraGridColumn74.Hidden = True
        UltraGridColumn74.Width = 70
        UltraGridColumn32.Header.VisiblePosition = 36
        UltraGridColumn32.Hidden = True
        UltraGridColumn49.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn49.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn49.Header.VisiblePosition = 53
        UltraGridColumn49.Hidden = True
        UltraGridColumn49.Width = 16
        UltraGridColumn53.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn53.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn53.Header.VisiblePosition = 55
        UltraGridColumn53.Hidden = True
        UltraGridColumn53.Width = 16
        UltraGridColumn57.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn57.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn57.ColumnChooserCaption = "Budget Affected"
        UltraGridColumn57.Header.Caption = "Budget"
        UltraGridColumn57.Header.ToolTipText = "Budget Affected"
        UltraGridColumn57.Header.VisiblePosition = 57
        UltraGridColumn57.Hidden = True
        UltraGridColumn57.Width = 18
        UltraGridColumn46.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn46.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn46.Header.VisiblePosition = 4
        UltraGridColumn46.Hidden = True
        UltraGridColumn46.Width = 13
        UltraGridColumn60.Header.VisiblePosition = 41
        UltraGridColumn60.Hidden = True
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.Caption = "Doc #"
        UltraGridColumn2.Header.VisiblePosition = 5
        UltraGridColumn2.MaxWidth = 110
        UltraGridColumn2.Width = 85
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn4.Header.Caption = "Status"
        UltraGridColumn4.Header.VisiblePosition = 2
        UltraGridColumn4.Width = 127
        UltraGridColumn63.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn63.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn63.Header.VisiblePosition = 44
        UltraGridColumn63.Hidden = True
        UltraGridColumn18.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn18.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn18.Format = "M/d/yy h:mm tt"
        UltraGridColumn18.Header.VisiblePosition = 59
        UltraGridColumn18.Hidden = True
        UltraGridColumn18.Width = 55
        UltraGridColumn20.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn20.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn20.Header.Caption = "Locked By"
        UltraGridColumn20.Header.VisiblePosition = 61
        UltraGridColumn20.Hidden = True
        UltraGridColumn20.Width = 90
        UltraGridColumn48.Header.VisiblePosition = 47
        UltraGridColumn48.Hidden = True
        UltraGridColumn51.Header.VisiblePosition = 50
        UltraGridColumn51.Hidden = True
        UltraGridColumn7.Header.VisiblePosition = 52
        UltraGridColumn7.Hidden = True
        UltraGridColumn40.Header.VisiblePosition = 54
        UltraGridColumn40.Hidden = True
        UltraGridColumn54.Header.VisiblePosition = 48
        UltraGridColumn54.Hidden = True
        UltraGridColumn12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn12.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn12.Format = "M/d/yy"
        UltraGridColumn12.Header.Caption = "Prepared"
        UltraGridColumn12.Header.VisiblePosition = 63
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 55
        UltraGridColumn71.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn71.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        Appearance32.TextHAlignAsString = "Right"
        UltraGridColumn71.CellAppearance = Appearance32
        UltraGridColumn71.Format = "M/d/yy"
        UltraGridColumn71.Header.VisiblePosition = 64
        UltraGridColumn71.Hidden = True
        UltraGridColumn71.Width = 55
        UltraGridColumn24.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn24.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn24.Header.Caption = "Updated By"
        UltraGridColumn24.Header.VisiblePosition = 65
        UltraGridColumn24.Hidden = True
        UltraGridColumn24.Width = 90
        UltraGridColumn68.Header.VisiblePosition = 56
        UltraGridColumn68.Hidden = True
        UltraGridColumn79.Header.VisiblePosition = 58
        UltraGridColumn79.Hidden = True
        UltraGridColumn73.Header.VisiblePosition = 60
        UltraGridColumn73.Hidden = True
        UltraGridColumn75.Header.VisiblePosition = 62
        UltraGridColumn75.Hidden = True
        UltraGridColumn145.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn145.Header.VisiblePosition = 91
        UltraGridColumn146.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn146.Header.VisiblePosition = 90
        UltraGridColumn147.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn147.Header.VisiblePosition = 89
        UltraGridColumn148.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn148.Header.VisiblePosition = 88
        UltraGridColumn149.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn149.Header.VisiblePosition = 87
        UltraGridColumn150.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn150.Header.VisiblePosition = 86
        UltraGridColumn151.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn151.Header.VisiblePosition = 85
        UltraGridColumn152.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn152.Header.VisiblePosition = 84
        UltraGridColumn153.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn153.Header.VisiblePosition = 83
        UltraGridColumn154.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn154.Header.VisiblePosition = 82
        UltraGridColumn155.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn155.Header.VisiblePosition = 81
        UltraGridColumn156.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn156.Header.VisiblePosition = 78
        UltraGridColumn157.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn157.Header.VisiblePosition = 77
        UltraGridColumn158.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn158.Header.VisiblePosition = 76
        UltraGridColumn159.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn159.Header.VisiblePosition = 75
        UltraGridColumn160.Header.VisiblePosition = 79
        UltraGridColumn160.Hidden = True
        UltraGridColumn161.Header.VisiblePosition = 80
        UltraGridColumn161.Hidden = True
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.Header.VisiblePosition = 66
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 130
        UltraGridColumn14.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn14.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn14.DataType = GetType(Date)
        UltraGridColumn14.Format = "MM/dd/yy hh:mm tt"
        UltraGridColumn14.Header.Caption = "Meeting"
        UltraGridColumn14.Header.VisiblePosition = 17
        UltraGridColumn14.MaxWidth = 180
        UltraGridColumn14.MinWidth = 180
        UltraGridColumn14.Width = 180
        UltraGridColumn16.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn16.Header.Caption = "Routing Status"
        UltraGridColumn16.Header.VisiblePosition = 3
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.Width = 91
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn27.Header.VisiblePosition = 11
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.Width = 75
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn26.Header.Caption = "Parent"
        UltraGridColumn26.Header.VisiblePosition = 10
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 100
        UltraGridColumn35.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn35.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn35.Header.VisiblePosition = 14
        UltraGridColumn35.Hidden = True
        UltraGridColumn35.Width = 100
        UltraGridColumn31.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn31.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn31.Header.VisiblePosition = 15
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.Width = 100
        UltraGridColumn37.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn37.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn37.Header.VisiblePosition = 13
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.Width = 100
        UltraGridColumn65.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn65.Header.Caption = "Review Group"
        UltraGridColumn65.Header.VisiblePosition = 67
        UltraGridColumn65.Hidden = True
        UltraGridColumn65.Width = 91
        UltraGridColumn77.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn77.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn77.Header.VisiblePosition = 68
        UltraGridColumn77.Hidden = True
        UltraGridColumn77.Width = 91
        UltraGridColumn78.ColumnChooserCaption = "Attachments"
        UltraGridColumn78.DataType = GetType(System.Drawing.Bitmap)
        Appearance2.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Right
        UltraGridColumn78.Header.Appearance = Appearance2
        UltraGridColumn78.Header.Caption = ""
        UltraGridColumn78.Header.ToolTipText = "Attachments"
        UltraGridColumn78.Header.VisiblePosition = 6
        UltraGridColumn78.MaxWidth = 22
        UltraGridColumn78.MinWidth = 22
        UltraGridColumn78.Width = 22
        UltraGridColumn58.Header.VisiblePosition = 69
        UltraGridColumn58.Hidden = True
        UltraGridColumn58.Width = 133
        UltraGridColumn69.Header.Caption = "Skipped Steps"
        UltraGridColumn69.Header.VisiblePosition = 70
        UltraGridColumn69.Hidden = True
        UltraGridColumn69.Width = 92
        UltraGridColumn80.Header.VisiblePosition = 71
        UltraGridColumn80.Hidden = True
        UltraGridColumn80.Width = 92
        UltraGridColumn81.Header.VisiblePosition = 72
        UltraGridColumn81.Hidden = True
        UltraGridColumn81.Width = 66
        UltraGridColumn82.Header.VisiblePosition = 73
        UltraGridColumn82.Hidden = True
        UltraGridColumn82.Width = 76
        UltraGridColumn83.Header.VisiblePosition = 74
        UltraGridColumn83.Hidden = True
        UltraGridColumn83.Width = 121
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn39, UltraGridColumn42, UltraGridColumn11, UltraGridColumn3, UltraGridColumn1, UltraGridColumn41, UltraGridColumn5, UltraGridColumn43, UltraGridColumn44, UltraGridColumn6, UltraGridColumn47, UltraGridColumn50, UltraGridColumn17, UltraGridColumn19, UltraGridColumn23, UltraGridColumn25, UltraGridColumn28, UltraGridColumn30, UltraGridColumn52, UltraGridColumn56, UltraGridColumn59, UltraGridColumn61, UltraGridColumn62, UltraGridColumn66, UltraGridColumn70, UltraGridColumn45, UltraGridColumn34, UltraGridColumn38, UltraGridColumn64, UltraGridColumn36, UltraGridColumn67, UltraGridColumn55, UltraGridColumn72, UltraGridColumn76, UltraGridColumn74, UltraGridColumn32, UltraGridColumn49, UltraGridColumn53, UltraGridColumn57, UltraGridColumn46, UltraGridColumn60, UltraGridColumn2, UltraGridColumn4, UltraGridColumn63, UltraGridColumn18, UltraGridColumn20, UltraGridColumn48, UltraGridColumn51, UltraGridColumn7, UltraGridColumn40, UltraGridColumn54, UltraGridColumn12, UltraGridColumn71, UltraGridColumn24, UltraGridColumn68, UltraGridColumn79, UltraGridColumn73, UltraGridColumn75, UltraGridColumn145, UltraGridColumn146, UltraGridColumn147, UltraGridColumn148, UltraGridColumn149, UltraGridColumn150, UltraGridColumn151, UltraGridColumn152, UltraGridColumn153, UltraGridColumn154, UltraGridColumn155, UltraGridColumn156, UltraGridColumn157, UltraGridColumn158, UltraGridColumn159, UltraGridColumn160, UltraGridColumn161, UltraGridColumn10, UltraGridColumn14, UltraGridColumn16, UltraGridColumn27, UltraGridColumn26, UltraGridColumn35, UltraGridColumn31, UltraGridColumn37, UltraGridColumn65, UltraGridColumn77, UltraGridColumn78, UltraGridColumn58, UltraGridColumn69, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83})
        UltraGridBand1.Header.Caption = ""
        Me.gridMain.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridMain.DisplayLayout.GroupByBox.Hidden = True
        Me.gridMain.DisplayLayout.MaxBandDepth = 1
        Me.gridMain.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridMain.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridMain.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Me.gridMain.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
        Me.gridMain.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridMain.DisplayLayout.Override.GroupByColumnsHidden = Infragistics.Win.DefaultableBoolean.[True]
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.Navy
        Me.gridMain.DisplayLayout.Override.GroupByRowAppearance = Appearance3
        Me.gridMain.DisplayLayout.Override.GroupByRowInitialExpansionState = Infragistics.Win.UltraWinGrid.GroupByRowInitialExpansionState.Expanded
        Me.gridMain.DisplayLayout.Override.GroupByRowSpacingBefore = 2
        Me.gridMain.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridMain.DisplayLayout.Override.RowAlternateAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.White
        Me.gridMain.DisplayLayout.Override.RowAppearance = Appearance16
        Appearance96.ForeColor = System.Drawing.Color.Blue
        Me.gridMain.DisplayLayout.Override.RowPreviewAppearance = Appearance96
        Me.gridMain.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.gridMain.DisplayLayout.Override.RowSizingAutoMaxLines = 10
        Me.gridMain.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMain.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMain.DisplayLayout.Override.SelectTypeGroupByRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMain.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.gridMain.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.gridMain.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridMain.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        ValueList1.Key = "Meeting"
        ValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList8.Key = "Department"
        ValueList8.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList2.Key = "ResolutionCategory"
        ValueList2.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList13.Key = "User"
        ValueList13.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList7.Key = "ResolutionStatus"
        ValueList7.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList5.Key = "LegiFileType"
        ValueList5.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList3.Key = "FunctionalCategory"
        ValueList3.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList9.Key = "Project"
        ValueList9.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        ValueList15.Key = "LegiLookup"
        ValueList15.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.gridMain.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1, ValueList8, ValueList2, ValueList13, ValueList7, ValueList5, ValueList3, ValueList9, ValueList15})
        Me.gridMain.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridMain.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.gridMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridMain.Location = New System.Drawing.Point(0, 271)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.Size = New System.Drawing.Size(804, 278)
        Me.gridMain.TabIndex = 2
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 61)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(804, 34)
        Me.pnlHeader.TabIndex = 1
        '
        'lblTitle
        '
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance18.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance18
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(804, 34)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Legislative File Search"
        '
        'pnlFooter
        '
        Me.pnlFooter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFooter.Controls.Add(Me.cmdClose)
        Me.pnlFooter.Controls.Add(Me.cmdResolutions)
        Me.pnlFooter.Controls.Add(Me.chkShowAdvancedFilters)
        Me.pnlFooter.Controls.Add(Me.lblFound)
        Me.pnlFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFooter.Location = New System.Drawing.Point(0, 549)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(804, 54)
        Me.pnlFooter.TabIndex = 3
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(554, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 34)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        Me.cmdClose.Visible = False
        '
        'cmdResolutions
        '
        Appearance36.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Me.cmdResolutions.Appearance = Appearance36
        Me.cmdResolutions.BackColorInternal = System.Drawing.Color.Transparent
        Me.tbForm.SetContextMenuUltra(Me.cmdResolutions, "Resolution")
        Me.cmdResolutions.Location = New System.Drawing.Point(14, 7)
        Me.cmdResolutions.Name = "cmdResolutions"
        Me.cmdResolutions.PopupItemKey = "Resolution"
        Me.cmdResolutions.PopupItemProvider = Me.tbForm
        Me.cmdResolutions.Size = New System.Drawing.Size(188, 40)
        Me.cmdResolutions.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdResolutions.TabIndex = 0
        Me.cmdResolutions.Text = "Document"
        Me.cmdResolutions.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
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
        OptionSet5.AllowAllUp = False
        Me.tbForm.OptionSets.Add(OptionSet1)
        Me.tbForm.OptionSets.Add(OptionSet2)
        Me.tbForm.OptionSets.Add(OptionSet3)
        Me.tbForm.OptionSets.Add(OptionSet4)
        Me.tbForm.OptionSets.Add(OptionSet5)
        Me.tbForm.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3, PopupMenuTool4, PopupMenuTool6, PopupMenuTool7, PopupMenuTool9})
        UltraToolbar1.Text = "Resolution"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        ButtonTool70.InstanceProps.IsFirstInGroup = True
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool70, ButtonTool71})
        UltraToolbar2.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        ButtonTool7.SharedPropsInternal.AppearancesSmall.Appearance = Appearance12
        ButtonTool7.SharedPropsInternal.Caption = "Delete Document"
        ButtonTool7.SharedPropsInternal.Category = "Resolution"
        ButtonTool7.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool10.SharedPropsInternal.Caption = "Edit"
        ButtonTool10.SharedPropsInternal.Category = "Resolution"
        ButtonTool10.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        PopupMenuTool11.SharedPropsInternal.Caption = "Edit"
        ButtonTool12.InstanceProps.IsFirstInGroup = True
        PopupMenuTool11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool9, ButtonTool11, ButtonTool72, StateButtonTool7})
        PopupMenuTool8.SharedPropsInternal.Caption = "Resolution"
        PopupMenuTool8.SharedPropsInternal.Category = "Resolution"
        PopupMenuTool8.SharedPropsInternal.Visible = False
        StateButtonTool32.InstanceProps.IsFirstInGroup = True
        StateButtonTool1.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        ButtonTool18.InstanceProps.IsFirstInGroup = True
        PopupMenuTool8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool16, ButtonTool17, ButtonTool13, StateButtonTool32, StateButtonTool8, ButtonTool1, StateButtonTool1, ButtonTool15, ButtonTool18, ButtonTool73})
        Appearance17.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        ButtonTool19.SharedPropsInternal.AppearancesSmall.Appearance = Appearance17
        ButtonTool19.SharedPropsInternal.Caption = "New"
        ButtonTool19.SharedPropsInternal.Category = "Resolution"
        Appearance19.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        StateButtonTool33.SharedPropsInternal.AppearancesSmall.Appearance = Appearance19
        StateButtonTool33.SharedPropsInternal.Caption = "Show Advanced Filters"
        StateButtonTool33.SharedPropsInternal.Category = "Resolution"
        Appearance29.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        ButtonTool27.SharedPropsInternal.AppearancesSmall.Appearance = Appearance29
        ButtonTool27.SharedPropsInternal.Caption = "Refresh List"
        ButtonTool27.SharedPropsInternal.Category = "Resolution"
        ButtonTool27.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.F5
        PopupMenuTool10.SharedPropsInternal.Caption = "View"
        StateButtonTool34.InstanceProps.IsFirstInGroup = True
        StateButtonTool35.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool10.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool34, ButtonTool20, StateButtonTool35, ButtonTool21})
        PopupMenuTool12.SharedPropsInternal.Caption = "File"
        ButtonTool60.InstanceProps.IsFirstInGroup = True
        PopupMenuTool12.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool60, ButtonTool2})
        Appearance4.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        ButtonTool22.SharedPropsInternal.AppearancesSmall.Appearance = Appearance4
        ButtonTool22.SharedPropsInternal.Caption = "Print List"
        ButtonTool22.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Appearance7.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        ButtonTool23.SharedPropsInternal.AppearancesSmall.Appearance = Appearance7
        ButtonTool23.SharedPropsInternal.Caption = "Print Preview"
        PopupMenuTool13.SharedPropsInternal.Caption = "Text"
        PopupMenuTool13.SharedPropsInternal.Category = "Search"
        PopupMenuTool13.SharedPropsInternal.Visible = False
        StateButtonTool3.Checked = True
        StateButtonTool3.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool9.InstanceProps.IsFirstInGroup = True
        StateButtonTool9.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool2.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool4.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool5.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool10.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool11.InstanceProps.IsFirstInGroup = True
        StateButtonTool11.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool12.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool13.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool3, StateButtonTool9, StateButtonTool2, StateButtonTool4, StateButtonTool5, StateButtonTool10, StateButtonTool11, StateButtonTool12})
        PopupMenuTool14.SharedPropsInternal.Caption = "Date"
        PopupMenuTool14.SharedPropsInternal.Category = "Search"
        PopupMenuTool14.SharedPropsInternal.Visible = False
        StateButtonTool13.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool17.InstanceProps.IsFirstInGroup = True
        StateButtonTool17.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool19.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool20.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool26.Checked = True
        StateButtonTool26.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool14.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool15.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool16.InstanceProps.IsFirstInGroup = True
        StateButtonTool16.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool21.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool24.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool14.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool13, StateButtonTool17, StateButtonTool19, StateButtonTool20, StateButtonTool26, StateButtonTool14, StateButtonTool15, StateButtonTool16, StateButtonTool21, StateButtonTool24})
        PopupMenuTool15.SharedPropsInternal.Caption = "User"
        PopupMenuTool15.SharedPropsInternal.Category = "Search"
        PopupMenuTool15.SharedPropsInternal.Visible = False
        StateButtonTool27.Checked = True
        StateButtonTool27.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool28.InstanceProps.IsFirstInGroup = True
        StateButtonTool28.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool29.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool30.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool31.InstanceProps.IsFirstInGroup = True
        StateButtonTool31.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool15.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool27, StateButtonTool28, StateButtonTool29, StateButtonTool30, StateButtonTool31})
        StateButtonTool46.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool46.OptionSetKey = "SearchText"
        StateButtonTool46.SharedPropsInternal.Caption = "Short Title"
        StateButtonTool46.SharedPropsInternal.Category = "Search"
        StateButtonTool46.SharedPropsInternal.ToolTipText = "Search Resolution Short Title"
        StateButtonTool47.Checked = True
        StateButtonTool47.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool47.OptionSetKey = "SearchText"
        StateButtonTool47.SharedPropsInternal.Caption = "All"
        StateButtonTool47.SharedPropsInternal.Category = "Search"
        StateButtonTool47.SharedPropsInternal.CustomizerDescription = "Text"
        StateButtonTool47.SharedPropsInternal.ToolTipText = "Search Titles and Body for Text"
        StateButtonTool48.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool48.OptionSetKey = "SearchDate"
        StateButtonTool48.SharedPropsInternal.Caption = "Submitted"
        StateButtonTool48.SharedPropsInternal.Category = "Search"
        StateButtonTool48.SharedPropsInternal.ToolTipText = "Search for a Resolution by the Date it was Submitted"
        StateButtonTool52.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool52.OptionSetKey = "SearchDate"
        StateButtonTool52.SharedPropsInternal.Caption = "Adopted"
        StateButtonTool52.SharedPropsInternal.Category = "Search"
        StateButtonTool52.SharedPropsInternal.ToolTipText = "Search for a Resolution by the Date it was Adopted"
        StateButtonTool54.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool54.OptionSetKey = "SearchDate"
        StateButtonTool54.SharedPropsInternal.Caption = "Updated"
        StateButtonTool54.SharedPropsInternal.Category = "Search"
        StateButtonTool54.SharedPropsInternal.ToolTipText = "Search for the Last Date the Resolution was Updated."
        StateButtonTool49.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool49.OptionSetKey = "SearchDate"
        StateButtonTool49.SharedPropsInternal.Caption = "Prepared"
        StateButtonTool49.SharedPropsInternal.Category = "Search"
        StateButtonTool49.SharedPropsInternal.ToolTipText = "Search for a Resolution by the Date it was Prepared"
        StateButtonTool51.Checked = True
        StateButtonTool51.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool51.OptionSetKey = "SearchDate"
        StateButtonTool51.SharedPropsInternal.Caption = "Last Meeting"
        StateButtonTool51.SharedPropsInternal.Category = "Search"
        StateButtonTool51.SharedPropsInternal.CustomizerDescription = "Meeting"
        StateButtonTool51.SharedPropsInternal.ToolTipText = "Search using the Last Meeting date that the Resolution was Scheduled for or appe" & _
    "ared."
        StateButtonTool53.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool53.OptionSetKey = "SearchDate"
        StateButtonTool53.SharedPropsInternal.Caption = "Any Meeting"
        StateButtonTool53.SharedPropsInternal.Category = "Search"
        StateButtonTool53.SharedPropsInternal.ToolTipText = "Searches all appearances of a resolution including Tabled appearances"
        StateButtonTool39.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool39.OptionSetKey = "SearchUser"
        StateButtonTool39.SharedPropsInternal.Caption = "Initiator"
        StateButtonTool39.SharedPropsInternal.Category = "Search"
        StateButtonTool39.SharedPropsInternal.ToolTipText = "Find a Document by the User that Initiated it"
        StateButtonTool50.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool50.OptionSetKey = "SearchUser"
        StateButtonTool50.SharedPropsInternal.Caption = "Preparer"
        StateButtonTool50.SharedPropsInternal.Category = "Search"
        StateButtonTool50.SharedPropsInternal.ToolTipText = "Find a Document by the User that Prepared it"
        StateButtonTool38.Checked = True
        StateButtonTool38.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool38.OptionSetKey = "SearchUser"
        StateButtonTool38.SharedPropsInternal.Caption = "All"
        StateButtonTool38.SharedPropsInternal.Category = "Search"
        StateButtonTool38.SharedPropsInternal.CustomizerDescription = "User"
        StateButtonTool38.SharedPropsInternal.ToolTipText = "Search all User fields available"
        StateButtonTool56.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool56.OptionSetKey = "SearchText"
        StateButtonTool56.SharedPropsInternal.Caption = "Body"
        StateButtonTool56.SharedPropsInternal.Category = "Search"
        StateButtonTool56.SharedPropsInternal.ToolTipText = "Searches Full Text of Document body"
        StateButtonTool58.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool58.OptionSetKey = "SearchDate"
        StateButtonTool58.SharedPropsInternal.Caption = "All"
        StateButtonTool58.SharedPropsInternal.Category = "Search"
        StateButtonTool58.SharedPropsInternal.CustomizerDescription = "Date"
        StateButtonTool58.SharedPropsInternal.ToolTipText = "Search All Date fields available."
        StateButtonTool55.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool55.OptionSetKey = "SearchUser"
        StateButtonTool55.SharedPropsInternal.Caption = "Sponsors"
        StateButtonTool55.SharedPropsInternal.Category = "Search"
        StateButtonTool55.SharedPropsInternal.ToolTipText = "Find a Document by any of the Sponsors"
        Appearance21.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        ButtonTool14.SharedPropsInternal.AppearancesSmall.Appearance = Appearance21
        ButtonTool14.SharedPropsInternal.Caption = "History"
        ButtonTool14.SharedPropsInternal.Category = "Resolution"
        ButtonTool14.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        StateButtonTool36.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool36.OptionSetKey = "SearchText"
        StateButtonTool36.SharedPropsInternal.Caption = "Full Title"
        StateButtonTool36.SharedPropsInternal.Category = "Search"
        StateButtonTool36.SharedPropsInternal.ToolTipText = "Search Document Full Title"
        StateButtonTool57.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool57.OptionSetKey = "SearchDate"
        StateButtonTool57.SharedPropsInternal.Caption = "Log"
        StateButtonTool57.SharedPropsInternal.Category = "Search"
        StateButtonTool57.SharedPropsInternal.ToolTipText = "Search for Activity in the Comments and Log entries"
        StateButtonTool59.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool59.OptionSetKey = "SearchDate"
        StateButtonTool59.SharedPropsInternal.Caption = "Approvals"
        StateButtonTool59.SharedPropsInternal.Category = "Search"
        StateButtonTool59.SharedPropsInternal.ToolTipText = "Search for department and sponsor Approvals that were last updated"
        Appearance13.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        StateButtonTool37.SharedPropsInternal.AppearancesSmall.Appearance = Appearance13
        StateButtonTool37.SharedPropsInternal.Caption = "Auto Preview"
        StateButtonTool37.SharedPropsInternal.Category = "Resolution"
        StateButtonTool37.SharedPropsInternal.ToolTipText = "Show or Hide the Auto Preview Row of the search window."
        Appearance94.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        ButtonTool69.SharedPropsInternal.AppearancesSmall.Appearance = Appearance94
        ButtonTool69.SharedPropsInternal.Caption = "Print Preview"
        ButtonTool69.SharedPropsInternal.Category = "Resolution"
        PopupMenuTool16.SharedPropsInternal.Caption = "Other"
        PopupMenuTool16.SharedPropsInternal.Category = "Search"
        PopupMenuTool16.SharedPropsInternal.Visible = False
        StateButtonTool25.Checked = True
        StateButtonTool25.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool22.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool23.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool60.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool16.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool25, StateButtonTool22, StateButtonTool23, StateButtonTool60})
        StateButtonTool40.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool40.OptionSetKey = "SearchOther"
        StateButtonTool40.SharedPropsInternal.Caption = "Function"
        StateButtonTool40.SharedPropsInternal.Category = "Search"
        StateButtonTool40.SharedPropsInternal.ToolTipText = "Find a Document by any of the Sponsors"
        StateButtonTool18.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool18.OptionSetKey = "SearchOther"
        StateButtonTool18.SharedPropsInternal.Caption = "Project"
        StateButtonTool18.SharedPropsInternal.Category = "Search"
        StateButtonTool18.SharedPropsInternal.ToolTipText = "Find a Document by any of the Sponsors"
        StateButtonTool41.Checked = True
        StateButtonTool41.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool41.OptionSetKey = "SearchOther"
        StateButtonTool41.SharedPropsInternal.Caption = "Type"
        StateButtonTool41.SharedPropsInternal.Category = "Search"
        StateButtonTool41.SharedPropsInternal.ToolTipText = "Find a Legislative File by the Type."
        StateButtonTool42.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool42.OptionSetKey = "SearchText"
        StateButtonTool42.SharedPropsInternal.Caption = "Doc #"
        StateButtonTool42.SharedPropsInternal.Category = "Search"
        StateButtonTool42.SharedPropsInternal.ToolTipText = "Search Document #"
        Appearance6.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        ButtonTool24.SharedPropsInternal.AppearancesSmall.Appearance = Appearance6
        ButtonTool24.SharedPropsInternal.Caption = "Choose Columns"
        ButtonTool24.SharedPropsInternal.Category = "View"
        StateButtonTool43.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool43.SharedPropsInternal.Caption = "Show Grouping Options"
        StateButtonTool43.SharedPropsInternal.Category = "View"
        StateButtonTool6.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool6.OptionSetKey = "SearchText"
        StateButtonTool6.SharedPropsInternal.Caption = "User Text"
        StateButtonTool6.SharedPropsInternal.Category = "Search"
        StateButtonTool6.SharedPropsInternal.ToolTipText = "Search User Text Fields"
        StateButtonTool61.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool61.OptionSetKey = "SearchText"
        StateButtonTool61.SharedPropsInternal.Caption = "Attachments"
        StateButtonTool61.SharedPropsInternal.Category = "Search"
        StateButtonTool61.SharedPropsInternal.ToolTipText = "Search Attachments"
        Appearance8.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        ButtonTool68.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool68.SharedPropsInternal.Caption = "Generate Mini-Packet..."
        ButtonTool68.SharedPropsInternal.Category = "Resolution"
        ButtonTool68.SharedPropsInternal.StatusText = "Generates a PDF Packet with Printouts of all the selected documents."
        StateButtonTool44.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool44.OptionSetKey = "SearchText"
        StateButtonTool44.SharedPropsInternal.Caption = "User Lookup"
        StateButtonTool44.SharedPropsInternal.Category = "Search"
        StateButtonTool44.SharedPropsInternal.ToolTipText = "Search User Lookup Fields"
        StateButtonTool62.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool62.OptionSetKey = "SearchDate"
        StateButtonTool62.SharedPropsInternal.Caption = "User Date"
        StateButtonTool62.SharedPropsInternal.Category = "Search"
        StateButtonTool62.SharedPropsInternal.ToolTipText = "Search User Date Fields"
        Appearance11.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        ButtonTool75.SharedPropsInternal.AppearancesSmall.Appearance = Appearance11
        ButtonTool75.SharedPropsInternal.Caption = "Export to Excel"
        ButtonTool75.SharedPropsInternal.Category = "View"
        Appearance95.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        ButtonTool25.SharedPropsInternal.AppearancesSmall.Appearance = Appearance95
        ButtonTool25.SharedPropsInternal.Caption = "Duplicate"
        ButtonTool25.SharedPropsInternal.Category = "Resolution"
        StateButtonTool45.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool45.OptionSetKey = "SearchUser"
        StateButtonTool45.SharedPropsInternal.Caption = "User"
        StateButtonTool45.SharedPropsInternal.Category = "Search"
        StateButtonTool45.SharedPropsInternal.ToolTipText = "Find a Document by User defined fields"
        StateButtonTool63.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool63.OptionSetKey = "SearchOther"
        StateButtonTool63.SharedPropsInternal.Caption = "Tag"
        StateButtonTool63.SharedPropsInternal.Category = "Search"
        StateButtonTool63.SharedPropsInternal.ToolTipText = "Find a Document by any of the Sponsors"
        PopupMenuTool5.SharedPropsInternal.Caption = "Status"
        PopupMenuTool5.SharedPropsInternal.Category = "Search"
        PopupMenuTool5.SharedPropsInternal.Visible = False
        StateButtonTool69.Checked = True
        PopupMenuTool5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool69, StateButtonTool70})
        StateButtonTool71.Checked = True
        StateButtonTool71.OptionSetKey = "SearchStatus"
        StateButtonTool71.SharedPropsInternal.Caption = "Status"
        StateButtonTool71.SharedPropsInternal.Category = "Search"
        StateButtonTool72.OptionSetKey = "SearchStatus"
        StateButtonTool72.SharedPropsInternal.Caption = "Result"
        StateButtonTool72.SharedPropsInternal.Category = "Search"
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool10, PopupMenuTool11, PopupMenuTool8, ButtonTool19, StateButtonTool33, ButtonTool27, PopupMenuTool10, PopupMenuTool12, ButtonTool22, ButtonTool23, PopupMenuTool13, PopupMenuTool14, PopupMenuTool15, StateButtonTool46, StateButtonTool47, StateButtonTool48, StateButtonTool52, StateButtonTool54, StateButtonTool49, StateButtonTool51, StateButtonTool53, StateButtonTool39, StateButtonTool50, StateButtonTool38, StateButtonTool56, StateButtonTool58, StateButtonTool55, ButtonTool14, StateButtonTool36, StateButtonTool57, StateButtonTool59, StateButtonTool37, ButtonTool69, PopupMenuTool16, StateButtonTool40, StateButtonTool18, StateButtonTool41, StateButtonTool42, ButtonTool24, StateButtonTool43, StateButtonTool6, StateButtonTool61, ButtonTool68, StateButtonTool44, StateButtonTool62, ButtonTool75, ButtonTool25, StateButtonTool45, StateButtonTool63, PopupMenuTool5, StateButtonTool71, StateButtonTool72})
        '
        'chkShowAdvancedFilters
        '
        Me.chkShowAdvancedFilters.BackColor = System.Drawing.Color.Transparent
        Me.chkShowAdvancedFilters.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkShowAdvancedFilters.Location = New System.Drawing.Point(245, 14)
        Me.chkShowAdvancedFilters.Name = "chkShowAdvancedFilters"
        Me.chkShowAdvancedFilters.Size = New System.Drawing.Size(281, 27)
        Me.chkShowAdvancedFilters.TabIndex = 1
        Me.chkShowAdvancedFilters.Text = "Show Advanced Filters"
        '
        'lblFound
        '
        Appearance44.TextHAlignAsString = "Right"
        Appearance44.TextVAlignAsString = "Middle"
        Me.lblFound.Appearance = Appearance44
        Me.lblFound.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFound.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblFound.Location = New System.Drawing.Point(480, 0)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(324, 54)
        Me.lblFound.TabIndex = 0
        '
        'pnlFilters
        '
        Me.pnlFilters.BackColor = System.Drawing.Color.Transparent
        Me.pnlFilters.Controls.Add(Me.cboVoteResult)
        Me.pnlFilters.Controls.Add(Me.cmdStatus)
        Me.pnlFilters.Controls.Add(Me.txtText)
        Me.pnlFilters.Controls.Add(Me.cmdText)
        Me.pnlFilters.Controls.Add(Me.cboStatus)
        Me.pnlFilters.Controls.Add(Me.cmdRefresh)
        Me.pnlFilters.Controls.Add(Me.txtDateTo)
        Me.pnlFilters.Controls.Add(Me.cmdDate)
        Me.pnlFilters.Controls.Add(Me.lblDateTo)
        Me.pnlFilters.Controls.Add(Me.txtDateFrom)
        Me.pnlFilters.Controls.Add(Me.Label3)
        Me.pnlFilters.Controls.Add(Me.cboDepartment)
        Me.pnlFilters.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFilters.Location = New System.Drawing.Point(0, 95)
        Me.pnlFilters.Name = "pnlFilters"
        Me.pnlFilters.Size = New System.Drawing.Size(804, 91)
        Me.pnlFilters.TabIndex = 0
        '
        'cboVoteResult
        '
        Me.cboVoteResult.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem57.DataValue = ""
        ValueListItem57.DisplayText = ""
        Appearance93.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(21, Byte), Integer))
        ValueListItem2.Appearance = Appearance93
        ValueListItem2.DataValue = "MyApproval"
        ValueListItem2.DisplayText = "Needs My Approval"
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(206, Byte), Integer))
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem3.Appearance = Appearance22
        ValueListItem3.DataValue = "1-99"
        ValueListItem3.DisplayText = "Active"
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem4.Appearance = Appearance23
        ValueListItem4.DataValue = "10"
        ValueListItem4.DisplayText = "Draft"
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem5.Appearance = Appearance24
        ValueListItem5.DataValue = "20"
        ValueListItem5.DisplayText = "Submitted"
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem6.Appearance = Appearance25
        ValueListItem6.DataValue = "30"
        ValueListItem6.DisplayText = "Rejected"
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem7.Appearance = Appearance26
        ValueListItem7.DataValue = "40"
        ValueListItem7.DisplayText = "Reviewed"
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem8.Appearance = Appearance27
        ValueListItem8.DataValue = "50"
        ValueListItem8.DisplayText = "Scheduled"
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem9.Appearance = Appearance28
        ValueListItem9.DataValue = "70"
        ValueListItem9.DisplayText = "Tabled"
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance30.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance30.FontData.BoldAsString = "True"
        Appearance30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem10.Appearance = Appearance30
        ValueListItem10.DataValue = "100-250"
        ValueListItem10.DisplayText = "Final"
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem11.Appearance = Appearance31
        ValueListItem11.DataValue = "110"
        ValueListItem11.DisplayText = "Abandoned"
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem12.Appearance = Appearance33
        ValueListItem12.DataValue = "120"
        ValueListItem12.DisplayText = "Withdrawn"
        Appearance34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem13.Appearance = Appearance34
        ValueListItem13.DataValue = "130"
        ValueListItem13.DisplayText = "Defeated"
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem14.Appearance = Appearance35
        ValueListItem14.DataValue = "140"
        ValueListItem14.DisplayText = "Adopted"
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem15.Appearance = Appearance37
        ValueListItem15.DataValue = "150"
        ValueListItem15.DisplayText = "Completed"
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(189, Byte), Integer))
        Appearance38.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance38.FontData.BoldAsString = "True"
        Appearance38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem16.Appearance = Appearance38
        ValueListItem16.DataValue = "200-250"
        ValueListItem16.DisplayText = "Post Adoption"
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem17.Appearance = Appearance39
        ValueListItem17.DataValue = "200"
        ValueListItem17.DisplayText = "Amended"
        Appearance40.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem18.Appearance = Appearance40
        ValueListItem18.DataValue = "210"
        ValueListItem18.DisplayText = "Replaced"
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem19.Appearance = Appearance41
        ValueListItem19.DataValue = "220"
        ValueListItem19.DisplayText = "Rescinded"
        Me.cboVoteResult.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem57, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15, ValueListItem16, ValueListItem17, ValueListItem18, ValueListItem19})
        Me.cboVoteResult.Location = New System.Drawing.Point(1019, 5)
        Me.cboVoteResult.MaxDropDownItems = 20
        Me.cboVoteResult.Name = "cboVoteResult"
        Me.cboVoteResult.SelectedValue = Nothing
        Me.cboVoteResult.Size = New System.Drawing.Size(223, 31)
        Me.cboVoteResult.TabIndex = 12
        Me.cboVoteResult.Visible = False
        '
        'cmdStatus
        '
        Me.cmdStatus.AcceptsFocus = False
        Appearance42.TextHAlignAsString = "Left"
        Me.cmdStatus.Appearance = Appearance42
        Me.cmdStatus.Location = New System.Drawing.Point(526, 8)
        Me.cmdStatus.Name = "cmdStatus"
        Me.cmdStatus.PopupItemKey = "StatusOrVote"
        Me.cmdStatus.PopupItemProvider = Me.tbForm
        Me.cmdStatus.ShowFocusRect = False
        Me.cmdStatus.ShowOutline = False
        Me.cmdStatus.Size = New System.Drawing.Size(108, 34)
        Me.cmdStatus.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdStatus.TabIndex = 11
        Me.cmdStatus.Tag = "Status"
        Me.cmdStatus.Text = "Status"
        Me.cmdStatus.WrapText = False
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(144, 7)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(367, 31)
        Me.txtText.TabIndex = 1
        '
        'cmdText
        '
        Me.cmdText.AcceptsFocus = False
        Appearance43.TextHAlignAsString = "Left"
        Me.cmdText.Appearance = Appearance43
        Me.cmdText.Location = New System.Drawing.Point(7, 7)
        Me.cmdText.Name = "cmdText"
        Me.cmdText.PopupItemKey = "SearchText"
        Me.cmdText.PopupItemProvider = Me.tbForm
        Me.cmdText.ShowFocusRect = False
        Me.cmdText.ShowOutline = False
        Me.cmdText.Size = New System.Drawing.Size(137, 34)
        Me.cmdText.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdText.TabIndex = 0
        Me.cmdText.Text = "Title"
        Me.cmdText.WrapText = False
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem58.DataValue = ""
        ValueListItem58.DisplayText = ""
        Appearance83.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(231, Byte), Integer))
        Appearance83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(21, Byte), Integer))
        ValueListItem59.Appearance = Appearance83
        ValueListItem59.DataValue = "MyApproval"
        ValueListItem59.DisplayText = "Needs My Approval"
        Appearance84.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(206, Byte), Integer))
        Appearance84.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance84.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance84.FontData.BoldAsString = "True"
        Appearance84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem60.Appearance = Appearance84
        ValueListItem60.DataValue = "1-99"
        ValueListItem60.DisplayText = "Active"
        Appearance85.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem61.Appearance = Appearance85
        ValueListItem61.DataValue = "10"
        ValueListItem61.DisplayText = "Draft"
        Appearance86.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem62.Appearance = Appearance86
        ValueListItem62.DataValue = "20"
        ValueListItem62.DisplayText = "Submitted"
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem63.Appearance = Appearance87
        ValueListItem63.DataValue = "30"
        ValueListItem63.DisplayText = "Rejected"
        Appearance88.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem64.Appearance = Appearance88
        ValueListItem64.DataValue = "40"
        ValueListItem64.DisplayText = "Reviewed"
        Appearance89.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem65.Appearance = Appearance89
        ValueListItem65.DataValue = "50"
        ValueListItem65.DisplayText = "Scheduled"
        Appearance90.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer))
        Appearance90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        ValueListItem66.Appearance = Appearance90
        ValueListItem66.DataValue = "70"
        ValueListItem66.DisplayText = "Tabled"
        Appearance91.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(235, Byte), Integer))
        Appearance91.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance91.FontData.BoldAsString = "True"
        Appearance91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem67.Appearance = Appearance91
        ValueListItem67.DataValue = "100-250"
        ValueListItem67.DisplayText = "Final"
        Appearance92.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem68.Appearance = Appearance92
        ValueListItem68.DataValue = "110"
        ValueListItem68.DisplayText = "Abandoned"
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem69.Appearance = Appearance1
        ValueListItem69.DataValue = "115"
        ValueListItem69.DisplayText = "File Completed"
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem70.Appearance = Appearance10
        ValueListItem70.DataValue = "120"
        ValueListItem70.DisplayText = "Withdrawn"
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem71.Appearance = Appearance20
        ValueListItem71.DataValue = "130"
        ValueListItem71.DisplayText = "Defeated"
        Appearance97.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem72.Appearance = Appearance97
        ValueListItem72.DataValue = "140"
        ValueListItem72.DisplayText = "Adopted"
        Appearance98.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Appearance98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(123, Byte), Integer))
        ValueListItem73.Appearance = Appearance98
        ValueListItem73.DataValue = "150"
        ValueListItem73.DisplayText = "Completed"
        Appearance73.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(189, Byte), Integer))
        Appearance73.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance73.FontData.BoldAsString = "True"
        Appearance73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem74.Appearance = Appearance73
        ValueListItem74.DataValue = "200-250"
        ValueListItem74.DisplayText = "Post Adoption"
        Appearance75.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem75.Appearance = Appearance75
        ValueListItem75.DataValue = "200"
        ValueListItem75.DisplayText = "Amended"
        Appearance76.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem76.Appearance = Appearance76
        ValueListItem76.DataValue = "210"
        ValueListItem76.DisplayText = "Replaced"
        Appearance77.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(34, Byte), Integer))
        ValueListItem77.Appearance = Appearance77
        ValueListItem77.DataValue = "220"
        ValueListItem77.DisplayText = "Rescinded"
        Me.cboStatus.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem58, ValueListItem59, ValueListItem60, ValueListItem61, ValueListItem62, ValueListItem63, ValueListItem64, ValueListItem65, ValueListItem66, ValueListItem67, ValueListItem68, ValueListItem69, ValueListItem70, ValueListItem71, ValueListItem72, ValueListItem73, ValueListItem74, ValueListItem75, ValueListItem76, ValueListItem77})
        Me.cboStatus.Location = New System.Drawing.Point(641, 7)
        Me.cboStatus.MaxDropDownItems = 20
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.SelectedValue = Nothing
        Me.cboStatus.Size = New System.Drawing.Size(223, 31)
        Me.cboStatus.TabIndex = 3
        '
        'cmdRefresh
        '
        Appearance45.Image = CType(resources.GetObject("Appearance44.Image"), Object)
        Me.cmdRefresh.Appearance = Appearance45
        Me.cmdRefresh.Location = New System.Drawing.Point(878, 7)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(130, 40)
        Me.cmdRefresh.TabIndex = 10
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(353, 47)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(158, 31)
        Me.txtDateTo.TabIndex = 7
        '
        'cmdDate
        '
        Me.cmdDate.AcceptsFocus = False
        Appearance59.TextHAlignAsString = "Left"
        Me.cmdDate.Appearance = Appearance59
        Me.cmdDate.Location = New System.Drawing.Point(7, 47)
        Me.cmdDate.Name = "cmdDate"
        Me.cmdDate.PopupItemKey = "SearchDate"
        Me.cmdDate.PopupItemProvider = Me.tbForm
        Me.cmdDate.ShowFocusRect = False
        Me.cmdDate.ShowOutline = False
        Me.cmdDate.Size = New System.Drawing.Size(137, 34)
        Me.cmdDate.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdDate.TabIndex = 4
        Me.cmdDate.Text = "Meeting"
        Me.cmdDate.WrapText = False
        '
        'lblDateTo
        '
        Me.lblDateTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateTo.Location = New System.Drawing.Point(310, 54)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(36, 27)
        Me.lblDateTo.TabIndex = 6
        Me.lblDateTo.Text = "To"
        '
        'txtDateFrom
        '
        Me.txtDateFrom.Location = New System.Drawing.Point(144, 47)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.Size = New System.Drawing.Size(158, 31)
        Me.txtDateFrom.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(526, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 27)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Department"
        '
        'cboDepartment
        '
        Me.cboDepartment.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboDepartment.LimitToList = False
        Me.cboDepartment.Location = New System.Drawing.Point(641, 47)
        Me.cboDepartment.MaxDropDownItems = 20
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.SelectedValue = Nothing
        Me.cboDepartment.Size = New System.Drawing.Size(360, 31)
        Me.cboDepartment.TabIndex = 9
        '
        'pnlFiltersAdvanced
        '
        Me.pnlFiltersAdvanced.BackColor = System.Drawing.Color.Transparent
        Me.pnlFiltersAdvanced.Controls.Add(Me.cboMeetingGroup)
        Me.pnlFiltersAdvanced.Controls.Add(Me.lblMeetingGroup)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cmdOther)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cboOther)
        Me.pnlFiltersAdvanced.Controls.Add(Me.txtLimit)
        Me.pnlFiltersAdvanced.Controls.Add(Me.lblLimit)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cboCategory)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cmdUser)
        Me.pnlFiltersAdvanced.Controls.Add(Me.cboUser)
        Me.pnlFiltersAdvanced.Controls.Add(Me.Label1)
        Me.pnlFiltersAdvanced.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltersAdvanced.Location = New System.Drawing.Point(0, 186)
        Me.pnlFiltersAdvanced.Name = "pnlFiltersAdvanced"
        Me.pnlFiltersAdvanced.Size = New System.Drawing.Size(804, 85)
        Me.pnlFiltersAdvanced.TabIndex = 1
        Me.pnlFiltersAdvanced.Visible = False
        '
        'cboMeetingGroup
        '
        Me.cboMeetingGroup.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingGroup.LimitToList = False
        Me.cboMeetingGroup.Location = New System.Drawing.Point(641, 41)
        Me.cboMeetingGroup.MaxDropDownItems = 20
        Me.cboMeetingGroup.Name = "cboMeetingGroup"
        Me.cboMeetingGroup.SelectedValue = Nothing
        Me.cboMeetingGroup.Size = New System.Drawing.Size(223, 31)
        Me.cboMeetingGroup.TabIndex = 7
        Me.tipForm.SetToolTip(Me.cboMeetingGroup, "Meeting Group")
        '
        'lblMeetingGroup
        '
        Me.lblMeetingGroup.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingGroup.Location = New System.Drawing.Point(526, 47)
        Me.lblMeetingGroup.Name = "lblMeetingGroup"
        Me.lblMeetingGroup.Size = New System.Drawing.Size(108, 27)
        Me.lblMeetingGroup.TabIndex = 6
        Me.lblMeetingGroup.Text = "Group"
        Me.tipForm.SetToolTip(Me.lblMeetingGroup, "Meeting Group")
        '
        'cmdOther
        '
        Me.cmdOther.AcceptsFocus = False
        Appearance46.TextHAlignAsString = "Left"
        Me.cmdOther.Appearance = Appearance46
        Me.cmdOther.Location = New System.Drawing.Point(7, 41)
        Me.cmdOther.Name = "cmdOther"
        Me.cmdOther.PopupItemKey = "SearchOther"
        Me.cmdOther.PopupItemProvider = Me.tbForm
        Me.cmdOther.ShowFocusRect = False
        Me.cmdOther.ShowOutline = False
        Me.cmdOther.Size = New System.Drawing.Size(137, 33)
        Me.cmdOther.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdOther.TabIndex = 4
        Me.cmdOther.Text = "Type"
        Me.cmdOther.WrapText = False
        '
        'cboOther
        '
        Me.cboOther.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboOther.LimitToList = False
        Me.cboOther.Location = New System.Drawing.Point(144, 41)
        Me.cboOther.MaxDropDownItems = 20
        Me.cboOther.Name = "cboOther"
        Me.cboOther.SelectedValue = Nothing
        Me.cboOther.Size = New System.Drawing.Size(367, 31)
        Me.cboOther.TabIndex = 5
        '
        'txtLimit
        '
        Appearance47.TextHAlignAsString = "Right"
        Me.txtLimit.Appearance = Appearance47
        Me.txtLimit.Location = New System.Drawing.Point(922, 41)
        Me.txtLimit.MaxLength = 6
        Me.txtLimit.MaxValue = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtLimit.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtLimit.Name = "txtLimit"
        Me.txtLimit.Size = New System.Drawing.Size(79, 31)
        Me.txtLimit.SpinIncrementValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtLimit.TabIndex = 9
        Me.txtLimit.Text = "100"
        '
        'lblLimit
        '
        Me.lblLimit.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLimit.Location = New System.Drawing.Point(871, 47)
        Me.lblLimit.Name = "lblLimit"
        Me.lblLimit.Size = New System.Drawing.Size(51, 27)
        Me.lblLimit.TabIndex = 8
        Me.lblLimit.Text = "Limit"
        '
        'cboCategory
        '
        Me.cboCategory.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboCategory.LimitToList = False
        Me.cboCategory.Location = New System.Drawing.Point(641, 0)
        Me.cboCategory.MaxDropDownItems = 20
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.SelectedValue = Nothing
        Me.cboCategory.Size = New System.Drawing.Size(360, 31)
        Me.cboCategory.TabIndex = 3
        '
        'cmdUser
        '
        Me.cmdUser.AcceptsFocus = False
        Appearance49.TextHAlignAsString = "Left"
        Me.cmdUser.Appearance = Appearance49
        Me.cmdUser.Location = New System.Drawing.Point(7, 0)
        Me.cmdUser.Name = "cmdUser"
        Me.cmdUser.PopupItemKey = "SearchUser"
        Me.cmdUser.PopupItemProvider = Me.tbForm
        Me.cmdUser.ShowFocusRect = False
        Me.cmdUser.ShowOutline = False
        Me.cmdUser.Size = New System.Drawing.Size(137, 34)
        Me.cmdUser.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
        Me.cmdUser.TabIndex = 0
        Me.cmdUser.Text = "User"
        Me.cmdUser.WrapText = False
        '
        'cboUser
        '
        Me.cboUser.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboUser.LimitToList = False
        Me.cboUser.Location = New System.Drawing.Point(144, 0)
        Me.cboUser.MaxDropDownItems = 20
        Me.cboUser.Name = "cboUser"
        Me.cboUser.SelectedValue = Nothing
        Me.cboUser.Size = New System.Drawing.Size(367, 31)
        Me.cboUser.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(526, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 27)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Category"
        '
        'expExcel
        '
        Me.expExcel.FileLimitBehaviour = Infragistics.Win.UltraWinGrid.ExcelExport.FileLimitBehaviour.TruncateData
        '
        '_frmResolutionList_Toolbars_Dock_Area_Left
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.White
        Me._frmResolutionList_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmResolutionList_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 61)
        Me._frmResolutionList_Toolbars_Dock_Area_Left.Name = "_frmResolutionList_Toolbars_Dock_Area_Left"
        Me._frmResolutionList_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 542)
        Me._frmResolutionList_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionList_Toolbars_Dock_Area_Right
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
        Me._frmResolutionList_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmResolutionList_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(804, 61)
        Me._frmResolutionList_Toolbars_Dock_Area_Right.Name = "_frmResolutionList_Toolbars_Dock_Area_Right"
        Me._frmResolutionList_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 542)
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
        Me._frmResolutionList_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(804, 61)
        Me._frmResolutionList_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionList_Toolbars_Dock_Area_Bottom
        '
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 603)
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.Name = "_frmResolutionList_Toolbars_Dock_Area_Bottom"
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(804, 0)
        Me._frmResolutionList_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(64, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(132, 31)
        Me.TextBox1.TabIndex = 7
        '
        'frmResolutionList
        '
        Me.AcceptButton = Me.cmdRefresh
        Me.AutoScaleBaseSize = New System.Drawing.Size(9, 22)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(804, 603)
        Me.tbForm.SetContextMenuUltra(Me, "Resolution")
        Me.Controls.Add(Me.gridMain)
        Me.Controls.Add(Me.pnlFiltersAdvanced)
        Me.Controls.Add(Me.pnlFilters)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmResolutionList_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmResolutionList"
        Me.Text = "Search"
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlFooter.ResumeLayout(False)
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowAdvancedFilters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilters.ResumeLayout(False)
        Me.pnlFilters.PerformLayout()
        CType(Me.cboVoteResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFiltersAdvanced.ResumeLayout(False)
        Me.pnlFiltersAdvanced.PerformLayout()
        CType(Me.cboMeetingGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
