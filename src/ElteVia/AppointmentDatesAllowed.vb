' A ValidationAttribute subclass whose one member is a base-calling parameterless constructor.
Imports System.ComponentModel.DataAnnotations

Public Class AppointmentDatesAllowed : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
