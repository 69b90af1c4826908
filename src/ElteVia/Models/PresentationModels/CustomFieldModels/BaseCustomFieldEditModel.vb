' Abstract base for custom field edit models, holding a label and a required flag.
Imports MinuteTraqMisc

Namespace Models.PresentationModels.CustomFieldModels
    Public MustInherit Class BaseCustomFieldEditModel
        Public Property Label As String
        Public Property Required As Boolean
    End Class
End Namespace
