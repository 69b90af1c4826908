' Requests one status for a set of application IDs. Status is converted through
' DescriptionEnumConverter instead of default enum handling.
Imports Newtonsoft.Json

Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationChangeStatusModel
        Public Property Applications As ICollection(Of Integer)
        <JsonConverter(GetType(DescriptionEnumConverter))>
        Public Property Status As MinuteTraqMisc.Enums.ApplicationStatuses
    End Class
End Namespace
