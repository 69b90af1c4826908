''' <summary>
''' Holds the editor's shared constants: server and proxy defaults, folder names, sound file names,
''' document style names and merge field names, plus the YesNoPrompt enum (No 0, Yes 1, Prompt 2).
''' Each folder constant ends in a backslash so folders join by plain concatenation, e.g.
''' CPathTempRoot &amp; CPathCached gives "MinuteTraq\Cache\"; CPathTemp and CPathTempWork both hold
''' "Temp\". CDefaultProxyConfig equals ProxyConfigSystem. Splitting
''' CUnsupportedGenerationFormatsCSV on commas leaves leading spaces, as in " xps", so parts need
''' trimming. CLargeAttachmentInBytes is 8 × 1024 × 1024. CStyleResDiscussion and
''' CMergeResDiscussion share one value.
''' </summary>
Friend Module Constants
    'Constants to be Used throughout the Application

    'Server
    Public Const CDefaultServerDomain As String = ".minutesservice.example"

    Public Const CDefaultServerOld As String = "legacyservice.example"

    'Agency
    Public Const CDefaultAgency As String = ""

    'Settings
    Public Const CDefaultTimeout As Integer = 100000
    Public Const CDefaultSecure As Boolean = True
    Public Const CDefaultProxyConfig As String = "System"

    'Service URL
    Public Const CServiceURL As String = "/MinuteTraqService/Data_1_0.asmx"

    ''' <summary>
    ''' Proxy settings
    ''' </summary>
    Public Const ProxyConfigNone As String = "None"
    Public Const ProxyConfigSystem As String = "System"
    Public Const ProxyConfigManual As String = "Manual"

    Public Const CPathTempRoot As String = "MinuteTraq\"
    Public Const CPathCached As String = "Cache\"
    Public Const CPathWork As String = "Work\"
    Public Const CPathSaved As String = "Saved\"
    Public Const CPathTemp As String = "Temp\"
    Public Const CPathTemplates As String = "Templates\"

    Public Const CPathResolutions As String = "Resolutions\"
    Public Const CPathResolutionPrintouts As String = "Resolution Printouts\"
    Public Const CPathAgendas As String = "Agendas\"
    Public Const CPathAgendaItem As String = "Agenda Item\"
    Public Const CPathAgendasPublic As String = "Public Agendas\"
    Public Const CPathAttachments As String = "Attachments\"
    Public Const CPathCommunications As String = "Communications\"
    Public Const CPathContentFiles As String = "Content Files\"
    Public Const CPathDocuments As String = "Documents\"
    Public Const CPathDocumentPrintouts As String = "Document Printouts\"
    Public Const CPathMinutes As String = "Minutes\"
    Public Const CPathMinutesItem As String = "Minutes Item\"
    Public Const CPathLetter As String = "Letters\"
    Public Const CPathPDFPrinter As String = "PDF Printer\"
    Public Const CPathLegalNotices As String = "Legal Notices\"
    Public Const CPathTempWork As String = "Temp\"
    Public Const CPathDebugLog As String = "DebugLog\"

    ' Sounds used
    Public Const CSoundAlert As String = "Alert.wav"
    Public Const CSoundClick As String = "Click.wav"
    Public Const CSoundDelete As String = "Delete.wav"
    Public Const CSoundDialog As String = "Dialog.wav"
    Public Const CSoundMemorize As String = "Memorize.wav"
    Public Const CSoundRecord As String = "Record.wav"
    Public Const CSoundSend As String = "Send.wav"
    Public Const CSoundTimesUp As String = "TimesUp.wav"
    Public Const CSoundZoomIn As String = "ZoomIn.wav"
    Public Const CSoundZoomOut As String = "ZoomOut.wav"
    Public Const CSoundNewItem As String = "NewItem.wav"

    ' Max Number of Concurrent MRUs for Favorites and Members
    Public Const CMRUMaxCountDefault As Integer = 7

    'Maximum number of resolution lines to warn about
    Public Const CMaxResolutionWarningLines As Integer = 3

    'Time to wait after retrieving an item in order to
    '   link to the previous item
    Public Const CWaitForWordLinkToPrevious As Integer = 2000

    'The relative (to the Program Executable) path to the MinuteTraq Editor help file
    Public Const CPathHelpFile As String = ".\MinuteTraq Help.chm"

    'The mutex id used to detect if MinuteTraq Editor is already running
    Public Const CMutexMinuteTraqRunning As String = "{26630A86-9F08-47fb-A6EF-1165D16B7B07}"

    'Set the Support Alert Level to a number larger than the highest possible alert level
    'This will force the support alert to always be shown
    Public Const CSupportAlertAlwaysOn As Integer = 99999

    Public Const CUnsupportedGenerationFormatsCSV As String = "htm, xps, html"

    ' Styles to use when generating docs with our code name pattern.
    Public Const CStyleHistoryHeading As String = "History Heading"
    Public Const CStyleHistoryLine As String = "History Line"
    Public Const CStyleHistoryComments As String = "History Comments"
    Public Const CStyleAttachmentsHeading As String = "Attachments Heading"
    Public Const CStyleAttachmentsLine As String = "Attachments Line"
    Public Const CStyleAttachmentsNumber As String = "Attachments Number"
    Public Const CStyleItemCommentsHeading As String = "Item Comments Heading"
    Public Const CStyleItemComments As String = "Item Comments"
    ' Review Styles Maintained in WaitForReviewTabUltraPanel
    Public Const CStyleReviewHeading As String = "Review Heading"
    Public Const CStyleReviewLine As String = "Review Line"
    Public Const CStyleReviewComments As String = "Review Comments"
    Public Const CStyleReviewSignatureOnly As String = "Signatures Only"
    Public Const CStyleTaskHeading As String = "Task Heading"
    Public Const CStyleTaskLine As String = "Task Line"
    Public Const CStyleTaskSummary As String = "Task Summary"
    Public Const CStyleLinkHeading As String = "Link Heading"
    Public Const CStyleLinkLine As String = "Link Line"
    Public Const CStyleLinkComments As String = "Link Comments"
    Public Const CStyleFiscalHeading As String = "Fiscal Heading"
    Public Const CStyleFiscalDescription As String = "Fiscal Description"
    Public Const CStyleFiscalLine As String = "Fiscal Line"
    Public Const CStyleFiscalMemo As String = "Fiscal Memo"
    Public Const CStyleFiscalTotal As String = "Fiscal Total"
    Public Const CStyleBlockMotion As String = "Block Motion"
    Public Const CStyleResDiscussion As String = "ResDiscussion"
    Public Const CStyleResComments As String = "ResComments"
    Public Const CStyleResBody As String = "ResBody"
    Public Const CStyleResNumNoYear As String = "NoYear"
    Public Const CStyleResNumNoID As String = "NoID"

    'Constants for Merge Commands
    Public Const CMergeNoHeading As String = "NoHeading"
    Public Const CMergeNoStyle As String = "NoStyle"
    Public Const CMergeNoComments As String = "NoComments"
    Public Const CMergeNoDetail As String = "NoDetail"
    Public Const CMergeClearLine As String = "ClearLine"
    Public Const CMergeClearPrevLine As String = "ClearPrevLine"
    Public Const CMergeCSV As String = "CSV"
    Public Const CMergeList As String = "List"
    Public Const CMergeExtraInfo As String = "ExtraInfo"
    Public Const CMergeTranslate As String = "Translate"
    Public Const CMergeTaskListAll As String = "All"
    Public Const CMergeAlwaysCondense As String = "AlwaysCondense"
    Public Const CMergeNeverCondense As String = "NeverCondense"
    Public Const CMergeTitleLastName As String = "TitleLastName"
    Public Const CMergeShowAlways As String = "ShowAlways"
    Public Const CMergeDocGenerated As String = "DocGenerated"
    'Agency
    Public Const CMergeAgencyName As String = "AgencyName"
    Public Const CMergeAgencyAddress1 As String = "AgencyAddress1"
    Public Const CMergeAgencyAddress2 As String = "AgencyAddress2"
    Public Const CMergeAgencyCity As String = "AgencyCity"
    Public Const CMergeAgencyState As String = "AgencyState"
    Public Const CMergeAgencyPostal As String = "AgencyPostal"
    Public Const CMergeAgencyAddressBlock As String = "AgencyAddressBlock"
    Public Const CMergeAgencyAddressSentence As String = "AgencyAddressSentence"
    Public Const CMergeAgencyPhone As String = "AgencyPhone"
    Public Const CMergeAgencyWebsite As String = "AgencyWebsite"
    Public Const CMergeAgencyLogo As String = "AgencyLogo"
    '<summary>
    'All information pertaining to the Board.
    '</summary>
    Public Const CMergeBoardName As String = "BoardName"
    Public Const CMergeBoard As String = "Board"
    Public Const CMergeBoardAddress1 As String = "BoardAddress1"
    Public Const CMergeBoardAddress2 As String = "BoardAddress2"
    Public Const CMergeBoardCity As String = "BoardCity"
    Public Const CMergeBoardState As String = "BoardState"
    Public Const CMergeBoardPostal As String = "BoardPostal"
    Public Const CMergeBoardAddressBlock As String = "BoardAddressBlock"
    Public Const CMergeBoardAddressSentence As String = "BoardAddressSentence"
    Public Const CMergeBoardPhone As String = "BoardPhone"
    Public Const CMergeBoardWebsite As String = "BoardWebsite"
    Public Const CMergeBoardLogo As String = "BoardLogo"
    'User
    Public Const CMergeClerkName As String = "ClerkName"
    Public Const CMergeClerkTitle As String = "ClerkTitle"
    Public Const CMergeClerkPhone As String = "ClerkPhone"
    Public Const CMergeClerkEmail As String = "ClerkEmail"
    'Document Type
    Public Const CMergeDocTypeName As String = "DocTypeName"
    'Resolution
    Public Const CMergeResID As String = "ResID"
    Public Const CMergeResNum As String = "ResNum"
    Public Const CMergeResNumFull As String = "ResNumFull"
    Public Const CMergeResStatus As String = "ResStatus"
    Public Const CMergeResConfidential As String = "ResConfidential"
    Public Const CMergeResMeeting As String = "ResMeeting"
    Public Const CMergeResTargetMeeting As String = "ResTargetMeeting"
    Public Const CMergeResPlacement As String = "ResPlacement"
    Public Const CMergeResDepartment As String = "ResDepartment"
    Public Const CMergeResDept As String = "ResDept"
    Public Const CMergeResCategory As String = "ResCategory"
    Public Const CMergeResParentDepartment As String = "ResParentDepartment"
    Public Const CMergeResProject As String = "ResProject"
    Public Const CMergeResFunction As String = "ResFunction"
    Public Const CMergeResFunctionDescription As String = "ResFunctionDescription"
    Public Const CMergeResPreparer As String = "ResPreparer"
    Public Const CMergeResInitiator As String = "ResInitiator"
    Public Const CMergeResSponsors As String = "ResSponsors"
    Public Const CMergeResRecipients As String = "ResRecipients"
    Public Const CMergeResRevision As String = "ResRevision"
    Public Const CMergeResShortTitle As String = "ResShortTitle"
    Public Const CMergeResTitle As String = "ResTitle"
    Public Const CMergeResDiscussion As String = "ResDiscussion"
    Public Const CMergeResComments As String = "ResComments"
    Public Const CMergeResBody As String = "ResBody"
    Public Const CMergeResCreated As String = "ResCreated"
    Public Const CMergeResSubmitted As String = "ResSubmitted"
    Public Const CMergeResUpdated As String = "ResUpdated"
    Public Const CMergeResUpdatedBy As String = "ResUpdatedBy"
    Public Const CMergeResHistorySentence As String = "ResHistorySentence"
    Public Const CMergeResFinImpDescription As String = "ResFinImpDescription"
    Public Const CMergeResFinImpDetails As String = "ResFinImpDetails"
    Public Const CMergeFiscalImpact As String = "FiscalImpact"
    Public Const CMergeReviewList As String = "ReviewList"
    Public Const CMergeSignatures As String = "Signature"
    Public Const CMergeReviewStatus As String = "ReviewStatus"
    Public Const CMergeReviewDate As String = "ReviewDate"
    Public Const CMergeLinkedItems As String = "LinkedItems"
    ' Begin New Custom Fields for Resolutions
    Public Const CMergeResUserText1Label As String = "ResUserText1Label"
    Public Const CMergeResUserText1 As String = "ResUserText1"
    Public Const CMergeResUserText2Label As String = "ResUserText2Label"
    Public Const CMergeResUserText2 As String = "ResUserText2"
    Public Const CMergeResUserLookup1Label As String = "ResUserLookup1Label"
    Public Const CMergeResUserLookup1 As String = "ResUserLookup1"
    Public Const CMergeResUserLookup2Label As String = "ResUserLookup2Label"
    Public Const CMergeResUserLookup2 As String = "ResUserLookup2"
    Public Const CMergeResUserLookup3Label As String = "ResUserLookup3Label"
    Public Const CMergeResUserLookup3 As String = "ResUserLookup3"
    Public Const CMergeResUserLookup4Label As String = "ResUserLookup4Label"
    Public Const CMergeResUserLookup4 As String = "ResUserLookup4"
    Public Const CMergeResUserDate1Label As String = "ResUserDate1Label"
    Public Const CMergeResUserDate1 As String = "ResUserDate1"
    Public Const CMergeResUserDate2Label As String = "ResUserDate2Label"
    Public Const CMergeResUserDate2 As String = "ResUserDate2"
    Public Const CMergeResUserUser1Label As String = "ResUserUser1Label"
    Public Const CMergeResUserUser1 As String = "ResUserUser1"
    Public Const CMergeResUserUser2Label As String = "ResUserUser2Label"
    Public Const CMergeResUserUser2 As String = "ResUserUser2"
    Public Const CMergeResUserDept1Label As String = "ResUserDept1Label"
    Public Const CMergeResUserDept1 As String = "ResUserDept1"
    Public Const CMergeResUserDept2Label As String = "ResUserDept2Label"
    Public Const CMergeResUserDept2 As String = "ResUserDept2"
    ' End New Custom Fields for Resolutions
    'Business Item
    Public Const CMergeResWorkItemDesc As String = "ResWorkItemDesc"
    Public Const CMergeResFrom As String = "ResFrom"
    Public Const CMergeResTo As String = "ResTo"
    Public Const CMergeResFromInit As String = "ResFromInit"
    Public Const CMergeResToInit As String = "ResToInit"
    'Communication
    Public Const CMergeCommTitle As String = "CommTitle"
    Public Const CMergeCommType As String = "CommType"
    Public Const CMergeCommBody As String = "CommBody"
    'Minutes
    Public Const CMergePubTitle As String = "PubTitle"
    Public Const CMergePubHistory As String = "PubHistory"
    Public Const CMergeMinDate As String = "MinDate"
    Public Const CMergeMinType As String = "MinType"
    'Meeting
    Public Const CMergeMeetDate As String = "MeetDate"
    Public Const CMergeMeetDueDate As String = "MeetDueDate"
    Public Const CMergeMeetName As String = "MeetName"
    Public Const CMergeMeetInit As String = "MeetInit"
    Public Const CMergeMeetType As String = "MeetType"
    Public Const CMergeMeetLocation As String = "MeetLocation"
    Public Const CMergeMeetAddress1 As String = "MeetAddress1"
    Public Const CMergeMeetAddress2 As String = "MeetAddress2"
    Public Const CMergeMeetCity As String = "MeetCity"
    Public Const CMergeMeetState As String = "MeetState"
    Public Const CMergeMeetPostal As String = "MeetPostal"
    Public Const CMergeMeetAddressBlock As String = "MeetAddressBlock"
    Public Const CMergeMeetAddressSentence As String = "MeetAddressSentence"
    Public Const CMergeMeetNumForYear As String = "MeetNumForYear"
    Public Const CMergeAgendaDraftFinal As String = "AgendaDraftFinal"
    Public Const CMergeAgendaFinalized As String = "AgendaFinalized"
    Public Const CMergeMinutesDraftFinal As String = "MinutesDraftFinal"
    Public Const CMergeMinutesFinalized As String = "MinutesFinalized"
    Public Const CMergeMinutesOpenedBy As String = "MinutesOpenedBy"
    Public Const CMergeMinutesOpened As String = "MinutesOpened"
    Public Const CMergeMinutesClosed As String = "MinutesClosed"
    'Letter Recipient
    Public Const CMergeRecipName As String = "RecipName"
    Public Const CMergeRecipSalutation As String = "RecipSalutation"
    Public Const CMergeRecipFirstName As String = "RecipFirstName"
    Public Const CMergeRecipLastName As String = "RecipLastName"
    Public Const CMergeRecipTitle As String = "RecipTitle"
    Public Const CMergeRecipFullName As String = "RecipFullName"
    Public Const CMergeRecipNameTitle As String = "RecipNameTitle"
    Public Const CMergeRecipTitleName As String = "RecipTitleName"
    Public Const CMergeRecipGreeting As String = "RecipGreeting"
    Public Const CMergeRecipGreetingFull As String = "RecipGreetingFull"
    Public Const CMergeRecipCompany As String = "RecipCompany"
    Public Const CMergeRecipAddress1 As String = "RecipAddress1"
    Public Const CMergeRecipAddress2 As String = "RecipAddress2"
    Public Const CMergeRecipCity As String = "RecipCity"
    Public Const CMergeRecipState As String = "RecipState"
    Public Const CMergeRecipPostal As String = "RecipPostal"
    Public Const CMergeRecipAddressBlock As String = "RecipAddressBlock"
    Public Const CMergeRecipAddressSentence As String = "RecipAddressSentence"
    '<summary>
    'The recipient of the letter
    '</summary>
    Public Const CMergeLetterAddressee As String = "LetterAddressee"
    '<summary>
    'Letter Company
    '</summary>
    Public Const CMergeLetterCompany As String = "LetterCompany"
    '<summary>
    'Letter Address 1
    '</summary>
    Public Const CMergeLetterAddress1 As String = "LetterAddress1"
    '<summary>
    'Letter Address 2
    '</summary>
    Public Const CMergeLetterAddress2 As String = "LetterAddress2"
    '<summary>
    'Letter's City
    '</summary>
    Public Const CMergeLetterCity As String = "LetterCity"
    '<summary>
    'Letter's State
    '</summary>
    Public Const CMergeLetterState As String = "LetterState"
    '<summary>
    'Letter's Zip
    '</summary>
    Public Const CMergeLetterZip As String = "LetterZip"
    '<summary>
    'Letter's address block.
    '</summary>
    Public Const CMergeLetterAddressBlock As String = "LetterAddressBlock"
    '<summary>
    'Letter's address sentence.
    '</summary>
    Public Const CMergeLetterAddressSentence As String = "LetterAddressSentence"
    'Letter Mailer
    Public Const CMergeLetterEmail As String = "LetterEmail"
    Public Const CMergeLetterSummary As String = "LetterSummary"
    Public Const CMergeLetterType As String = "LetterType"
    'Legal Notice
    Public Const CMergeLegalPublish As String = "LegalPublish"
    Public Const CMergeLegalType As String = "LegalType"
    Public Const CMergeLegalBody As String = "LegalBody"
    'Outline Items
    Public Const CMergeOutlineNum As String = "OutlineNum"
    Public Const CMergeOutlineNumFull As String = "OutlineNumFull"
    Public Const CMergeItemTitle As String = "ItemTitle"
    Public Const CMergeItemComments As String = "ItemComments"
    Public Const CMergeItemStart As String = "ItemStart"
    Public Const CMergeItemDuration As String = "ItemDuration"
    Public Const CMergeMeetHistory As String = "MeetHistory"
    Public Const CMergeReadingNum As String = "ReadingNum"
    Public Const CMergeItemRepeat As String = "ItemRepeat"
    Public Const CMergeItemTag As String = "ItemTag"
    Public Const CMergeItemTagDescription As String = "ItemTagDescription"
    Public Const CMergeOriginNum As String = "OriginNum"
    Public Const CMergeOriginTitle As String = "OriginTitle"
    Public Const CMergeTaskList As String = "TaskList"
    Public Const CMergeSectTitle As String = "SectTitle"
    'Motion Block
    Public Const CMergeMotionTable As String = "MotionTable"
    Public Const CMergeMotionBlockText As String = "MotionBlockText"
    Public Const CMergeMotionName As String = "MotionName"
    Public Const CMergeMotionTitle As String = "MotionTitle"
    Public Const CMergeMotionResultName As String = "MotionResultName"
    Public Const CMergeMotionMover As String = "MotionMover"
    Public Const CMergeMotionSeconder As String = "MotionSeconder"
    'Attendance
    Public Const CMergeRollCall As String = "RollCall"
    'Attachments List
    Public Const CMergeAttachmentList As String = "AttachmentList"
    'Indexes
    Public Const CMergeIndexName As String = "IndexName"

    'Attachment Warnings
    Public Const CLargeAttachmentInBytes As Long = 8388608 '8 Mb

    ' Optimize PDF Links
    Public Const COptimizeLink As String = "https://helpx.adobe.com/acrobat/using/optimizing-pdfs-acrobat-pro.html"
End Module

Public Enum YesNoPrompt
    No = 0
    Yes = 1
    Prompt = 2
End Enum
