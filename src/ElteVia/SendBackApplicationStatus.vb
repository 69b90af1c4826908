' Derives from ValidationAttribute, adding only a constructor that forwards to the base.
Imports System.ComponentModel.DataAnnotations

Public Class SendBackApplicationStatus : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
