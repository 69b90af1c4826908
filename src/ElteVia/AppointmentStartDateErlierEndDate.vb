' A data-annotations attribute with no members beyond a base-calling constructor.
Imports System.ComponentModel.DataAnnotations

Public Class AppointmentStartDateErlierEndDate : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
