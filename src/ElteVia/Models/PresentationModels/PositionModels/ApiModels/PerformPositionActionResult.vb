' Reports the position IDs for which an action failed.
Imports MinuteTraqMisc

Namespace Models.PresentationModels.PositionModels.ApiModels
    Public Class PerformPositionActionResult
        Private ReadOnly mFailedPerformPositionActionFor As ICollection(Of Integer)

        ''' <summary>
        ''' Leaves FailedIDs as Nothing rather than an empty collection, so readers must check for
        ''' Nothing before iterating.
        ''' </summary>
        Friend Sub New()

        End Sub

        Friend Sub New(FailedPerformPositionActionFor As ICollection(Of Integer))
            ' Stores the caller's collection object itself, so later changes to it show through
            ' FailedIDs.
            mFailedPerformPositionActionFor = FailedPerformPositionActionFor
        End Sub

        Public ReadOnly Property FailedIDs As ICollection(Of Integer)
            Get
                Return mFailedPerformPositionActionFor
            End Get
        End Property


    End Class
End Namespace
