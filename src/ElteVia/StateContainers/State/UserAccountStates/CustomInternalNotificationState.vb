' Holds users, applications and a per-application email recipient map, all visible only within the
' same assembly.
Namespace StateContainers.State.UserAccountStates
    Public Class CustomInternalNotificationState
        Friend Property Users As ICollection(Of SafeUserAccountDto)
        Friend Property Applications As ICollection(Of Application)

        'Format is <AppId, Email Recipient>
        Friend Property RecipientEmails As IDictionary(Of Integer, String)

    End Class
End Namespace
