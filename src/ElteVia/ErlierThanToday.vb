' A ValidationAttribute subclass contributing only a parameterless constructor to its base.
Imports System.ComponentModel.DataAnnotations

Public Class ErlierThanToday : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
