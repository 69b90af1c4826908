' Read-only row for a printed appointments report. It gives the department and position appointed
' to, meeting frequency, clerk and chairperson names with their contact information, and the
' appointment's date range. All values sit in ReadOnly fields behind getters with no setters, so a
' row can't change while it is printed.
Imports ElteVia.BaseModels
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.ItemModels

Namespace Models.PresentationModels.AppointmentModels.Printout
    Public Class AppointmentsPrintoutItemModel

        Private ReadOnly mAppointedDepartment As String
        Private ReadOnly mAppointedPosition As String
        Private ReadOnly mMeetingFrequency As String
        ''' <summary>
        ''' Contact information for clerk and chairperson is held as one preformatted string each,
        ''' not as separate phone and email values.
        ''' </summary>
        Private ReadOnly mClerkContactInfo As String
        Private ReadOnly mChairpersonContactInfo As String
        Private ReadOnly mClerkName As String
        Private ReadOnly mChairpersonName As String
        ''' <summary>
        ''' The start date is always present. The end date is nullable, so an open-ended appointment
        ''' prints without one.
        ''' </summary>
        Private ReadOnly mAppointmentStartDate As DateWithoutTime
        Private ReadOnly mAppointmentEndDate As DateWithoutTime?

        Public ReadOnly Property AppointedDepartment() As String
            Get
                Return Me.mAppointedDepartment
            End Get
        End Property

        Public ReadOnly Property AppointedPosition() As String
            Get
                Return Me.mAppointedPosition
            End Get
        End Property

        Public ReadOnly Property MeetingFrequency() As String
            Get
                Return Me.mMeetingFrequency
            End Get
        End Property

        Public ReadOnly Property ClerkContactInfo() As String
            Get
                Return Me.mClerkContactInfo
            End Get
        End Property

        Public ReadOnly Property ChairpersonContactInfo() As String
            Get
                Return Me.mChairpersonContactInfo
            End Get
        End Property

        Public ReadOnly Property AppointmentStartDate() As DateWithoutTime
            Get
                Return Me.mAppointmentStartDate
            End Get
        End Property

        Public ReadOnly Property AppointmentEndDate() As DateWithoutTime?
            Get
                Return Me.mAppointmentEndDate
            End Get
        End Property

        ''' <summary>
        ''' The names are kept apart from the contact strings above; the report pairs ClerkName with
        ''' ClerkContactInfo and ChairpersonName with ChairpersonContactInfo.
        ''' </summary>
        Public ReadOnly Property ClerkName() As String
            Get
                Return Me.mClerkName
            End Get
        End Property

        Public ReadOnly Property ChairpersonName() As String
            Get
                Return Me.mChairpersonName
            End Get
        End Property
    End Class
End Namespace
