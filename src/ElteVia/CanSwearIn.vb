' Derives from ValidationAttribute with only a parameterless constructor and no overrides.
Imports System.ComponentModel.DataAnnotations
Public Class CanSwearIn : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
