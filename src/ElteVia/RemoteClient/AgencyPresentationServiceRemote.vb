' Client-side implementation of the agency service that forwards each call to the inherited Get
' helper under the "Agency" route set in the constructor. Startup data is fetched once and kept
' for the life of the instance. The streaming configurations are requested again on every call.
Imports System.Net.Http
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.AgencyModels
Imports ElteVia.RemoteClient.Services.Interfaces
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Namespace RemoteClient
    Partial Public Class AgencyPresentationServiceRemote : Inherits RemoteClientBase : Implements IAgencyPresentationService

        ''' <summary>
        ''' Holds the first non-Nothing startup data result; no method in this class clears it, so
        ''' later calls never refetch once it is set.
        ''' </summary>
        Private mStartupDataCached As StartupData

        Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
            MyBase.New("Agency", connectionInfo, fnIsConnected)
        End Sub

        ''' <summary>
        ''' A Nothing search text becomes an empty string, so the request is sent as "?Text=" with
        ''' no value.
        ''' </summary>
        Public Function FindAgencies(searchText As String) As AgencySummaryView() Implements IAgencyPresentationService.FindAgencies
            ' searchText is escaped as query data before it is appended.
            Return [Get](Of AgencySummaryView())("?Text=" + System.Uri.EscapeDataString(If(searchText, String.Empty)), Nothing)
        End Function

        Public Function StartupData() As StartupData Implements IAgencyPresentationService.StartupData
            If mStartupDataCached IsNot Nothing Then Return mStartupDataCached
            mStartupDataCached = [Get](Of StartupData)("StartupData", Nothing)
            Return mStartupDataCached
        End Function

        Public Function StreamingConfig() As StreamingConfig Implements IAgencyPresentationService.StreamingConfig
            Return [Get](Of StreamingConfig)("StreamingConfig", Nothing)
        End Function

        Public Function StreamingConfigMeMa() As StreamingConfigMeMa Implements IAgencyPresentationService.StreamingConfigMeMa
            Return [Get](Of StreamingConfigMeMa)("StreamingConfigMeMa", Nothing)
        End Function
    End Class

End Namespace
