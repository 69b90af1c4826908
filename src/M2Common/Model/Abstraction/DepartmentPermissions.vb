' Groups role flags and clerk permissions that apply within the department given by the Department
' lookup.
Namespace Model.Abstraction
    Public Class DepartmentPermissions
        Public Property Department As DepartmentLookup
        Public Property Prime As Boolean
        Public Property Initiator As Boolean
        Public Property Preparer As Boolean
        Public Property Approver As Boolean
        Public Property Manager As Boolean
        Public Property Vote As Boolean
        Public Property ClerkPermissions As ClerkPermissionsModel
    End Class
End Namespace
