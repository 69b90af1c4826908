' Writes timestamped, tab-separated diagnostic lines to a daily log file through the .NET Trace
' system, under a process name fixed by the first call to Initialize. Nothing is logged until
' Initialize has set that name. Every LogMessage overload writes the same columns: a 12-hour clock
' time, an elapsed-milliseconds column, ticks, the name, an optional ID, and the message. They
' flush after each line. LogMessageBegin hands out a DiagnosticToken, and passing that token back
' to the token overload adds the elapsed time since the begin call. LogSend and LogRecieve also
' feed EBStatistics, but only for server-mode connections.
Imports M2Common
Imports System.IO

Public Class EBDiagnostic

    Private Shared msName As String
    Private Shared mListener As TextWriterTraceListener
    Private Shared miNextID As Long
    Private Shared mCreated As DateTime = New DateTime(1, 1, 2)
    Private Shared soLock As New Object

    ''' <summary>
    ''' The lock makes concurrent callers get distinct, increasing IDs starting at 1, so IDs above 0
    ''' always mark begin/token pairs.
    ''' </summary>
    Private Shared Function GetNextID() As Long
        SyncLock soLock
            miNextID += 1
            Return miNextID
        End SyncLock
    End Function

    ''' <summary>
    ''' The first name wins: later calls with a different name return at once. A repeat call with
    ''' the same name only rolls over to a new file once the calendar day has changed. mCreated
    ''' starts at 1/1/2, so that day check never matches on the first call.
    ''' </summary>
    Public Shared Sub Initialize(sName As String)
        If NotNullOrEmpty(msName) AndAlso msName <> sName Then
            Exit Sub
        End If
        If msName = sName Then
            'Only change the file every day
            If mCreated.Year = Date.Now.Year And mCreated.Month = Date.Now.Month And mCreated.Day = Date.Now.Day Then
                Exit Sub
            End If
            Try
                If mListener IsNot Nothing Then
                    ' The old listener is detached before it is disposed, so Trace never writes to
                    ' a closed writer.
                    Trace.Listeners.Remove(mListener)
                End If
            Catch e As Exception
            End Try
        End If
        msName = sName
        mCreated = Date.Now
        If mListener IsNot Nothing Then
            mListener.Dispose()
            mListener = Nothing
        End If
        ' The file name is the current date, for example 2_0xx_03_07.log becomes yyyy_MM_dd.log,
        ' in the e-Boardroom\Logs folder under the temp path. A restart on the same day therefore
        ' targets the same file.
        Dim sFileName As String = VerifyDir(Path.Combine(Path.GetTempPath(), "e-Boardroom", "Logs") & Path.DirectorySeparatorChar, True) & _
                                  Date.Now.ToString("yyyy_MM_dd") & ".log"
        mListener = New TextWriterTraceListener(sFileName)
        Trace.Listeners.Add(mListener)
        ' Removes log files created more than 60 days ago. A file that can't be deleted, for
        ' example because it is in use, is skipped silently.
        For Each f As FileInfo In (New DirectoryInfo(Path.Combine(Path.GetTempPath(), "e-Boardroom", "Logs"))).GetFiles()
            If f.CreationTime < Date.Now.AddDays(-60) Then
                Try
                    f.Delete()
                Catch ex As Exception

                End Try
            End If
        Next
    End Sub

    Public Shared Sub LogMessage(sMessage As String)
        ' ID 0 leaves the ID column blank.
        LogMessage(0, sMessage)
    End Sub

    Public Shared Sub LogSend(sender As EBoardroom.Communication.IConnection,
                              result As EBoardroom.Communication.MessageIOResult)
        If sender.Mode = EBConnectionMode.Server Then
            EBStatistics.LogSend()
        End If
        ' Three strings bind to the ParamArray overload, so the label, user name and result each
        ' get their own tab-separated column.
        LogMessage("SENT MESSAGE", sender.Credentials.UserName,
                    result.ToString)
    End Sub
    Public Shared Sub LogRecieve(reciever As EBoardroom.Communication.IConnection,
                              result As EBoardroom.Communication.MessageIOResult)
        If reciever.Mode = EBConnectionMode.Server Then
            EBStatistics.LogRecieve()
        End If
        LogMessage("RCVD MESSAGE", reciever.Credentials.UserName,
                    result.ToString)
    End Sub

    Public Shared Function LogMessageBegin(sMessage As String) As DiagnosticToken
        Dim iNext As Long = GetNextID()
        LogMessage(iNext, sMessage)
        Return (New DiagnosticToken() With {.ID = iNext, .StartTime = Date.Now})
    End Function

    Public Shared Sub LogMessage(id As Long, sMessage As String)
        ' Stays silent until Initialize has run.
        If Empty(msName) Then
            Exit Sub
        End If
        Dim d = Date.Now
        Dim s As String
        If id > 0 Then
            ' The "-" fills the elapsed-time column that only token entries use.
            s = d.ToString("hh:mm:ss:fff tt") & vbTab & _
             "-" & vbTab & _
             d.Ticks & vbTab & _
             msName & vbTab & _
             id & vbTab & _
             sMessage
        Else
            s = d.ToString("hh:mm:ss:fff tt") & vbTab & _
             "-" & vbTab & _
             d.Ticks & vbTab & _
             msName & vbTab & _
             " " & vbTab & _
             sMessage
        End If
        Trace.WriteLine(s)
        ' Flushing after each line keeps the file current if the process stops abruptly.
        Trace.Flush()
    End Sub

    Public Shared Sub LogMessage(ParamArray parts As String())
        If Empty(msName) Then
            Exit Sub
        End If
        Dim d = Date.Now
        Trace.WriteLine(d.ToString("hh:mm:ss:fff tt") & vbTab & _
                         "-" & vbTab & _
                         d.Ticks & vbTab & _
                         msName & vbTab & _
                         " " & vbTab & _
                         StringJoin(parts, vbTab))
        Trace.Flush()
    End Sub

    Public Shared Sub LogMessage(token As DiagnosticToken, sMessage As String)
        If Empty(msName) Then
            Exit Sub
        End If
        Dim d = Date.Now
        ' The second column holds the milliseconds since LogMessageBegin created the token. Line
        ' breaks become "..." so each entry stays on one log line.
        Trace.WriteLine(d.ToString("hh:mm:ss:fff tt") & vbTab & _
                         (Date.Now - token.StartTime).TotalMilliseconds & vbTab & _
                         d.Ticks & vbTab & _
                         msName & vbTab & _
                         token.ID & vbTab & _
                         sMessage.Replace(vbCrLf, "..."))
        Trace.Flush()
    End Sub

    Public Shared Sub LogMessage(id As Long, ex As Exception)
        LogMessage(id, "ERROR" & vbTab & ex.Message & vbTab & ex.StackTrace)
    End Sub

    ''' <summary>
    ''' Runs the message processor's Read over an empty memory stream until it returns Nothing or an
    ''' error, then prints the stopwatch log to the console.
    ''' </summary>
    Public Shared Sub RunMessageProcessorTest()
        Dim ms As New IO.MemoryStream
        Dim processor As New EBoardroom.Communication.EBMessageProcessor()
        Dim dsw As New DiagnosticStopwatch(Long.MaxValue)
        dsw.WriteLog()
        ms.Seek(0, SeekOrigin.Begin)
        Dim lst As New List(Of EBoardroom.Communication.MessageIOResult)
        Do While True
            Dim res = processor.Read(ms)
            If res Is Nothing OrElse res.HasError Then
                Exit Do
            End If
            lst.Add(res)
        Loop
        Console.WriteLine(dsw.Log("done"))
    End Sub

End Class

''' <summary>
''' Pairs an entry ID from LogMessageBegin with its start time, so a later log call can report the
''' elapsed time.
''' </summary>
Public Class DiagnosticToken
    Public ID As Long
    Public StartTime As DateTime

End Class
