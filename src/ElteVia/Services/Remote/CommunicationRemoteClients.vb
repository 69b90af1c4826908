' Holds two HTTP clients built on RemoteClientBase. The first creates, reads, downloads from and
' changes the status of folders on an e-signature server, and the second sends a PUT to
' "{id}/complete" for a resolution. The e-signature client keeps per-request state in fields
' (content type, attachment id, workflow flag) that each public method sets before calling a
' base-class verb. The overridden AddHeaders methods read that state to build the Authorization,
' JaltaDexAuthToken, Content-Type and workflow callback headers. CreateFolder sends a
' multipart/form-data body assembled as an ordered list of streams, and failed requests are routed
' to handler methods that log error details.
Imports System.IO
Imports System.Net
Imports System.ServiceModel
Imports System.ServiceModel.Description

Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia.RemoteClient
Imports ElteVia.Models.PresentationModels.ESignatureModels

Namespace Services.Remote

    Partial Public Class ESignatureServiceRemoteClient
        Inherits RemoteClientBase
        Implements Services.Interfaces.PresentationServiceInterfaces.IESignatureRemoteService

        ''' <summary>
        ''' The Content-Type header in CreateFolder uses this value, but the part delimiter lines
        ''' there are written as literals, so changing one means changing the other.
        ''' </summary>
        Private Const Boundary = "-------------------------acebdf13572468"
        ''' <summary>
        ''' Key given to Util.EncryptString together with MTAuthenticationToken to produce the
        ''' JaltaDexAuthToken header value.
        ''' </summary>
        Private Const AccessTokenDecryptionPassword As String = "<ACCESS_TOKEN_PASSWORD>"
        Private Const FolderAction As String = "Folder"
        Private Const DocumentAction As String = "Document"
        Private Const BodyAction As String = "Body"
        Private Const CertificateAction As String = "Certificate"
        Private Const ApplicationJson As String = "application/json"

        ''' <summary>
        ''' Joined with the current user's email and name to form the Basic Authorization value.
        ''' </summary>
        Private mAccessToken As String
        ''' <summary>
        ''' Supplies the user fields for the Authorization header and the connection and server
        ''' fields for the JaltaDexAuthToken header.
        ''' </summary>
        Private mServiceParam As ESignatureServiceRemoteParameters
        ''' <summary>
        ''' Set by each public method before its request; when it is empty or whitespace, neither
        ''' AddHeaders overload sets a Content-Type.
        ''' </summary>
        Private mCurrentContentType As String

        ''' <summary>
        ''' While this has a value, every request sends the JaltaDexAuthToken header; the workflow
        ''' callback headers also need mAddExtraHeaderForWorkflow.
        ''' </summary>
        Private mAttachmentId As Long?
        ''' <summary>
        ''' Adds requests header to use this webserver app to act as a callback for a workflow
        ''' </summary>
        Private mAddExtraHeaderForWorkflow As Boolean

        ''' <summary>
        ''' Builds Basic credentials from three colon-joined fields, UTF-8 encoded and then Base64
        ''' encoded; for example token "t1", email "u@x" and name "Ann" give Base64 of "t1:u@x:Ann".
        ''' </summary>
        Protected Overrides ReadOnly Property AuthorizationHeader As String
            Get

                Dim headerString = $"{mAccessToken}:{mServiceParam.CurrentUserEmail}:{mServiceParam.CurrentUserName}"
                Return "Basic " & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(headerString))

            End Get
        End Property

        ''' <summary>
        ''' Joins eight fields with semicolons, starting with the attachment id, for example
        ''' "42;user;server;True;..." for attachment 42. It returns an empty string when no
        ''' attachment id is set, but AddHeaders only reads it when an id is set.
        ''' </summary>
        Private ReadOnly Property MTAuthenticationToken As String
            Get
                If mAttachmentId IsNot Nothing Then
                    Return $"{mAttachmentId.Value};{mServiceParam.MTConnection.ConnectUserID};{mServiceParam.MTConnection.ConnectServer};{mServiceParam.MTConnection.Secure};{mServiceParam.ESignatureServer};{mServiceParam.ApiVersion};{mServiceParam.EncryptedAccessTokens};{mServiceParam.LegacyAuthHeader}"
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        ''' <summary>
        ''' Header builder for WebClient-based requests. Authorization and Content-Type are assigned
        ''' through the indexer, which replaces any existing value, while the token and callback
        ''' headers are added with Add.
        ''' </summary>
        Protected Overrides Sub AddHeaders(client As WebClient)

            client.Headers("Authorization") = AuthorizationHeader

            If mAttachmentId IsNot Nothing Then
                client.Headers.Add("JaltaDexAuthToken", Util.EncryptString(MTAuthenticationToken, AccessTokenDecryptionPassword))
            End If

            If Not Util.IsNullOrEmptyOrWhitespace(mCurrentContentType) Then
                client.Headers("Content-Type") = mCurrentContentType
            End If

            ' Callback headers need both an attachment id and the workflow flag, and only
            ' UpdateFolderStatus sets that flag.
            If mAttachmentId IsNot Nothing AndAlso mAddExtraHeaderForWorkflow Then
                ' For attachment 42 this gives "api/Attachment/42/SignatureWorkItem/Signed", and
                ' the skip header ends in "SignatureSkipped", because ToString yields the enum
                ' member name.
                client.Headers.Add("WorkflowCallback", "api/Attachment/" & mAttachmentId.Value & "/SignatureWorkItem/" & M2Common.ResolutionApprovalStatus.Signed.ToString)
                client.Headers.Add("WorkflowSkipCallback", "api/Attachment/" & mAttachmentId.Value & "/SignatureWorkItem/" & M2Common.ResolutionApprovalStatus.SignatureSkipped.ToString)
            End If

        End Sub

        ''' <summary>
        ''' Same header rules as the WebClient overload, but for HttpWebRequest, so the content type
        ''' goes through request.ContentType rather than the header collection.
        ''' </summary>
        Protected Overrides Sub AddHeaders(request As HttpWebRequest, contentLength As Int64, FileFormat As String)

            request.Headers.Add("Authorization", AuthorizationHeader)
            If mAttachmentId IsNot Nothing Then
                request.Headers.Add("JaltaDexAuthToken", Util.EncryptString(MTAuthenticationToken, AccessTokenDecryptionPassword))
            End If
            If Not Util.IsNullOrEmptyOrWhitespace(mCurrentContentType) Then
                request.ContentType = mCurrentContentType
            End If
            If mAttachmentId IsNot Nothing AndAlso mAddExtraHeaderForWorkflow Then
                request.Headers.Add("WorkflowCallback", "api/Attachment/" & mAttachmentId.Value & "/SignatureWorkItem/" & M2Common.ResolutionApprovalStatus.Signed.ToString)
                request.Headers.Add("WorkflowSkipCallback", "api/Attachment/" & mAttachmentId.Value & "/SignatureWorkItem/" & M2Common.ResolutionApprovalStatus.SignatureSkipped.ToString)
            End If

        End Sub

        ''' <summary>
        ''' The writer is flushed rather than disposed, because disposing a StreamWriter also closes
        ''' the MemoryStream beneath it. Position is reset to 0 so the text is read from the start.
        ''' The caller owns and must close the returned stream.
        ''' </summary>
        Private Function StringToStream(stringToConvert As String) As Stream
            Dim stream As MemoryStream = New MemoryStream()
            Dim writer As StreamWriter = New StreamWriter(stream)
            writer.Write(stringToConvert)
            writer.Flush()
            stream.Position = 0
            Return stream
        End Function

#Region "Interface Functions"

        Function GetFolder(folderId As String) As ESignatureServiceFolder Implements Services.Interfaces.PresentationServiceInterfaces.IESignatureRemoteService.GetFolder
            Try
                ' Cleared so the GET carries no Content-Type left over from an earlier JSON or
                ' multipart call.
                mCurrentContentType = String.Empty
                Dim serviceAction = $"{FolderAction}/{folderId}"
                ' Requests "Folder/{folderId}". Any exception that escapes is logged here and
                ' turned into a Nothing result.
                Return [Get](Of ESignatureServiceFolder)(serviceAction, AddressOf HandleESignatureServiceRequestError)
            Catch ex As Exception
                ExUtil.ExLog(ex, MTErrorLevel.Err, True)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Marks the folder passed in as Purged (the caller's object is changed) and sends that
        ''' status. UpdateFolderStatus logs and rethrows a failure, which this method logs again and
        ''' then swallows, so the caller gets no sign of failure.
        ''' </summary>
        Sub DeleteFolder(folder As ESignatureServiceFolder) Implements Services.Interfaces.PresentationServiceInterfaces.IESignatureRemoteService.DeleteFolder

            Try
                '286807:  attachment_E_signature table seems to allow multiple records with the same adId and esId
                '           If for some reason that happens, attempting to set status to 'deleted' will throw an error

                '4/27/2021: Permanently deleting folders from E-Sig servers by setting status to 'Purged' at user's request
                folder.Status = MinuteTraqMisc.Enums.FolderStatus.Purged
                ' Attachment id 0 still counts as a value, so the JaltaDexAuthToken header is sent
                ' with 0 as its first field. With inWorkflow False, no callback headers are added.
                Me.UpdateFolderStatus(folder, 0, False)
            Catch ex As Exception
                ExUtil.ExLog(ex, MTErrorLevel.Err, True)
            End Try

        End Sub

        ''' <summary>
        ''' Requests "Folder/{folderId}/Document/{documentId}/Body" and writes it to savePath.
        ''' Unlike GetFolder, exceptions here are not caught.
        ''' </summary>
        Public Function GetDocumentPdf(folderId As String, documentId As String, savePath As String) As String Implements Services.Interfaces.PresentationServiceInterfaces.IESignatureRemoteService.GetDocumentPdf

            Dim serviceAction = $"{FolderAction}/{folderId}/{DocumentAction}/{documentId}/{BodyAction}"

            mCurrentContentType = String.Empty

            Return DownloadFile(serviceAction, savePath, AddressOf HandleESignatureServiceRequestError)

        End Function

        ''' <summary>
        ''' Same download pattern as GetDocumentPdf, but for the folder-level path
        ''' "Folder/{folderId}/Certificate".
        ''' </summary>
        Public Function GetDocumentCertificatePdf(folderId As String, savePath As String) As String Implements Services.Interfaces.PresentationServiceInterfaces.IESignatureRemoteService.GetDocumentCertificatePdf

            Dim serviceAction = $"{FolderAction}/{folderId}/{CertificateAction}"

            mCurrentContentType = String.Empty

            Return DownloadFile(serviceAction, savePath, AddressOf HandleESignatureServiceRequestError)

        End Function
        Public Function CreateFolder(folder As ESignatureServiceFolder, attachmentFilePath As String, attachmentID As Long, signatureFilePaths As String()) As ESignatureServiceFolder Implements Services.Interfaces.PresentationServiceInterfaces.IESignatureRemoteService.CreateFolder

            ' Returns before any field is changed when the main attachment path is empty or the
            ' file is missing.
            If String.IsNullOrEmpty(attachmentFilePath) OrElse Not IO.File.Exists(attachmentFilePath) Then Return Nothing

            '20211210: Should have received error since entered signatureName has no corresponding file.
            For Each recipient In folder.Users
                If Not Util.IsNullOrEmptyOrWhitespace(recipient.SignatureName) Then

                    ' Matches on file name alone, ignoring directories. A recipient whose
                    ' signature name has no matching file is only logged as a warning, and the
                    ' upload goes ahead.
                    If Not signatureFilePaths.Any(Function(f) Path.GetFileName(f) = recipient.SignatureName) Then
                        ExUtil.ExLog(New Exception($"(IESignatureServicePresentationServce:CreaterFolder) - Recipient({recipient.Name}/{recipient.Email}) has a Signature name but no corresponding file."), MTErrorLevel.Warn, True)
                    End If

                End If
            Next

            ' Declares the boundary that separates the parts written below.
            mCurrentContentType = $"multipart/form-data;  boundary={Boundary}"
            ' This is cleared only if CreateFolder fails. After a success, later requests from this
            ' instance keep sending the JaltaDexAuthToken header until UpdateFolderStatus resets it.
            mAttachmentId = attachmentID

            Dim stringPayload = New Text.StringBuilder()
            '--------------------------acebdf13572468
            '-- message data
            '--------------------------acebdf13572468
            'string payload

            stringPayload.AppendLine("---------------------------acebdf13572468")
            stringPayload.AppendLine("Content-Type: application/json")
            stringPayload.AppendLine()
            ' The JSON part carries only Users, Status and Options copied from the folder; every
            ' other property is left at its default.
            stringPayload.AppendLine(JSONHelper.ToJson(New ESignatureServiceFolder() With {.Users = folder.Users, .Status = folder.Status, .Options = folder.Options}, "", False))
            stringPayload.AppendLine()

            ' Streams are added in the order the multipart body is laid out: the JSON part, then
            ' for each file a header part, its content and a line break, then the closing
            ' delimiter.
            Dim streamList As IList(Of Stream) = New List(Of Stream)

            streamList.Add(StringToStream(stringPayload.ToString()))

            Try
            ' Union drops duplicate paths, so a signature path equal to the attachment path, or
            ' listed twice, is sent only once, with the attachment first.
            For Each file In {attachmentFilePath}.Union(signatureFilePaths)
                stringPayload.Clear()
                '--------------------------acebdf13572468
                '--message file
                '--------------------------acebdf13572468
                'file headers
                stringPayload.AppendLine("---------------------------acebdf13572468")
                ' Every file part uses the same form field name, and the filename is taken from
                ' the path without its directory.
                stringPayload.AppendLine($"Content-Disposition: form-data; name=""fieldNameHered""; filename=""{Path.GetFileName(file)}""")
                stringPayload.AppendLine($"Content-Type: {Utilities.MimeTypeLookup.GetFromFileName(file)}")
                stringPayload.AppendLine()
                streamList.Add(StringToStream(stringPayload.ToString()))
                'file content
                streamList.Add(New FileStream(file, FileMode.Open, FileAccess.Read))
                ' Ends the file content with a line break so the next delimiter starts on its own
                ' line.
                streamList.Add(StringToStream(Environment.NewLine))
            Next

            '--message end --
            streamList.Add(StringToStream("---------------------------acebdf13572468--"))

                ' POSTs the assembled streams to "Folder", with request errors routed to the
                ' e-signature error handler.
                Dim response = UploadStream(Of ESignatureResponseContainer)(FolderAction, streamList, String.Empty, Nothing, "POST", AddressOf HandleESignatureServiceRequestError)

                ' Yields Nothing when UploadStream returns Nothing.
                Return response?.Model

            Catch ex As Exception
                ' On failure the attachment id is cleared so later requests do not send the
                ' JaltaDexAuthToken header, and the exception is rethrown unchanged.
                mAttachmentId = Nothing
                Throw
            Finally

                ' Runs on success and failure alike, closing every stream opened so far, including
                ' file streams opened before a later file failed to open.
                For Each stream In streamList
                    stream.Close()
                    stream.Dispose()
                Next

            End Try

        End Function

        ''' <summary>
        ''' Sends a JSON PUT to "Folder" with only the folder's Id and Status.
        ''' </summary>
        Public Function UpdateFolderStatus(folder As ESignatureServiceFolder, attachmentID As Long, Optional inWorkflow As Boolean = False) As ESignatureUpdateStatusResponse Implements Services.Interfaces.PresentationServiceInterfaces.IESignatureRemoteService.UpdateFolderStatus
            ' A Nothing folder returns Nothing without touching any field.
            If folder Is Nothing Then Return Nothing

            Try
                mCurrentContentType = ApplicationJson
                mAttachmentId = attachmentID
                ' Only when this is True do the headers include the callback paths built from
                ' attachmentID.
                mAddExtraHeaderForWorkflow = inWorkflow

                Return [Put](Of UpdateStatusModel, ESignatureUpdateStatusResponse)(FolderAction, New UpdateStatusModel() With {.Id = folder.Id, .Status = folder.Status}, AddressOf HandleESignatureServiceRequestError)
            Catch ex As Exception
                ExUtil.ExLog(ex, MTErrorLevel.Err, True)
                ' Logged here and rethrown, so a caller that also logs records the failure twice.
                Throw
            Finally
                ' Reset in Finally so later requests from this instance send neither the
                ' JaltaDexAuthToken nor the callback headers; the JSON content type is left in
                ' place.
                mAttachmentId = Nothing
                mAddExtraHeaderForWorkflow = False
            End Try

        End Function


#End Region


#Region "Helper Functions"

        ''' <summary>
        ''' Provides more discreet exception handling for ESignature service request error.
        ''' </summary>
        ''' <remarks>Does not throw exceptions, but exceptions will be thrown upstream as long as they are not explictly handled at this level</remarks>
        Private Sub HandleESignatureServiceRequestError(ex As Exception)
            ' Compares the exact type, so only an exception whose runtime type is WebException
            ' itself gets the detailed path, and every other exception is logged as it is.
            If ex.GetType() Is GetType(WebException) Then
                Dim outstr = New Text.StringBuilder()
                Dim webException = CType(ex, WebException)
                ' ProtocolError means the server replied with an error status, so there may be a
                ' response body to read.
                If webException.Status = WebExceptionStatus.ProtocolError Then
                    Dim response As HttpWebResponse = CType(webException.Response, HttpWebResponse)
                    If response IsNot Nothing Then
                        Using data As Stream = response.GetResponseStream()
                            Using reader = New StreamReader(data)
                                ' Reads the whole body as JSON into ESignatureErrorResponse; when
                                ' the model or its Errors list is Nothing, only the method, status
                                ' and description lines are written.
                                Dim errorModel = JSONHelper.FromJSON(Of ESignatureErrorResponse)(reader.ReadToEnd())
                                outstr.AppendFormat(My.Resources.Method_ErrorMessage_Format, response.Method)
                                outstr.AppendLine()
                                outstr.AppendFormat(My.Resources.StatusCode_ErrorMessage_Format, response.StatusCode)
                                outstr.AppendLine()
                                outstr.AppendFormat(My.Resources.StatusDescription_ErrorMessage_Format, response.StatusDescription)
                                outstr.AppendLine()
                                If errorModel IsNot Nothing Then
                                    If errorModel.Errors IsNot Nothing Then
                                        For Each errMsg In errorModel.Errors
                                            outstr.AppendFormat("Property: {0}, Message: {1}", errMsg.Property, errMsg.Message)
                                            outstr.AppendLine()
                                        Next
                                    End If
                                End If
                                ' The stack trace is added to the same text so the detailed entry
                                ' stands on its own in the log.
                                outstr.AppendLine(ex.StackTrace)
                            End Using
                        End Using
                    End If
                    ' When the response is Nothing the builder is still empty at this point.
                    ExUtil.ExLog(outstr.ToString())
                End If
                ' Each WebException is also logged as an exception, after any detail text.
                ExUtil.ExLog(webException, MTErrorLevel.Err, True)
            Else
                ExUtil.ExLog(ex, MTErrorLevel.Err, True)
            End If
        End Sub


#End Region

        ''' <summary>
        ''' Values copied into mServiceParam. Email and name feed the Authorization header, and the
        ''' connection, server, version, token and legacy header fields fill the JaltaDexAuthToken
        ''' string.
        ''' </summary>
        Public Structure ESignatureServiceRemoteParameters
            Public MTConnection As LM.Auth.Models.ConnectionInfo
            Public ESignatureServer As String
            Public ApiVersion As String
            Public EncryptedAccessTokens As String
            Public LegacyAuthHeader As String
            Public CurrentUserName As String
            Public CurrentUserEmail As String
        End Structure

    End Class

    Partial Public Class LegiFileServiceRemoteClient
        Inherits RemoteClientBase
        Implements BLL.ILegiFileService

        ''' <summary>
        ''' Generic error handler
        ''' </summary>
        ''' <param name="ex">An exception to handle</param>
        Private Sub HandleErrors(ex As System.Exception)
            ' Passed to the base Put as its error callback, and logs every error it receives at
            ' Err level.
            ExUtil.ExLog(ex, MTErrorLevel.Err, True)
        End Sub

        Public Function SetLegiFileFileAbandoned(resolutionID As Integer) As Boolean Implements BLL.ILegiFileService.SetLegiFileFileAbandoned

            Throw New NotImplementedException("This is not ready yet.")

        End Function
        ''' <summary>
        ''' Sends a request to the LegiFile server to mark a record as complete.
        ''' </summary>
        ''' <param name="resolutionID">The ID of the resolution to complete</param>
        ''' <returns>The result returned by the server</returns>
        Public Function SetLegiFileFileCompleted(resolutionID As Integer) As Boolean Implements BLL.ILegiFileService.SetLegiFileFileCompleted

            Dim isSuccess As Boolean = False
            Try
                ' PUTs the resolution id as the body to "{resolutionID}/complete", for example
                ' "17/complete", and takes the server's Boolean as the result.
                isSuccess = Me.Put(Of Integer, Boolean)(String.Format("{0}/complete", resolutionID), resolutionID, AddressOf HandleErrors)
            Catch ex As System.Exception
                'Logged as Warn as send failure may be sporadic if a user is not connected to the network
                ExUtil.ExLog(ex, MTErrorLevel.Warn, True)
                ' The exception is rethrown after logging, so the Return below is reached only
                ' when Put completes.
                Throw
            End Try

            Return isSuccess

        End Function

    End Class
End Namespace
