' A ValidationAttribute subclass with one documented constructor that only calls the base.
Imports System.ComponentModel.DataAnnotations

Public Class UniqueIDsAttribute : Inherits ValidationAttribute

    ''' <summary>
    ''' Unique ID
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class
