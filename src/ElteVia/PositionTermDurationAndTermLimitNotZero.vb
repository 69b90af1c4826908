' Subclasses ValidationAttribute; its constructor only calls the base, and nothing is overridden.
Imports System.ComponentModel.DataAnnotations

Public Class PositionTermDurationAndTermLimitNotZero : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
