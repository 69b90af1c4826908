' Holds a department seat's ID and display name.
Namespace PresentationModels.SeatModels
    Public Class DepartmentSeatShortModel
        Public Property DepartmentSeatId() As Integer
        Public Property DepartmentSeatName() As String
    End Class
End Namespace
