Namespace Models.PresentationModels.DepartmentModels
Partial Public Class MeetingGroupReorderItemModel

End Class

End Namespace
