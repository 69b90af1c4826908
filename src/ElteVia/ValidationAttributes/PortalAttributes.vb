Imports System.ComponentModel.DataAnnotations

''' <summary>
''' Declares only a constructor; the qualification titles are checked on the server.
''' </summary>
Public Class QualificationNameUnique : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the qualification is looked up on the server.
''' </summary>
Public Class QualificationExists : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the position is looked up on the server.
''' </summary>
Public Class PositionExists : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the department's members are checked on the server.
''' </summary>
Public Class DepartmentUserEditModelUnique : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the positions' appointments are checked on the server.
''' </summary>
Public Class DepartmentPositionsCouldBeDeleted : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the parent department is checked on the server.
''' </summary>
Public Class DepartmentParent : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the department names are checked on the server.
''' </summary>
Public Class DepartmentNameUnique : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the approvers' departments are checked on the server.
''' </summary>
Public Class ApproversDepartmentRequired : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the appointments are checked against the application on the server.
''' </summary>
Public Class AppointmentsValidForApplication : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the voting department is checked on the server.
''' </summary>
Public Class VoteDerpartment : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the file format is checked on the server. AllowEmpty tells
''' whether no format at all is accepted.
''' </summary>
Public Class FileFormatValidation : Inherits ValidationAttribute

    Public ReadOnly Property AllowEmpty As Boolean

    Public Sub New(allowEmpty As Boolean)
        MyBase.New()
        Me.AllowEmpty = allowEmpty
    End Sub

End Class
