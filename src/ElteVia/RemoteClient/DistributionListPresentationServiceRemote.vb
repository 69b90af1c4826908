' Client for distribution lists under the "DistributionList" route. Its one call requests the
' route root with no path or query and returns the summaries in the reply as an array.
Imports ElteVia.Models.PresentationModels.DistributionListModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
    Partial Public Class DistributionListPresentationServiceRemote : Inherits RemoteClientBase : Implements IDistributionListPresentationService

        Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
            MyBase.New("DistributionList", connectionInfo, fnIsConnected)
        End Sub

        Public Function GetLists() As DistributionListSummaryView() Implements IDistributionListPresentationService.GetLists
            Return [Get](Of DistributionListSummaryView())("", Nothing)
        End Function

    End Class
End Namespace
