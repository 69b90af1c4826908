Namespace CSTimeZone
    ' Encapsulates a Win32 time zone to add to the timezone list
    <Serializable> Public Class Win32TimeZone
        Inherits SimpleTimeZone

        Private _index As Integer
        Private _displayName As String
        ''' <summary>
        ''' Filled on the first call to ToTimeZoneInfo.
        ''' </summary>
        Private moTimeZoneInfo As System.TimeZoneInfo = Nothing

        ' Support only types of timezones used by windows
        Public Sub New(ByVal index As Integer, ByVal displayName As String, ByVal standardOffset As TimeSpan, ByVal standardName As String, ByVal standardAbbreviation As String)
            ' For zones with no daylight saving time.
            MyBase.New(standardOffset, standardName, standardAbbreviation)

            _index = index
            _displayName = displayName
        End Sub
        ''' <summary>
        ''' Offsets and daylight rules go to SimpleTimeZone; the index and display name are kept
        ''' only in this class.
        ''' </summary>
        Public Sub New(ByVal index As Integer, ByVal displayName As String, ByVal standardOffset As TimeSpan, ByVal standardName As String, ByVal standardAbbreviation As String, ByVal daylightDelta As TimeSpan, ByVal daylightName As String, ByVal daylightAbbreviation As String, ByVal daylightTimeChangeStart As DaylightTimeChange, ByVal daylightTimeChangeEnd As DaylightTimeChange)
            MyBase.New(standardOffset, standardName, standardAbbreviation, daylightDelta, daylightName, daylightAbbreviation, daylightTimeChangeStart, daylightTimeChangeEnd)

            _index = index
            _displayName = displayName
        End Sub

        Public ReadOnly Property Index() As Integer
            Get
                Return _index
            End Get
        End Property
        Public ReadOnly Property DisplayName() As String
            Get
                Return _displayName
            End Get
        End Property

        Public Overrides Function ToString() As String
            ' Lists of zones show the display name.
            Return _displayName
        End Function

        ''' <summary>
        ''' Gets the timezone that this object was created from
        ''' </summary>
        ''' <returns></returns>
        Public Function ToTimeZoneInfo() As System.TimeZoneInfo
            ' If the info hasn't been retrieved, then get it
            If moTimeZoneInfo Is Nothing Then
                ' Find the system timezone with the same standard name
                moTimeZoneInfo = System.TimeZoneInfo.GetSystemTimeZones.FirstOrDefault(Function(tz) tz.StandardName = StandardName)
            End If

            ' The first system zone whose StandardName matches wins. If none matches, Nothing is
            ' returned and the search runs again on the next call.
            Return moTimeZoneInfo
        End Function
    End Class

End Namespace
