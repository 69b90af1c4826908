' Request body that names the position IDs that one action, given by ActionType, applies to.
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.PositionModels.ApiModels

    Public Class PerformPositionActionModel

        Public Property IDs As ICollection(Of Integer)

        Public Property ActionType As PositionManagementActionType

    End Class
End Namespace
