Namespace FilterModel
''' <summary>
''' Provides the values for media-based filtering, such as for searching
''' for media and to show upload queues.
''' </summary>
Public Class MediaListFilter
    ''' <summary>
    ''' Starts with an empty ID array rather than Nothing; the other fields stay unset, meaning no
    ''' restriction.
    ''' </summary>
    Public Sub New()
        MeetingIDs = New Integer() {}
    End Sub
    Public Sub New(ByVal Range As String, ByVal Status As String, ByVal MeetingIDsCSV As String, ByVal EncoderIDParam As Integer?)
        DateRange = DateRange.FromString(Range)
        ' Zero is passed as the fallback value, and a zero result, whatever the cause, means no
        ' status filter.
        Dim statusEnum As Enums.MediaStatus = M2Common.Util.ParseEnum(Status, CType(0, Enums.MediaStatus))
        If statusEnum = CType(0, Enums.MediaStatus) Then
            MediaStatus = Nothing
        Else
            MediaStatus = statusEnum
        End If
        MeetingIDs = M2Common.Util.ArrayFromCSVInt(M2Common.Util.Ne(MeetingIDsCSV, ""))
        EncoderID = EncoderIDParam
    End Sub
    ''' <summary>
    ''' If provided, media must have been taken within this date range.
    ''' </summary>
    Public DateRange As DateRange

    ''' <summary>
    ''' If provided, media must be in this status.
    ''' </summary>
    Public MediaStatus As Enums.MediaStatus?

    ''' <summary>
    ''' If provided, media must be associated with one of the IDs listed here
    ''' </summary>
    Public MeetingIDs As Integer()

    ''' <summary>
    ''' If provided, the media must be recorded with this encoder.
    ''' </summary>
    Public EncoderID As Integer?

    ''' <summary>
    ''' Range and Status always appear, with "All" when unset, while MeetingIDs is left out when
    ''' empty. With nothing set this gives "Range=All&amp;Status=All", with no leading "?".
    ''' </summary>
    Public ReadOnly Property QueryString() As String
        Get
            Dim leader As New System.Text.StringBuilder
            leader.Append("Range=")
            If Not DateRangeUtil.IsEmpty(DateRange) Then
                leader.Append(DateRange.ToQueryStringFormat())
            Else
                leader.Append("All")
            End If
            If MediaStatus.HasValue Then
                leader.Append("&Status=" & MediaStatus.Value.ToString)
            Else
                leader.Append("&Status=All")
            End If
            If Not M2Common.Util.IsEmpty(MeetingIDs) Then
                leader.Append("&MeetingIDs=" & M2Common.Util.ToCSV(MeetingIDs))
            End If

            Return leader.ToString
        End Get
    End Property
End Class
End Namespace
