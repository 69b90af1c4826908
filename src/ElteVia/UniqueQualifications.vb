' Derives from ValidationAttribute with only a parameterless constructor forwarding to the base.
Imports System.ComponentModel.DataAnnotations

Public Class UniqueQualifications : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
