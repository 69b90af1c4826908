' Client that reads the global service settings. Its constructor passes the "Agency" route name,
' so the single call requests "GlobalSettings" under the same route as the agency client's startup
' and streaming data.
Imports System.Net.Http
Imports M2Common.Model.Abstraction
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports ElteVia.PresentationServiceInterfaces
Imports ElteVia.RemoteClient.Services.Interfaces
Imports ElteVia.PresentationModels
Namespace RemoteClient
    Public Class GlobalSettingsPresentationServiceRemote : Inherits RemoteClientBase : Implements IGlobalSettingsPresentationService

        Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
            MyBase.New("Agency", connectionInfo, fnIsConnected)
        End Sub

        Public Function GetGlobalSettings() As ServiceSettings Implements IGlobalSettingsPresentationService.GetGlobalSettings
            Return [Get](Of ServiceSettings)("GlobalSettings", Nothing)
        End Function

    End Class

End Namespace
