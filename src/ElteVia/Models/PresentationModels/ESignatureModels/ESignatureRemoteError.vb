' Carries an error returned by a remote e-signature service as a property name and a message.
Namespace Models.PresentationModels.ESignatureModels
Public Class ESignatureRemoteError
    Public [Property] As String
    Public Message As String
End Class
End Namespace
