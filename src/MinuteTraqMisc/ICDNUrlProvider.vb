''' <summary>
''' Maps a direct media URL to the address of the same content on a content delivery network.
''' </summary>
Public Interface ICDNUrlProvider
    Function GetCDNUrl(directUrl As Uri) As Uri
End Interface
