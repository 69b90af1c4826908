' Fetches a URL's response as a string through Util.GetWebRequestString, passing 60000 as its
' second argument.
Imports MinuteTraq
Imports M2Common

Namespace Global.MinuteTraq
    Public Class WebRequest
        Implements IWebRequest

        Public Function GetWebRequestAsString(sURL As String) As String Implements IWebRequest.GetWebRequestAsString
            Return Util.GetWebRequestString(sURL, 60000)
        End Function

    End Class
End Namespace
