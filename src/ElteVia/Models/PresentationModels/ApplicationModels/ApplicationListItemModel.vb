' Defines one application list row (an Int64 ID, update time, type and positions) and a list
' wrapper that decides whether the find-board button is visible.
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationListItemModel
        Public Property ApplicationID As Int64
        Public Property UpdatedDate As DateTime
        Public Property ApplicationType As ApplicationTypes
        Public Property ApplicationDepartmentPositionList As IEnumerable(Of ApplicationDepartmentPositionListView)
    End Class

    Public Class ApplicationListModel
        Public ReadOnly Property Applicaitons As ICollection(Of ApplicationListItemModel)
            Get
                Return mApplications
            End Get
        End Property
        Public ReadOnly Property IsVisibleFindBoardButton As Boolean
            Get
                ' True only when position advertisement is enabled and the collection is non-null
                ' and empty. A Nothing collection gives False, and one or more items also give
                ' False.
                Return mPositionAdvertisementEnabled AndAlso mApplications IsNot Nothing AndAlso Not mApplications.Any()
            End Get
        End Property
        Private ReadOnly mApplications As ICollection(Of ApplicationListItemModel)
        Private ReadOnly mPositionAdvertisementEnabled As Boolean
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can construct the list.
        ''' </summary>
        Friend Sub New(Applications As ICollection(Of ApplicationListItemModel), PositionAdvertisementEnabled As Boolean)
            Me.mApplications = Applications
            Me.mPositionAdvertisementEnabled = PositionAdvertisementEnabled
        End Sub
    End Class
End Namespace
