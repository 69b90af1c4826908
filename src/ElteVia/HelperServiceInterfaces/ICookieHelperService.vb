' Reads a cookie string by key and writes a key/value string pair.
Namespace HelperServiceInterfaces
Public Interface ICookieHelperService

    Function GetCookie(ByVal CookieKey As String) As String

    Sub SetCookie(ByVal CookieKey As String, ByVal CookieValue As String)

End Interface
End Namespace
