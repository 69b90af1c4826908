' Describes one expiring entry as three read-only strings: the board, the position and who holds
' it now. It does not inherit BaseNotificationModel, and ExpiringAppointmentsNotificationModel
' holds these items in its two collections.
Namespace Models.PresentationModels.NotificationModels

    Public Class ExpiringAppointmentItemNotificationModel

        Private ReadOnly mBoard As String
        Private ReadOnly mPosition As String
        ''' <summary>
        ''' Login of the current occupier of the position.
        ''' </summary>
        Private ReadOnly mCurrentlyOccupiedBy As String

        ''' <summary>
        ''' Each property returns its field unchanged, so Nothing passes through to the reader.
        ''' </summary>
        Public ReadOnly Property Board As String
            Get
                Return mBoard
            End Get
        End Property

        Public ReadOnly Property Position As String
            Get
                Return mPosition
            End Get
        End Property

        Public ReadOnly Property CurrentlyOccupiedBy As String
            Get
                Return mCurrentlyOccupiedBy
            End Get
        End Property

    End Class

End Namespace
