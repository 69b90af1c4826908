''' <summary>
''' Server provider kinds numbered implicitly from 0, with All as 3.
''' </summary>
Public Enum EBServerProviderType
    UDP
    WebRequest
    LocalFile
    All
End Enum
