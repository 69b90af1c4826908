Namespace Utility
    ''' <summary>
    ''' Folder names (under the upload root) that uploads of each kind go to (022 ElteVia's upload
    ''' settings).
    ''' </summary>
    Public NotInheritable Class UploadConstants

        Private Sub New()
        End Sub

        Public Const ApplicationAttachmentUploadFolder As String = "ApplicationAttachments"

    End Class
End Namespace
