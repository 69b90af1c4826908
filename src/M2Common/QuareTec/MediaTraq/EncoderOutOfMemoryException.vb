' Exception that carries the XML and JSON texts involved, with both lengths appended to its
' message.
Imports M2Common
Namespace Global.M2Common.MediaTraq

    Public Class EncoderOutOfMemoryException : Inherits Exception

        Public XMLString As String, JSONString As String

        ''' <summary>
        ''' Both strings must be non-Nothing, because their Length is read while the message is
        ''' built.
        ''' </summary>
        Public Sub New(sXMLString As String, sJSONString As String, sMessage As String)
            MyBase.New(sMessage & " JSON Length=" & sJSONString.Length & " XMLLength=" & sXMLString.Length)
            XMLString = sXMLString
            JSONString = sJSONString
        End Sub

    End Class

End Namespace
