' Derives from ValidationAttribute, with a parameterless constructor as its only member.
Imports System.ComponentModel.DataAnnotations

Public Class DateFormat : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
