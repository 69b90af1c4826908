' Contract for position services: a user's appointment history, vacancies for an application, and
' bulk actions on positions that report a result.
Imports ElteVia.Models.PresentationModels.PositionModels
Imports ElteVia.Models.PresentationModels.PositionModels.ApiModels
Imports ElteVia.Models.PresentationModels.AppointmentModels
Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IPositionPresentationService

    Function GetAppointmentHistory(UserID As Integer) As AppointmentHistoryModel

    ''' <summary>
    ''' ApplicationID is nullable, so the call also accepts no application.
    ''' </summary>
    Function GetVacancyList(ApplicationID As Integer?) As IEnumerable(Of DepartmentQualificationsModel)

    Function ApplyActionToPositions(Model As PerformPositionActionModel) As PerformPositionActionResult

End Interface
End Namespace
