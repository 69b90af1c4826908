' Shared constants for the application: theme names, relative folder names, support contacts, file
' extensions, date formats, MRU type codes and boundary dates. They are compile-time constants in
' a module, so callers use them unqualified once the namespace is in scope. Their values are
' copied into calling code when it is compiled, so changing one requires rebuilding the code that
' uses it.
Imports M2Common
Namespace Global.M2Common

    Public Module M2Constants

        ' WebPortal Recommended colors
        Public Const WebPortalThemeAqua As String = "Aqua"
        Public Const WebPortalThemeBlue As String = "Blue"
        Public Const WebPortalThemeBlueberry As String = "Blueberry"
        Public Const WebPortalThemeBrightBlue As String = "BrightBlue"
        Public Const WebPortalThemeBrown As String = "Brown"
        Public Const WebPortalThemeBurgundy As String = "Burgundy"
        Public Const WebPortalThemeGray As String = "Gray"
        Public Const WebPortalThemeGreen As String = "Green"
        Public Const WebPortalThemeMahogany As String = "Mahogany"
        Public Const WebPortalThemeOlive As String = "Olive"
        Public Const WebPortalThemeOrange As String = "Orange"
        Public Const WebPortalThemePlum As String = "Plum"
        Public Const WebPortalThemePurpleSage As String = "PurpleSage"
        Public Const WebPortalThemeRed As String = "Red"
        Public Const WebPortalThemeSlate As String = "Slate"
        Public Const WebPortalThemeTurquoise As String = "Turquoise"

        ''' <summary>
        ''' Relative folder names, each ending in a backslash so they can be appended to a root path
        ''' and to each other. For example, CPathTempRoot &amp; CPathCached gives
        ''' "MinuteTraq\Cache\".
        ''' </summary>
        Public Const CPathTempRoot As String = "MinuteTraq\"
        Public Const CPathCached As String = "Cache\"
        Public Const CPathWork As String = "Work\"
        Public Const CPathSaved As String = "Saved\"
        Public Const CPathTemp As String = "Temp\"
        Public Const CPathTempImportExport As String = "Temp ImportExport\"
        Public Const CPathBackup As String = "Backup\"
        Public Const CPathErrorLog As String = "ErrorLog\"
        Public Const CPathTemplates As String = "Templates\"
        Public Const CPathTemplateSetItems As String = "Template Set Items\"
        Public Const CPathResolutions As String = "Resolutions\"
        Public Const CPathResolutionComments As String = "Resolution Comments\"
        Public Const CPathResolutionDiscussion As String = "Resolution Discussion\"
        Public Const CPathResolutionPrintouts As String = "Resolution Printouts\"
        Public Const CPathSnapshots As String = "Snapshots\"
        Public Const CPathAgendas As String = "Agendas\"
        Public Const CPathAgendaItem As String = "Agenda Item\"
        Public Const CPathAgendasPublic As String = "Public Agendas\"
        Public Const CPathAgendasBoard As String = "Board Agendas\"
        Public Const CPathAgendasStaff As String = "Staff Agendas\"
        Public Const CPathAttachments As String = "Attachments\"
        Public Const CPathBigFiles As String = "Big Files\"
        Public Const CPathCommunications As String = "Communications\"
        Public Const CPathContentFiles As String = "Content Files\"
        Public Const CPathDocuments As String = "Documents\"
        Public Const CPathDocumentPrintouts As String = "Document Printouts\"
        Public Const CPathMedia As String = "Media\"
        Public Const CPathMediaEventDoc As String = "Media Event Docs\"
        Public Const CPathMinutes As String = "Minutes\"
        Public Const CPathMinutesBoard As String = "Board Minutes\"
        Public Const CPathMinutesStaff As String = "Staff Minutes\"
        Public Const CPathMinutesPublic As String = "Public Minutes\"
        Public Const CPathMinutesItem As String = "Minutes Item\"
        Public Const CPathLetter As String = "Letters\"
        Public Const CPathPDFPrinter As String = "PDF Printer\"
        Public Const CPathLegalNotices As String = "Legal Notices\"
        Public Const CPathTasks As String = "Tasks\"
        ''' <summary>
        ''' Same text as CPathTemp, so both constants name one folder.
        ''' </summary>
        Public Const CPathTempWork As String = "Temp\"
        Public Const CPathRevisions As String = "Revisions\"

        Public Const CURLCompany = "http://www.vendor.example/"
        Public Const CURLBugSubmit = "http://www.vendor.example/BugSubmit.aspx"
        Public Const CURLSupport As String = "https://support.vendor.example/"
        Public Const CURLOnlineHelp As String = "https://support.vendor.example/"
        Public Const CURLSubmitCase As String = "https://support.vendor.example/"
        Public Const CURLRemoteSupport As String = "https://support.vendor.example/"
        Public Const CURLRemoteSupportDownload As String = "http://downloads.vendor.example/Downloads/QuickSupport.exe"

        Public Const CiPadAppName As String = "WeGovern"

        Public Const CSupportPhone As String = "(555) 010-0199"
        Public Const CSupportEmail As String = "support@vendor.example"
        Public Const CBugCatcherEmail As String = "support@vendor.example"
        Public Const CNoReplyEmail As String = "noreply@vendor.example"

        Public Const BigFileFlag As String = "~~BIGFILE~~"
        ''' <summary>
        ''' 5 × 1024 × 1024 = 5,242,880 bytes, declared Long.
        ''' </summary>
        Public Const CBigFileMinSize As Long = 5 * 1024 * 1024

        ''' <summary>
        ''' Custom .NET format strings: MM and dd are the zero-padded month and day, hh is the
        ''' 12-hour clock, and tt is the AM/PM designator. "/" and ":" are culture separator
        ''' placeholders, so the output shows slashes and colons only under cultures that use them.
        ''' </summary>
        Public Const CFormatDateTime As String = "MM/dd/yyyy hh:mm tt"
        Public Const CFormatDate As String = "MM/dd/yyyy"


        ''' <summary>
        ''' Extensions without a leading dot.
        ''' </summary>
        Public Const FileFormatText As String = "txt"
        Public Const FileFormatRichText As String = "rtf"
        Public Const FileFormatWord As String = "doc"
        Public Const FileFormatWordX As String = "docx"

        Public Const FileFormatPDF As String = "pdf"
        Public Const FileFormatWMV As String = "wmv"
        Public Const FileFormatWMA As String = "wma"
        Public Const FileFormatXML As String = "xml"
        Public Const FileFormatHTM As String = "htm"
        Public Const FileFormatISMV As String = "ismv"

        Public Const CAuthHeaderDelimiterEscape As String = "|~|"

        ''' <summary>
        ''' One-letter codes, each distinct, so a stored code maps back to exactly one item type.
        ''' </summary>
        Public Const UserMRUTypeResolution As String = "R"
        Public Const UserMRUTypeAgenda As String = "A"
        Public Const UserMRUTypeMinutes As String = "M"
        Public Const UserMRUTypeDocument As String = "D"
        Public Const UserMRUTypeLegalNotice As String = "L"
        Public Const UserMRUTypeAttachment As String = "T"

        Public Const UserNameAnonymous As String = "Anonymous"
        Public Const UserNameSystem As String = "System"

        Public Const PasswordResetEncryptionKey As String = "<password-reset-key>"

        ''' <summary>
        ''' Middle-dot separator, the alternative to the period-and-space separator below.
        ''' </summary>
        Public Const COutlineTitleSep2 As String = " · "
        Public Const COutlineTitleSep As String = ". "

        Public Const CIQM2AdminUserID As Integer = 40

        ''' <summary>
        ''' CDateMax is one day before the last date DateTime can hold, and CDateMin is one day
        ''' after its first, so adding or subtracting one day from either stays in range.
        ''' </summary>
        Public Const CDateMax As Date = #12/30/9999#
        Public Const CDateMin As Date = #1/2/0001#
        Public Const CDateSQLMin As Date = #1/1/1800#
        ''' <summary>
        ''' One day before CDateMax, so it stays distinguishable from that bound.
        ''' </summary>
        Public Const CDateNoFileData As Date = #12/29/9999#
    End Module

End Namespace
