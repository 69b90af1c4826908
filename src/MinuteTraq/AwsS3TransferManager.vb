' Uploads a local file or an open stream to an Amazon S3 bucket and returns a presigned URL for
' the stored object that expires two months after signing. The FileInfo overloads open the file
' and pass its stream to the stream overload. That overload gets a client from
' GetClientFromDetails, builds the object key from the configured folder (or a new GUID when none
' is set) plus the file name, uploads through TransferUtility, and signs the URL with the same
' client. UploadToAmazonS3WithSessionToken follows the same path with credentials supplied by the
' caller.
Option Compare Text
Imports Amazon
Imports Amazon.S3
Imports Amazon.S3.Model
Imports Amazon.S3.Transfer
Imports Amazon.Runtime
Imports Amazon.CognitoIdentity

Public Class AwsS3TransferManager

    ReadOnly _awsConnectionDetails As AwsS3ConnectionDetails


    ''' <summary>
    ''' Keeps a reference to the details object, so later edits to its public fields are seen by the
    ''' next upload.
    ''' </summary>
    Sub New(awsS3ConnectionDeatils As AwsS3ConnectionDetails)
        Me._awsConnectionDetails = awsS3ConnectionDeatils
    End Sub

#Region "Uploading to S3"

    ''' <summary>
    ''' newFileName should have no extension, because the FileInfo overload appends the file's own:
    ''' 'report' with clip.mp4 gives the name 'report.mp4'.
    ''' </summary>
    Public Function UploadToAmazonS3(file As System.IO.FileInfo, newFileName As String) As String
        Return UploadToAmazonS3(file, newFileName, Nothing)
    End Function

    ''' <summary>
    ''' Names the object after the file itself; C:\media\clip.mov with no folder set becomes
    ''' '&lt;new GUID&gt;/clip.mov'.
    ''' </summary>
    Public Function UploadToAmazonS3(file As System.IO.FileInfo, uploadProgressAction As EventHandler(Of UploadProgressArgs)) As String
        Return UploadToAmazonS3(file, System.IO.Path.GetFileNameWithoutExtension(file.Name), uploadProgressAction)
    End Function

    ''' <summary>
    ''' A missing file returns Nothing without contacting S3; otherwise the Using closes the stream
    ''' once the stream overload has uploaded and signed.
    ''' </summary>
    Public Function UploadToAmazonS3(file As System.IO.FileInfo, fileName As String, uploadProgressAction As EventHandler(Of UploadProgressArgs)) As String
        Dim newLocation As String = Nothing
        If file.Exists Then
            Using fileStream = file.OpenRead()
                newLocation = UploadToAmazonS3(fileStream, fileName & file.Extension, System.IO.Path.GetFileName(file.FullName), uploadProgressAction)
            End Using
        End If
        Return newLocation
    End Function

    ''' <summary>
    ''' The extension is lowered first, so matching ignores case; an unknown or missing extension
    ''' gives Nothing, and this code then assigns no content type.
    ''' </summary>
    Private Function GetContentTypeFromExtension(fileName As String) As String
        Select Case System.IO.Path.GetExtension(fileName).ToLowerInvariant()
            Case ".mp4"
                Return "video/mp4"

            Case ".mpeg", ".mpg", ".mpeg4"
                Return "video/mpeg"

            Case ".mov"
                Return "video/quicktime"

            Case ".mkv"
                Return "video/x-matroska"

            Case ".avi"
                Return "video/x-msvideo"

            Case ".wmv"
                Return "video/x-ms-wmv"

            Case ".3gp"
                Return "video/3gpp"

            Case ".m4v"
                Return "video/x-m4v"

            Case ".mts", ".msv"
                Return "video/MP2T"

            Case ".mp3"
                Return "audio/mpeg"

            Case ".wav"
                Return "audio/wav"

            Case ".m4a"
                Return "audio/mp4"

            Case ".wma"
                Return "audio/x-ms-wma"

            Case ".m3u", ".m3u8"
                Return "application/vnd.apple.mpegurl"

            Case ".sami"
                Return "application/x-sami"
            Case Else
                Return Nothing

        End Select
    End Function

    ''' <summary>
    ''' A blank AwsFolder gives each call its own GUID prefix, while a set folder puts every upload
    ''' under one prefix, where a repeated file name replaces the earlier object. The stream must
    ''' report its Length, since that is read before uploading. The URL is signed only after Upload
    ''' returns, so a failed upload throws before any URL is produced.
    ''' </summary>
    Public Function UploadToAmazonS3(fileStream As System.IO.Stream, fileName As String, origFileName As String, Optional uploadProgressAction As EventHandler(Of UploadProgressArgs) = Nothing) As String
        Dim sharedFile As String = Nothing
        Using s3Client = GetClientFromDetails()
            Dim sessionKey As String
            If String.IsNullOrWhiteSpace(_awsConnectionDetails.AwsFolder) Then
                sessionKey = Guid.NewGuid().ToString()
            Else
                sessionKey = _awsConnectionDetails.AwsFolder
            End If

            ' Slashes are trimmed from both ends of the prefix so it adds no extra separator:
            ' '/docs/' with 'a.mp4' gives 'docs/a.mp4'.
            Dim keyName = sessionKey.Trim("/"c) & "/" & fileName

            Dim request = New TransferUtilityUploadRequest() With {
                .BucketName = _awsConnectionDetails.AwsBucket,
                .InputStream = fileStream,
                .PartSize = 50 * 1024 * 1024,
                .Key = keyName,
                .ContentType = GetContentTypeFromExtension(fileName)}

            'added the content length for HTTP chunked transfer
            request.Metadata.Add("Content-Length", fileStream.Length.ToString())
            request.Metadata.Add("x-amz-meta-title", fileName)

            ' The handler is attached only when one is supplied; TransferUtility raises it while
            ' the upload runs.
            If uploadProgressAction IsNot Nothing Then
                AddHandler request.UploadProgressEvent, uploadProgressAction
            End If

            Using fileTransferUtility = New TransferUtility(s3Client)
                fileTransferUtility.Upload(request)
            End Using

            ' Expiry is two months from the local clock at signing time.
            Dim expiryUrlRequest = New GetPreSignedUrlRequest() With {
                .BucketName = _awsConnectionDetails.AwsBucket,
                .Key = keyName,
                .Expires = DateTime.Now.AddMonths(2)
            }

            sharedFile = s3Client.GetPreSignedURL(expiryUrlRequest)
        End Using
        Return sharedFile
    End Function

    ''' <summary>
    ''' Chooses credentials by priority: a Cognito identity pool ID first, then access keys with an
    ''' STS session token, then access keys alone. Only the Cognito path derives the region, from
    ''' the text before the pool ID's first colon, so 'us-east-1:abc' gives US East 1. The other two
    ''' paths always use US East 1. The caller disposes the client.
    ''' </summary>
    Private Function GetClientFromDetails() As AmazonS3Client
        Dim s3Client As AmazonS3Client = Nothing
        ''use the static token
        If Not String.IsNullOrEmpty(_awsConnectionDetails.AwsCognitoPoolId) Then
            Dim region As RegionEndpoint = RegionEndpoint.GetBySystemName(_awsConnectionDetails.AwsCognitoPoolId.Split(":"c)(0))
            s3Client = New AmazonS3Client(New CognitoAWSCredentials(_awsConnectionDetails.AwsCognitoPoolId, region), region)
        Else
            ''use the refreshable token
            If Not String.IsNullOrEmpty(_awsConnectionDetails.AwsSTSToken) Then
                s3Client = New AmazonS3Client(_awsConnectionDetails.AwsAccessKey, _awsConnectionDetails.AwsSecretAccessKey, _awsConnectionDetails.AwsSTSToken, RegionEndpoint.USEast1)
            Else
                ''use the admin token
                s3Client = New AmazonS3Client(_awsConnectionDetails.AwsAccessKey, _awsConnectionDetails.AwsSecretAccessKey, RegionEndpoint.USEast1)
            End If

        End If
        Return s3Client
    End Function
