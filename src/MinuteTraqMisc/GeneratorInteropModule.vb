' Adds an extension on the generator interop that turns a data file lookup into a file path,
' choosing the interop path method from the lookup's file type and passing it the lookup's ID.
Imports MinuteTraqMisc
Namespace Global.MinuteTraqMisc
Public Module GeneratorInteropModule
  <System.Runtime.CompilerServices.Extension()>
  Public Function GetPath(interop As MinuteTraqMisc.IGeneratorInterop, lookup As MinuteTraqMisc.LookupModels.DataFileLookup) As String
    Select Case lookup.DataFileType
      Case Enums.DataFileType.Template
        Return interop.GetTemplatePath(lookup.ID)
      Case Enums.DataFileType.ResolutionBody
        Return interop.GetResolutionPath(lookup.ID)
      Case Enums.DataFileType.ResolutionDiscussion
        Return interop.GetResolutionDiscussionPath(lookup.ID)
      Case Enums.DataFileType.ResolutionComments
        Return interop.GetResolutionCommentsPath(lookup.ID)
      Case Else
        ' Any other file type throws instead of returning an empty or default path.
        Throw New Exception("Unsupported data file type: " & lookup.DataFileType.ToString)
    End Select
  End Function
End Module
End Namespace
