' Turns the clerk permission flags of an IWithClerkPermissions item into a ClerkPermissionsModel
' with one Boolean per clerk role.
Imports M2Common.Model.Abstraction

Public Module ClerkPermissionsExtensions
    <System.Runtime.CompilerServices.Extension()>
    Public Function GetClerkPermissionsModel(oItem As IWithClerkPermissions) As M2Common.Model.Abstraction.ClerkPermissionsModel
        ' Each role is tested by masking its bit out of the flags, and a result above zero means
        ' the role is granted.
        Return New ClerkPermissionsModel With {.AgendaClerk = (oItem.GetClerkPermissions And ClerkPermission.AgendaClerk) > 0, .MinutesClerk = (oItem.GetClerkPermissions And ClerkPermission.MinutesClerk) > 0, .LetterFactoryClerk = (oItem.GetClerkPermissions And ClerkPermission.LetterFactoryClerk) > 0}
    End Function

End Module
