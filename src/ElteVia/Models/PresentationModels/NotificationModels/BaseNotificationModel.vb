' Base for notification models: supplies a read-only recipient name and makes each subclass name
' its template through TemplateName.
Namespace Models.PresentationModels.NotificationModels

Public MustInherit Class BaseNotificationModel

    Private ReadOnly mRecipientName As String

    Public ReadOnly Property RecipientName As String
        Get
            Return mRecipientName
        End Get
    End Property

    Public MustOverride ReadOnly Property TemplateName As String

End Class


End Namespace
