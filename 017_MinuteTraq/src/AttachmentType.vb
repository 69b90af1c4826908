''' <summary>
''' Byte-backed; a default value of 0 matches no attachment type.
''' </summary>
Public Enum AttachmentType As Byte
  File = 10
  FileLink = 20
  Note = 30
  WebLink = 40
    Agenda = 1
    Document = 2
    Editor = 3
    ExternalFile = 4
    FileBased = 5
    FileCopy = 6
    FileLinkSafeReadOnly = 7
    Link = 8
    Main = 9
    PDF = 11
    Photo = 12
    Transcript = 13
    Unknown = 14
    UplinkFile = 15
End Enum
