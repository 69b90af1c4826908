''' <summary>
''' Lists every meeting row in a DataPool as Meeting objects ordered by MeetingDate; the list is
''' built on the first Meetings call and reused afterwards.
''' </summary>
Public Class MeetingList
    Inherits EnhancedDataSet

    Private moMeetings As List(Of Meeting)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(oData As DataPool)
        ' Passes Nothing as the primary row, so only the pool is used.
        MyBase.New(Nothing, oData)
    End Sub

    Public Function Meetings() As IEnumerable(Of Meeting)
        If moMeetings Is Nothing Then
            moMeetings = (From r As LiteModel.MeetingRow In Data.GetRows(Of LiteModel.MeetingRow, Date)(Nothing, Function(m) m.MeetingDate, True) Select New Meeting(r, Data)).ToList()
        End If
        Return moMeetings
    End Function


End Class
