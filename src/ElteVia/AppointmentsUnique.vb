' A ValidationAttribute subclass whose only code is a parameterless base-calling constructor.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc35
Public Class AppointmentsUnique : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
