' A ValidationAttribute subclass whose only member forwards construction to the base class.
Imports System.ComponentModel.DataAnnotations

Public Class AppointedBySpecifiedSettingOne : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
