Imports System.Net

''' <summary>
''' This class implements a web client that has a timeout of 100 seconds by default.
''' </summary>
Public Class WebClientWithTimeout
    Inherits WebClient

    Public Const DefaultTimeoutMilliseconds As Integer = (1000 * 100)
    Public TimeoutMS As Integer

    Public Sub New(iTimeoutMS As Integer)
        If iTimeoutMS <= 0 Then
            TimeoutMS = DefaultTimeoutMilliseconds
        Else
            TimeoutMS = iTimeoutMS
        End If
    End Sub

    Protected Overrides Function GetWebRequest(address As System.Uri) As System.Net.WebRequest
        Dim r As WebRequest = MyBase.GetWebRequest(address)
        Dim hwr As HttpWebRequest = TryCast(r, HttpWebRequest)
        If hwr IsNot Nothing Then
            hwr.Timeout = TimeoutMS
            'add support for gzip and deflate
            hwr.AutomaticDecompression = DecompressionMethods.GZip Or DecompressionMethods.Deflate
            Return hwr
        End If
        Return r
    End Function

End Class
