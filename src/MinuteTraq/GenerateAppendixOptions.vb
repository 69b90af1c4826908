''' <summary>
''' Byte-backed appendix choices; NoAppendix is 0 and the default.
''' </summary>
Public Enum GenerateAppendixOptions As Byte
    NoAppendix = 0
    AttachmentsOnly = 1
    AttachmentsAndPrintouts = 2
End Enum
