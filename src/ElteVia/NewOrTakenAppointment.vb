' A validation attribute whose one member forwards construction to its base class.
Imports System.ComponentModel.DataAnnotations

Public Class NewOrTakenAppointment : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
