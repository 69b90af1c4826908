''' <summary>
''' Keeps cached data files in step with their tokens' Updated times: CacheUploadedFile copies a
''' file into the record's data path and stamps it with Updated, and IsLocalFileUpToDate later
''' accepts that copy when its write time is at or after Updated.
''' </summary>
Public Module LocalFileHelperExtensions
    Public Function IsLocalFileUpToDate(
             ByVal svc As ILocalFileHelperService,
             ByVal token As FileToken,
             ByVal recordID As Long
        ) As Boolean

        ' Without a valid Updated time the cached file is never considered current.
        If Not M2Common.Util.IsValidDate(token.Updated) Then Return False

        Dim fs = svc.GetDataFilePath(token.DataFileType, recordID, token.Format)

        Return System.IO.File.Exists(fs) AndAlso System.IO.File.GetLastWriteTime(fs) >= token.Updated
    End Function

    '''<summary>
    ''' Caches a newly created file with a valid ID
    ''' </summary>
    Public Sub CacheUploadedFile(ByVal svc As ILocalFileHelperService, ByVal token As FileToken, ByVal recordID As Long, ByVal localPath As String)
        ' A record ID of 0 or less means no saved record, so there is no data path to cache under.
        If recordID <= 0 Then
            Throw New Exception("Cannot cache a file that was not saved.")
        End If

        Dim dataFilePath = svc.GetDataFilePath(token.DataFileType, recordID, token.Format)

        'we must throw an exception when this operation fails
        System.IO.File.Copy(localPath, dataFilePath, True)

        If token.Updated IsNot Nothing Then
            System.IO.File.SetLastWriteTime(dataFilePath, token.Updated.Value)
        End If
    End Sub
End Module
