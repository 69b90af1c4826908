Namespace CSTimeZone

    ''' <summary>
    ''' A yearly daylight saving change: the dayOfWeekIndex-th (0 = first, 4 = last) given weekday
    ''' of a month, at a time of day.
    ''' </summary>
    <Serializable> Public Class DaylightTimeChange

        Private _month As Integer
        Private _dayOfWeek As DayOfWeek
        Private _dayOfWeekIndex As Integer
        Private _timeOfDay As TimeSpan

        Public Sub New(ByVal month As Integer, ByVal dayOfWeek As DayOfWeek, ByVal dayOfWeekIndex As Integer, ByVal timeOfDay As TimeSpan)
            If month < 1 OrElse month > 12 Then Throw New ArgumentOutOfRangeException("month")
            If dayOfWeekIndex < 0 OrElse dayOfWeekIndex > 4 Then Throw New ArgumentOutOfRangeException("dayOfWeekIndex")
            _month = month
            _dayOfWeek = dayOfWeek
            _dayOfWeekIndex = dayOfWeekIndex
            _timeOfDay = timeOfDay
        End Sub

        ''' <summary>
        ''' The local date and time of the change in the given year. Index 4 is the last such weekday
        ''' of the month, even in a month that has only four of them.
        ''' </summary>
        Public Function GetDate(ByVal year As Integer) As Date
            Dim dFirst As New Date(year, _month, 1)
            Dim iOffset As Integer = (CInt(_dayOfWeek) - CInt(dFirst.DayOfWeek) + 7) Mod 7
            Dim dDay As Date = dFirst.AddDays(iOffset + 7 * _dayOfWeekIndex)
            Do While dDay.Month <> _month
                dDay = dDay.AddDays(-7)
            Loop
            Return dDay.Add(_timeOfDay)
        End Function

    End Class

    ''' <summary>
    ''' A time zone given by its standard offset and, optionally, a yearly daylight saving rule.
    ''' </summary>
    <Serializable> Public Class SimpleTimeZone
        Inherits System.TimeZone

        Private _standardOffset As TimeSpan
        Private _standardName As String
        Private _hasDaylightTime As Boolean
        Private _daylightDelta As TimeSpan
        Private _daylightName As String
        Private _daylightTimeChangeStart As DaylightTimeChange
        Private _daylightTimeChangeEnd As DaylightTimeChange

        ''' <summary>
        ''' A zone without daylight saving time.
        ''' </summary>
        Public Sub New(ByVal standardOffset As TimeSpan, ByVal standardName As String, ByVal standardAbbreviation As String)
            _standardOffset = standardOffset
            _standardName = standardName
            _daylightName = standardName
        End Sub

        ''' <summary>
        ''' A zone whose clocks move by daylightDelta between the start and end changes of each year.
        ''' </summary>
        Public Sub New(ByVal standardOffset As TimeSpan, ByVal standardName As String, ByVal standardAbbreviation As String, ByVal daylightDelta As TimeSpan, ByVal daylightName As String, ByVal daylightAbbreviation As String, ByVal daylightTimeChangeStart As DaylightTimeChange, ByVal daylightTimeChangeEnd As DaylightTimeChange)
            Me.New(standardOffset, standardName, standardAbbreviation)
            If daylightTimeChangeStart Is Nothing Then Throw New ArgumentNullException("daylightTimeChangeStart")
            If daylightTimeChangeEnd Is Nothing Then Throw New ArgumentNullException("daylightTimeChangeEnd")
            _hasDaylightTime = True
            _daylightDelta = daylightDelta
            _daylightName = daylightName
            _daylightTimeChangeStart = daylightTimeChangeStart
            _daylightTimeChangeEnd = daylightTimeChangeEnd
        End Sub

        Public Overrides ReadOnly Property StandardName As String
            Get
                Return _standardName
            End Get
        End Property

        Public Overrides ReadOnly Property DaylightName As String
            Get
                Return _daylightName
            End Get
        End Property

        ''' <summary>
        ''' The daylight period of the year; a zone without daylight time gives a period of zero
        ''' length.
        ''' </summary>
        Public Overrides Function GetDaylightChanges(ByVal year As Integer) As System.Globalization.DaylightTime
            If Not _hasDaylightTime Then
                Return New System.Globalization.DaylightTime(Date.MinValue, Date.MinValue, TimeSpan.Zero)
            End If
            Return New System.Globalization.DaylightTime(_daylightTimeChangeStart.GetDate(year), _daylightTimeChangeEnd.GetDate(year), _daylightDelta)
        End Function

        ''' <summary>
        ''' The offset from UTC of a local time of this zone.
        ''' </summary>
        Public Overrides Function GetUtcOffset(ByVal time As Date) As TimeSpan
            If _hasDaylightTime AndAlso IsDaylightSavingTime(time, GetDaylightChanges(time.Year)) Then
                Return _standardOffset.Add(_daylightDelta)
            End If
            Return _standardOffset
        End Function

        ''' <summary>
        ''' The local time of this zone at the given UTC time.
        ''' </summary>
        Public Overrides Function ToLocalTime(ByVal time As Date) As Date
            If time.Kind = DateTimeKind.Local Then time = time.ToUniversalTime()
            Dim dStandard As Date = Date.SpecifyKind(time.Add(_standardOffset), DateTimeKind.Unspecified)
            If _hasDaylightTime AndAlso IsDaylightSavingTime(dStandard, GetDaylightChanges(dStandard.Year)) Then
                Return dStandard.Add(_daylightDelta)
            End If
            Return dStandard
        End Function

        ''' <summary>
        ''' The UTC time of a local time of this zone.
        ''' </summary>
        Public Overrides Function ToUniversalTime(ByVal time As Date) As Date
            Return Date.SpecifyKind(time.Subtract(GetUtcOffset(time)), DateTimeKind.Utc)
        End Function

    End Class

    ''' <summary>
    ''' The time zones this machine knows, as Win32TimeZone objects.
    ''' </summary>
    Public NotInheritable Class TimeZones

        ''' <summary>
        ''' Windows names of the North American zones (as agencies store them) and the IANA zones a
        ''' machine without the Windows names (Mono on Linux) knows them by.
        ''' </summary>
        Private Shared ReadOnly WindowsToIana As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"Eastern Standard Time", "America/New_York"},
            {"US Eastern Standard Time", "America/Indiana/Indianapolis"},
            {"Central Standard Time", "America/Chicago"},
            {"Mountain Standard Time", "America/Denver"},
            {"US Mountain Standard Time", "America/Phoenix"},
            {"Pacific Standard Time", "America/Los_Angeles"},
            {"Alaskan Standard Time", "America/Anchorage"},
            {"Hawaiian Standard Time", "Pacific/Honolulu"},
            {"Atlantic Standard Time", "America/Halifax"},
            {"Newfoundland Standard Time", "America/St_Johns"},
            {"GMT Standard Time", "Europe/London"}
        }

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The zone whose ID, standard name or display name is the given name (case ignored), or
        ''' Nothing. A Windows zone name this machine does not know is looked up by its IANA zone
        ''' and keeps the Windows name as display name. The daylight rule is the one in force this
        ''' year.
        ''' </summary>
        Public Shared Function GetTimeZone(ByVal name As String) As Win32TimeZone
            If String.IsNullOrEmpty(name) Then Return Nothing
            Dim aZones As System.Collections.ObjectModel.ReadOnlyCollection(Of TimeZoneInfo) = TimeZoneInfo.GetSystemTimeZones()
            For i As Integer = 0 To aZones.Count - 1
                Dim oZone As TimeZoneInfo = aZones(i)
                If String.Equals(oZone.Id, name, StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(oZone.StandardName, name, StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(oZone.DisplayName, name, StringComparison.OrdinalIgnoreCase) Then
                    Return FromTimeZoneInfo(i, oZone.DisplayName, oZone)
                End If
            Next
            Dim sIana As String = Nothing
            If WindowsToIana.TryGetValue(name, sIana) Then
                For i As Integer = 0 To aZones.Count - 1
                    If String.Equals(aZones(i).Id, sIana, StringComparison.OrdinalIgnoreCase) Then Return FromTimeZoneInfo(i, name, aZones(i))
                Next
            End If
            Try
                Return FromTimeZoneInfo(-1, name, TimeZoneInfo.FindSystemTimeZoneById(If(sIana, name)))
            Catch ex As TimeZoneNotFoundException
                Return Nothing
            End Try
        End Function

        Private Shared Function FromTimeZoneInfo(ByVal index As Integer, ByVal displayName As String, ByVal oZone As TimeZoneInfo) As Win32TimeZone
            Dim oRule As TimeZoneInfo.AdjustmentRule = Nothing
            If oZone.SupportsDaylightSavingTime Then
                Dim iYear As Integer = Date.Today.Year
                oRule = oZone.GetAdjustmentRules().FirstOrDefault(Function(r) r.DaylightDelta <> TimeSpan.Zero AndAlso r.DateStart.Year <= iYear AndAlso r.DateEnd.Year >= iYear)
            End If
            If oRule Is Nothing Then
                Return New Win32TimeZone(index, displayName, oZone.BaseUtcOffset, oZone.StandardName, oZone.StandardName)
            End If
            Return New Win32TimeZone(index, displayName, oZone.BaseUtcOffset, oZone.StandardName, oZone.StandardName,
                                     oRule.DaylightDelta, oZone.DaylightName, oZone.DaylightName,
                                     ToChange(oRule.DaylightTransitionStart, oRule.DateStart.Year), ToChange(oRule.DaylightTransitionEnd, oRule.DateEnd.Year))
        End Function

        ''' <summary>
        ''' A floating transition (the n-th weekday of a month; week 5 is the last) keeps its
        ''' weekday and week. A fixed-date transition, as Mono gives one rule per year, becomes the
        ''' weekday of that date in that year, counted from the start of the month, or the last
        ''' such weekday when no later one falls in the month.
        ''' </summary>
        Private Shared Function ToChange(ByVal oTransition As TimeZoneInfo.TransitionTime, ByVal iYear As Integer) As DaylightTimeChange
            If Not oTransition.IsFixedDateRule Then
                Return New DaylightTimeChange(oTransition.Month, oTransition.DayOfWeek, oTransition.Week - 1, oTransition.TimeOfDay.TimeOfDay)
            End If
            Dim dDay As New Date(iYear, oTransition.Month, oTransition.Day)
            Dim iIndex As Integer = (dDay.Day - 1) \ 7
            If dDay.AddDays(7).Month <> dDay.Month Then iIndex = 4
            Return New DaylightTimeChange(oTransition.Month, dDay.DayOfWeek, iIndex, oTransition.TimeOfDay.TimeOfDay)
        End Function

    End Class

End Namespace
