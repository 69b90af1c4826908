' Records one user's vote on a minutes item, with Vote and Role written to JSON by Json.NET as
' enum names rather than numbers.
Imports Newtonsoft.Json

Namespace Model.Abstraction
    Public Class MinutesItemVoteDetail
        Public Property ID As Long
        Public Property MinutesItem As MinutesItemLookup
        Public Property User As UserLookup
        <JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
        Public Property Vote As dpc_Vote
        <JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
        Public Property Role As VoterRole
    End Class
End Namespace
