''' <summary>
''' Filters records by source system and record type, plus either integer key IDs or external key
''' strings. The constructor turns the keys into an array.
''' </summary>
Public Class ExternalFilter
    Public ExternalKeyIDs As Integer()
    Public SourceSystem As Enums.ImportSystem
    Public RecordType As String
    Public ExternalKeys As String()
    Public Sub New()
    End Sub
    Public Sub New(source As Enums.ImportSystem, dataType As String, keys As IEnumerable(Of String))
        SourceSystem = source : RecordType = dataType : ExternalKeys = keys.ToArray()
    End Sub
End Class
