Imports System.ComponentModel.DataAnnotations

''' <summary>
''' The department attributes, named as Department.X by the department models.
''' </summary>
Partial Public Class Department

    ''' <summary>
    ''' Declares only a constructor; the break between terms is checked on the server.
    ''' </summary>
    Public Class BreakDuration : Inherits ValidationAttribute

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

    ''' <summary>
    ''' Declares only a constructor; the members' account types are checked on the server.
    ''' </summary>
    Public Class DepartmentMemberIsNotECitizen : Inherits ValidationAttribute

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

End Class
