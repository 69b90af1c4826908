' Seals GenericStateWrapper closed over a notification state type and its presentation model,
' adding no members of its own.
Imports M2Presentation.M2ComponentModel

Public NotInheritable Class CustomInternalNotificationStateWrapper : Inherits GenericStateWrapper(Of ElteVia.StateContainers.State.UserAccountStates.CustomInternalNotificationState, Models.PresentationModels.NotificationModels.CustomInternalNotificationModel)
End Class
