' A data-annotations attribute declaring only a parameterless constructor over its base class.
Imports System.ComponentModel.DataAnnotations

Public Class ContainsDefaultSteps : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
