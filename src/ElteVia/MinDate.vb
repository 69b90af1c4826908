' A ValidationAttribute subclass offering parameterless and single-string constructors.
Imports System.ComponentModel.DataAnnotations

Public Class MinDate : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The string parameter is never read, so both overloads construct identically.
    ''' </summary>
    Public Sub New(dummy As String)
        MyBase.New()
    End Sub

End Class
