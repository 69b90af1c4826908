Imports MinuteTraqMisc

''' <summary>
''' What UploadHelper asks of the local file helper beyond ILocalFileHelperService.
''' </summary>
Public Module LocalFileHelperExtensions

    ''' <summary>
    ''' True when the record's local data file is no newer than the server's copy the token
    ''' describes (so there is nothing to send); a missing local file, or a token with no update
    ''' time, is not up to date.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Public Function IsLocalFileUpToDate(ByVal helper As ILocalFileHelperService, ByVal token As FileToken, ByVal recordID As Long) As Boolean
        If Not token.Updated.HasValue Then Return False
        Dim sPath As String = helper.GetDataFilePath(token.DataFileType, recordID, token.Format)
        If Not IO.File.Exists(sPath) Then Return False
        Return IO.File.GetLastWriteTime(sPath) <= token.Updated.Value
    End Function

End Module
