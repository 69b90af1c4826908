' Turns a FileToken into something usable on the local machine: an open read stream, a file path,
' a byte length, a staleness check, or a file written to a destination path. Each operation
' dispatches on the token's TokenType. GetTokenLocalPath decides whether later steps can work with
' a file path directly or must go through OpenTokenStream. MoveTokenToDisk and GetTokenDataLength
' both try the path first and fall back to reading the stream, so Memory tokens, which have no
' path, go through the stream. Callers own and must dispose every stream returned here.
Imports System.IO
Imports MinuteTraqMisc.Enums

Public Module FileTokenUtil
    Public Function OpenTokenStream(ByVal svc As ILocalFileHelperService, ByVal token As FileToken) As Stream
        Select Case token.TokenType
            Case FileTokenType.Memory
                Dim arr = token.GetBytesInMemory()
                ' A Memory token whose bytes are Nothing yields an empty stream rather than
                ' failing.
                If arr Is Nothing Then
                    Return New MemoryStream()
                End If
                Dim ms As New MemoryStream(arr)
                ms.Seek(0, SeekOrigin.Begin)
                Return ms
            Case FileTokenType.Uploads
                Return File.OpenRead(svc.GetTempFilePath(token.Value, token.Format))
            Case FileTokenType.BigFile
                ' The token value is concatenated directly onto the big-file folder string with no
                ' separator added.
                Return File.OpenRead(svc.GetDataFolder(DataFileType.BigFile, 0) & token.Value)
            Case FileTokenType.Disk, FileTokenType.File
                ' Value is parsed as the record ID, falling back to 0 when it is not a number;
                ' FileShare.ReadWrite lets other handles keep reading or writing the file while
                ' this stream is open.
                Return File.Open(svc.GetDataFilePath(token.DataFileType, M2Common.Util.TryParseLong(token.Value, 0), token.Format), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Case FileTokenType.Empty
                Return New MemoryStream()
            Case Else
                Throw New NotImplementedException()
        End Select
    End Function

    ''' <summary>
    ''' Returns the local path to the filetoken. If no local path can be located,
    ''' returns nothing.
    ''' </summary>
    ''' <param name="svc">The local service for the app</param>
    ''' <param name="token">The filetoken to be opened</param>
    Public Function GetTokenLocalPath(ByVal svc As ILocalFileHelperService, ByVal token As FileToken) As String
        Select Case token.TokenType
            Case FileTokenType.Memory
                Return Nothing
            Case FileTokenType.Uploads
                Return svc.GetTempFilePath(token.Value, token.Format)
            Case FileTokenType.Disk, FileTokenType.File
                Return svc.GetDataFilePath(token.DataFileType, CType(token.Value, Long), token.Format)
            Case FileTokenType.BigFile
                Return svc.GetDataFolder(DataFileType.BigFile, 0) & token.Value
            Case FileTokenType.Empty
                Return Nothing
            Case Else
                Throw New NotImplementedException("Unable to get path for token type: " & token.TokenType.ToString)
        End Select
    End Function

    ''' <summary>
    ''' Moves the filetoken to the disk
    ''' </summary>
    Public Sub MoveTokenToDisk(ByVal svc As ILocalFileHelperService, ByVal token As FileToken, ByVal destPath As String, ByVal logger As IFileTransactionLogger)
        ' Memory tokens give Nothing here, which routes them to the stream copy below; Empty
        ' tokens are handled before the path is used.
        Dim source = GetTokenLocalPath(svc, token)

        'remove annoying 0-byte files
        If token.TokenType = FileTokenType.Empty Then
            ' An Empty token writes nothing; it only removes a zero-length file already at the
            ' destination and leaves a non-empty one in place.
            Dim fileInfo = New FileInfo(destPath)
            If fileInfo IsNot Nothing AndAlso fileInfo.Exists AndAlso fileInfo.Length = 0 Then
                fileInfo.Delete()
            End If
            Exit Sub
        End If

        'this was already on disk
        If M2Common.Util.NotNullOrEmpty(source) Then
            ' A file-backed token is moved, not copied, so its old path no longer holds the file
            ' afterwards; File.Move throws if destPath already exists.
            logger.LogMove(source, destPath)
            File.Move(source, destPath)
            Exit Sub
        End If

        ' Only tokens without a local path reach here; FileMode.Create creates destPath or
        ' truncates an existing file before the copy.
        logger.LogUpdate(destPath)
        Using stream As Stream = OpenTokenStream(svc, token)
            Using output = File.Open(destPath, FileMode.Create, FileAccess.Write)
                stream.CopyTo(output)
                output.Close()
            End Using
        End Using
        'remove annoying 0-byte files
        Dim fi = New FileInfo(destPath)
        ' A copy that carried zero bytes leaves an empty file, which is removed just as for an
        ' Empty token above.
        If fi.Exists AndAlso fi.Length = 0 Then
            fi.Delete()
        End If
    End Sub

    Public Function GetTokenDataLength(ByVal svc As ILocalFileHelperService, ByVal token As FileToken) As Long
        Dim path = GetTokenLocalPath(svc, token)
        ' The path lookup returns Nothing for Empty, so this check could equally come first; an
        ' Empty token always reports 0.
        If token.TokenType = FileTokenType.Empty Then
            Return 0
        End If

        'this was already on disk
        If M2Common.Util.NotNullOrEmpty(path) Then
            Dim fileInfo = New FileInfo(path)
            If fileInfo IsNot Nothing AndAlso fileInfo.Exists Then
                Return fileInfo.Length
            Else
                ' A file-backed token whose file is missing reports 0 instead of throwing.
                Return 0
            End If
        End If

        ' Memory tokens are measured by opening a stream over their bytes, so a Memory token
        ' holding Nothing reports 0.
        Using stream As Stream = OpenTokenStream(svc, token)
            Return stream.Length
        End Using
    End Function

    ''' <summary>
    ''' Returns the stream of the file token represented by the object's file field of a given type
    ''' </summary>
    Public Function OpenTokenStream(ByVal svc As ILocalFileHelperService, ByVal item As IWithFile, ByVal dataFileType As DataFileType) As Stream
        ' Builds a Disk token from the record's ID and stored file details, then opens it like any
        ' other token.
        Dim token = FileToken.FromEntity(item, dataFileType)
        Return OpenTokenStream(svc, token)
    End Function

    '''<summary>
    ''' Returns true if the file is not stale or if the token has no local path.
    ''' </summary>
    Public Function IsFileUpToDate(ByVal svc As ILocalFileHelperService, ByVal token As FileToken) As Boolean
        Dim fullPath = GetTokenLocalPath(svc, token)
        ' Tokens with no local path, such as Memory or Empty, count as up to date because nothing
        ' on disk can go stale.
        If M2Common.Util.IsNullOrEmpty(fullPath) Then Return True
        If Not File.Exists(fullPath) Then Return False

        ' A missing Updated time counts as stale; otherwise the file passes when last written at
        ' or after Updated, e.g. written 10:05 against Updated 10:00 is current.
        Return token.Updated IsNot Nothing AndAlso File.GetLastWriteTime(fullPath) >= token.Updated.Value
    End Function

End Module
