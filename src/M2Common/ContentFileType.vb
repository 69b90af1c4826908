''' <summary>
''' Content file kinds, coded 10 to 50 in steps of ten.
''' </summary>
Public Enum ContentFileType
  Logo = 10
  UserPortrait = 20
  UserSignature = 30
  WebPortalResource = 40
  AnnotationStamp = 50
End Enum
