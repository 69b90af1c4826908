' Extends DepartmentUserCommonModel with a Prime flag and a department given as a
' MeetingGroupLookupModel; only code in this assembly can construct it.
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.DepartmentModels.ApiModels

Namespace Models.PresentationModels.UserModels

    Public Class DepartmentUserMemberModel
        Inherits DepartmentUserCommonModel

        Friend Sub New()
        End Sub

        Public Property Prime As Boolean

        Public Property Department As MeetingGroupLookupModel

    End Class
End Namespace
