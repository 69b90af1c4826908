''' <summary>
''' The AttachmentTypeID of an attachment (the AttachmentType table): File, FileLink, Note, WebLink.
''' The other names the forms use are aliases of those: FileBased, UplinkFile, FileCopy, Pdf and
''' Document are File (an uploaded file); Link and FileLinkSafeReadOnly are FileLink; Editor is
''' Note; Photo and ExternalFile are WebLink (an address). Agenda, Main, Transcript and Unknown
''' only say where an existing attachment is opened from, and Legislative names no stored type, so
''' they keep values of their own. The names are ordered so that ToString (the attachment grid's
''' Type) gives File, FileLink, Note and WebLink.
''' </summary>
Public Enum AttachmentType As Byte
    Unknown = 14
    Legislative = 60
	File = 10
	FileLink = 20
	Note = 30
	WebLink = 40

    Agenda = 1
    Main = 9
    Transcript = 13
    FileCopy = File
    ExternalFile = WebLink
    Editor = Note
    Pdf = File
    FileBased = File
    FileLinkSafeReadOnly = FileLink
    UplinkFile = File
    Document = File
    Link = FileLink
    Photo = WebLink
End Enum

''' <summary>
''' This defines the numbering format for attachments
''' </summary>
Public Enum AttachmentNumberingFormat As Byte
	''' <summary>
	''' No numbers show.  This is the default.
	''' </summary>
	None = 0
	''' <summary>
	''' x.x
	''' </summary>
	Standard = 4
	''' <summary>
	''' x.xxx
	''' </summary>
	Full = 6
	''' <summary>
	''' 1
	''' </summary>
	SequentialNumbers = 10
	''' <summary>
	''' a
	''' </summary>
	SequentialLetters = 12
    Letter = SequentialLetters
    Number = Standard
    NumberSeq = SequentialNumbers
    Number_Full = Full
End Enum

''' <summary>
''' This defines if an attachment is to be included in a minutes compilation
''' </summary>
Public Enum AttachmentIncludeOption As Byte
	''' <summary>
	''' This attachment is to be excluded
	''' </summary>
	None = 10
	''' <summary>
	''' Only include the reference (the title and the description of the attachment)
	''' </summary>
	ReferenceOnly = 20
	''' <summary>
	''' Include the entire attachment.
	''' </summary>
	''' <remarks>This must be used SPARSELY or MS Word crashes.  This works for PDFs.
	''' It CANNOT be used for classic Word documents or works very slowly, even for small
	''' documents.  A good rule of thumb is to merge 3 to 5 pages too MS Word at a time,
	''' then combine the pages with a PDF editor, possibly even using command-line tools to 
	''' perform the task</remarks>
	Include = 30
    Always = Include
    AsAppended = Include
    CheckAllDocument = Include
    DeadLink = ReferenceOnly
    IncludeInAgenda = Include
    IncludeLink = ReferenceOnly
    LargeFile = Include
    Never = None
    [Private] = None
    Unmapped = None
    DoNotInclude = None
    Minutes_AppendixPDF = 12
End Enum

Public Enum AttachmentIncludeOptionX As Byte
	None = 10
	ReferenceOnly = 20
	Include = 30
End Enum

''' <summary>
''' Defines how the status of an attachment review
''' </summary>
Public Enum AttachmentReviewStatus As Byte

	''' <summary>
	''' Initial state where the document has not yet been reviewed
	''' </summary>
	Pending = 10

	''' <summary>
	''' Has been viewed, and the user would like it to become final.
	''' </summary>
	Final = 100

	''' <summary>
	''' This was viewed, but before it was accepted, it was rejected
	''' </summary>
	Rejected = 110

	''' <summary>
	''' The user has nothing more to review
	''' </summary>
	Completed = 120

    Approved = Final
    Complete = Completed
    None = 3
    Reject = Rejected
    Reset = Pending
    Returned = Rejected
    Skipped = 7
    Stopped = Rejected
    Resolved = 9
End Enum
