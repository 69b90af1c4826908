''' <summary>
''' A single content-file code, AgencyLogo at 10, the same value DefaultContentFiles gives it.
''' </summary>
Public Enum ContentFile
  AgencyLogo = 10
End Enum
