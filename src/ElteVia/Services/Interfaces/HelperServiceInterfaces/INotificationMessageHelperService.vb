' Renders any BaseNotificationModel, including its subtypes, into a single String result.
Imports ElteVia.Models.PresentationModels.NotificationModels

Namespace Services.Interfaces.HelperServiceInterfaces
Public Interface INotificationMessageHelperService

    Function RenderModel(ByVal Model As BaseNotificationModel) As String

End Interface
End Namespace
