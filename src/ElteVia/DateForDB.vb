' A ValidationAttribute subclass whose one member calls the base constructor.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc35

Public Class DateForDB : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
