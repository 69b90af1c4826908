''' <summary>
''' Builds the SDK-backed manager, so callers hold only the interface and never the Friend class.
''' </summary>
Public Module IConstructAPIManagerUtil

    Public Function CreateConstructAPIManager(config As IntegrationConfig, tokenManager As TokenManager) As IConstructAPIManager
        Return New ClientConstructAPIManager(config, tokenManager)
    End Function

End Module
