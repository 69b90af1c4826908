Imports M2Common.Presentation.Util
Imports M2Common

''' <summary>
''' Reports percent complete of document retrieval as well as actual documents as they come in.
''' </summary>
''' <remarks></remarks>
Public Class DocumentRetrievalProgress
    Sub New(records As IEnumerable(Of RecordToLegiFile))
        ' Takes a snapshot of the sequence, so the record count stays fixed.
        mRecords = records.ToArray
    End Sub

    Private mRecords As RecordToLegiFile()

    Public ReadOnly Property DocumentHeadersRetrievedProgress As Single
        Get
            ' Returns a fraction from 0 to 1, not a percentage. For example, 3 of 4 records
            ' with documents gives 0.75, and no records gives NaN.
            Return CSng(mRecords.Count(Function(m) m.Documents IsNot Nothing)) / CSng(mRecords.Length)
        End Get
    End Property
End Class
