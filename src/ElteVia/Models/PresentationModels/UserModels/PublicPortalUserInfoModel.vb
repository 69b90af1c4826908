' Extends PublicApiUserInfoModel with an address string, an avatar URL and a
' DepartmentSettingsModel, each in a ReadOnly field behind a getter-only property; the Friend
' constructor limits creation to this assembly.
Imports ElteVia.Models.PresentationModels.DepartmentModels
Imports ElteVia.Models.PresentationModels.DepartmentModels.PublicApiModels

Namespace Models.PresentationModels.UserModels
    Public Class PublicPortalUserInfoModel
        Inherits PublicApiUserInfoModel

        Private ReadOnly mAvatarUrl As String

        Private ReadOnly mAddress As String

        Private ReadOnly mDepartmentSettings As DepartmentSettingsModel

        Friend Sub New()
        End Sub

        Public ReadOnly Property Address As String
            Get
                Return mAddress
            End Get
        End Property

        Public ReadOnly Property AvatarUrl As String
            Get
                Return mAvatarUrl
            End Get
        End Property

        Public ReadOnly Property DepartmentSettings As DepartmentSettingsModel
            Get
                Return mDepartmentSettings
            End Get
        End Property

    End Class
End Namespace
