' Contract for one call that builds the vacant-positions model, optionally for a given
' application.
Imports ElteVia.Models.PresentationModels.VacancyModels
Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IVacancyPresentationService

    Function GetVacantPositionsModel(Optional ApplicationID As Integer? = Nothing) As VacantPositionsModel

End Interface
End Namespace
