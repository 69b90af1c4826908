' Describes a vote result option: its names, item type and routing, its Boolean behaviour flags, a
' sort position and an inactive marker. ItemType and Routing are written to JSON by Json.NET as
' enum names.
Imports Newtonsoft.Json

Namespace Model.Abstraction
    Public Class VoteResultDetail
        Public Property ID As Short
        <JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
        Public Property ItemType As MinutesItemType
        Public Property Name As String
        Public Property MotionName As String
        <JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
        Public Property Routing As VoteResultRouting
        Public Property RequireVote As Boolean
        Public Property Successful As Boolean
        Public Property Cancelled As Boolean
        Public Property AssignNumber As Boolean
        Public Property ControllingGroupOnly As Boolean
        Public Property StatusUpdate As Boolean
        Public Property Sort As Short
        Public Property DefaultResult As Boolean
        Public Property Inactive As Boolean
    End Class
End Namespace
