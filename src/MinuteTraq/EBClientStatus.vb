''' <summary>
''' Client states numbered 10 to 14, from Stopped to Authenticated.
''' </summary>
Public Enum EBClientStatus
    Stopped = 10
    Running = 11
    Connected = 12
    InvalidCredentials = 13
    Authenticated = 14
End Enum
