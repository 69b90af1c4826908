''' <summary>
''' Reports how far a file transfer has got as a fraction from 0 to 1, from byte counts that can be
''' set directly, read off a stream, or filled by JSON deserialization through the parameterless
''' constructor.
''' </summary>
Public Class FileTransferProgress
    Sub New()
        'for Newtonsoft JSON deserialization
    End Sub
    Public Sub New(stream As IO.Stream)
        Try
            DownloadedFile = True
            ' A stream that cannot report Position or Length falls into the catch with zero
            ' counts, while DownloadedFile stays True.
            BytesTransferred = stream.Position
            BytesTotal = stream.Length
        Catch ex As Exception
            BytesTransferred = 0
            BytesTotal = 0
        End Try
    End Sub
    ReadOnly Property Percent As Single
        Get
            ' The first tenth is reserved for the step before upload: DownloadedFile with 50 of
            ' 200 bytes gives 0.1 + 0.9 × 0.25 = 0.325; otherwise the base is 0.05 and the top is
            ' 0.95; a zero total leaves only the base.
            Const kPercentBeforeUploadBegins = 0.1F
            Dim uploadProgress As Single
            If BytesTotal > 0 Then
                uploadProgress = (1 - kPercentBeforeUploadBegins) * (CSng(BytesTransferred) / CSng(BytesTotal))
            End If
            Dim percentage As Single
            If DownloadedFile Then
                percentage += kPercentBeforeUploadBegins
            Else
                percentage += kPercentBeforeUploadBegins / 2
            End If

            percentage += uploadProgress

            Return percentage
        End Get
    End Property

    Public BytesTransferred As Long
    Public BytesTotal As Long
    Public DownloadedFile As Boolean
End Class
