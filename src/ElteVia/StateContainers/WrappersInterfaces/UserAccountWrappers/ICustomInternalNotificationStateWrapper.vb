' Contract for a custom internal notification wrapper: it takes a CustomInternalNotificationModel
' through SetModel and exposes read-only users, applications, recipient emails keyed by integer,
' subject, body and sender.
Imports M2Common
Imports M2Common.Model.Abstraction
Imports ElteVia.Models.PresentationModels.UserModels
Namespace StateContainers.WrappersInterfaces.UserAccountWrappers
Public Interface ICustomInternalNotificationStateWrapper
    Inherits IGenericStateWrapper(Of CustomInternalNotificationModel)

    ReadOnly Property Users As ICollection(Of SafeUserAccountDto)
    ReadOnly Property Applications As ICollection(Of Application)
    ReadOnly Property RecipientEmails As IDictionary(Of Integer, String)

    ReadOnly Property SubjectLine As String
    ReadOnly Property Body As String
    ReadOnly Property From As String
End Interface
End Namespace
