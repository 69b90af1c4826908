Public Module DataFileUtil
    ''' <summary>
    ''' The format files take when none was recorded (the agency's default document format).
    ''' </summary>
    Private Const CDefaultFormat As String = "rtf"

    Public Function FormatOrDefault(dataFile As DataFile) As String
        If dataFile Is Nothing OrElse M2Common.Util.IsNullOrWhitespace(dataFile.Format) Then Return CDefaultFormat
        Return dataFile.Format
    End Function

    ''' <summary>
    ''' True when there is no file, or it was never saved: no update time and no bytes of its own.
    ''' </summary>
    Public Function IsNullOrEmpty(dataFile As DataFile) As Boolean
        If dataFile Is Nothing Then Return True
        Return Not dataFile.Updated.HasValue AndAlso M2Common.Util.IsEmpty(dataFile.FileDataForLegacyUse)
    End Function
End Module
