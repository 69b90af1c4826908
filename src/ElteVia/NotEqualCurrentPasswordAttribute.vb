' Nests a ValidationAttribute subclass in an empty outer class, so uses must qualify it by the
' outer name.
Imports System.ComponentModel.DataAnnotations

Imports Newtonsoft.Json

Public Class NotEqualCurrentPasswordAttribute
    Public Class NotEqualCurrentPassword : Inherits ValidationAttribute

        Public Sub New()
            MyBase.New()
        End Sub

    End Class

End Class
