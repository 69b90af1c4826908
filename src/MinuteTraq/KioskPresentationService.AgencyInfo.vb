Option Compare Text

Imports ElteVia.RemoteClient

Partial Public Class KioskPresentationService

    Partial Private Class AgencyInfoPresentationService

        ''' <summary>
        ''' The agency's logo and address come from the server's Agency routes
        ''' (api/Agency/Logo, api/Agency/AgencyInfo), asked as the kiosk's account.
        ''' </summary>
        Public Sub New(ByVal connectionInfo As LM.Auth.Models.ConnectionInfo)
            MyBase.New("Agency", connectionInfo, Function() True)
        End Sub

    End Class

End Class
