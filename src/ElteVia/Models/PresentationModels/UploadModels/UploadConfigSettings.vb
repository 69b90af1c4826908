Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.Utility
Imports ElteVia.PresentationModels.UploadModels

Namespace Models.PresentationModels.UploadModels

    Public Module UploadConfigSettings

        Public ReadOnly UploadConfigs As New Dictionary(Of UploadTypes, UploadConfig) From {
                            {UploadTypes.ApplicationAttachment, New UploadConfig() With {.Path = UploadConstants.ApplicationAttachmentUploadFolder, .Extensions = String.Empty, .IsImage = False}}
                        }

        ''' <summary>
        '''  generate new format of file path
        ''' </summary>
        ''' <returns>app attacment path</returns>
        Function GenerateApplicationFolderName(ApplicationId As Integer) As String
            ' Pads the ID to 16 digits, e.g. 42 becomes "0000000000000042".
            Return CStr(ApplicationId).PadLeft(16, "0"c)
        End Function

        ''' <summary>
        ''' generate new format of content file path
        ''' </summary>
        ''' <returns>content file path</returns>
        Function GenerateContentFileFolderName(ContentFileID As Integer) As String
            ' Pads to 19 digits and keeps the first 16, which drops the last three digits. 42
            ' gives "0000000000000000" and 12345 gives "0000000000000012", so IDs 0 to 999 share
            ' one folder.
            Return CStr(ContentFileID).PadLeft(19, "0"c).Substring(0, 16)
        End Function
    End Module

End Namespace
