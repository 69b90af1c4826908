''' <summary>
''' Byte-backed; a default value of 0 matches no attachment type.
''' </summary>
Public Enum AttachmentType As Byte
  File = 10
  FileLink = 20
  Note = 30
  WebLink = 40
End Enum