#End Region

#Region "UploadWithSessionToken"


    ''' <summary>
    ''' Unlike the FileInfo overloads, a null or missing file throws FileNotFoundException.
    ''' Credentials come from the arguments, the region is always US East 1, and no content type is
    ''' set. The bucket, the folder rule and the URL expiry match the stream overload.
    ''' </summary>
    Public Function UploadToAmazonS3WithSessionToken(file As System.IO.FileInfo, fileName As String, accessKey As String, secretKey As String, sessionToken As String, Optional uploadProgressAction As EventHandler(Of UploadProgressArgs) = Nothing) As String
        If file Is Nothing OrElse Not file.Exists Then
            Throw New System.IO.FileNotFoundException("The specified file does not exist.", file?.FullName)
        End If
        Dim sharedFile As String = Nothing

        Using fileStream = file.OpenRead()
            Using s3Client = New AmazonS3Client(accessKey, secretKey, sessionToken, RegionEndpoint.USEast1)
                Dim keyName = If(String.IsNullOrWhiteSpace(_awsConnectionDetails.AwsFolder), Guid.NewGuid().ToString(), _awsConnectionDetails.AwsFolder).Trim("/"c) & "/" & fileName

                Dim request = New TransferUtilityUploadRequest() With {
                .BucketName = _awsConnectionDetails.AwsBucket,
                .InputStream = fileStream,
                .PartSize = 50 * 1024 * 1024,
                .Key = keyName}

                'added the content length for HTTP chunked transfer
                request.Metadata.Add("Content-Length", fileStream.Length.ToString())
                request.Metadata.Add("x-amz-meta-title", fileName)

                If uploadProgressAction IsNot Nothing Then
                    AddHandler request.UploadProgressEvent, uploadProgressAction
                End If

                Using fileTransferUtility = New TransferUtility(s3Client)
                    fileTransferUtility.Upload(request)
                End Using

                Dim expiryUrlRequest = New GetPreSignedUrlRequest() With {
                .BucketName = _awsConnectionDetails.AwsBucket,
                .Key = keyName,
                .Expires = DateTime.Now.AddMonths(2)
            }

                sharedFile = s3Client.GetPreSignedURL(expiryUrlRequest)

            End Using
        End Using
        Return sharedFile
    End Function

#End Region

End Class

''' <summary>
''' AwsSTSToken is read only when AwsCognitoPoolId is empty.
''' </summary>
Public Class AwsS3ConnectionDetails
    Public AwsCognitoPoolId, AwsUser, AwsAccessKey, AwsSecretAccessKey, AwsBucket, AwsFolder As String
    Public AwsSTSToken As String
End Class
