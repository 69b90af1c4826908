' Editable model for one appointment of a user to a position on a board, filled by model binding
' and JSON and checked by validation attributes before use. It serves two interfaces.
' IEditAppointment reads user, position, board, term-limit flag and dates, while
' IApplicationLookup exposes the linked application. The class itself works with DateWithoutTime
' dates, but the private explicit interface members present them as plain Date. That way code
' holding an IEditAppointment sees ordinary dates.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.My.Resources
Imports Newtonsoft.Json
Imports System.ComponentModel.DataAnnotations
Imports ElteVia.Models.Interfaces.AppointmentInterfaces
Imports ElteVia.Models.Interfaces
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.AppointmentModels

    Public Class AppointmentPositionModel
        Implements IEditAppointment, IApplicationLookup

#Region "IApplicationLookup implementation"
        Public Property Application() As Lookup Implements IApplicationLookup.Application
#End Region

        ''' <summary>
        ''' The user must be of the Member or Citizen portal type; WebUserToNormal is applied to the
        ''' same value.
        ''' </summary>
        <UserType(PortalUserType.Member, PortalUserType.Citizen)>
        <WebUserToNormal>
        Public Property User() As Lookup Implements IEditAppointment.User

        <NewOrTakenAppointment()>
        Public Property AppointmentID() As Integer Implements IEditAppointment.AppointmentID

        Public Property Position() As Lookup Implements IEditAppointment.Position

        Public Property Board() As Lookup Implements IEditAppointment.Board

        ''' <summary>
        ''' Start and end dates share the same minimum-date floor.
        ''' </summary>
        <MinDate("01/01/1753")>
        Public Property StartDate() As DateWithoutTime

        <MinDate("01/01/1753")>
        Public Property EndDate() As DateWithoutTime?

        ''' <summary>
        ''' JSON reads and writes AppointmentKind through DescriptionEnumConverter instead of the
        ''' default enum handling.
        ''' </summary>
        <JsonConverter(GetType(DescriptionEnumConverter))>
        Public Property AppointmentKind() As AppointmentKinds

        Public Property NotCountAgainstTermLimit() As Boolean Implements IEditAppointment.NotCountAgainstTermLimit

        <CanBeAdvertisedThrougthTheTerm>
        Public Property AdvertiseThroughTheEntireTerm() As Boolean?

        Public Property Priority() As Integer?

        Public Property NotBecomingVacant() As Boolean

#Region "IEditAppointment Members"

        ''' <summary>
        ''' The return relies on a conversion from DateWithoutTime to Date. Private explicit
        ''' implementation keeps this Date view off the class's public surface.
        ''' </summary>
        Private ReadOnly Property IEditAppointment_StartDate() As Date Implements IEditAppointment.StartDate
            Get
                Return Me.StartDate
            End Get
        End Property

        ''' <summary>
        ''' A missing end date (an open-ended appointment) passes through as Nothing, because the
        ''' conversion is lifted over the nullable.
        ''' </summary>
        Private ReadOnly Property IEditAppointment_EndDate() As Date? Implements IEditAppointment.EndDate
            Get
                Return Me.EndDate
            End Get
        End Property

#End Region

        Private ReadOnly mIsPositionAdvertisable As Boolean
        Public ReadOnly Property IsPositionAdvertisable() As Boolean
            Get
                Return Me.mIsPositionAdvertisable
            End Get
        End Property

        Public Property ReasonName() As String

        Public Property ReasonID() As Integer?

        ''' <summary>
        ''' Comments longer than 1000 characters fail validation with the Must_Be_Less_Than message.
        ''' </summary>
        <StringLength(1000, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property Comment() As String

    End Class

End Namespace
