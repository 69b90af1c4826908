' Pairs an application ID with a collection of position short models; both are fixed at
' construction and exposed read-only.
Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationIntentsModel
        Public ReadOnly Property ApplicationID As Integer
            Get
                Return mApplicationID
            End Get
        End Property
        Private ReadOnly mApplicationID As Integer
        Public ReadOnly Property DepartmentsAndPositions As ICollection(Of PositionModels.ApiModels.PositionShortModel)
            Get
                Return mDepartmentsAndPositions
            End Get
        End Property
        Private ReadOnly mDepartmentsAndPositions As ICollection(Of PositionModels.ApiModels.PositionShortModel)
        ''' <summary>
        ''' Stores the collection reference as passed, so later changes the caller makes to that
        ''' collection show through DepartmentsAndPositions.
        ''' </summary>
        Public Sub New(DepartmentsAndPositions As ICollection(Of PositionModels.ApiModels.PositionShortModel), ApplicationID As Integer)
            Me.mDepartmentsAndPositions = DepartmentsAndPositions
            Me.mApplicationID = ApplicationID
        End Sub
    End Class
End Namespace
