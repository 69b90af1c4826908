' Models one department chosen on an application: its priority, an IsAllPositions flag,
' qualification IDs and the selected positions. DepartmentExists and PositionExists check the
' submitted IDs during validation.
Imports ElteVia.ValidationAttributes

Namespace Models.PresentationModels.ApplicationModels
    Public Class ApplicationDepartmentPositionListView
        Private ReadOnly mDepartmentPositionsName As String

        <DepartmentExists>
        Public Property DepartmentID As Integer
        Public Property DepartmentName As String
        ''' <summary>
        ''' Byte limits Priority to 0–255, so a negative or larger value cannot be stored.
        ''' </summary>
        Public Property Priority As Byte
        Public Property IsAllPositions As Boolean
        ''' <summary>
        ''' These are qualification IDs, not detail objects.
        ''' </summary>
        Public Property Qualifications As IEnumerable(Of Integer)
        Public Property ApplicationPositionList As List(Of ApplicationAppointmentPositionModel)

        Public ReadOnly Property DepartmentPositionsName As String
            Get
                Return mDepartmentPositionsName
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One selected position. Validation checks its ID, and it can carry its own qualification IDs
    ''' separately from the department's.
    ''' </summary>
    Public Class ApplicationAppointmentPositionModel
        <PositionExists>
        Public Property PositionID As Integer
        Public Property Qualifications As IEnumerable(Of Integer)
        Public Property PositionTitle As String
    End Class
End Namespace
