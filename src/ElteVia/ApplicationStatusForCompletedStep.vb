' A validation attribute whose sole member is a constructor calling the base class.
Imports System.ComponentModel.DataAnnotations

Public Class ApplicationStatusForCompletedStep : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
