Namespace Zenralio.CydeVio.RunUpdate
''' <summary>
''' Which stream of a started process a line of text came from
''' </summary>
Public Enum ProcDataType
    StandardOutput
    StandardError
End Enum
End Namespace
