' Holds one e-signature folder tied to an attachment: its folder ID as a string, the editor, the
' folder status, the creation date and the recipients. It has no behavior.
Imports M2Common.DB_1_0
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.ESignatureModels

Namespace Models.PresentationModels.AttachmentModels
    Public Class ESignatureFolderModel
        Public Property Attachment As Lookup
        Public Property FolderID As String
        Public Property Editor As Lookup
        Public Property FolderStatus As FolderStatus
        Public Property Created As Date
        Public Property Recipients As ICollection(Of ESignatureUser)
    End Class
End Namespace
