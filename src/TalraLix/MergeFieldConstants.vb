Public Module MergeFieldConstants
#Region "New Tableless Document Formatting Style Constants"
    ''' <summary>
    ''' These are paragraph style names, matched by their full text including spaces, such as
    ''' "History Heading".
    ''' </summary>
    Public Const CStyleHistoryHeading = "History Heading"
    Public Const CStyleHistoryLine = "History Line"
    Public Const CStyleHistoryComments = "History Comments"
    Public Const CStyleAttachmentsHeading = "Attachments Heading"
    Public Const CStyleAttachmentsLine = "Attachments Line"
    Public Const CStyleAttachmentsNumber = "Attachments Number"
    Public Const CStyleItemCommentsHeading = "Item Comments Heading"
    Public Const CStyleItemComments = "Item Comments"
    Public Const CStyleReviewHeading = "Review Heading"
    Public Const CStyleReviewLine = "Review Line"
    Public Const CStyleReviewComments = "Review Comments"
    Public Const CStyleTaskHeading = "Task Heading"
    Public Const CStyleTaskLine = "Task Line"
    Public Const CStyleTaskSummary = "Task Summary"
    Public Const CStyleLinkHeading = "Link Heading"
    Public Const CStyleLinkLine = "Link Line"
    Public Const CStyleLinkComments = "Link Comments"
    Public Const CStyleFiscalHeading = "Fiscal Heading"
    Public Const CStyleFiscalDescription = "Fiscal Description"
    Public Const CStyleFiscalLine = "Fiscal Line"
    Public Const CStyleFiscalMemo = "Fiscal Memo"
    Public Const CStyleFiscalTotal = "Fiscal Total"
    Public Const CStyleBlockMotion = "Block Motion"
    ''' <summary>
    ''' These three style names have exactly the same text as CMergeResDiscussion, CMergeResComments
    ''' and CMergeResBody, so the style and the merge field share one name.
    ''' </summary>
    Public Const CStyleResDiscussion = "ResDiscussion"
    Public Const CStyleResComments = "ResComments"
    Public Const CStyleResBody = "ResBody"
    ''' <summary>
    ''' "NoYear" and "NoID" are style names, not entries of CAllFormatModifiers, even though they
    ''' read like modifiers.
    ''' </summary>
    Public Const CStyleResNumNoYear = "NoYear"
    Public Const CStyleResNumNoID = "NoID"
    Public Const CStyleAgendaUpdateRequestHeading = "Requested Update Heading"
    Public Const CStyleAgendaUpdateRequestLine = "Requested Update Line"
    Public Const CStyleAgendaUpdateRequestComments = "Requested Update Comments"
#End Region

