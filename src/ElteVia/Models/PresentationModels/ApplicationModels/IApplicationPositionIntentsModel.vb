Namespace Models.PresentationModels.ApplicationModels
''' <summary>
''' An application with the positions it applies for.
''' </summary>
Public Interface IApplicationPositionIntentsModel
    Property ApplicationID As Integer
    Property ApplicationDepartmentPositionList As ICollection(Of ApplicationDepartmentPositionListView)
End Interface
End Namespace
