''' <summary>
''' Groups an entity, its external key view and named link strings.
''' </summary>
Public Class ExternalLinksView
    Public Property LegislativeManagementItem As GenericNamedEntity
    Public Property ExternalKey As ExternalKeyView
    Public Property ExternalLinks As Dictionary(Of String, String)
End Class
