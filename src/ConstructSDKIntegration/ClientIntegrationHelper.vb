''' <summary>
''' Job:
''' 1. Query Accela Construct via SDK
''' 2. Convert found items to LegiFile items
''' 3. Download attachments
''' 3. Use FileExchanger to move the attachments to the intended media location.
''' </summary>
Public Module ClientIntegrationHelper

    ''' <summary>
    ''' Manual entry point native to the ConstructSDKIntegration DLL. Essentially does a ton of boilerplate setup to expose
    ''' a single entry point to the client code. We tuck the extra logic into here instead of IntegrationHelper
    ''' </summary>
    ''' <param name="config"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateIntegrationHelper(connection As LM.Auth.Models.ConnectionInfo, config As IntegrationConfig, tokenManager As TokenManager) As IntegrationHelper
        ' Always uses the live SDK manager. Both remote services share one connection and a
        ' callback that always returns True. The same tokenManager goes to both the manager
        ' and the helper.
        Dim api = New ClientConstructAPIManager(config, tokenManager)
        Return New IntegrationHelper(api, New ElteVia.RemoteClient.MeetingDocPresentationServiceRemote(connection, Function() True),
                                     New ElteVia.RemoteClient.AttachmentPresentationServiceRemote(connection, Function() True), config, tokenManager)
    End Function

End Module
