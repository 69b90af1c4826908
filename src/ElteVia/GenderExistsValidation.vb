' A validation attribute with one documented constructor that defers to ValidationAttribute.
Imports System.ComponentModel.DataAnnotations

Public Class GenderExistsValidation : Inherits ValidationAttribute

    ''' <summary>
    ''' Gender
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class