#Region "New Tableless Document Formatting Merge Field Constants"
    ''' <summary>
    ''' Every Public Const here is compiled into each assembly that reads it, so changing a value
    ''' needs those assemblies rebuilt before they see the new text.
    ''' </summary>
    Public Const CMergeDocGenerated = "DocGenerated"
    'Agency
    Public Const CMergeAgencyName = "AgencyName" 'Matches IQM2
    Public Const CMergeAgencyAddress1 = "AgencyAddress1" 'New
    Public Const CMergeAgencyAddress2 = "AgencyAddress2" 'New
    Public Const CMergeAgencyCity = "AgencyCity" 'New
    Public Const CMergeAgencyState = "AgencyState" 'New
    Public Const CMergeAgencyPostal = "AgencyPostal" 'New
    Public Const CMergeAgencyAddressBlock = "AgencyAddressBlock" 'New
    Public Const CMergeAgencyAddressSentence = "AgencyAddressSentence" 'New
    Public Const CMergeAgencyPhone = "AgencyPhone" 'Matches IQM2
    Public Const CMergeAgencyWebsite = "AgencyWebsite" 'New
    Public Const CMergeAgencyLogo = "AgencyLogo"
    'Board
    Public Const CMergeBoardName = "BoardName"
    ''' <summary>
    ''' "Board" and "BoardName" are two separate fields with different text, so a template using one
    ''' is not matched by the other.
    ''' </summary>
    Public Const CMergeBoard = "Board" 'Matches IQM2
    Public Const CMergeBoardAddress1 = "BoardAddress1" 'New
    Public Const CMergeBoardAddress2 = "BoardAddress2" 'New
    Public Const CMergeBoardCity = "BoardCity" 'New
    Public Const CMergeBoardState = "BoardState" 'New
    Public Const CMergeBoardPostal = "BoardPostal" 'New
    Public Const CMergeBoardAddressBlock = "BoardAddressBlock" 'New
    Public Const CMergeBoardAddressSentence = "BoardAddressSentence" 'New
    Public Const CMergeBoardPhone = "BoardPhone" 'New
    Public Const CMergeBoardWebsite = "BoardWebsite" 'New
    Public Const CMergeBoardLogo = "BoardLogo"
    'Meeting Organizer
    Public Const CMergeClerk = "MeetingOrganizer" 'Matches IQM2
    Public Const CMergeClerkName = "ClerkName" 'New
    Public Const CMergeClerkTitle = "ClerkTitle" 'New
    Public Const CMergeClerkPhone = "ClerkPhone" 'New
    Public Const CMergeClerkEmail = "ClerkEmail" 'New
    'Chairperson
    Public Const CMergeChairperson = "Chairperson" 'New
    'Next Meeting
    Public Const CMergeNextMeetingDate = "NextMeetingDate" 'New
    'Doc Type Info
    Public Const CMergeDocTypeName = "DocTypeName" 'Matches IQM2
    Public Const CMergeDocType = "DocType" 'Matches IQM2
    Public Const CMergeDocVersion = "DocVersion" 'Matches IQM2
    Public Const CMergeDocTypeFull = "DocTypeFull" 'Matches IQM2
    'Resolution
    Public Const CMergeResID = "ResID" 'Matches IQM2
    Public Const CMergeResNum = "ResNum" 'Matches IQM2
    Public Const CMergeResNumFull = "ResNumFull" 'Matches IQM2
    Public Const CMergeResStatus = "ResStatus" 'Matches IQM2
    Public Const CMergeResConfidential = "ResConfidential" 'Matches IQM2
    Public Const CMergeResMeeting = "ResMeeting" 'Matches IQM2
    Public Const CMergeResTargetMeeting = "ResTargetMeeting" 'Matches IQM2
    Public Const CMergeResPlacement = "ResPlacement" 'Matches IQM2
    Public Const CMergeResDepartment = "ResDepartment" 'Matches IQM2
    Public Const CMergeResDept = "ResDept" 'Matches IQM2
    Public Const CMergeResCategory = "ResCategory" 'New
    Public Const CMergeResParentDepartment = "ResParentDepartment" 'New
    Public Const CMergeResProject = "ResProject" 'Matches IQM2
    Public Const CMergeResFunction = "ResFunction" 'Matches IQM2
    Public Const CMergeResFunctionDescription = "ResFunctionDescription" 'New
    Public Const CMergeResPreparer = "ResPreparer" 'Matches IQM2
    Public Const CMergeResInitiator = "ResInitiator" 'Matches IQM2
    Public Const CMergeResSponsors = "ResSponsors" 'Matches IQM2
    Public Const CMergeResRecipients = "ResRecipients" 'Matches IQM2
    Public Const CMergeResRevision = "ResRevision" 'Matches IQM2
    Public Const CMergeResShortTitle = "ResShortTitle" 'Matches IQM2
    Public Const CMergeResTitle = "ResTitle" 'Matches IQM2
    ''' <summary>
    ''' CMergeResDiscussion, CMergeResComments and CMergeResBody have the same text as the CStyleRes
    ''' style constants above.
    ''' </summary>
    Public Const CMergeResDiscussion = "ResDiscussion" 'Changed Description; Format: Body + Comments
    Public Const CMergeResComments = "ResComments" 'New; Format: Comments only with style which defaults to comments comments
    Public Const CMergeResBody = "ResBody" 'New; Format: Body only with style which defaults to comments body
    Public Const CMergeResCreated = "ResCreated" 'Matches IQM2
    Public Const CMergeResSubmitted = "ResSubmitted" 'Matches IQM2
    Public Const CMergeResUpdated = "ResUpdated" 'Matches IQM2
    Public Const CMergeResUpdatedBy = "ResUpdatedBy" 'Matches IQM2
    Public Const CMergeResHistorySentence = "ResHistorySentence" 'Matches IQM2
    Public Const CMergeResFinImpDescription = "ResFinImpDescription" 'Matches IQM2
    Public Const CMergeResFinImpDetails = "ResFinImpDetails" 'Matches IQM2
    Public Const CMergeFiscalImpact = "FiscalImpact" 'Matches IQM2
    Public Const CMergeReviewList = "ReviewList" 'New
    ''' <summary>
    ''' "Signatures" is both a merge field name and an entry of CAllFormatModifiers, so the same
    ''' word can appear in a template as a field and as a modifier.
    ''' </summary>
    Public Const CMergeSignatures = "Signatures" 'New
    Public Const CMergeReviewStatus = "ReviewStatus" 'Matches IQM2
    Public Const CMergeReviewDate = "ReviewDate" 'Matches IQM2
    Public Const CMergeLinkedItems = "LinkedItems" 'Matches IQM2
    'User Fields
    Public Const CMergeResUserText1Label = "ResUserText1Label"
    Public Const CMergeResUserText1 = "ResUserText1"
    Public Const CMergeResUserText2Label = "ResUserText2Label"
    Public Const CMergeResUserText2 = "ResUserText2"
    Public Const CMergeResUserLookup1Label = "ResUserLookup1Label"
    Public Const CMergeResUserLookup1 = "ResUserLookup1"
    Public Const CMergeResUserLookup2Label = "ResUserLookup2Label"
    Public Const CMergeResUserLookup2 = "ResUserLookup2"
    Public Const CMergeResUserLookup3Label = "ResUserLookup3Label"
    Public Const CMergeResUserLookup3 = "ResUserLookup3"
    Public Const CMergeResUserLookup4Label = "ResUserLookup4Label"
    Public Const CMergeResUserLookup4 = "ResUserLookup4"
    Public Const CMergeResUserMultiselect1Label = "ResUserMultiselect1Label"
    Public Const CMergeResUserMultiselect1 = "ResUserMultiselect1"
    Public Const CMergeResUserMultiselect2Label = "ResUserMultiselect2Label"
    Public Const CMergeResUserMultiselect2 = "ResUserMultiselect2"
    Public Const CMergeResUserMultiselect3Label = "ResUserMultiselect3Label"
    Public Const CMergeResUserMultiselect3 = "ResUserMultiselect3"
    Public Const CMergeResUserMultiselect4Label = "ResUserMultiselect4Label"
    Public Const CMergeResUserMultiselect4 = "ResUserMultiselect4"
    Public Const CMergeResUserDate1Label = "ResUserDate1Label"
    Public Const CMergeResUserDate1 = "ResUserDate1"
    Public Const CMergeResUserDate2Label = "ResUserDate2Label"
    Public Const CMergeResUserDate2 = "ResUserDate2"
    Public Const CMergeResUserUser1Label = "ResUserUser1Label"
    Public Const CMergeResUserUser1 = "ResUserUser1"
    Public Const CMergeResUserUser2Label = "ResUserUser2Label"
    Public Const CMergeResUserUser2 = "ResUserUser2"
    Public Const CMergeResUserDept1Label = "ResUserDept1Label"
    Public Const CMergeResUserDept1 = "ResUserDept1"
    Public Const CMergeResUserDept2Label = "ResUserDept2Label"
    Public Const CMergeResUserDept2 = "ResUserDept2"
    'Resolution Tasks
    Public Const CMergeResWorkItemDesc = "ResWorkItemDesc" 'Matches IQM2
    Public Const CMergeResFrom = "ResFrom" 'Matches IQM2
    Public Const CMergeResTo = "ResTo" 'Matches IQM2
    Public Const CMergeResFromDate = "ResFromDate" 'Matches IQM2
    Public Const CMergeResToDate = "ResToDate" 'Matches IQM2
    Public Const CMergeResFromInit = "ResFromInit" 'Matches IQM2
    Public Const CMergeResToInit = "ResToInit" 'Matches IQM2
    Public Const CMergeResFromVoteResult = "ResFromVoteResult" 'Matches IQM2
    ''' <summary>
    ''' The text is "ResTypeName"; the CMergeDocTypeFull text is "DocTypeFull", so the two are
    ''' different fields.
    ''' </summary>
    Public Const CMergeResTypeName = "ResTypeName" 'Not Needed; Duplicates DocTypeFullName
    'Communication
    Public Const CMergeCommTitle = "CommTitle" 'Matches IQM2
    Public Const CMergeCommType = "CommType" 'Matches IQM2
    Public Const CMergeCommBody = "CommBody" 'Matches IQM2
    Public Const CMergeCommReceived = "CommReceived" 'Matches IQM2
    'Agenda Pub Info
    Public Const CMergePubTitle = "PubTitle" 'Matches IQM2
    Public Const CMergePubHistory = "PubHistory" 'Matches IQM2
    'Minute Details
    Public Const CMergeMinDate = "MinDate" 'New
    Public Const CMergeMinType = "MinType" 'New
    'Meeting Info
    Public Const CMergeMeetDate = "MeetDate" 'Matches IQM2
    Public Const CMergeMeetDueDate = "MeetDueDate" 'Matches IQM2
    Public Const CMergeMeetName = "MeetName" 'Matches IQM2
    Public Const CMergeMeetInit = "MeetInit" 'Matches IQM2
    Public Const CMergeMeetType = "MeetType" 'Matches IQM2
    Public Const CMergeMeetLocation = "MeetLocation" 'Matches IQM2
    Public Const CMergeMeetAddress1 = "MeetAddress1" 'Matches IQM2
    Public Const CMergeMeetAddress2 = "MeetAddress2" 'Matches IQM2
    Public Const CMergeMeetCity = "MeetCity" 'Matches IQM2
    Public Const CMergeMeetState = "MeetState" 'Matches IQM2
    Public Const CMergeMeetPostal = "MeetPostal" 'Matches IQM2
    Public Const CMergeMeetAddressBlock = "MeetAddressBlock" 'Matches IQM2
    Public Const CMergeMeetAddressSentence = "MeetAddressSentence" 'Matches IQM2
    Public Const CMergeMeetNumForYear = "MeetNumForYear" 'Matches IQM2
    Public Const CMergePublishDate = "PublishDate" 'New
    Public Const CMergeMeetStatus = "MeetStatus" 'New
    Public Const CMergeAgendaDraftFinal = "AgendaDraftFinal" 'Matches IQM2
    Public Const CMergeAgendaFinalized = "AgendaFinalized" 'Matches IQM2
    Public Const CMergeAgendaRevised = "AgendaRevised" 'Matches IQM2
    Public Const CMergeMinutesDraftFinal = "MinutesDraftFinal" 'Matches IQM2
    Public Const CMergeMinutesFinalized = "MinutesFinalized" 'Matches IQM2
    Public Const CMergeMinutesOpenedBy = "MinutesOpenedBy" 'Matches IQM2
    Public Const CMergeMinutesOpened = "MinutesOpened" 'Matches IQM2
    Public Const CMergeMinutesClosed = "MinutesClosed" 'Matches IQM2
    'Recipient
    Public Const CMergeRecipName = "RecipName" 'Matches IQM2
    Public Const CMergeRecipSalutation = "RecipSalutation" 'Matches IQM2
    Public Const CMergeRecipFirstName = "RecipFirstName" 'Matches IQM2
    Public Const CMergeRecipLastName = "RecipLastName" 'Matches IQM2
    Public Const CMergeRecipTitle = "RecipTitle" 'Matches IQM2
    Public Const CMergeRecipFullName = "RecipFullName" 'Matches IQM2
    Public Const CMergeRecipNameTitle = "RecipNameTitle" 'Matches IQM2
    Public Const CMergeRecipTitleName = "RecipTitleName" 'Matches IQM2
    Public Const CMergeRecipGreeting = "RecipGreeting" 'Matches IQM2
    Public Const CMergeRecipGreetingFull = "RecipGreetingFull" 'Matches IQM2
    Public Const CMergeRecipCompany = "RecipCompany" 'Matches IQM2
    Public Const CMergeRecipAddress1 = "RecipAddress1" 'Matches IQM2
    Public Const CMergeRecipAddress2 = "RecipAddress2" 'Matches IQM2
    Public Const CMergeRecipCity = "RecipCity" 'Matches IQM2
    Public Const CMergeRecipState = "RecipState" 'Matches IQM2
    Public Const CMergeRecipPostal = "RecipPostal" 'Matches IQM2
    Public Const CMergeRecipAddressBlock = "RecipAddressBlock" 'New
    Public Const CMergeRecipAddressSentence = "RecipAddressSentence" 'New
    'Letter
    Public Const CMergeLetterAddressee = "LetterAddressee" 'Matches IQM2
    Public Const CMergeLetterCompany = "LetterCompany" 'Matches IQM2
    Public Const CMergeLetterAddress1 = "LetterAddress1" 'Matches IQM2
    Public Const CMergeLetterAddress2 = "LetterAddress2" 'Matches IQM2
    Public Const CMergeLetterCity = "LetterCity" 'Matches IQM2
    Public Const CMergeLetterState = "LetterState" 'Matches IQM2
    Public Const CMergeLetterZip = "LetterZip" 'Matches IQM2
    Public Const CMergeLetterAddressBlock = "LetterAddressBlock" 'New
    Public Const CMergeLetterAddressSentence = "LetterAddressSentence" 'New
    Public Const CMergeLetterEmail = "LetterEmail" 'New
    Public Const CMergeLetterSummary = "LetterSummary" 'New
    Public Const CMergeLetterType = "LetterType" 'New
    'Legislation
    Public Const CMergeLegalPublish = "LegalPublish" 'New
    Public Const CMergeLegalType = "LegalType" 'New
    Public Const CMergeLegalBody = "LegalBody" 'New; Contains the Legal Analysis/Deficiencies
    'Agenda Item Info
    Public Const CMergeOutlineNum = "OutlineNum" 'New
    Public Const CMergeOutlineNumFull = "OutlineNumFull" 'New
    Public Const CMergeItemTitle = "ItemTitle" 'Matches IQM2
    Public Const CMergeItemComments = "ItemComments" 'New
    Public Const CMergeItemStart = "ItemStart" 'New
    Public Const CMergeItemDuration = "ItemDuration" 'New
    Public Const CMergeMeetHistory = "MeetHistory" 'New
    Public Const CMergeReadingNum = "ReadingNum" 'New
    Public Const CMergeItemRepeat = "ItemRepeat" 'New
    Public Const CMergeItemTag = "ItemTag" 'New
    Public Const CMergeItemTagDescription = "ItemTagDescription" 'New
    'Agenda Requested Update
    Public Const CMergeUpdateRequestList = "UpdateRequestList" 'New
    'Originating Item
    Public Const CMergeOriginNum = "OriginNum" 'New
    Public Const CMergeOriginTitle = "OriginTitle" 'New
    'Resolution Tasks
    Public Const CMergeTaskList = "TaskList" 'New
    'All Terminology
    Public Const CMergeTerminology = "Term" 'New
    'Topics
    Public Const CMergeSectTitle = "SectTitle" 'Matches IQM2
    'Actions/Motions
    Public Const CMergeMotionTable = "MotionTable" 'New
    Public Const CMergeMotionBlockText = "MotionBlockText" 'New
    Public Const CMergeMotionName = "MotionName" 'New
    Public Const CMergeMotionTitle = "MotionTitle" 'New
    Public Const CMergeMotionResultName = "MotionResultName" 'Matches IQM2
    Public Const CMergeMotionMover = "MotionMover" 'Matches IQM2
    Public Const CMergeMotionSeconder = "MotionSeconder" 'Matches IQM2
    Public Const CMergeVotePassBasisName = "VotePassBasisName" 'Matches IQM2
    Public Const CMergeVoteCount = "VoteCount" 'New
    ''' <summary>
    ''' The constant is named NoVotes, but the field text that templates carry is "NayVotes".
    ''' </summary>
    Public Const CMergeNoVotes = "NayVotes" 'New
    'Roll Call
    Public Const CMergeRollCall = "RollCall" 'Called Roll
    'Attachment List
    Public Const CMergeAttachmentList = "AttachmentList"
    'Historical Versions of Items
    Public Const CMergeIndexName = "IndexName" 'Matches IQM2
    'Meeting Attendees/Participants
    Public Const CMergeAttendee = "Attendee" 'New
    'Speaker Sign-Up
    Public Const CMergeSpeakerSignup = "SpeakerSignup" 'New
    Public Const CMergeSpeakerSignupUser = "SpeakerSignupUser" 'New
    'Legislation
    Public Const CMergeLegHistory = "LegHistory" 'New
#End Region

#Region "Formatting Modifiers"
    ''' <summary>
    ''' Unlike the merge field constants above, these declare As String explicitly; both kinds are
    ''' string constants.
    ''' </summary>
    Public Const CMergeNoHeading As String = "NoHeading"
    Public Const CMergeNoStyle As String = "NoStyle"
    Public Const CMergeCleanFormat As String = "CleanFormat"
    Public Const CMergeNoComments As String = "NoComments"
    Public Const CMergeNoDetail As String = "NoDetail"
    Public Const CMergeClearLine As String = "ClearLine"
    Public Const CMergeClearPrevLine As String = "ClearPrevLine"
    Public Const CMergeCSV As String = "CSV"
    Public Const CMergeList As String = "List"
    Public Const CMergeExtraInfo As String = "ExtraInfo"
    Public Const CMergeTranslate As String = "Translate"
    Public Const CMergeReplace As String = "Replace"
    ''' <summary>
    ''' This value also appears in CAllFormatModifiers, next to CMergeClearLine, so both texts are
    ''' listed.
    ''' </summary>
    Public Const CMergeClearTableRow As String = "ClearTableRow" 'ClearTableRow (ClearLine replacement)

    ''' <summary>
    ''' Same text as CMergeMeetHistoryAll. Only this constant is named in CAllFormatModifiers, but
    ''' the shared value stands for both.
    ''' </summary>
    Public Const CMergeTaskListAll As String = "All"
    Public Const CMergeMeetHistoryAll As String = "All"

    ''' <summary>
    ''' CMergeAlwaysCondense and CMergeNeverCondense are separate entries of CAllFormatModifiers
    ''' with distinct text.
    ''' </summary>
    Public Const CMergeAlwaysCondense As String = "AlwaysCondense"
    Public Const CMergeNeverCondense As String = "NeverCondense"
    Public Const CMergeTitleLastName As String = "TitleLastName"
    ''' <summary>
    ''' The constant is spelled Fullname, but its text is "FullNameTitle" with a capital N.
    ''' </summary>
    Public Const CMergeFullnameTitle As String = "FullNameTitle"
    Public Const CMergeCondenseUnanimous As String = "CondenseUnanimous"
    Public Const CMergeShowAlways As String = "ShowAlways"
    Public Const CMergeIncludeReferredTo As String = "IncludeReferredTo"
    Public Const CMergeOrgGroupType As String = "OrgGroupType"
    ''' <summary>
    ''' This value contains a space, unlike CMergeReviewSignatureOnly, and it is not an entry of
    ''' CAllFormatModifiers.
    ''' </summary>
    Public Const CMergeReviewSignatureOnlyLegacy As String = "Signatures Only"
    Public Const CMergeReviewSignatureOnly As String = "SignaturesOnly"
    Public Const CMergeReviewNoSignatures As String = "NoSignatures"
    ''' <summary>
    ''' This differs from CMergeSignatures only by the final s; both texts are listed in
    ''' CAllFormatModifiers.
    ''' </summary>
    Public Const CMergeSignature As String = "Signature"
    Public Const CMergeInline As String = "Inline"
    Public Const CMergeShowMotionBlockText As String = "ShowMotionBlockText"
    Public Const CMergeShowVoteCount As String = "ShowVoteCount"
    Public Const CMergeVotesOnly As String = "VotesOnly"
    Public Const CMergeNoNextMeeting As String = "NoNextMeeting"
    Public Const CMergeNumOnly As String = "NumOnly"
    Public Const CMergeOperatingYear As String = "OperatingYear"
    Public Const CMergeHancockImageOnly As String = "HancockImageOnly"
    ''' <summary>
    ''' The constant name does not match its text; templates carry "IncludeConfidentialInOutline".
    ''' </summary>
    Public Const CMergeAttachmentListLegacy As String = "IncludeConfidentialInOutline"
    Public Const CShowOriginal As String = "ShowOriginal"

    ''' <summary>
    ''' This is an ordinary module-level array, not a constant, so one instance is shared by every
    ''' caller and a change to any element is seen everywhere. Entries are matched by their text
    ''' alone, so the single "All" entry here covers both CMergeTaskListAll and
    ''' CMergeMeetHistoryAll, which hold the same value.
    ''' </summary>
    Public CAllFormatModifiers() As String = _
        {CMergeReviewNoSignatures, _
         CMergeNoHeading, CMergeNoStyle, _
         CMergeCleanFormat, CMergeNoComments, _
         CMergeNoDetail, CMergeClearLine, CMergeClearPrevLine, _
         CMergeCSV, CMergeList, CMergeExtraInfo, _
         CMergeTaskListAll, _
         CMergeOrgGroupType, _
         CMergeAlwaysCondense, CMergeNeverCondense, CMergeFullnameTitle, _
         CMergeTitleLastName, _
         CMergeShowAlways, CMergeReviewSignatureOnly, CMergeIncludeReferredTo, _
         CMergeInline, CMergeSignatures, CMergeSignature, _
         CMergeShowMotionBlockText, CMergeShowVoteCount, CMergeCondenseUnanimous, CMergeVotesOnly, _
         CMergeNoNextMeeting, CMergeNumOnly, CMergeOperatingYear, _
         CMergeHancockImageOnly, CMergeAttachmentListLegacy, _
         CShowOriginal, CMergeClearTableRow}
#End Region

    ''' <summary>
    ''' Color cannot be declared Const in Visual Basic, so these two shades are public fields;
    ''' assigning to either changes the shading for every later user in the process. FromArgb with
    ''' three arguments sets alpha to 255, so both are fully opaque; 230 is hex E6 and 192 is hex
    ''' C0.
    ''' </summary>
    Public CTableVeryLightGray As System.Drawing.Color = System.Drawing.Color.FromArgb(230, 230, 230) 'system default: 242, 242, 242
    Public CTableLightGray As System.Drawing.Color = System.Drawing.Color.FromArgb(192, 192, 192) 'system default: 191, 191, 191

End Module
