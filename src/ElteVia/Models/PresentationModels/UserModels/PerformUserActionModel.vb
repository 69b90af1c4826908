' Requests one UserManagementActionType applied to a collection of user ids.
Imports MinuteTraqMisc.Enums
Namespace Models.PresentationModels.UserModels
    Public Class PerformUserActionModel
        Public Property UserIDs As ICollection(Of Integer)
        Public Property ActionType As UserManagementActionType
    End Class
End Namespace
