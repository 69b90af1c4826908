' Agency search and configuration reads. StartupData returns the agency and streaming
' configuration together, using the same types that AgencyConfig and StreamingConfig return
' separately.
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.AgencyModels

Namespace Services.Interfaces.PresentationServiceInterfaces

Public Interface IAgencyPresentationService

    Function FindAgencies(ByVal searchText As String) As AgencySummaryView()

    Function StartupData() As StartupData

    Function AgencyConfig() As AgencySummaryView

    Function StreamingConfig() As StreamingConfig

    Function StreamingConfigMeMa() As StreamingConfigMeMa

End Interface
End Namespace
