' Kinds of data file; GetDataFiles passes one to pick data folders.
Namespace Enums
Public Enum DataFileType
    Null
    MarkdownFile
End Enum
End Namespace
