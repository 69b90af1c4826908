' Sends an email described by one SendEmailParameterContainer argument.
Imports ElteVia.Models.PresentationModels.NotificationModels

Namespace Services.Interfaces.HelperServiceInterfaces
Public Interface IMailSenderHelperService

    Sub Send(ByVal Parameters As SendEmailParameterContainer)

End Interface
End Namespace
