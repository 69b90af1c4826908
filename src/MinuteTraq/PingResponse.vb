''' <summary>
''' Ping outcomes from 0; [Error] is bracketed because Error is a keyword.
''' </summary>
Public Enum PingResponse
    None
    Success
    Timeout
    [Error]
    NetworkError
End Enum
