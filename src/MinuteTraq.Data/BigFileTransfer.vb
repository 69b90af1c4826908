' Moves a batch of large files between the local disk and the server and reports progress, state
' and status text to a caller. Uploads send each file in fixed-size chunks through asynchronous
' append calls, and downloads fetch files over HTTP on several thread-pool workers. SetParameters,
' the parameterized constructor or TransferFile builds a FileTransferList of FileTransferInfo
' entries from parallel ID and path arrays. TransferFiles then runs UploadFiles or DownloadFiles
' by Direction, counts the run and raises TransferComplete. Each entry reports changes to its
' owning list, which signals a wait handle once the batch leaves Pending, and questions for the
' user go out through TransferUserInputNeeded.
Imports System.Data.OleDb
Imports M2Common
Imports MinuteTraq.Cache
Imports System.Text

Public Class BigFileTransfer

    ''' <summary>
    ''' Not stored anywhere; FileTransferInfo.Status derives it each time from the entry's error and
    ''' flags, where Downloaded means the temp file arrived and Completed means it was moved into
    ''' place.
    ''' </summary>
    Public Enum FileTransferStatus
        Pending
        Failed
        Cancelled
        Downloaded
        Completed
    End Enum

    ''' <summary>
    ''' Supplies the server calls, temp paths, connection details and cache lookups; it is only
    ''' assigned in SetParameters.
    ''' </summary>
    Private moData As MinuteTraqData
    ''' <summary>
    ''' When False, any partial upload found on the server is deleted and restarted without asking
    ''' the user.
    ''' </summary>
    Private mfUseRecovery As Boolean = False
    ''' <summary>
    ''' Set by CancelTransfer and cleared only by SetParameters; checked before each upload attempt
    ''' and between files on each download worker.
    ''' </summary>
    Private mfHasUserCancelled As Boolean = False

    ''' <summary>
    ''' Changed only through SetState, so every change also raises TransferProgress.
    ''' </summary>
    Private miState As BigFileTransferState = BigFileTransferState.Idle
    Private mfLastTransferResult As Boolean

    ''' <summary>
    ''' Incremented once per TransferFiles call that reaches a valid direction, whatever the result.
    ''' </summary>
    Private miTransfersPerformed As Integer

    Dim miDirection As BigFileTransferDirection = BigFileTransferDirection.Download
    Dim miFileType As DataFileType
    ''' <summary>
    ''' The whole batch; Nothing until SetParameters runs, so CancelTransfer and the progress
    ''' properties need parameters set first.
    ''' </summary>
    Dim moFiles As FileTransferList


    ''' <summary>
    ''' During downloads this is raised from thread-pool workers, so handlers that touch a form run
    ''' off the UI thread.
    ''' </summary>
    Public Event TransferProgress()
    ''' <summary>
    ''' A handler claims the question by setting fIsEventBeingHandled, and must set fUserAnswer and
    ''' fUserResponded before it returns, because ByRef values are copied back only when the raise
    ''' completes.
    ''' </summary>
    Public Event TransferUserInputNeeded(ByVal sTitle As String, ByVal sQuestion As String, ByRef fUserAnswer As Boolean, ByRef fUserResponded As Boolean, ByRef fIsEventBeingHandled As Boolean)
    Public Event TransferComplete(ByVal Result As Boolean)

    ''' <summary>
    ''' Upload chunk size in bytes; a 1,200,000-byte file goes out as 512000, 512000 and then 176000
    ''' bytes.
    ''' </summary>
    Private Const CDefaultUploadChunkSize = 512000
    Private Const CDefaultDownloadChunkSize = 1024000
    ''' <summary>
    ''' Cached estimate used by StatusText, refreshed at most every 10 seconds so the displayed time
    ''' does not jump on each read.
    ''' </summary>
    Private _lastEstimatedSecondsLeft As Integer
    Private _lastStatusTime As DateTime? = Nothing

#Region "Construction and Initialization"

    ''' <summary>
    ''' Leaves moData and moFiles unset, so SetParameters must run before TransferFiles or any
    ''' member that reads the file list.
    ''' </summary>
    Public Sub New()
        ' only here for the parameter less constructor to be
        ' explicitly defined.
    End Sub

    Public Sub New(ByVal oData As MinuteTraqData, ByVal Direction As BigFileTransferDirection, ByVal FileType As DataFileType, ByVal IDs() As Long, ByVal LocalPaths() As String)
        SetParameters(oData, Direction, FileType, IDs, LocalPaths)
    End Sub

    ''' <summary>
    ''' Throws unless Idle, and the Direction and FileType setters check Idle as well. IDs and
    ''' LocalPaths are paired by index, and a duplicate ID keeps its first path: IDs {5,7,5} with
    ''' paths {a,b,c} yields entries 5→a and 7→b. A LocalPaths array shorter than IDs raises an
    ''' index error.
    ''' </summary>
    Public Sub SetParameters(ByVal oData As MinuteTraqData, ByVal Direction As BigFileTransferDirection, ByVal FileType As DataFileType, ByVal IDs() As Long, ByVal LocalPaths() As String)
        If Not Idle Then Throw New Exception("You cannot change the file transfer parameters while a transfer is in progress.")

        moData = oData
        mfHasUserCancelled = False
        Me.Direction = Direction
        Me.FileType = FileType

        ' The list is wrapped before it is filled so each new entry can be given moFiles as its
        ' owner; entries added to oList are seen by moFiles because both share the same list.
        Dim oList As New List(Of FileTransferInfo)
        moFiles = New FileTransferList(oList)

        Dim i As Integer
        For i = 0 To IDs.Length - 1
            ' Contains scans the entries added so far, which is how duplicate IDs are dropped.
            If moFiles.Contains(IDs(i)) Then Continue For
            oList.Add(New FileTransferInfo(moFiles, IDs(i), LocalPaths(i)))
        Next i

    End Sub

#End Region

