' Keeps friendly exceptions in memory, posts each one to a bug-submit page under the admin portal
' address, and writes the pending list to an XML log file in the temp folder. Log builds an
' ErrorLogEntry and adds it to the shared list under moLock. Once ExUtil is initialized, Log also
' queues an upload and, optionally, a save on the thread pool. A successful upload removes its
' entry, so each saved file holds only the entries still pending at that moment. ErrorLogEntry and
' ErrorLogException are the serialized shapes of a report.
Imports M2Common
Imports System.Threading
Imports System.Xml
Imports System.IO
Imports System.Xml.Serialization
Imports System.Web

Namespace Global.M2Common
Public Class ErrorLogger
    ''' <summary>
    ''' Shared between the calling thread and pool threads. Every read and write of it takes moLock.
    ''' </summary>
    Private moErrorList As New List(Of ErrorLogEntry)
    Private moLock As New Object
    ''' <summary>
    ''' A MinuteTraq\ErrorLog folder under the user's temp path. The constructor creates it if it is
    ''' missing.
    ''' </summary>
    Private msErrorFolder As String = Path.Combine(Path.GetTempPath, "MinuteTraq", "ErrorLog")
    ''' <summary>
    ''' Once set, the name is kept for the life of this logger, so later saves overwrite the same
    ''' file. It is cleared only after a failed write.
    ''' </summary>
    Private msErrorFilename As String
    Private moHandler As ErrorHandler

    Public Sub New(ByVal oHandler As ErrorHandler)
        If Not System.IO.Directory.Exists(msErrorFolder) Then
            System.IO.Directory.CreateDirectory(msErrorFolder)
        End If

        moHandler = oHandler
    End Sub

    Private ReadOnly Property ErrorFileName As String
        Get
            If Util.Empty(msErrorFilename) Then
                ' The name uses the local time of first use: year-month-day, then 12-hour time
                ' with milliseconds and AM/PM, ending in .log.
                msErrorFilename = Path.Combine(msErrorFolder, Now.ToString("yyyy-MM-dd hh.mm.ss.fff tt") & ".log")
            End If

            Return msErrorFilename
        End Get
    End Property

    Public Sub LogCleanup()
        On Error Resume Next
        Dim dThreashold As Date = Now.AddMonths(-6)
        ' This searches msErrorFolder for "*.log".
        ' Files older than six months are removed, and On Error Resume Next keeps one failed
        ' delete from stopping the rest.
        For Each sLogFile In System.IO.Directory.GetFiles(msErrorFolder, "*.log")
            If System.IO.File.GetLastWriteTime(sLogFile) < dThreashold Then
                System.IO.File.Delete(sLogFile)
            End If
        Next
    End Sub

    Public Sub LogSave(ByVal oState As Object)
        Try
            ' Cleanup errors are swallowed so they never stop the save.
            LogCleanup()
        Catch ex As Exception

        End Try

        SyncLock moLock
            ' With nothing pending, no file is written and any earlier file is left as it is.
            If moErrorList Is Nothing OrElse moErrorList.Count = 0 Then
                Exit Sub
            End If

            Dim iCount As Integer = 0

            Do While True
                '' Increment count
                iCount += 1

                '' Local is easy
                Dim sFilename As String = ErrorFileName

                Dim ser As New XmlSerializer(moErrorList.GetType)
                Dim fs As System.IO.FileStream = Nothing
                Try
                    ' FileMode.Create truncates an existing file, so each save rewrites the whole
                    ' current list.
                    fs = System.IO.File.Open(sFilename, IO.FileMode.Create)

                    ser.Serialize(fs, moErrorList)
                    fs.Flush()

                    Exit Sub

                Catch ex As Exception
                    ' Up to six attempts are made, 100 ms apart. After the sixth failure the
                    ' entries remain only in memory.
                    If iCount > 5 Then
                        Exit Sub
                    End If

                    '' We need to wait and try again
                    Thread.Sleep(100)

                    '' clear file name so we get a new one next time
                    msErrorFilename = Nothing
                Finally
                    Try
                        If fs IsNot Nothing Then
                            fs.Close()
                        End If
                    Catch ex2 As Exception

                    End Try
                End Try
            Loop
        End SyncLock

        Return
    End Sub

    Public Sub Log(ByVal ex As MTFriendlyException,
                   Optional SaveLocally As Boolean = True,
                   Optional product As String = Nothing,
                   Optional productVersion As String = Nothing)

        ' The exception is flagged as logged before the entry is built, even if a later step
        ' fails.
        ex.Logged = True

        '' Make the error
        Dim oEntry = New ErrorLogEntry(ex, moHandler, product, productVersion)

        SyncLock moLock
            moErrorList.Add(oEntry)
        End SyncLock

        ' Until ExUtil is initialized, entries stay only in memory: no upload and no save are
        ' queued.
        If ExUtil.ExUtilInitialized(False) Then
            '' Upload to server
            ThreadPool.QueueUserWorkItem(AddressOf ErrorLogEntryUploadThreadEntry, oEntry)

            '' Save locally
            If SaveLocally Then
                ' The save runs alongside the upload, so the file it writes may or may not still
                ' contain this entry.
                ThreadPool.QueueUserWorkItem(AddressOf LogSave)
            End If
        End If

        Return
    End Sub

    Private Sub ErrorLogEntryUploadThreadEntry(ByVal oLogEntryObj As Object)
        Dim oLogEntry As ErrorLogEntry = TryCast(oLogEntryObj, ErrorLogEntry)

        Try
            ' Only a successful upload removes the entry. On failure it stays in the list for
            ' later saves.
            If ErrorLogEntryUpload(oLogEntry) Then
                SyncLock moLock
                    moErrorList.Remove(oLogEntry)
                End SyncLock
            End If
        Catch ex As Exception

        End Try

        Return
    End Sub

    ''' <summary>
    ''' Serializes the entry to UTF-8 XML without a byte-order mark and posts it with content type
    ''' application/xml. Any failure, during serialization or on the network, returns False.
    ''' </summary>
    Private Function ErrorLogEntryUpload(ByRef oLogEntry As ErrorLogEntry) As Boolean
        Dim oMemStream As New MemoryStream

        Try
            '' Load the data into XML
            Dim ser As New XmlSerializer(oLogEntry.GetType)
            Dim xw As New XmlTextWriter(oMemStream, New System.Text.UTF8Encoding(False))
            ser.Serialize(xw, oLogEntry)

            '' Rewind
            oMemStream.Seek(0, SeekOrigin.Begin)
            ' The upper bound is the length minus one: a 1200-byte stream gives indexes 0 to 1199.
            Dim SendBuf(CInt(oMemStream.Length) - 1) As Byte
            oMemStream.Read(SendBuf, 0, SendBuf.Length)

            '' Push to the server
            Dim sURL As String = $"{moHandler.AdminPortalURI}/Services/BugSubmit.aspx"
            Dim wc As New System.Net.WebClient()
            wc.Headers.Add("Content-Type", "application/xml")
            wc.UploadData(sURL, SendBuf)

            Return True

        Catch ex As Exception
            Return False
        Finally
            oMemStream.Close()
        End Try

    End Function

End Class

''' <summary>
''' Uses public fields and a parameterless constructor so XmlSerializer can write and read back each
''' value.
''' </summary>
<Serializable()>
Public Class ErrorLogEntry
    Public AgencyID As Integer
    Public UserID As Integer
    Public AgencyName As String = ""
    Public UserName As String = ""

    Public Title As String
    Public ErrorLevel As Integer
    Public ErrorMessage As String
    Public ErrorTranslationID As Integer
    Public LocationThrown As String
    Public LocationHandled As String
    Public Exception As ErrorLogException

    Public Created As DateTime = Date.Now

    Public ProductName As String
    Public ProductVersion As String

    Sub New()
    End Sub

    Sub New(friendlyEx As MTFriendlyException, oHandler As ErrorHandler, Optional product As String = Nothing, Optional productVersion As String = Nothing)
        ' Agency and user details are filled only when both are present. Otherwise the IDs stay 0
        ' and the names stay empty.
        If oHandler.Agency IsNot Nothing And oHandler.UserAccount IsNot Nothing Then
            AgencyID = oHandler.Agency.AgencyID
            UserID = oHandler.UserAccount.UserID
            AgencyName = oHandler.Agency.AgencyName
            UserName = oHandler.UserAccount.FirstName & " " & oHandler.UserAccount.LastName
        End If

        Title = friendlyEx.Title
        ErrorLevel = friendlyEx.ErrorLevel
        ' Reads InnerException.Message, so the friendly exception must have an inner exception at
        ' this point.
        ErrorMessage = friendlyEx.InnerException.Message
        ErrorTranslationID = friendlyEx.ErrorTranslationID
        LocationThrown = friendlyEx.LocationThrown
        LocationHandled = friendlyEx.LocationHandled
        Exception = New ErrorLogException(friendlyEx)

        Dim oEntryAsm As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly
        If oEntryAsm Is Nothing Then oEntryAsm = Reflection.Assembly.GetExecutingAssembly

        If oEntryAsm IsNot Nothing Then
            ' The caller's product name and version are used only when both are non-blank.
            ' Otherwise both come from the entry assembly, or from the executing assembly when
            ' there is no entry assembly.
            If Not Util.IsNullOrEmptyOrWhitespace(product) AndAlso Not Util.IsNullOrEmptyOrWhitespace(productVersion) Then
                ProductName = product
                ProductVersion = productVersion
            Else
                ProductName = oEntryAsm.GetName.Name
                Dim oFVI As FileVersionInfo = FileVersionInfo.GetVersionInfo(oEntryAsm.Location)
                ProductVersion = oFVI.ProductVersion
            End If
        Else
            ProductName = "UNKNOWN"
            ProductVersion = "0.0.0.0"
        End If
    End Sub
End Class

<Serializable()>
Public Class ErrorLogException
    Public Message As String
    Public StackTrace As String
    Public Source As String
    Public InnerException As ErrorLogException

    Sub New()
    End Sub

    ''' <summary>
    ''' When an inner exception exists, the message and source come from it. Its own inner exception
    ''' is made friendly and wrapped recursively, so nesting follows the exception chain. The stack
    ''' trace always comes from ex itself.
    ''' </summary>
    Sub New(ex As MTFriendlyException)
        If ex.InnerException IsNot Nothing Then
            Message = ex.InnerException.Message
            Source = ex.InnerException.Source
            If ex.InnerException.InnerException IsNot Nothing Then
                Dim oFEx As MTFriendlyException = ExUtil.ExMakeFriendly(ex.InnerException.InnerException, CType(-1, MsgBoxStyle), "")
                InnerException = New ErrorLogException(oFEx)
            End If
        Else
            Message = ex.Message
            Source = ex.Source
        End If

        StackTrace = ex.StackTrace
    End Sub
End Class
End Namespace
