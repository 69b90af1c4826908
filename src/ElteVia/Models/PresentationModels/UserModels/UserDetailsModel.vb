' Read-only view of one user's profile: the names, title, biography, portrait reference and two
' sets of contact details, one private and one public. Instances can only be created inside this
' assembly.
Imports M2Common.M2Utility
Imports M2Common.Model.Abstraction
Imports M2Common.Objects
Imports M2Common.Objects.DepartmentObjects
Imports M2Common.Objects.GroupObjects
Imports M2Common.Objects.Memberships
Imports M2Common.Objects.MessageObjects
Imports M2Common.Objects.UserObjects

Namespace Models.PresentationModels.UserModels
Public Class UserDetailsModel
    Public ReadOnly Property UserID As Integer
    Public ReadOnly Property PortraitID As System.Nullable(Of Long)
    Public ReadOnly Property FirstName As String
    Public ReadOnly Property MiddleName As String
    Public ReadOnly Property LastName As String
    Public ReadOnly Property FullName As String
    Public ReadOnly Property Title As String
    Public ReadOnly Property Biography As String
    Public ReadOnly Property PrivateContactInfo As UserContactInfoModel
    Public ReadOnly Property PublicContactInfo As UserContactInfoModel
    Public ReadOnly Property ShowContactHintInfo As Boolean
        Get
            ' True only when both contact sets exist and neither is empty. AndAlso stops at the
            ' first failed test, so IsEmpty is never called on Nothing.
            Return PrivateContactInfo IsNot Nothing AndAlso Not PrivateContactInfo.IsEmpty AndAlso PublicContactInfo IsNot Nothing AndAlso Not PublicContactInfo.IsEmpty
        End Get
    End Property
    Friend Sub New()
    End Sub
End Class
End Namespace
