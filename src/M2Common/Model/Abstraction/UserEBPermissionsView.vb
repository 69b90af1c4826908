' Flattens a user's login details, attendance and meeting-group roles into one serializable view.
Imports Newtonsoft.Json

Namespace Model.Abstraction
    Public Class UserEBPermissionsView
        Public Property ID As Long
        Public Property UserLogin As String
        Public Property UserName As String
        Public Property Password As String
        ''' <summary>
        ''' Attendance is nullable, so it may be absent; when it is set, Json.NET writes its enum
        ''' name.
        ''' </summary>
        <JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
        Public Property Attendance As AttendanceStatus?
        Public Property IsMeetingGroupClerk As Boolean
        Public Property IsVoter As Boolean
        Public Property IsChairperson As Boolean
    End Class
End Namespace
