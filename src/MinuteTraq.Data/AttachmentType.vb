''' <summary>
''' Byte-backed; a default value of 0 matches no attachment type. The same values as M2Common's
''' AttachmentType (see there which names are aliases of a stored type, and why in this order).
''' </summary>
Public Enum AttachmentType As Byte
  Unknown = 14
  File = 10
  FileLink = 20
  Note = 30
  WebLink = 40
    Main = 9
    Transcript = 13
    Agenda = 1
    FileBased = File
    PDF = File
    UplinkFile = File
    Document = File
    FileCopy = File
    Photo = WebLink
    ExternalFile = WebLink
    Link = FileLink
    Editor = Note
    FileLinkSafeReadOnly = FileLink
End Enum
