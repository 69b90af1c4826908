' Reads a text file into a list of lines and defines small data holders for ping replies. A reply
' carries a round-trip time, a status, an identifier and any error. The event-args class wraps one
' reply, and AsyncCall pairs a function that produces a reply with the IAsyncResult of its
' asynchronous run.
Imports M2Common
Imports M2Common.DB_1_0
Imports System.Windows.Forms
Imports System.IO

Public Class ClientTestHelper
    Public Shared Function GetLineIntoList(filePath As String) As IList(Of String)
        Dim lines As IList(Of String) = New List(Of String)
        ' A missing file gives an empty list rather than an exception.
        If (File.Exists(filePath)) Then
            Using sr As StreamReader = New StreamReader(filePath)
                Dim s As String
                Do
                    Try
                        s = sr.ReadLine()
                        ' A null value marks the end of the file and is not added.
                        If s IsNot Nothing Then lines.Add(s)
                    Catch ex As Exception
                        ' Clearing s after a read error ends the loop, so the lines read so far
                        ' are still returned.
                        s = Nothing
                        Console.WriteLine(ex.Message)
                    End Try
                Loop While s IsNot Nothing
            End Using
        End If
        Return lines
    End Function
End Class

Public Class TCPingReply
    Public Property RoundtripTime As Long
    Public Property Status As PingResponse
    Public Property Idenitifer As Guid
    Public Property [Error] As Exception
End Class
Public Class TCPingReplyEventArgs
    Inherits EventArgs
    Public Property PingReply As TCPingReply
End Class
Public Class AsyncCall
    Public Property Func As Func(Of TCPingReply)
    Public Property AsyncResult As IAsyncResult
End Class
