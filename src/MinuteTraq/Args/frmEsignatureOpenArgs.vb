' A plain carrier of public fields that a caller sets and a receiver reads: attachment ID,
' resolution row, type, path, title, lock and read-only flags, and the e-signature service token,
' URI and version.
Namespace Args
  Public Class frmEsignatureOpenArgs
    Public AttachmentID As Long
    Public Resolution As M2Common.DB_1_0.ResolutionRow = Nothing
    Public AttachmentType As AttachmentType = AttachmentType.Unknown
    Public Path As String = Nothing
    Public Title As String = Nothing
    Public LockAndEdit As Boolean = False
    Public OpenReadOnly As Boolean = False
    Public EncryptedESignatureAccessToken As String
    Public ESignatureServiceURI As String = Nothing
    Public ESignatureServiceVersion As String = Nothing
  End Class
End Namespace
