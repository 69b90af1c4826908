Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports System.IO

''' <summary>
''' What Value means depends on TokenType: a record ID for Disk, a key for the temp-path lookup for
''' Uploads, and a file name under the big-file folder for BigFile.
''' </summary>
Public Class FileToken
    Public Property Value As String

    Public TokenType As FileTokenType
    Public Format As String
    ''' <summary>
    ''' The data file type of the file to add
    ''' </summary>
    Public DataFileType As DataFileType
    Public Updated As DateTime?

    Private mBytesInMemory() As Byte

    ''' <summary>
    ''' Copies the whole stream into the token and switches it to Memory. ToArray returns the full
    ''' buffer whatever the position, so the rewind does not change the bytes kept.
    ''' </summary>
    Public Sub SetData(ByVal data As MemoryStream)
        TokenType = FileTokenType.Memory

        If data.CanSeek Then
            data.Seek(0, SeekOrigin.Begin)
        End If

        mBytesInMemory = data.ToArray()
    End Sub

    Public Function GetBytesInMemory() As Byte()
        ' Only Memory tokens own the byte array, so other types refuse to hand it out.
        If TokenType <> FileTokenType.Memory Then
            Throw New Exception("Token type does not represent in-memory data")
        End If
        Return mBytesInMemory
    End Function

    Public Sub New()
    End Sub

    Public Sub New(fileType As DataFileType)
        Me.DataFileType = fileType
    End Sub

    ''' <summary>
    ''' A token with every part given; data is kept as the in-memory bytes (Nothing for none).
    ''' </summary>
    Public Sub New(tokenType As FileTokenType, fileType As DataFileType, value As String, updated As DateTime?, format As String, data As Byte())
        Me.TokenType = tokenType
        Me.DataFileType = fileType
        Me.Value = value
        Me.Updated = updated
        Me.Format = format
        mBytesInMemory = data
    End Sub

    Public Sub New(datafile As DataFileLookup)
        Me.DataFileType = datafile.DataFileType
        Me.Value = datafile.ID
        Me.TokenType = FileTokenType.Disk
    End Sub

    ''' <summary>
    ''' Starts as Disk and switches to Memory only when the record carries legacy bytes; Value is
    ''' not set here.
    ''' </summary>
    Public Sub New(dataFile As DataFile)
        TokenType = FileTokenType.Disk
        Format = DataFileUtil.FormatOrDefault(dataFile)
        DataFileType = dataFile.DataFileType
        Updated = dataFile.Updated
        If Not M2Common.Util.IsEmpty(dataFile.FileDataForLegacyUse) Then
            TokenType = FileTokenType.Memory
            mBytesInMemory = dataFile.FileDataForLegacyUse
        End If
    End Sub

    ''' <summary>
    ''' Retrieves a file token, if present, from a database row
    ''' </summary>
    ''' <param name="recordID">The ID of the record the row belongs to</param>
    ''' <param name="fileType">The kind of the file to test for</param>
    ''' <param name="row">The row holding the file data and format</param>
    ''' <param name="fieldSuffix">The suffix of the file data and format column names</param>
    ''' <returns>The SimpleFileToken, or null if it doesn't exist or no save has occurred</returns>
    Public Shared Function FromDataRow(recordID As Long, fileType As DataFileType, row As DataRow, fieldSuffix As String) As FileToken
        ' Check for a saved file in the database and create a simple token if found
        If Not row.IsNull("FileData" & fieldSuffix) Then
            ' The token holds the row's bytes directly, and Value gets a new GUID on each call
            ' rather than the record ID.
            Return New FileToken(fileType) With {
                .TokenType = FileTokenType.Memory,
                .Value = Guid.NewGuid().ToString(),
                .Format = CStr(row("FileFormat" & fieldSuffix)),
                .mBytesInMemory = CType(row("FileData" & fieldSuffix), Byte())
            }
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Retrieves a file token, if present, from the database
    ''' </summary>
    ''' <param name="record">The entity to test the file against</param>
    ''' <param name="fileType">The kind of the file to test for</param>
    ''' <returns>The SimpleFileToken, or null if it doesn't exist or no save has occurred</returns>
    Public Shared Function FromEntity(record As IWithFile, fileType As DataFileType) As FileToken
        ' Check for a saved file in the database and create a simple token if found
        Dim datafile As DataFile = record.GetDataFile(fileType)
        ' An absent or empty file gives Nothing, not an Empty token; CreateEmpty produces the
        ' Empty form.
        If DataFileUtil.IsNullOrEmpty(datafile) Then Return Nothing

        ' Value holds the record ID as text, which is parsed back to a Long when the file is
        ' opened.
        Return New FileToken() With {
            .Value = record.ID.ToString(),
            .Format = DataFileUtil.FormatOrDefault(datafile),
            .TokenType = FileTokenType.Disk,
            .DataFileType = fileType,
            .Updated = datafile.Updated
        }
    End Function

    Public Shared Function CreateEmpty(type As DataFileType) As FileToken
        Return New FileToken() With {.TokenType = FileTokenType.Empty, .DataFileType = type}
    End Function
End Class
