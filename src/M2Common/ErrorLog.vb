' Represents one log entry, built either by parsing a tab-separated log line (time, message type,
' text, optional trace) or directly from an exception or a timed message held in memory.
Imports System.Runtime.InteropServices

Public Structure ErrorLog

    Public [TimeStamp] As Date
    Public [Error] As Exception
    Public MessageType As String
    Public Important As Boolean
    Public Trace As String


    Public Sub New(ByVal sLogLine As String)
        ' Any parse failure is swallowed and leaves the remaining fields at their defaults; a line
        ' with fewer than three tab-separated parts leaves every field at its default.
        Try
            Dim saParts As String() = sLogLine.Split(vbTab)
            If saParts.Length < 3 Then Return

            ' The log line carries only a time of day, so the current date is prefixed before
            ' parsing; an entry parsed on a later day than it was written is stamped with the
            ' later date.
            Me.TimeStamp = Date.Parse(Date.Now.ToString("yyyy/MM/dd ") & saParts(0))
            Me.MessageType = saParts(1)
            ' A message type beginning with "!" marks the entry as important, and only types
            ' containing "Error" get an Error exception.
            Me.Important = saParts(1).StartsWith("!")

            If MessageType.Contains("Error") Then _
                Me.Error = New Exception(saParts(2))

            If saParts.Length > 3 Then _
                Me.Trace = saParts(3)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub New(ex As Exception, fImportant As Boolean)
        Me.Important = fImportant
        Me.TimeStamp = Date.Now
        Me.Error = ex
    End Sub


    Public Sub New(ByVal dTime As DateTime, ByVal sMessage As String)
        ' Importance here comes from the message text itself, which must begin exactly with
        ' "ERROR:".
        Me.Important = sMessage.StartsWith("ERROR:")

        Me.TimeStamp = dTime
        Me.Error = New Exception(sMessage)
    End Sub

End Structure
