' Holds search criteria for meeting documents and builds them from text input. One constructor
' parses a comma list of IDs, a range string and a range type. The other offers a single key as an
' ID, a formal number and an external key at once.
Imports M2Common

Namespace FilterModel
Public Class MeetingDocFilter
    Public Property ResolutionIDs As Long()
    Public Property ExternalFilter As ExternalFilter
    Public Property Text As String
    Public Property DateRangeType As Enums.MeetingDocDateRangeType
    Public Property DateRange As DateRange
    Public Property SearchUser As LookupModels.Lookup
    Public Property SearchUserType As Enums.MeetingDocUserType
    Public Property DocType As LookupModels.Lookup
    Public Property Status As Enums.ResolutionStatus
    Public Property FormalNumber As String
    Public Property Department As LookupModels.Lookup
    Public Property MeetingGroup As LookupModels.Lookup
    Public Property Category As LookupModels.Lookup
    Public Property Sponsor As LookupModels.Lookup
    Public Property Project As LookupModels.Lookup
    Public Property Tag As LookupModels.Lookup
    Public Property [Function] As LookupModels.Lookup
    Public Property Limit As Integer
    Public Sub New()

    End Sub
    Public Sub New(IDList As String, Range As String, RangeType As String)
        If Not IDList.IsNullOrEmpty Then
            ' Each comma-separated item is parsed with 0L passed as the fallback value.
            ResolutionIDs = IDList.Split(","c).Select(Function(x) x.TryParseLong(0L)).ToArray
        End If
        ' Empty input skips ParseEnum and uses Meeting directly, the same value given to ParseEnum
        ' as its fallback.
        If RangeType.IsNullOrEmpty Then
            DateRangeType = Enums.MeetingDocDateRangeType.Meeting
        Else
            DateRangeType = Util.ParseEnum(Of Enums.MeetingDocDateRangeType)(RangeType, Enums.MeetingDocDateRangeType.Meeting)
        End If
        ' FromString returns Nothing for Nothing or unreadable text, which leaves DateRange unset.
        DateRange = DateRange.FromString(Range)
    End Sub
    Public Sub New(key As String)
        Dim id As Long
        ' Only numeric keys set ResolutionIDs, but FormalNumber and ExternalKeys always take the
        ' raw key.
        If IsNumeric(key) AndAlso Long.TryParse(key, id) Then ResolutionIDs = {id}
        FormalNumber = key
        ExternalFilter = New ExternalFilter With {.ExternalKeys = {key}}
    End Sub
End Class
End Namespace
