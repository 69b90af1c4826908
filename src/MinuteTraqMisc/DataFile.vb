Imports MinuteTraqMisc.Enums

''' <summary>
''' A stored file of a record: its type, format and last update. Older records keep the bytes
''' themselves in FileDataForLegacyUse; newer ones are found on disk by type, record ID and format.
''' </summary>
Public Class DataFile
    Public Property DataFileType As DataFileType
    Public Property Format As String
    Public Property Updated As Date?
    Public Property FileDataForLegacyUse As Byte()

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Takes type, format and update time from the token; an in-memory token also gives its bytes.
    ''' </summary>
    Public Sub New(token As FileToken)
        DataFileType = token.DataFileType
        Format = token.Format
        Updated = token.Updated
        If token.TokenType = FileTokenType.Memory Then FileDataForLegacyUse = token.GetBytesInMemory()
    End Sub
End Class
