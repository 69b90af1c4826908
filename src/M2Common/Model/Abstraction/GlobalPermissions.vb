' Holds account status settings, account-wide role flags and a clerk permissions model, all as
' plain settable properties.
Namespace Model.Abstraction
    Public Class GlobalPermissions
        Public Property UserMustChangePasswordAtNextLogin As Boolean
        Public Property AccountDisabledDate As Date
        Public Property NoApprovals As Boolean
        Public Property Admin As Boolean
        Public Property Manager As Boolean
        Public Property MediaManager As Boolean
        Public Property ClerkPermissions As ClerkPermissionsModel
    End Class
End Namespace
