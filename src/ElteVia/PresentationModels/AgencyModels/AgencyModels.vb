' Agency settings view holding the folder, connection string, names, redirect URL and media opt-in
' flag, plus a StartupData wrapper that pairs it with a StreamingConfig so one object carries
' both.
Imports CoreApi.Shared.Models.Encoders
Imports ElteVia.Models.PresentationModels.ApiModels.Encoders

Namespace PresentationModels.AgencyModels
Public Class AgencySummaryView

    Property PrimaryFolder As String
    Property ConnectionString As String
    Property DettypeName As String
    Property Name As String
    Property RedirectUrl As String

    Property TallerioMediaPlatformOptIn As Boolean

End Class

Public Class StartupData

    Property AgencyConfig As AgencySummaryView

    Property StreamingConfig As StreamingConfig

End Class
End Namespace
