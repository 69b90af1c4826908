' Fetches the agency's summary configuration with a GET to the "AgencyConfig" action, sending no
' extra arguments.
Imports ElteVia.PresentationModels.AgencyModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
    Partial Public Class AgencyPresentationServiceRemote

        Public Function AgencyConfig() As AgencySummaryView Implements IAgencyPresentationService.AgencyConfig
            Return [Get](Of AgencySummaryView)("AgencyConfig", Nothing)
        End Function

    End Class
End Namespace