#Region "File Transfer Functions"

    ''' <summary>
    ''' Runs synchronously on the calling thread and returns the same result that TransferComplete
    ''' reports.
    ''' </summary>
    Public Function TransferFile(ByVal oData As MinuteTraqData, ByVal Direction As BigFileTransferDirection, ByVal FileType As DataFileType, ByVal IDs() As Long, ByVal LocalPaths() As String) As Boolean
        SetParameters(oData, Direction, FileType, IDs, LocalPaths)
        Return TransferFiles()
    End Function

    ''' <summary>
    ''' Blocks until the upload or download finishes; the Case Else throw happens before the run is
    ''' counted or TransferComplete is raised.
    ''' </summary>
    Public Function TransferFiles() As Boolean
        Select Case Direction
            Case BigFileTransferDirection.Download
                mfLastTransferResult = DownloadFiles()
            Case BigFileTransferDirection.Upload
                mfLastTransferResult = UploadFiles()
            Case Else
                Throw New Exception("Invalid Direction used for TransferFile.")
        End Select

        miTransfersPerformed += 1

        OnTransferComplete(mfLastTransferResult)

        Return mfLastTransferResult
    End Function

    ''' <summary>
    ''' State moves to Cancelling only from Transferring, which the upload loops watch. Each entry
    ''' then gets a "File Transfer Cancelled" error; because that message contains "Cancel", the
    ''' entries report Cancelled and the batch wait handle is signalled.
    ''' </summary>
    Public Sub CancelTransfer()
        If Tranferring Then SetState(BigFileTransferState.Cancelling)
        mfHasUserCancelled = True
        moFiles.CancelTransfer()
    End Sub

#End Region

#Region "Upload File"

    ''' <summary>
    ''' Uploads files one after another and stops at the first one that fails. Totals are filled in
    ''' first so progress shows the whole batch size before any chunk is sent. A missing file keeps
    ''' TotalBytes 0 here, and then makes UploadIndividualFile throw out of this method.
    ''' </summary>
    Private Function UploadFiles() As Boolean
        Dim fEverythingWorked As Boolean = True

        ' Nothing to do.
        If TransferInfo.Length = 0 Then Return True

        'Calculate total bytes to be uploaded
        Dim oTransferInfo As FileTransferInfo

        For Each oTransferInfo In TransferInfo
            Dim fi As New IO.FileInfo(oTransferInfo.Path)
            If fi.Exists Then
                oTransferInfo.TotalBytes = fi.Length
            End If
        Next oTransferInfo

        'Start Uploading.
        For Each oTransferInfo In TransferInfo
            ' Exit For below stops the batch here, so later files are not attempted once one fails
            ' or is cancelled.
            If Not UploadIndividualFile(oTransferInfo) Then fEverythingWorked = False
            If Not fEverythingWorked Then Exit For
        Next

        ' Reached on success and on a returned failure; an exception from UploadIndividualFile
        ' skips this line and reaches the caller of TransferFiles.
        SetState(BigFileTransferState.Idle)

        Return fEverythingWorked
    End Function

    ''' <summary>
    ''' Requires Idle. Each pass of the outer Do is one attempt: it reads the server's stored size,
    ''' decides whether to resume or restart, then streams chunks until the file is done. Returns
    ''' True when every byte is appended and False on cancellation or when the user declines a
    ''' retry; other errors lead to a retry prompt.
    ''' </summary>
    Private Function UploadIndividualFile(ByVal oTransferInfo As FileTransferInfo) As Boolean

        If State <> BigFileTransferState.Idle Then
            Throw New Exception("You cannot initiate a file transfer while there is already one in progress.")
        End If

        ' The Direction setter checks Idle too, which the check above has already ensured.
        Direction = BigFileTransferDirection.Upload

        'is validating existence of file necessary? it's rather slow!
        If oTransferInfo.Path Is Nothing OrElse Not IO.File.Exists(oTransferInfo.Path) Then
            Throw New Exception("File can not be found on your computer, please browse to the file.")
        End If

        Dim oFileInfo As New IO.FileInfo(oTransferInfo.Path)
        ' Compared below with the server's FileUpdated value to choose between resuming and
        ' restarting.
        Dim LastModified = oFileInfo.LastWriteTime

        Dim FileFormat As DB_1_0_FileFormat = Util.GetFileFormat(oTransferInfo.Path)
        ' Becomes True after a failed attempt the user chose to retry, which turns off the
        ' delete-and-restart branch on later attempts.
        Dim fErrorOccurredAlready As Boolean = False

        Dim lngMaxUpload As Integer = CDefaultUploadChunkSize

        Dim oStream As IO.FileStream = Nothing
        ' Starts at length 1 so the first chunk always allocates a buffer of the right size.
        Dim buffer(0) As Byte

        ' Leaves only through a Return inside the Try; a retried error loops back here and starts
        ' a new attempt.
        Do
            Try
                If mfHasUserCancelled Then SetState(BigFileTransferState.Cancelling)
                ' ThreadTerminationException is caught below and returns False without asking the
                ' user anything.
                If mfHasUserCancelled Then Throw New ThreadTerminationException

                oTransferInfo.BytesTransfered = 0
                oTransferInfo.BytesPerSecond = 0
                SetState(BigFileTransferState.InitializingTransfer)

                ' Asked again on every attempt so the resume offset reflects what the server
                ' really stored before the last error.
                Dim oDB As DB = moData.BigFileGetUploadInfo(FileType, oTransferInfo.ID)
                If oDB Is Nothing OrElse DirectCast(oDB, DB_1_0).BigFile.Count <= 0 Then
                    Throw New Exception("The Upload was unable to retrieve information from the server. Please try again.")
                End If

                Dim oFileRow As DB_1_0.BigFileRow = DirectCast(oDB, DB_1_0).BigFile(0)
                Dim alreadyUploaded As Long = 0

                ' The server's stored size becomes the byte offset to resume from; a null size
                ' means starting at 0.
                If Not oFileRow.IsFileSizeNull Then
                    alreadyUploaded = oFileRow.FileSize
                End If

                ' Only attempt recovery if we haven't already encountered an error.
                ' If we have encountered an error, it very well may have occured after successfully
                ' writing data to the server and we don't want to overwrite that.
                If Not fErrorOccurredAlready AndAlso Not oFileRow.IsFileUpdatedNull Then
                    ' If the file was updated more recently than this recording, copy the entire file
                    ' because we know the first part isn't a valid recording
                    If oFileRow.FileUpdated >= LastModified OrElse Not UseRecovery Then
                        If Not UseRecovery OrElse Not GetUserInput("A partially uploaded file was found on the server." & vbCrLf & "Do you want to Recover from the previous upload?" & vbCrLf & vbCrLf & "Choose Yes to recover the upload from where it stopped." & vbCrLf & "Choose No, to delete the file and start from the beginning.", "Continue Existing Upload") Then
                            moData.BigFileDelete(FileType, oTransferInfo.ID)
                            alreadyUploaded = 0
                        End If
                    End If
                End If

                oTransferInfo.TransferStartTime = DateTime.Now

                ' The stream is opened on each attempt, since the Finally block closes it and sets
                ' it to Nothing after every pass.
                If oStream Is Nothing Then oStream = New IO.FileStream(oTransferInfo.Path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                ' Seeks to the resume offset, so only the bytes the server lacks are read and
                ' sent.
                oStream.Position = alreadyUploaded

                oTransferInfo.TotalBytes = oStream.Length

                SetState(BigFileTransferState.Transferring)

                ' Keep looping until all the data has been read.
                Do While oStream.Position < oTransferInfo.TotalBytes
                    ' Checked once per chunk so a cancel request ends the upload between appends.
                    If State = BigFileTransferState.Cancelling Then Throw New ThreadTerminationException

                    ' Only the final chunk shrinks: at position 1,024,000 of 1,200,000 the chunk
                    ' is 176,000 bytes; every other chunk is 512,000.
                    If oStream.Position + lngMaxUpload > oTransferInfo.TotalBytes Then
                        lngMaxUpload = CInt(oTransferInfo.TotalBytes - oStream.Position)
                    Else
                        lngMaxUpload = CDefaultUploadChunkSize
                    End If

                    ' ReDim without Preserve makes a new array, so a reallocation happens only on
                    ' the first chunk and when the last chunk is smaller.
                    If lngMaxUpload <> buffer.Length Then
                        ReDim buffer(lngMaxUpload - 1)
                    End If

                    ' Read a block of data!
                    oStream.Read(buffer, 0, lngMaxUpload)
                    ' The chunk rides on the row inside oDB, which is what the append call below
                    ' sends.
                    oFileRow.FileData = buffer

                    ' No callback is passed; completion is detected by polling IsCompleted and
                    ' then calling EndBigFileAppend.
                    Dim result = moData.BeginBigFileAppend(oDB, Nothing, Nothing)

                    ' Wait in 5ms intervals until the write has completed.
                    Dim dtmLastDoEvents As DateTime = DateTime.Now
                    ' Between checks it sleeps 5 ms, but every 2 seconds it pumps Windows messages
                    ' instead, so a form on the calling thread stays responsive; cancellation is
                    ' checked on each pass.
                    Do While Not result.IsCompleted
                        If State = BigFileTransferState.Cancelling Then Throw New ThreadTerminationException

                        If DateTime.Now > dtmLastDoEvents.AddSeconds(2) Then
                            System.Windows.Forms.Application.DoEvents()
                            dtmLastDoEvents = DateTime.Now
                        Else
                            Threading.Thread.Sleep(5)
                        End If
                    Loop

                    ' Any error from the append surfaces here and falls to the retry prompt in the
                    ' general Catch.
                    moData.EndBigFileAppend(result)
                    oTransferInfo.BytesTransfered = oStream.Position
                    ' Counts only bytes sent in this session: resumed at 1,000,000 and now at
                    ' 2,024,000 after 4 seconds gives (2,024,000 − 1,000,000) / 4 = 256,000 bytes
                    ' per second.
                    oTransferInfo.BytesPerSecond = CInt((oTransferInfo.BytesTransfered - alreadyUploaded) / TimeSpan.FromTicks(DateTime.Now.Ticks - oTransferInfo.TransferStartTime.Ticks).TotalSeconds)

                    OnTranferProgress()
                Loop

                SetState(BigFileTransferState.Idle)
                Return True
            Catch tte As ThreadTerminationException
                Return False
            Catch ex As Exception
                ' Yes leaves the Try, the Finally closes the stream, and the outer loop starts a
                ' new attempt with recovery deletion disabled.
                If Not GetUserInput("There was an error uploading a file. Would you like to retry to upload?" & vbCrLf & vbCrLf & ex.Message, "Retry File Upload ?") Then
                    Return False
                Else
                    fErrorOccurredAlready = True
                End If
            Finally
                ' Runs on every exit path, including the Returns above, so no attempt leaves the
                ' file open.
                If oStream IsNot Nothing Then
                    oStream.Close()
                    oStream = Nothing
                End If
            End Try
        Loop
    End Function

#End Region


#Region "Download File"

    ''' <summary>
    ''' Requires Idle. One server query reads the sizes for all IDs, then the batch is split into
    ''' groups of NumConcurrentDownloads that run on thread-pool workers while this thread waits.
    ''' After a failure the user may retry, at most twice. Returns True only when every entry ends
    ''' Completed.
    ''' </summary>
    Private Function DownloadFiles() As Boolean
        If State <> BigFileTransferState.Idle Then
            Throw New Exception("You cannot initiate a file transfer while there is already one in progress.")
        End If

        Direction = BigFileTransferDirection.Download

        If TransferInfo.Length = 0 Then Return True

        Try
            ' IDsCSV ends with a trailing comma, for example "5,7,".
            Dim oDB As DB = moData.BigFileGetDownloadInfoFromIDList(FileType, moFiles.IDsCSV)

            For Each transfer In TransferInfo
                ' Rows not found leave TotalBytes as it was; every total is set to 0 again when
                ' that file's download starts and then replaced by the HTTP progress values.
                Dim filerow As DB_1_0.BigFileRow = MTSCUtil.FindRow(DirectCast(oDB, DB_1_0).BigFile, "ID=" & transfer.ID, Nothing, DataViewRowState.CurrentRows)
                'Existence of file row should not be an issue for Download? Such as remote file is deleted?
                If filerow Is Nothing Then Continue For
                If Not filerow.IsFileSizeNull Then transfer.TotalBytes = filerow.FileSize
            Next

            ' Download any remaining 
            Dim fRetry As Boolean = True
            Dim oError As FileTransferInfo = Nothing
            Dim strErrorMessage As String = String.Empty
            Dim miRetries As Integer = 0
            Dim MaximumAllowedRetries As Integer = 2

            ' Each pass queues every entry in the batch again, not only the entries that failed.
            While fRetry
                'Split downloads into multiple thread objects 4 at a time.
                For Each oSubset In MTSCUtil.ListSplit(TransferInfo, NumConcurrentDownloads)
                    'Start a new Thread.
                    System.Threading.ThreadPool.QueueUserWorkItem(AddressOf DownloadFilesThreadEntry, New FileTransferList(oSubset))
                Next

                ' Returns after the batch leaves Pending and every entry's lock has been released
                ' by its worker.
                moFiles.WaitUntilFinished()

                ' SetError with cancel-all copies one error onto every entry, so the first entry
                ' reports Failed and the batch status shows it.
                If moFiles.Status = FileTransferStatus.Failed Then
                    ' Cancelled entries are not returned here, so a user cancellation skips the
                    ' retry prompt and ends the loop.
                    oError = moFiles.TransferError

                    If oError IsNot Nothing Then
                        strErrorMessage = String.Format("The following error occurred:" & vbCrLf & vbCrLf & "{0} " & vbCrLf & vbCrLf & "while downloading the file: " & vbCrLf & vbCrLf & "{1} " & vbCrLf & vbCrLf & "Click Cancel to skip this file or Try to Recover.", oError.Error.Message, oError.Path)
                        ExUtil.ExLog(oError.Error, MTErrorLevel.Error, True)
                        ' Traced: miRetries 0 prompts and Retry makes it 1; another failure
                        ' prompts and Retry makes it 2; a third failure ends the loop without
                        ' asking.
                        If miRetries >= MaximumAllowedRetries Then
                            fRetry = False
                        Else
                            fRetry = MsgBox(strErrorMessage, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground, "Retry File Download ?") = MsgBoxResult.Retry
                            miRetries += 1
                        End If
                    Else
                        fRetry = False
                    End If
                Else
                    fRetry = False
                End If
            End While
        Catch ex As Exception
            ' Logged and not rethrown, so the method still reports the batch status below.
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        End Try

        OnTranferProgress()

        SetState(BigFileTransferState.Idle)

        ' Cancelled, Failed or any unfinished entry gives False.
        Return moFiles.Status = FileTransferStatus.Completed

    End Function

    ''' <summary>
    ''' Thread-pool entry for one group: downloads its files in order and stops at the first failure
    ''' or once the user has cancelled. The Finally block releases every entry's lock in the group,
    ''' including entries never attempted, so WaitUntilFinished does not block on them.
    ''' </summary>
    Private Sub DownloadFilesThreadEntry(ByVal oDownloadFileInfoObj As Object)
        Dim oDownloadFileInfo As FileTransferList = DirectCast(oDownloadFileInfoObj, FileTransferList)

        Try
            Dim fEverythingWorked As Boolean = True

            For Each oTI In oDownloadFileInfo.TransferInfo
                If Not DownloadIndividualFile(oTI) Then fEverythingWorked = False
                If Not fEverythingWorked Then Return
                If mfHasUserCancelled Then Return
            Next
        Finally
            ' I appear to be leaking file information sometimes...
            For Each oTI In oDownloadFileInfo.TransferInfo
                oTI.ReleaseLock()
            Next
        End Try

    End Sub

    Private Function DownloadIndividualFile(ByVal oTransferInfo As FileTransferInfo) As Boolean
        ' Named from the file type and ID so concurrent workers write distinct temp files.
        Dim strTempFilePath As String = moData.GetTempWorkFilePath(FileType & "-" & oTransferInfo.ID)
        Dim newEReceiptFileinfo As New IO.FileInfo(strTempFilePath)

        Dim oClient As System.Net.WebClient = Nothing

        ' Clears this entry's counters so the batch totals drop the previous pass's values.
        oTransferInfo.BytesTransfered = 0
        oTransferInfo.TotalBytes = 0
        oTransferInfo.BytesTransfered = 0

        ' Called from several workers at once; they all write the one shared state field.
        SetState(BigFileTransferState.InitializingTransfer)

        Try
            ' Resets the flags, error and lock before the download starts, so the completion
            ' callback's flags are not cleared afterwards.
            oTransferInfo.OnDownloadStarted()
            oClient = New System.Net.WebClient()

            Dim strRequestURL = moData.ConnectedServerAndProtocol & "/Citizens/FileOpen.aspx?Type=" & FileType & "&Inline=true&IsMinuteTraqRequest=true&ID=" & oTransferInfo.ID & "&AgencyName=" & moData.ConnectedAgency

            'Add authentication Hash Header
            oClient.Headers.Add("Authorization", moData.AuthorizationHeaderText)
            ' The Authorization header added above carries the credentials; the ID, file type and
            ' agency identify the file in the query string.
            oClient.Headers.Add("User-Agent", "MinuteTraq")

            ' Both handlers get this entry back through UserState, which is the third argument of
            ' DownloadFileAsync below.
            AddHandler oClient.DownloadProgressChanged, AddressOf HttpClient_DownloadProgressChanged
            AddHandler oClient.DownloadFileCompleted, AddressOf HttpClient_DownloadFileCompleted

            oTransferInfo.TransferStartTime = DateTime.Now

            oClient.DownloadFileAsync(New Uri(strRequestURL), strTempFilePath, oTransferInfo)

            ' Wait for download to complete without freezing UI
            Dim lastThreadResponsiveness As DateTime = DateTime.Now
            ' Polls every 500 ms and raises progress each time. It ends when the completion
            ' callback has moved the entry out of Pending, or when the client has not been seen
            ' busy for more than 15 seconds.
            Do
                System.Threading.Thread.Sleep(500)

                If oClient.IsBusy Then lastThreadResponsiveness = DateTime.Now

                If Not oClient.IsBusy Then
                    ' It's possible on some platforms that the "busy" flag may be erroneously set
                    ' to false by the OS, so be sure to only accept it if it stays false for a reasonable
                    ' period of time
                    If (DateTime.Now - lastThreadResponsiveness).TotalSeconds > 15 Then
                        Exit Do
                    End If
                End If

                OnTranferProgress()
            Loop While oTransferInfo.IsBusy

            OnTranferProgress()
            If oClient.IsBusy Then oClient.CancelAsync()
            oClient.Dispose()

            ' Still Pending means the loop ended on the 15-second idle rule with no completion
            ' callback; the error set here is spread to every entry in the batch.
            If oTransferInfo.Status = FileTransferStatus.Pending Then
                oTransferInfo.SetError(New Exception("Unable to download file"), True)
                Return False
            End If

            If oTransferInfo.Status = FileTransferStatus.Downloaded Then
                ' Up to 5 move attempts 500 ms apart: four IOExceptions followed by a success
                ' moves the file, while a fifth IOException is rethrown to the Catch below.
                Dim RetryCount As Integer = 5

                While RetryCount > 0
                    Try
                        Util.MoveFile(strTempFilePath, oTransferInfo.Path, True)
                        RetryCount = 0
                    Catch ex As IO.IOException
                        RetryCount -= 1
                        If RetryCount = 0 Then
                            Throw ex
                        Else
                            Threading.Thread.Sleep(500)
                        End If
                    End Try
                End While

                'download the file modified date to the file system modified date
                Dim file As DataRow = moData.Cache.Util.LoadRowByTypeAndID(FileType, oTransferInfo.ID)
                Dim fileupdatedfieldname As String = moData.Cache.Util.GetFileUpdatedFieldName(FileType)
                If file IsNot Nothing AndAlso file.Table.Columns.Contains(fileupdatedfieldname) AndAlso Not file.IsNull(fileupdatedfieldname) Then
                    Dim DB2Datetime As DateTime = CType(file(fileupdatedfieldname), Date)
                    IO.File.SetLastWriteTime(oTransferInfo.Path, DB2Datetime)
                End If

            End If

            ' Only a successful move reaches Completed; the entry's status change signals the
            ' batch.
            If oTransferInfo.Status = FileTransferStatus.Downloaded Then
                oTransferInfo.OnFileCompleted()
                Return True
            End If

            Return False

        Catch ex As Exception
            ' When the user confirms the cancel this returns False; when the user declines, the
            ' client is cancelled and state set to Transferring, and the function still ends with
            ' False, the default Boolean.
            If ex.Message.StartsWith("Thread Abort") Then
                If MsgBox("Are you sure you want to Cancel the Download?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.MsgBoxSetForeground, "Cancel Download?") = MsgBoxResult.Yes Then
                    Return False
                Else
                    If oClient IsNot Nothing Then
                        oClient.CancelAsync()
                    End If

                    SetState(BigFileTransferState.Transferring)

                End If
            Else
                ' Passing True spreads this error to every entry, so one failed file fails the
                ' whole batch.
                oTransferInfo.SetError(ex, True)
                Return False
            End If
        Finally
            ' Runs on every exit so the handlers do not stay attached to the client.
            If oClient IsNot Nothing Then
                RemoveHandler oClient.DownloadProgressChanged, AddressOf HttpClient_DownloadProgressChanged
                RemoveHandler oClient.DownloadFileCompleted, AddressOf HttpClient_DownloadFileCompleted
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs on a thread chosen by WebClient. Writing BytesTransfered makes the owner list re-check
    ''' whether the batch has finished. For example, 3,000,000 bytes after 6 seconds gives 500,000
    ''' bytes per second.
    ''' </summary>
    Private Sub HttpClient_DownloadProgressChanged(oSender As Object, oArgs As System.Net.DownloadProgressChangedEventArgs)
        Dim oTransferInfo As FileTransferInfo = DirectCast(oArgs.UserState, FileTransferInfo)

        oTransferInfo.BytesTransfered = oArgs.BytesReceived
        ' WebClient reports -1 here when the length is unknown, which lowers the batch total;
        ' ProgressPercent returns 0 while the total is not positive.
        oTransferInfo.TotalBytes = oArgs.TotalBytesToReceive

        oTransferInfo.BytesPerSecond = CInt(oTransferInfo.BytesTransfered / TimeSpan.FromTicks(DateTime.Now.Ticks - oTransferInfo.TransferStartTime.Ticks).TotalSeconds)

    End Sub

    ''' <summary>
    ''' Sets the downloaded flag even when an error arrived, but Status checks the error first, so a
    ''' failed file still reports Failed or Cancelled.
    ''' </summary>
    Private Sub HttpClient_DownloadFileCompleted(oSender As Object, oArgs As System.ComponentModel.AsyncCompletedEventArgs)
        Dim oTransferInfo As FileTransferInfo = DirectCast(oArgs.UserState, FileTransferInfo)
        If oArgs.Error IsNot Nothing Then
            oTransferInfo.SetError(oArgs.Error, True)
        End If
        oTransferInfo.OnFileDownloaded()
    End Sub

#End Region

#Region "GetUserInput"
    ''' <summary>
    ''' Note the argument order: question first, title second, while the event passes the title
    ''' first. The state becomes WaitingForUser, the event is raised every 100 ms until a handler
    ''' claims it, then the method waits for the response and restores the previous state.
    ''' </summary>
    Private Function GetUserInput(ByVal sQuestion As String, ByVal sTitle As String) As Boolean

        Dim fUserResponded As Boolean = False
        Dim fUserResponse As Boolean = False
        Dim fIsEventBeingHandled As Boolean = False
        Dim OldState As BigFileTransferState = State

        SetState(BigFileTransferState.WaitingForUser)

        Do While Not fIsEventBeingHandled
            OnUserInputNeeded(sTitle, sQuestion, fUserResponse, fUserResponded, fIsEventBeingHandled)
            Threading.Thread.Sleep(100)
        Loop

        Do While Not fUserResponded
            Threading.Thread.Sleep(100)
        Loop

        SetState(OldState)

        Return fUserResponse
    End Function
#End Region

#Region "Background Thread, User Input"

    ''' <summary>
    ''' Overridable so a subclass can observe progress without subscribing to the event.
    ''' </summary>
    Protected Overridable Sub OnTranferProgress()
        RaiseEvent TransferProgress()
    End Sub

    Protected Overridable Sub OnUserInputNeeded(ByVal sTitle As String, ByVal sQuestion As String, ByRef fUserAnswer As Boolean, ByRef fuserResponded As Boolean, ByRef fIsEventBeingHandled As Boolean)
        RaiseEvent TransferUserInputNeeded(sTitle, sQuestion, fUserAnswer, fuserResponded, fIsEventBeingHandled)
    End Sub

    Protected Overridable Sub OnTransferComplete(ByVal Result As Boolean)
        RaiseEvent TransferComplete(Result)
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Holds per-file progress. Status is derived from the error and the two flags, and most
    ''' changes notify the owning list so it can decide whether the batch has finished.
    ''' </summary>
    Private Class FileTransferInfo
        Public ID As Long
        Public Path As String
        Public Property BytesTransfered As Long
            Get
                Return miBytesTransfered
            End Get
            Set(value As Long)
                miBytesTransfered = value
                ' Every progress write re-checks the owner list, so the batch can be seen as
                ' finished from a progress update.
                moOwnerList.CheckFinished()
            End Set
        End Property
        Private miBytesTransfered As Long
        Private moOwnerList As FileTransferList
        Private moError As Exception
        Public ReadOnly Property [Error] As Exception
            Get
                Return moError
            End Get
        End Property
        Private mfDownloaded, mfCompleted As Boolean
        Public TotalBytes As Long
        Public BytesPerSecond As Long
        Public TransferStartTime As DateTime = #12/30/9999#
        ''' <summary>
        ''' Starts unsignalled; ReleaseLock sets it and WaitUntilDone consumes the signal, since an
        ''' AutoResetEvent lets one wait through per Set.
        ''' </summary>
        Private moLock As Threading.AutoResetEvent = New Threading.AutoResetEvent(False)

        ''' <summary>
        ''' True only for Pending; Downloaded counts as not busy, which ends the download polling
        ''' loop.
        ''' </summary>
        Public ReadOnly Property IsBusy As Boolean
            Get
                Select Case Status
                    Case FileTransferStatus.Cancelled, FileTransferStatus.Completed, FileTransferStatus.Downloaded, FileTransferStatus.Failed
                        Return False
                    Case Else
                        Return True
                End Select
            End Get
        End Property
        ''' <summary>
        ''' Error first: "File Transfer Cancelled" contains "Cancel" and gives Cancelled, while
        ''' "Unable to download file" gives Failed. Without an error, Completed wins over
        ''' Downloaded, and neither flag means Pending.
        ''' </summary>
        Public ReadOnly Property Status As FileTransferStatus
            Get
                If moError IsNot Nothing Then
                    If moError.Message.Contains("Cancel") Then
                        Return FileTransferStatus.Cancelled
                    Else
                        Return FileTransferStatus.Failed
                    End If
                ElseIf mfCompleted Then
                    Return FileTransferStatus.Completed
                ElseIf mfDownloaded Then
                    Return FileTransferStatus.Downloaded
                Else
                    Return FileTransferStatus.Pending
                End If

            End Get
        End Property
        Public Sub New(ByVal oList As FileTransferList, ByVal iID As Long, ByVal sPath As String)
            moOwnerList = oList
            ID = iID
            Path = sPath
        End Sub

        ''' <summary>
        ''' With fCancelAllTransactions the same exception goes to every entry in the owner list,
        ''' this one included, and the batch is then re-checked.
        ''' </summary>
        Public Sub SetError(ByVal oError As Exception, ByVal fCancelAllTransactions As Boolean)
            moError = oError
            If fCancelAllTransactions Then
                moOwnerList.CancelTransfer(oError)
                moOwnerList.CheckFinished()
            End If
        End Sub

        Public Sub WaitUntilDone()
            moLock.WaitOne()
        End Sub
        Public Sub OnFileDownloaded()
            mfDownloaded = True
            moOwnerList.CheckFinished()
        End Sub
        Public Sub OnFileCompleted()
            mfCompleted = True
            moOwnerList.CheckFinished()
        End Sub

        ''' <summary>
        ''' Reset makes WaitUntilDone block again until the worker releases this entry.
        ''' </summary>
        Public Sub OnDownloadStarted()
            moLock.Reset()
            mfDownloaded = False
            mfCompleted = False
            moError = Nothing

            miBytesTransfered = 0
        End Sub
        Public Sub ReleaseLock()
            moLock.Set()
        End Sub
    End Class

    ''' <summary>
    ''' Groups entries and aggregates their progress. Its wait handle is signalled whenever the
    ''' batch status is no longer Pending.
    ''' </summary>
    Private Class FileTransferList
        Public TransferInfo As List(Of FileTransferInfo)

        ''' <summary>
        ''' The first entry that is not Completed decides the result: Cancelled or Failed are
        ''' returned, and anything else gives Pending. {Completed, Downloaded, Failed} gives
        ''' Pending, and an empty or all-Completed list gives Completed.
        ''' </summary>
        ReadOnly Property Status As FileTransferStatus
            Get
                For Each oTransfer In TransferInfo
                    Select Case oTransfer.Status
                        Case FileTransferStatus.Cancelled, FileTransferStatus.Failed
                            Return oTransfer.Status
                        Case FileTransferStatus.Completed
                        Case Else
                            Return FileTransferStatus.Pending
                    End Select
                Next
                Return FileTransferStatus.Completed
            End Get
        End Property
        Public ReadOnly Property TransferError As FileTransferInfo
            Get
                For Each oTransfer In TransferInfo
                    If oTransfer.Status = FileTransferStatus.Failed Then
                        Return oTransfer
                    End If
                Next
                Return Nothing
            End Get
        End Property

        Private moResetEvent As System.Threading.AutoResetEvent = New Threading.AutoResetEvent(False)

        ''' <summary>
        ''' Clamped to 0–100: 750 of 1,000 bytes gives 75, and a non-positive total gives 0.
        ''' </summary>
        Public ReadOnly Property ProgressPercent As Integer
            Get
                If TotalBytes <= 0 Then
                    Return 0
                Else
                    Dim res As Double = BytesTransfered / TotalBytes
                    If res < 0 Then res = 0
                    If res > 1 Then res = 1
                    Return res * 100
                End If
            End Get
        End Property

        ReadOnly Property BytesTransfered As Long
            Get
                Dim lngTotal As Long
                For Each oFile In TransferInfo
                    lngTotal += oFile.BytesTransfered
                Next oFile
                Return lngTotal
            End Get
        End Property

        ReadOnly Property TotalBytes As Long
            Get
                Dim lngTotal As Long
                For Each oFile In TransferInfo
                    lngTotal += oFile.TotalBytes
                Next oFile
                Return lngTotal
            End Get
        End Property

        ''' <summary>
        ''' Averages the files that report a rate rather than adding them: rates 200, 400 and 0 give
        ''' 300.
        ''' </summary>
        ReadOnly Property BytesPerSecond As Integer
            Get
                If TransferInfo.Count = 0 Then Return 0

                Dim lngTotal As Long
                Dim CountDownloads As Integer
                For Each oFile In TransferInfo
                    If oFile.BytesPerSecond > 0 Then
                        lngTotal += oFile.BytesPerSecond
                        CountDownloads += 1
                    End If
                Next oFile
                If CountDownloads = 0 Then Return 0

                Return lngTotal / CountDownloads
            End Get
        End Property

        Sub New(ByVal oInfo As List(Of FileTransferInfo))
            TransferInfo = oInfo
        End Sub

        ''' <summary>
        ''' Any status other than Pending sets the wait handle; Pending leaves it alone.
        ''' </summary>
        Public Sub CheckFinished()
            Select Case Status
                Case FileTransferStatus.Pending
                Case Else
                    moResetEvent.Set()
            End Select
        End Sub

        ReadOnly Property IDsCSV As String
            Get
                Dim sb As New StringBuilder()
                For Each oFile In TransferInfo
                    sb.Append(oFile.ID)
                    sb.Append(",")
                Next oFile
                Return sb.ToString()
            End Get
        End Property
        ''' <summary>
        ''' Waits for the batch signal, clears it for the next pass, then waits on each entry's lock
        ''' until its worker releases it.
        ''' </summary>
        Public Sub WaitUntilFinished()

            moResetEvent.WaitOne()
            moResetEvent.Reset()
            For Each oFile In TransferInfo
                oFile.WaitUntilDone()
            Next oFile

        End Sub
        ''' <summary>
        ''' Without an error, the shared cancel message contains "Cancel", so every entry reports
        ''' Cancelled.
        ''' </summary>
        Public Sub CancelTransfer(Optional oError As Exception = Nothing)
            For Each oFile In TransferInfo
                If oError Is Nothing Then
                    oFile.SetError(New Exception("File Transfer Cancelled"), False)
                Else
                    oFile.SetError(oError, False)
                End If
            Next oFile

            CheckFinished()
        End Sub

        Public Function Contains(ByVal ID As Long) As Boolean
            For Each oFile In TransferInfo
                If oFile.ID = ID Then
                    Return True
                End If
            Next oFile
            Return False
        End Function

    End Class

    ''' <summary>
    ''' Group size used to split the download batch across thread-pool workers.
    ''' </summary>
    Public ReadOnly Property NumConcurrentDownloads() As Integer
        Get
            Return 4
        End Get
    End Property

    Public Property UseRecovery() As Boolean
        Get
            Return mfUseRecovery
        End Get
        Set(ByVal Value As Boolean)
            mfUseRecovery = Value
        End Set
    End Property

    ''' <summary>
    ''' UploadIndividualFile and DownloadFiles also assign this after their own Idle checks.
    ''' </summary>
    Public Property Direction() As BigFileTransferDirection
        Get
            Return miDirection
        End Get
        Set(ByVal Value As BigFileTransferDirection)
            If Not Idle Then Throw New Exception("You can not change the direction of the transfer unless it is in an Idle state.")
            miDirection = Value
        End Set
    End Property
    Public Property FileType() As DataFileType
        Get
            Return miFileType
        End Get
        Set(ByVal Value As DataFileType)
            If Not Idle Then Throw New Exception("You can not change the File Type unless it is in an Idle state.")
            miFileType = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns a new array on each call, so loops over it are not affected by later changes to the
    ''' list.
    ''' </summary>
    Private ReadOnly Property TransferInfo As FileTransferInfo()
        Get
            Return moFiles.TransferInfo.ToArray
        End Get
    End Property


    Public ReadOnly Property State() As BigFileTransferState
        Get
            Return miState
        End Get
    End Property
    Public ReadOnly Property Tranferring() As Boolean
        Get
            Return State = BigFileTransferState.Transferring
        End Get
    End Property
    Public ReadOnly Property Idle() As Boolean
        Get
            Return State = BigFileTransferState.Idle
        End Get
    End Property


    Public ReadOnly Property TotalBytesTransferred As Long
        Get
            Return moFiles.BytesTransfered
        End Get
    End Property
    Public ReadOnly Property TotalBytes As Long
        Get
            Return moFiles.TotalBytes
        End Get
    End Property
    Public ReadOnly Property BytesPerSecond As Integer
        Get
            Return moFiles.BytesPerSecond
        End Get
    End Property

    Public ReadOnly Property PercentComplete() As Integer
        Get
            Return moFiles.ProgressPercent
        End Get
    End Property

    ''' <summary>
    ''' Returns a negative value if not available
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property EstimatedSecondsLeft() As Integer
        Get
            ' A zero rate gives -1, which StatusText shows as "Calculating".
            If BytesPerSecond = 0 Then Return -1

            ' Total 10,000,000, transferred 4,000,000 and rate 500,000 give 12 seconds; the rate
            ' is the per-file average from FileTransferList.
            Return (TotalBytes - TotalBytesTransferred) / BytesPerSecond
        End Get
    End Property


    Public ReadOnly Property LastTransferResult() As Boolean
        Get
            Return mfLastTransferResult
        End Get
    End Property


    Public ReadOnly Property TransfersPerformed() As Integer
        Get
            Return miTransfersPerformed
        End Get
    End Property


#End Region

#Region "Text Based Properties"

    ''' <summary>
    ''' Contains the Caption text for the Status Form.
    ''' </summary>
    Public ReadOnly Property CaptionText() As String
        Get
            If State = BigFileTransferState.Cancelling Then
                Return "Cancelling " & DirectionText & "..."
            Else
                Return ActionText & " Files ..."
            End If
        End Get
    End Property

    ''' <summary>
    ''' Contains the "Status" Text for the Status Form.
    ''' </summary>
    Public ReadOnly Property StatusText() As String
        Get
            Dim str As String

            Select Case State
                Case BigFileTransferState.InitializingTransfer
                    str = "Please wait while the " & DirectionText & " is Initialized..."

                Case BigFileTransferState.WaitingForUser
                    str = "Waiting for user to decide on " & DirectionText & " ..."

                Case BigFileTransferState.Cancelling
                    str = "Cancelling " & DirectionText & "..."

                Case BigFileTransferState.Transferring
                    'Work out the amount of time left...
                    'Only refreshing immediates when first showing or every 10 seconds.
                    If Not _lastStatusTime.HasValue OrElse _
                       (DateTime.Now - _lastStatusTime.Value).TotalSeconds > 10 Then

                        _lastStatusTime = DateTime.Now
                        'Only doing an immeadiate actual refresh if its been 10 seconds or longer.
                        Me._lastEstimatedSecondsLeft = Me.EstimatedSecondsLeft
                    End If

                    ' A negative cached estimate means no rate was known when it was last
                    ' refreshed.
                    If _lastEstimatedSecondsLeft < 0 Then
                        'Time unknown.
                        str = "Estimated time left: Calculating (" & MTSCUtil.FileSizeString(TotalBytesTransferred) & " of " & MTSCUtil.FileSizeString(TotalBytes) & " copied)"
                    Else
                        str = "Estimated time left: " & MTSCUtil.Duration(TimeSpan.FromSeconds(_lastEstimatedSecondsLeft), True) & " (" & MTSCUtil.FileSizeString(TotalBytesTransferred) & " of " & MTSCUtil.FileSizeString(TotalBytes) & " copied)"
                    End If

                Case Else
                    str = String.Empty
            End Select

            Return str
        End Get
    End Property

    ''' <summary>
    ''' Contains the "Transfer Rate" Text for the Status Form.
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property TransferRateText() As String
        Get
            Select Case State
                Case BigFileTransferState.Idle
                    Return String.Empty
                Case Else
                    Dim bps As Integer = Me.BytesPerSecond

                    ' A zero average rate shows only the label, with no figure.
                    If bps = 0 Then
                        Return "Transfer rate: "
                    Else
                        Return "Transfer rate: " & MTSCUtil.FileSizeString(bps) & "/Sec"
                    End If
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Contains a nice "Direction" String either "Upload" or "Download"
    ''' </summary>
    Public ReadOnly Property DirectionText() As String
        Get
            Select Case Direction
                Case BigFileTransferDirection.Download
                    Return "Download"
                Case BigFileTransferDirection.Upload
                    Return "Upload"
                Case Else
                    Return "Transfer"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Contains a nice "Direction" String either "Uploading" or "Downloading"
    ''' </summary>
    Public ReadOnly Property ActionText() As String
        Get
            Select Case Direction
                Case BigFileTransferDirection.Download
                    Return "Downloading"
                Case BigFileTransferDirection.Upload
                    Return "Uploading"
                Case Else
                    Return "Transferring"
            End Select
        End Get
    End Property


#End Region

#Region "Thread Entry Points"

    ''' <summary>
    ''' Parameterless entry point for starting a thread; parameters must be set beforehand, and the
    ''' outcome can be read from LastTransferResult or TransferComplete.
    ''' </summary>
    Public Sub TransferFileThreadEntry()
        TransferFiles()
    End Sub

#End Region


    ''' <summary>
    ''' Every state change raises TransferProgress on whichever thread calls this, including
    ''' download workers.
    ''' </summary>
    Private Sub SetState(ByVal NewState As BigFileTransferState)
        miState = NewState
        OnTranferProgress()
    End Sub

End Class
