' Describes one e-signature recipient: name and email, role and signing order, nullable times for
' sending, delivery and signing, a status, signature name, custom message, and the tags placed for
' them.
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.ESignatureModels

<Serializable()> _
Public Class ESignatureUser
    Public Property Name As String
    Public Property Email As String

    Public Property Role As RecipientRole
    Public Property SigningOrder As Short

    Public Property Sent As DateTime?
    Public Property Signed As DateTime?
    Public Property Delivered As DateTime?

    Public Property Status As UserStatus
    Public Property SignatureName As String
    Public Property CustomMessage As String

    Public Property Tags As ICollection(Of Tag)
End Class

End Namespace
