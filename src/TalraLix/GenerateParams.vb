' Option bag handed to a document generation run: which build steps and outputs to produce, which
' appendix variants to include, and web upload settings. It holds only public fields plus two
' read-only properties that combine the four per-audience appendix flags.
Imports M2Common
Imports MinuteTraqMisc

Public Enum GenerateBuildSteps
  Word = 1
  PDFBuild = 2
  ''' <summary>
  ''' All equals Word Or PDFBuild (1 Or 2 = 3).
  ''' </summary>
  All = 3
End Enum

Public Enum GenerateAppendixOptions As Byte
  NoAppendix
  AttachmentsOnly
  AttachmentsAndPrintouts
End Enum

Public Class GenerateParams

  Public Sub New()

  End Sub
  Public QuickPreviewMode As Boolean
  Public BuildSteps As GenerateBuildSteps

  Public BuildBoard As Boolean
  Public BuildStaff As Boolean

  Public BuildAppendix As Boolean
  Public LegiFilesInAppendix As Boolean
  Public BuildAppendixPublic As Boolean
  Public LegiFilesInAppendixPublic As Boolean
  Public BuildAppendixBoard As Boolean
  Public LegiFilesInAppendixBoard As Boolean
  Public BuildAppendixStaff As Boolean
  Public LegiFilesInAppendixStaff As Boolean

  ''' <summary>
  ''' True if at least one of the four appendix flags is set; LegiFilesInAnyAppendix does the same
  ''' for the four LegiFiles flags.
  ''' </summary>
  Public ReadOnly Property BuildAppendixAny As Boolean
    Get
      Return BuildAppendix OrElse BuildAppendixPublic OrElse BuildAppendixBoard OrElse BuildAppendixStaff
    End Get
  End Property

  Public ReadOnly Property LegiFilesInAnyAppendix As Boolean
    Get
      Return LegiFilesInAppendix OrElse LegiFilesInAppendixPublic OrElse LegiFilesInAppendixBoard OrElse LegiFilesInAppendixStaff
    End Get
  End Property


  Public FullRebuild As Boolean
  Public SaveOutlineBeforeGenerate As Boolean
  Public PDFBookmarkExpand As MinuteTraqMisc.Enums.PDFBookmarkExpand
  Public FinalizeDocument As Boolean

  Public WebUpload As Boolean
  Public WebUploadDate As DateTime
  Public WebUploadVersions As WebUploadVersions

  Public DocTypeForAppendix As TemplateSetDocType

End Class
