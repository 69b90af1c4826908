' Derives from ValidationAttribute with a single parameterless constructor calling MyBase.New.
Imports System.ComponentModel.DataAnnotations

Public Class MonthPriorToEndDateValidationAttribute : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
