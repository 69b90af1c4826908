Imports System.Collections.Generic
Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Web
Imports System.IO.Compression
Imports MinuteTraqMisc
Imports M2Common
Imports MinuteTraqMisc.Enums

Namespace RemoteClient
Public Class RemoteClientBase
    ''' <summary>
    ''' Second path segment of every controller-style URL; GetV1 builds its URL from the agency
    ''' instead but still puts this name into its wrapped exceptions.
    ''' </summary>
    Private mDefaultControllerName As String
    ''' <summary>
    ''' Supplies the scheme choice (Secure), host, agency, timeout, authorization header and user
    ''' agent for every request; the constructor dereferences it, so it must not be Nothing.
    ''' </summary>
    Private mConnectionInfo As LM.Auth.Models.ConnectionInfo
    ''' <summary>
    ''' Set only by the paths that wrap and store; GetBytes wraps without storing, and the handler
    ''' paths leave it unchanged.
    ''' </summary>
    Private mLatestError As RemoteClientException
    ''' <summary>
    ''' Checked before and again after each request; when it returns False, the Do helpers return
    ''' empty results instead of throwing.
    ''' </summary>
    Private mFnIsConnected As Func(Of Boolean)
    ''' <summary>
    ''' Overwritten in the constructor. Uploads, Post, Put, Patch and Delete use this value, while
    ''' DoGet, DoGetBytes and DoGetFile read mConnectionInfo.Timeout each time they run.
    ''' </summary>
    Private mTimeout As TimeSpan = TimeSpan.FromSeconds(10) ' default
    ''' <summary>
    ''' Expected to be set by a derived class; DownloadAndCacheFile refuses to run without it, and
    ''' DownloadFileIfNeeded calls it with no check.
    ''' </summary>
    Protected LocalFileHelper As ILocalFileHelperService

    ''' <summary>
    ''' Largest number of bytes TransferStream copies per call while uploading.
    ''' </summary>
    Private Const CDefaultUploadChunkSize As Integer = 512000
    Private Const CDefaultDownloadChunkSize As Integer = 1024000

    Private ReadOnly Property Connected As Boolean
        Get
            ' The callback is invoked on every read, so connectivity is re-evaluated per request
            ' rather than cached.
            Return mFnIsConnected()
        End Get
    End Property

    Protected Overridable ReadOnly Property AuthorizationHeader As String
        Get

            ' The Nothing returned here is also a signal: Get, GetV1 and Delete treat a missing
            ' header as "not logged in" and rethrow the raw exception.
            Try
                Return mConnectionInfo.AuthorizationHeader
            Catch ex As ArgumentNullException
                ' Return Nothing so the headers just don't get added.
                Return Nothing
            End Try

        End Get
    End Property

    Protected ReadOnly Property DefaultControllerName As String
        Get
            Return mDefaultControllerName
        End Get
    End Property

    Public ReadOnly Property LatestError As RemoteClientException
        Get
            Return mLatestError
        End Get
    End Property

    ''' <summary>
    ''' connectionInfo.Timeout is in milliseconds and is copied once here, so later changes to it
    ''' reach only the GET-style helpers, which read it directly.
    ''' </summary>
    Protected Sub New(ByVal defaultController As String, ByVal connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
        mDefaultControllerName = defaultController
        mConnectionInfo = connectionInfo
        mTimeout = TimeSpan.FromMilliseconds(connectionInfo.Timeout)
        mFnIsConnected = fnIsConnected
    End Sub

    ''' <summary>
    ''' Single-stream form: it always uses PUT and has no exception handler, so failures are wrapped
    ''' and stored in LatestError.
    ''' </summary>
    Protected Function UploadStream(Of TResponse)(action As String, sourceStream As Stream, FileFormat As String, progressCallback As Action(Of FileTransferProgress)) As TResponse
        Return UploadStream(Of TResponse)(action, New List(Of Stream) From {sourceStream}, FileFormat, progressCallback, "PUT", Nothing)
    End Function

    ''' <summary>
    ''' Sends every stream back to back as one request body and deserializes the JSON reply. The
    ''' streams must report Length, because their sum becomes Content-Length; for example, streams
    ''' of 300000 and 200000 bytes declare 500000.
    ''' </summary>
    Protected Function UploadStream(Of TResponse)(action As String, sourceStream As IList(Of Stream), FileFormat As String, progressCallback As Action(Of FileTransferProgress), Optional webMethod As String = "POST", Optional webExceptionHandler As Action(Of Exception) = Nothing) As TResponse
        Dim url = New StringBuilder()

        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        url.AppendFormat("{0}/api/{1}/{2}", mConnectionInfo.ConnectServer, DefaultControllerName, action)

        Try

            ' The URL is already built, but no request is made; the caller gets the default of
            ' TResponse (Nothing for reference types).
            If Not Connected Then
                Return Nothing
            End If

            Dim request = DirectCast(HttpWebRequest.Create(url.ToString()), HttpWebRequest)
            request.Timeout = CInt(mTimeout.TotalMilliseconds)
            request.Method = webMethod
            ' The declared length must match the bytes written below, because the request body is
            ' sized up front.
            AddHeaders(request, sourceStream.Sum(Function(s) s.Length), FileFormat)

            Using dest As Stream = request.GetRequestStream()
                For Each ms As Stream In sourceStream
                    ' Progress is reported once at the start of each stream and then after every
                    ' chunk.
                    If progressCallback IsNot Nothing Then progressCallback(New FileTransferProgress(ms))
                    ' Each pass moves at most 512000 bytes; a 1,200,000-byte stream takes three
                    ' passes of 512000, 512000 and 176000.
                    Do While ms.Position < ms.Length
                        TransferStream(ms, dest, progressCallback)
                    Loop
                    ' The caller's stream is closed here, including the file stream opened by
                    ' UploadFileIfNeeded.
                    ms.Close()
                Next
            End Using

            ' The whole response body is read into memory before JSON deserialization.
            Using responseStream As Stream = DirectCast(request.GetResponse(), HttpWebResponse).GetResponseStream()
                Using reader = New StreamReader(responseStream)
                    Return JSONHelper.FromJSON(Of TResponse)(reader.ReadToEnd())
                End Using
            End Using

        Catch ex As Exception

            If webExceptionHandler Is Nothing Then
                ' "{file}" stands in for the body in the error report, since the binary upload is
                ' not logged.
                mLatestError = RemoteClientException.Create(ex, DefaultControllerName, url.ToString(), action, AuthorizationHeader, "{file}")
                Throw mLatestError
            Else

                ' With a handler, the handler sees the raw exception, which is then rethrown
                ' unwrapped and LatestError stays as it was.
                webExceptionHandler(ex)
                Throw

            End If

        End Try

    End Function

    ''' <summary>
    ''' Copies one chunk from the source's current position. Near the end it shrinks to the bytes
    ''' left: at Position 1,024,000 of Length 1,200,000 it copies 176,000.
    ''' </summary>
    Private Sub TransferStream(source As Stream, dest As Stream, progressCallback As Action(Of FileTransferProgress))
        Dim bufferSize As Integer = CDefaultUploadChunkSize
        Dim thisBufferSize = bufferSize
        Dim buffer As Byte() = New Byte(0) {}

        If source.Position + thisBufferSize > source.Length Then
            thisBufferSize = CInt(source.Length - source.Position)
        Else
            thisBufferSize = bufferSize
        End If

        ' The one-byte starting buffer is replaced by one that fits exactly this chunk.
        If (thisBufferSize <> buffer.Length) Then
            buffer = New Byte(thisBufferSize - 1) {}
        End If

        ' Reading advances source.Position, and that is what ends the caller's loop.
        source.Read(buffer, 0, thisBufferSize)

        dest.Write(buffer, 0, thisBufferSize)

        If progressCallback IsNot Nothing Then progressCallback(New FileTransferProgress(source))
    End Sub

    ''' <summary>
    ''' Downloads only when the helper reports the local copy as stale. The target path is computed
    ''' before the download, and fnDownload's result is discarded.
    ''' </summary>
    Protected Sub DownloadFileIfNeeded(token As FileToken, recordID As Long, fnDownload As Func(Of Long, DownloadStreamDataModel))
        If Not LocalFileHelperExtensions.IsLocalFileUpToDate(LocalFileHelper, token, recordID) Then
            Dim localPath = LocalFileHelper.GetDataFilePath(token.DataFileType, recordID, token.Format)
            fnDownload(recordID)
            If token.Updated.HasValue Then
                ' Stamping the file with the server's time makes UploadFileIfNeeded's comparison
                ' see it as not newer, so a freshly downloaded file is not uploaded straight back.
                File.SetLastWriteTime(localPath, token.Updated.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the given token unchanged when the file is missing or not newer than the server
    ''' copy; otherwise it PUTs the file and returns the token from the server's reply.
    ''' </summary>
    Protected Function UploadFileIfNeeded(token As FileToken, recordID As Long, _
        localPath As String, uploadAction As String, _
        progressCallback As Action(Of FileTransferProgress)) As FileToken

        If File.Exists(localPath) Then
            Dim localFileTime = File.GetLastWriteTime(localPath)

            ' This is a nullable comparison: when token.Updated has no value, the result is
            ' Nothing, which If treats as False, so the file is uploaded. Example: a local time of
            ' 10:05 against a server time of 10:00 also uploads.
            If localFileTime <= token.Updated Then
                Return token
            End If

            Return UploadStream(Of FileToken)(uploadAction, File.OpenRead(localPath), Util.GetFileFormat(localPath), progressCallback)
        End If

        Return token
    End Function

    ''' <summary>
    ''' Serializes input to JSON and POSTs it. An empty reply, including the empty string returned
    ''' when disconnected, yields a new TOutput rather than Nothing. It has no handler option, so
    ''' every failure is wrapped and stored.
    ''' </summary>
    Protected Function Post(Of TInput, TOutput As New)(ByVal Action As String, ByVal input As TInput) As TOutput
        Dim url = New StringBuilder()

        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        url.AppendFormat("{0}/api/{1}/{2}", mConnectionInfo.ConnectServer, DefaultControllerName, Action)

        ' Kept outside the Try so the error report can carry the body; it stays empty if
        ' serialization itself failed.
        Dim json As String = ""

        Try

            json = JSONHelper.ToJson(input, "", False)
            Dim response = DoPost(url.ToString(), json, GetType(TOutput))

            If Util.IsNullOrEmpty(response) Then
                Return New TOutput
            Else
                Return JSONHelper.FromJSON(Of TOutput)(response)
            End If

        Catch ex As Exception

            mLatestError = RemoteClientException.Create(ex, DefaultControllerName, url.ToString(), "POST", AuthorizationHeader, json)
            Throw mLatestError

        End Try

    End Function

    ''' <summary>
    ''' Boolean serves only as a placeholder result type, because no response callback is passed.
    ''' </summary>
    Protected Sub PostAsync(Of TInput)(ByVal Action As String, ByVal input As TInput, ByVal fnError As Action(Of Exception))
        PostAsync(Of TInput, Boolean)(Action, input, Nothing, fnError)
    End Sub

    ''' <summary>
    ''' Post run on a thread-pool thread. Only a failure to queue the work reaches this catch;
    ''' errors from the request itself go to fnError on the worker thread.
    ''' </summary>
    Protected Sub PostAsync(Of TInput, TOutput As New)(ByVal Action As String, ByVal input As TInput, ByVal fnResponse As Action(Of TOutput), ByVal fnError As Action(Of Exception))

        Try
            ' The array order {input, fnResponse, fnError, Action} must match the indexes
            ' PostAsync35 reads. The lambda logs exceptions handed to it by the queueing helper as
            ' critical.
            Util.ThreadpoolQueueUserWorkItem(AddressOf PostAsync35(Of TInput, TOutput),
                              New Object() {input, fnResponse, fnError, Action},
                              Sub(ex) ExUtil.ExLog(ex, M2Common.MTErrorLevel.CriticalError, True))

        Catch ex As Exception
            fnError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Worker side of PostAsync. Both callbacks run on the pool thread, not the caller's thread.
    ''' Post's exceptions arrive already wrapped, and they are swallowed when fnError is Nothing.
    ''' </summary>
    Private Sub PostAsync35(Of TInput, TOutput As New)(data As Object)
        Dim data2 As Object() = TryCast(data, Object())
        Dim input As TInput = DirectCast(data2(0), TInput)
        Dim fnResponse As Action(Of TOutput) = TryCast(data2(1), Action(Of TOutput))
        Dim fnError As Action(Of Exception) = TryCast(data2(2), Action(Of Exception))
        Dim Action As String = DirectCast(data2(3), String)
        Try
            ' Send the object to the MTRestService
            Dim outputObject = Post(Of TInput, TOutput)(Action, input)

            ' Response pattern lets the service call the client back one time,
            ' once the web service is done.
            fnResponse?.Invoke(outputObject)
        Catch ex As Exception
            fnError?.Invoke(ex)
        End Try
    End Sub

    Protected Function [Get](Of TOutput)(ByVal Action As String, Optional ByVal webExceptionHandler As Action(Of Exception) = Nothing) As TOutput
        Dim url = New StringBuilder()
        Dim result As String
        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        If Util.IsNullOrEmpty(Action) Then
            url.AppendFormat("{0}/api/{1}", mConnectionInfo.ConnectServer, DefaultControllerName)
        Else
            url.AppendFormat("{0}/api/{1}/{2}", mConnectionInfo.ConnectServer, DefaultControllerName, Action)
        End If

        Try

            ' When disconnected, DoGet returns an empty string, which still goes through FromJSON.
            result = DoGet(url.ToString(), GetType(TOutput))
            Return JSONHelper.FromJSON(Of TOutput)(result)

        Catch ex As Exception

            ' With a handler, or without a login, the original exception is rethrown unwrapped (after
            ' the handler runs), leaving LatestError unchanged.
            If AuthorizationHeader IsNot Nothing AndAlso
                    webExceptionHandler Is Nothing Then

                mLatestError = RemoteClientException.Create(ex, DefaultControllerName, url.ToString(), "GET", AuthorizationHeader, Nothing)
                Throw mLatestError
            Else

                webExceptionHandler?.Invoke(ex)
                Throw

            End If

        End Try

    End Function

    ''' <summary>
    ''' Uses the versioned layout /api/v1/{agency}/{resource}[/{id}][/{action}][?query]. Example:
    ''' Resource "users", Id 42, Action "roles" and query "page=2" give
    ''' ".../api/v1/agency/users/42/roles?page=2".
    ''' </summary>
    Protected Function GetV1(Of TOutput)(Resource As String,
                                         Action As String,
                                         Optional Id As Integer = -1,
                                         Optional queryString As String = Nothing,
                                         Optional webExceptionHandler As Action(Of Exception) = Nothing) As TOutput
        Dim url = New StringBuilder()
        Dim result As String

        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        url.AppendFormat("{0}/api/v1/{1}/{2}",
                         mConnectionInfo.ConnectServer,
                         mConnectionInfo.ConnectAgency,
                         Resource)

        ' -1 is the "no id" default, so 0 and every positive id are included.
        If Id > -1 Then url.Append("/" & Id.ToString)
        If Not Util.IsNullOrEmpty(Action) Then url.Append("/" & Action)

        If Not String.IsNullOrEmpty(queryString) Then
            ' The query string is appended as given, so the caller must escape it.
            url.Append("?" & queryString)
        End If

        Try

            result = DoGet(url.ToString(), GetType(TOutput))
            Return JSONHelper.FromJSON(Of TOutput)(result)

        Catch ex As Exception

            If AuthorizationHeader IsNot Nothing AndAlso
                    webExceptionHandler Is Nothing Then

                mLatestError = RemoteClientException.Create(ex, DefaultControllerName, url.ToString(), "GET", AuthorizationHeader, Nothing)
                Throw mLatestError
            Else

                webExceptionHandler?.Invoke(ex)
                Throw

            End If

        End Try

    End Function

    ''' <summary>
    ''' Fetches raw bytes through GetBytes and decodes them into an Image.
    ''' </summary>
    Protected Function GetImage(ByVal Action As String) As Image
        Dim imageResponse As Byte() = GetBytes(Action)
        Return ConvertToImage(imageResponse)
    End Function

    ''' <summary>
    ''' Unlike Get, this wraps every failure but does not record it in LatestError, and it has no
    ''' handler option.
    ''' </summary>
    Protected Function GetBytes(ByVal Action As String) As Byte()
        Dim url = New StringBuilder()

        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        If Util.IsNullOrEmpty(Action) Then
            url.AppendFormat("{0}/api/{1}", mConnectionInfo.ConnectServer, DefaultControllerName)
        Else
            url.AppendFormat("{0}/api/{1}/{2}", mConnectionInfo.ConnectServer, DefaultControllerName, Action)
        End If

        Try
            Return DoGetBytes(url.ToString(), GetType(Image))
        Catch ex As Exception

            Throw RemoteClientException.Create(ex, DefaultControllerName, url.ToString(), "GET", AuthorizationHeader, Nothing)

        End Try

    End Function

    ''' <summary>
    ''' The array order {fnResponse, fnError, Action} must match the indexes GetAsync35 reads; the
    ''' catch sees only a failure to queue the work.
    ''' </summary>
    Protected Sub GetAsync(Of TOutput)(ByVal Action As String, ByVal fnResponse As Action(Of TOutput), ByVal fnError As Action(Of Exception))

        Try
            Util.ThreadpoolQueueUserWorkItem(AddressOf GetAsync35(Of TOutput),
                              New Object() {fnResponse, fnError, Action},
                              Sub(ex) ExUtil.ExLog(ex, M2Common.MTErrorLevel.CriticalError, True))

        Catch ex As Exception
            fnError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Never throws for request failures. It returns the default of TOutput and passes the
    ''' exception out through except, which is cleared first so no stale value survives a successful
    ''' call.
    ''' </summary>
    Protected Function GetSync(Of TOutput)(ByVal Action As String, Optional ByRef except As Exception = Nothing) As TOutput
        Dim outputObject As TOutput = Nothing
        except = Nothing
        Try
            outputObject = [Get](Of TOutput)(Action, Nothing)
        Catch ex As Exception
            except = ex
            outputObject = Nothing
        End Try

        Return outputObject
    End Function

    ''' <summary>
    ''' Worker side of GetAsync. Both callbacks are invoked without null checks, so callers must
    ''' supply both.
    ''' </summary>
    Private Sub GetAsync35(Of TOutput)(data As Object)
        Dim data2 As Object() = TryCast(data, Object())
        Dim fnResponse As Action(Of TOutput) = TryCast(data2(0), Action(Of TOutput))
        Dim fnError As Action(Of Exception) = TryCast(data2(1), Action(Of Exception))
        Dim Action As String = DirectCast(data2(2), String)
        Try
            ' Send the object to the MTRestService
            Dim outputObject = [Get](Of TOutput)(Action, Nothing)

            ' Response pattern lets the service call the client back one time,
            ' once the web service is done.
            fnResponse.Invoke(outputObject)
        Catch ex As Exception
            fnError.Invoke(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends DELETE and ignores any response body. It follows the same handler and login rules as
    ''' Get.
    ''' </summary>
    Protected Sub Delete(ByVal Action As String, Optional ByVal fnError As Action(Of Exception) = Nothing)
        Dim url = New StringBuilder()

        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        url.AppendFormat("{0}/api/{1}/{2}", mConnectionInfo.ConnectServer, DefaultControllerName, Action)

        Try

            DoDelete(url.ToString())

        Catch ex As Exception

            If AuthorizationHeader IsNot Nothing AndAlso
               fnError Is Nothing Then

                mLatestError = RemoteClientException.Create(ex, DefaultControllerName, url.ToString(), "DELETE", AuthorizationHeader, "")
                Throw mLatestError
            Else

                fnError?.Invoke(ex)
                Throw
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Unlike Get and Delete, it wraps and stores failures whether or not a login exists. With a
    ''' handler, the raw exception is rethrown after the handler runs.
    ''' </summary>
    Protected Function Put(Of TInput, TOutput As New)(ByVal Action As String, ByVal input As TInput, Optional ByVal fnError As Action(Of Exception) = Nothing) As TOutput
        Dim url = New StringBuilder()

        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        url.AppendFormat("{0}/api/{1}/{2}", mConnectionInfo.ConnectServer, DefaultControllerName, Action)

        Dim json As String = ""

        Try

            json = JSONHelper.ToJson(input, "", False)
            Dim response = DoPut(url.ToString(), json, GetType(TOutput))

            If Util.IsNullOrEmpty(response) Then
                Return New TOutput
            Else
                Return JSONHelper.FromJSON(Of TOutput)(response)
            End If

        Catch ex As Exception

            If fnError Is Nothing Then
                mLatestError = RemoteClientException.Create(ex, DefaultControllerName, url.ToString(), "PUT", AuthorizationHeader, json)
                Throw mLatestError
            Else

                fnError(ex)
                Throw

            End If

        End Try
    End Function

    ''' <summary>
    ''' Same flow as Put, using PATCH.
    ''' </summary>
    Protected Function Patch(Of TInput, TOutput As New)(ByVal Action As String, ByVal input As TInput, Optional ByVal fnError As Action(Of Exception) = Nothing) As TOutput
        Dim url = New StringBuilder()

        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        url.AppendFormat("{0}/api/{1}/{2}", mConnectionInfo.ConnectServer, DefaultControllerName, Action)

        Dim json As String = ""

        Try

            json = JSONHelper.ToJson(input, "", False)
            Dim response = DoPatch(url.ToString(), json, GetType(TOutput))

            If Util.IsNullOrEmpty(response) Then
                Return New TOutput
            Else
                Return JSONHelper.FromJSON(Of TOutput)(response)
            End If

        Catch ex As Exception

            If fnError Is Nothing Then
                mLatestError = RemoteClientException.Create(ex, DefaultControllerName, url.ToString(), "PATCH", AuthorizationHeader, json)
                Throw mLatestError
            Else

                fnError(ex)
                Throw

            End If

        End Try
    End Function

    ''' <summary>
    ''' A simulated timeout throws before any request is made. The connection is checked again after
    ''' the call, so a reply that arrives after the connection dropped is discarded as empty.
    ''' </summary>
    Private Function DoPost(ByVal url As String, ByVal body As String, ByVal destinationType As Type) As String
        If Not Connected Then Return String.Empty
        If SimulateTimeout Then DoSimulateTimeout()
        Using client As WebClientWithTimeout = New WebClientWithTimeout(CInt(mTimeout.TotalMilliseconds))
            AddHeaders(client)
            Try

                ' UploadString without a method name sends POST.
                Dim result As String = client.UploadString(url, body)
                If Not Connected Then Return String.Empty
                Return result

            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same flow as DoPost, with the method PUT given explicitly.
    ''' </summary>
    Private Function DoPut(ByVal url As String, ByVal body As String, ByVal destinationType As Type) As String
        If Not Connected Then Return String.Empty
        If SimulateTimeout Then DoSimulateTimeout()
        Using client As WebClientWithTimeout = New WebClientWithTimeout(CInt(mTimeout.TotalMilliseconds))
            AddHeaders(client)
            Try

                Dim result As String = client.UploadString(url, "PUT", body)
                If Not Connected Then Return String.Empty
                Return result

            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same flow as DoPost, with PATCH.
    ''' </summary>
    Private Function DoPatch(ByVal url As String, ByVal body As String, ByVal destinationType As Type) As String
        If Not Connected Then Return String.Empty
        If SimulateTimeout Then DoSimulateTimeout()
        Using client As WebClientWithTimeout = New WebClientWithTimeout(CInt(mTimeout.TotalMilliseconds))
            AddHeaders(client)
            Try

                Dim result As String = client.UploadString(url, "PATCH", body)
                If Not Connected Then Return String.Empty
                Return result

            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Sends an empty DELETE body; the server's reply is not read.
    ''' </summary>
    Private Sub DoDelete(ByVal url As String)
        If Not Connected Then Return
        If SimulateTimeout Then DoSimulateTimeout()
        Using client As WebClientWithTimeout = New WebClientWithTimeout(CInt(mTimeout.TotalMilliseconds))
            AddHeaders(client)

            client.UploadString(url, "DELETE", String.Empty)
            If Not Connected Then Return
        End Using
    End Sub

    ''' <summary>
    ''' Uses the live connection timeout, not mTimeout.
    ''' </summary>
    Private Function DoGet(ByVal url As String, ByVal destinationType As Type) As String
        If Not Connected Then Return String.Empty
        If SimulateTimeout Then DoSimulateTimeout()
        Using client As WebClientWithTimeout = New WebClientWithTimeout(mConnectionInfo.Timeout)
            AddHeaders(client)
            Try

                Dim result As String = client.DownloadString(url)
                If Not Connected Then Return String.Empty
                Return result

            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns an empty array when disconnected, which GetImage will then try to decode.
    ''' </summary>
    Private Function DoGetBytes(ByVal url As String, ByVal destinationType As Type) As Byte()
        If Not Connected Then
            Return {}
        End If

        If SimulateTimeout Then DoSimulateTimeout()

        Using client As WebClientWithTimeout = New WebClientWithTimeout(mConnectionInfo.Timeout)
            AddHeaders(client)
            Try
                Dim data As Byte() = client.DownloadData(url)
                If Not Connected Then Return {}
                Return data
            Catch ex As Exception
                Throw
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Downloads to localPath and then renames the file, adding the server's "x-Format" response
    ''' header as its extension. Example: "C:\data\123" with the header "pdf" becomes
    ''' "C:\data\123.pdf". Returns Nothing when disconnected.
    ''' </summary>
    Protected Function DoGetFile(ByVal url As String, ByVal localPath As String) As String
        If Not Connected Then Return Nothing

        If SimulateTimeout Then DoSimulateTimeout()

        Using client As WebClientWithTimeout = New WebClientWithTimeout(mConnectionInfo.Timeout)

            AddHeaders(client)

            Dim tempLocalPath = localPath

            Dim format As String

            Try

                ' Clears any earlier file at the download path before writing.
                Util.DeleteFile(tempLocalPath, 0, 100, False)

                client.DownloadFile(url, tempLocalPath)
                format = client.ResponseHeaders.Item("x-Format")

                Dim targetPath = tempLocalPath & "." & format
                ' Rejects a format value that would move the file into another directory, such as
                ' one holding path separators.
                If Not String.Equals(Path.GetDirectoryName(Path.GetFullPath(targetPath)),
                                     Path.GetDirectoryName(Path.GetFullPath(tempLocalPath)),
                                     StringComparison.OrdinalIgnoreCase) Then
                    Throw New InvalidDataException("Unexpected file format: " & format)
                End If

                ' The two-argument File.Move fails if the destination exists, so an earlier copy
                ' is deleted first; this is skipped when the header is absent.
                If format IsNot Nothing Then Util.DeleteFile(targetPath, 0, 100, False)

                File.Move(tempLocalPath, targetPath)

                Return targetPath

            Catch ex As Exception
                Throw
            End Try

        End Using
    End Function

    ''' <summary>
    ''' Headers for the JSON calls made through WebClient; it is overridable so derived clients can
    ''' change or add headers.
    ''' </summary>
    Protected Overridable Sub AddHeaders(ByVal client As System.Net.WebClient)
        client.Headers("Authorization") = AuthorizationHeader
        client.Headers("Content-Type") = "application/json"
        client.Headers("User-Agent") = mConnectionInfo.UserAgent.UserAgentString
        client.Headers("Accept-Encoding") = "gzip, deflate"
    End Sub

    ''' <summary>
    ''' Headers for raw uploads; x-FileFormat carries the format because the body itself is untyped
    ''' octets.
    ''' </summary>
    Protected Overridable Sub AddHeaders(ByVal request As System.Net.HttpWebRequest, contentLength As Long, FileFormat As String)
        request.Headers("Authorization") = AuthorizationHeader
        request.UserAgent = mConnectionInfo.UserAgent.UserAgentString
        request.ContentLength = contentLength
        request.Headers("x-FileFormat") = FileFormat
        request.ContentType = "application/octet-stream"
        request.MediaType = "application/octet-stream"
    End Sub

    Private Function ConvertToImage(ByVal imageBytes As Byte()) As Image
        ' The MemoryStream is left undisposed because GDI+ needs the source stream to stay open
        ' for the Image's lifetime.
        Return Image.FromStream(New MemoryStream(imageBytes))
    End Function

    ''' <summary>
    ''' Requires LocalFileHelper. It asks the helper for a base path with no format, lets DoGetFile
    ''' add the extension from the response, and wraps the final path (Nothing when disconnected).
    ''' </summary>
    Protected Function DownloadAndCacheFile(action As String, id As Long, fileType As MinuteTraqMisc.Enums.DataFileType) As DownloadStreamDataModel

        If LocalFileHelper Is Nothing Then
            Throw New Exception("In order to download files, a LocalFileHelperService must be supplied")
        End If

        Dim localPath As String

        localPath = LocalFileHelper.GetDataFilePath(fileType, id, "")


        Dim url = New StringBuilder()

        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        url.AppendFormat("{0}/api/{1}/{2}", mConnectionInfo.ConnectServer, DefaultControllerName, action)

        localPath = DoGetFile(url.ToString(), localPath)

        Return New DownloadStreamDataModel(localPath)

    End Function

    ''' <summary>
    ''' Unlike the other verbs, exceptions from DoGetFile propagate unwrapped, and LatestError is
    ''' not touched.
    ''' </summary>
    Protected Function DownloadFile(ByVal action As String, ByVal savePath As String, Optional ByVal fnError As Action(Of Exception) = Nothing) As String
        Dim url = New StringBuilder()

        If mConnectionInfo.Secure Then
            url.Append("https://")
        Else
            url.Append("http://")
        End If

        url.AppendFormat("{0}/api/{1}/{2}", mConnectionInfo.ConnectServer, DefaultControllerName, action)

        Return DoGetFile(url.ToString(), savePath)

    End Function

#Region "Timeout simulation"
    Private mSimulateTimeout As Boolean
    Private mSimulateTimeoutAttemptCount As Integer = 0
    ''' <summary>
    ''' Setting this, even to the same value, restarts the attempt count, so the first five requests
    ''' after turning it on always fail.
    ''' </summary>
    Public Property SimulateTimeout As Boolean
        Get
            Return mSimulateTimeout
        End Get
        Set(value As Boolean)
            mSimulateTimeoutAttemptCount = 0
            mSimulateTimeout = value
        End Set
    End Property
    ''' <summary>
    ''' Called by each Do helper before it sends. Attempts 1 to 5 always sleep 10 seconds and then
    ''' throw; later attempts do the same with a 20% chance, about one in five.
    ''' </summary>
    Private Sub DoSimulateTimeout()

        If SimulateTimeout Then
            mSimulateTimeoutAttemptCount += 1

            If mSimulateTimeoutAttemptCount <= 5 OrElse New Random().NextDouble() < 0.2 Then
                Threading.Thread.Sleep(10000)
                Throw New Exception("The operation timed out (simulated)")
            End If
        End If

    End Sub

#End Region

End Class
End Namespace
