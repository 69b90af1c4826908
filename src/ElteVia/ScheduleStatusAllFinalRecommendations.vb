' A ValidationAttribute subclass contributing only a constructor that calls its base.
Imports System.ComponentModel.DataAnnotations

Public Class ScheduleStatusAllFinalRecommendations : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
