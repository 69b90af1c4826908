' A data-annotations attribute declaring only a constructor that forwards to the base.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc35

Public Class MakeInactiveOccupiedPosition : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
