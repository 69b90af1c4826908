' Loads the stored field security result for a dataset through the legacy storage helper under one
' fixed key.
Imports LM.Auth
Imports LM.Auth.Models
Imports M2Common
Imports M2Common.DB

Public Module AuthorizationIntegration
    Public Function GetLegiFieldSecurityResult(ds As DB) As LegiFieldSecurityResult
        Return MinuteTraqMisc.LegacyStorageHelper.RetrievePresentationModel(Of LegiFieldSecurityResult)(ds, "LM.Auth.LegiFieldSecurityResult")
    End Function

End Module
