' Reason for an appointment, with a flag for being inactive, a built-in flag derived from its ID,
' and a deletable flag.
Namespace Models.PresentationModels.AppointmentModels
    Public Class AppointmentReasonModel
        Private ReadOnly mIsDeletable As Boolean
        Friend Sub New()

        End Sub
        Public Property ID() As Integer
        Public Property Name() As String
        Public Property IsInactive() As Boolean
        ''' <summary>
        ''' IDs below 1000 count as defaults, so 999 gives True and 1000 gives False.
        ''' </summary>
        Public ReadOnly Property IsDefault() As Boolean
            Get
                Return ID < 1000
            End Get
        End Property
        Public ReadOnly Property IsDeletable() As Boolean
            Get
                Return mIsDeletable
            End Get
        End Property
    End Class
End Namespace
