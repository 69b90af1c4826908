' Read-only entry for one user in a list, with names, portrait, email addresses, title and
' department settings. It also exposes a roll-call sort value through IRollCallSort, read from a
' private field.
Imports M2Common.Objects
Imports ElteVia.Models.Interfaces
Imports ElteVia.Models.PresentationModels.DepartmentModels

Namespace Models.PresentationModels.UserModels
Public Class UserListItemModel
    Implements Interfaces.DepartmentInterfaces.IRollCallSort

    ''' <summary>
    ''' Read-only backing field returned by RollCallSort. As a nullable Short it can hold Nothing.
    ''' </summary>
    Private ReadOnly mRollCallSort As System.Nullable(Of Short)

    Public ReadOnly Property UserId As Long
    Public ReadOnly Property FirstName As String
    Public ReadOnly Property MiddleName As String
    Public ReadOnly Property LastName As String
    Public ReadOnly Property FullName As String
    Public ReadOnly Property PortaitId As System.Nullable(Of Long)
    Public ReadOnly Property Email As String
    Public ReadOnly Property PublicEmail As String
    Public ReadOnly Property Title As String
    Public ReadOnly Property DepartmentSettings As DepartmentSettingsModel
    Public Property RollCallSort As System.Nullable(Of Short) Implements Interfaces.DepartmentInterfaces.IRollCallSort.RollCallSort
        Get
            Return mRollCallSort
        End Get
        Set(value As System.Nullable(Of Short))
        End Set
    End Property

End Class
End Namespace
