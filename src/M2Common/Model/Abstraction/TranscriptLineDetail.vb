' Represents one transcript line: text, an optional wall-clock Time, and a current and an original
' media position, exposed through ITranscriptLine for the transcript's time and position lookups.
' RealTime turns a missing Time into DateTime's default.
Namespace Model.Abstraction
Public Class TranscriptLineDetail
    Implements ITranscriptLine

    ''' <summary>
    ''' Both stored positions are non-nullable, so the returned value always has a value and every
    ''' HasValue test on these lines passes.
    ''' </summary>
    Public Function GetMediaPosition(fGetOriginal As Boolean) As Decimal? Implements ITranscriptLine.GetMediaPosition
        If fGetOriginal Then Return OriginalMediaPosition
        Return MediaPosition
    End Function

    Public ReadOnly Property LineType As TranscriptLineType Implements ITranscriptLine.LineType
        Get
            Return TranscriptlineType
        End Get
    End Property

    Public ReadOnly Property RealTime As Date Implements ITranscriptLine.RealTime
        Get
            Return Me.Time.GetValueOrDefault()
        End Get
    End Property

    Public Property ID As Long
    Public Property Transcript As TranscriptLookup
    Public Property MediaPosition As Decimal
    Public Property OriginalMediaPosition As Decimal
    <Newtonsoft.Json.JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
    Public Property TranscriptlineType As TranscriptLineType
    Public Property Text As String
    Public Property Time As Date?
End Class
End Namespace
