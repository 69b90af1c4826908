''' <summary>
''' Fetches the response for a URL as a string.
''' </summary>
Public Interface IWebRequest

    Function GetWebRequestAsString(ByVal sURL As String) As String

End Interface
