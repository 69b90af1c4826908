''' <summary>
''' Built-in content files: AgencyLogo at 10 and two stamps at 21 and 22.
''' </summary>
Public Enum DefaultContentFiles
  AgencyLogo = 10

  EBStampCheck = 21
  EBStampRed = 22
End Enum
