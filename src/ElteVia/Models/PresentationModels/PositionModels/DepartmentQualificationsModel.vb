Namespace Models.PresentationModels.PositionModels

    ''' <summary>
    ''' A department's qualification IDs, together with its positions and each position's own
    ''' qualification IDs.
    ''' </summary>
    Public Class DepartmentQualificationsModel

        Private ReadOnly mID As Integer
        Private ReadOnly mName As String
        Private ReadOnly mPositions As IEnumerable(Of PositionQualificationsModel)
        ''' <summary>
        ''' Qualifications holds IDs only, so names have to be looked up separately.
        ''' </summary>
        Private ReadOnly mQualifications As IEnumerable(Of Integer)

        ''' <summary>
        ''' do not remove or set protected, it's used in ModelState deserialization, which always uses 0 parameter constructor, otherwise this class will be sent as string and errors will occure
        ''' </summary>
        Friend Sub New()

        End Sub
        Public ReadOnly Property ID As Integer
            Get
                Return mID
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return mName
            End Get
        End Property

        Public ReadOnly Property Positions As IEnumerable(Of PositionQualificationsModel)
            Get
                Return mPositions
            End Get
        End Property

        Public ReadOnly Property Qualifications As IEnumerable(Of Integer)
            Get
                Return mQualifications
            End Get
        End Property
    End Class

End Namespace
