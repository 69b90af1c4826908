' A validation attribute adding only a parameterless constructor that defers to
' ValidationAttribute.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc35

Public Class ApplicationIntendsIsActive : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
