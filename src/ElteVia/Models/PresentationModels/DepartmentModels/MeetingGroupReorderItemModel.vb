' Mutable record of one meeting group's ID, formal name, Order position and board-plus-page
' visibility.
Namespace Models.PresentationModels.DepartmentModels
    Public Class MeetingGroupReorderItemModel
        Property ID As Integer
        Property FormalName As String
        Property Order As Integer
        Property IsVisibleOnBoardPlusPage As Boolean
    End Class
End Namespace
