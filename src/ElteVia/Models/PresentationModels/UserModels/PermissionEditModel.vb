' Carries editable permission choices: four on/off roles plus clerk access, which is a
' ClerkPermissions enum value rather than a Boolean.
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.UserModels
    Public Class PermissionEditModel

        Public Property Admin As Boolean

        Public Property Manager As Boolean

        Public Property MediaManager As Boolean

        Public Property Clerk As ClerkPermissions

        Public Property Sponsor As Boolean

        Friend Sub New()
        End Sub

    End Class
End Namespace
