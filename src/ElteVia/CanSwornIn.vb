' A ValidationAttribute subclass adding nothing but a constructor that calls the base.
Imports System.ComponentModel.DataAnnotations

Public Class CanSwornIn : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
