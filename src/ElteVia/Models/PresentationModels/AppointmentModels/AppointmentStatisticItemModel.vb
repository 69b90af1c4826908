' Immutable data point pairing a date with four counts of expiring and reappointable appointments.
' The constructor stores the values unchecked, and the properties read them back.
Imports MinuteTraqMisc

Namespace Models.PresentationModels.AppointmentModels
    Public Class AppointmentStatisticItemModel
        Private ReadOnly mDate As Date
        Private ReadOnly mTotal As Integer
        Private ReadOnly mNewAppointed As Integer
        Private ReadOnly mReappointed As Integer
        Private ReadOnly mCanBeReappointed As Integer

        ''' <summary>
        ''' Counts are stored as passed, with no check for negatives or for parts exceeding the
        ''' total.
        ''' </summary>
        Public Sub New([Date] As Date, Total As Integer, NewAppointed As Integer, Reappointed As Integer, CanBeReappointed As Integer)
            mDate = [Date]
            mTotal = Total
            mNewAppointed = NewAppointed
            mReappointed = Reappointed
            mCanBeReappointed = CanBeReappointed
        End Sub

        ''' <summary>
        ''' The stored Date is converted to DateWithoutTime on every read. The field itself keeps
        ''' whatever Date the caller supplied.
        ''' </summary>
        Public ReadOnly Property [Date]() As DateWithoutTime
            Get
                Return CType(mDate, DateWithoutTime)
            End Get
        End Property

        ''' <summary>
        ''' Constructor parameters and properties use different names: Total is read back as
        ''' ExpiringTotal, NewAppointed as ExpiringNewAppointed and Reappointed as
        ''' ExpiringReappointed.
        ''' </summary>
        Public ReadOnly Property ExpiringTotal() As Integer
            Get
                Return mTotal
            End Get
        End Property

        Public ReadOnly Property ExpiringNewAppointed() As Integer
            Get
                Return mNewAppointed
            End Get
        End Property

        Public ReadOnly Property ExpiringReappointed() As Integer
            Get
                Return mReappointed
            End Get
        End Property

        Public ReadOnly Property CanBeReappointed() As Integer
            Get
                Return mCanBeReappointed
            End Get
        End Property
    End Class
End Namespace
