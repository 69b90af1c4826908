' A validation attribute type whose sole member forwards to ValidationAttribute's constructor.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc35

Public Class CanBeSwornBy : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
