' Declares a transcript line with a type, a real time and an optional media position, in original
' or current form.
Namespace Model.Abstraction
Public Interface ITranscriptLine
    ReadOnly Property LineType() As TranscriptLineType
    ReadOnly Property RealTime() As Date
    Function GetMediaPosition(fGetOriginal As Boolean) As Nullable(Of Decimal)
End Interface
End Namespace
