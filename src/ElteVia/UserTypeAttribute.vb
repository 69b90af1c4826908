' A ValidationAttribute subclass with overloads taking one or two Enums.UserType values; each only
' calls the base constructor.
Imports System.ComponentModel.DataAnnotations

Imports Newtonsoft.Json
Imports MinuteTraqMisc

Public Class UserTypeAttribute : Inherits ValidationAttribute

    Public Sub New(i As Enums.UserType)
        MyBase.New()
    End Sub

    Public Sub New(i As Enums.UserType, j As Enums.UserType)
        MyBase.New()
    End Sub

End Class
