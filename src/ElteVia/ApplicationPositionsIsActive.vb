' Subclasses ValidationAttribute with a parameterless constructor and no overrides of validation
' members.
Imports System.ComponentModel.DataAnnotations

Public Class ApplicationPositionsIsActive : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
