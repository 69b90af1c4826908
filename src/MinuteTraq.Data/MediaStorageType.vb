''' <summary>
''' Where the agency keeps its media: on this server, or on its media FTP server.
''' </summary>
Public Enum MediaStorageType
    Local
    Remote
End Enum
