' Pairs a sequence of department details with a ShowApplyButton flag for a list.
Namespace Models.PresentationModels.DepartmentModels
    Public Class DepartmentListModel
        Property ShowApplyButton As Boolean
        Property DepartmentList As IEnumerable(Of DepartmentDetailsModel)
    End Class

End Namespace
