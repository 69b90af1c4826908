' Editable appointment model carrying the user, position, board, term dates and appointing source,
' implementing IEditAppointment and IAppointedBy. Several interface members are private properties
' that adapt the flat public properties. For example, Position plus PositionID become a Lookup,
' and FromDate becomes a Date, so interface callers and public callers see different shapes of the
' same data. Term, status and permission values are read-only fields. Validation attributes check
' the appointment ID, the dates and the appointing source.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.Interfaces
Imports System.ComponentModel.DataAnnotations

Namespace Models.PresentationModels.AppointmentModels
Public Class AppointmentEditModel
    Implements AppointmentInterfaces.IEditAppointment
    Implements DepartmentInterfaces.IAppointedBy

    Private ReadOnly mPrefix As String
    Private ReadOnly mStatus As String
    Private ReadOnly mTermNumber As Integer
    Private ReadOnly mPositionTermDuration As Integer
    Private ReadOnly mPositionTermLimit As Integer
    Private ReadOnly mPositionBreakDuration As Integer
    Private ReadOnly mApplicationID As Integer
    Private ReadOnly mPositionTermNotLimited As Boolean
    Private ReadOnly mIsLifeTime As Boolean
    Private ReadOnly mCanViewApplication As Boolean
    Private ReadOnly mIsPositionActive As Boolean

    Private ReadOnly mAgendaItemID As Integer?
    Private ReadOnly mPredecessor As Lookup

    ''' <summary>
    ''' Public and settable, and checked by NewOrTakenAppointment. It implements
    ''' IEditAppointment.AppointmentID directly, unlike Position and Board, which go through private
    ''' adapters.
    ''' </summary>
    <NewOrTakenAppointment>
    Public Property AppointmentID As Integer Implements AppointmentInterfaces.IEditAppointment.AppointmentID

    Public Property User As Lookup Implements AppointmentInterfaces.IEditAppointment.User

    Private mPositionLookup As Lookup

    ''' <summary>
    ''' Private, so it is reachable only through IEditAppointment.Position. The getter builds a
    ''' Lookup from PositionID and Position on first read and caches it, so later direct edits to
    ''' those two properties are not reflected. The setter needs a non-Nothing value, because it
    ''' copies Name and IDInt back into Position and PositionID.
    ''' </summary>
    Private Property PositionLookup As Lookup Implements AppointmentInterfaces.IEditAppointment.Position
        Get
            If mPositionLookup Is Nothing Then
                mPositionLookup = New Lookup(PositionID, Position)
            End If
            Return mPositionLookup
        End Get
        Set(value As Lookup)
            mPositionLookup = value
            Position = value.Name
            PositionID = value.IDInt
        End Set
    End Property

    Public Property Position As String

    Public Property Board As String

    Private mBoardLookup As Lookup

    ''' <summary>
    ''' Same pattern as PositionLookup, applied to the board. The Lookup is cached on first read
    ''' from BoardID and Board, and the setter copies Name and IDInt back, so it must not receive
    ''' Nothing.
    ''' </summary>
    Private Property BoardLookup As Lookup Implements AppointmentInterfaces.IEditAppointment.Board
        Get
            If mBoardLookup Is Nothing Then
                mBoardLookup = New Lookup(BoardID, Board)
            End If
            Return mBoardLookup
        End Get
        Set(value As Lookup)
            mBoardLookup = value
            Board = value.Name
            BoardID = value.IDInt
        End Set
    End Property

    Public Property PositionID As Integer
    Public Property BoardID As Integer

    Public ReadOnly Property Status As String
        Get
            Return mStatus
        End Get
    End Property

    Public ReadOnly Property TermNumber As Integer
        Get
            Return mTermNumber
        End Get
    End Property

    Public ReadOnly Property Prefix As String
        Get
            Return mPrefix
        End Get
    End Property

    Public ReadOnly Property ApplicationID As Integer
        Get
            Return mApplicationID
        End Get
    End Property

    Public ReadOnly Property PositionTermDuration As Integer
        Get
            Return mPositionTermDuration
        End Get
    End Property

    Public ReadOnly Property PositionTermLimit As Integer
        Get
            Return mPositionTermLimit
        End Get
    End Property

    Public ReadOnly Property PositionTermNotLimited As Boolean
        Get
            Return mPositionTermNotLimited
        End Get
    End Property

    Public ReadOnly Property PositionBreakDuration As Integer
        Get
            Return mPositionBreakDuration
        End Get
    End Property

    Public ReadOnly Property IsLifeTime As Boolean
        Get
            Return mIsLifeTime
        End Get
    End Property

    Public ReadOnly Property CanViewApplication As Boolean
        Get
            Return mCanViewApplication
        End Get
    End Property

    ''' <summary>
    ''' FromDate and ToDate share the MinDate attribute. ToDate is nullable, so Nothing is allowed
    ''' for it.
    ''' </summary>
    <MinDate("01/01/1753")>
    Public Property FromDate As DateWithoutTime

    <MinDate("01/01/1753")>
    Public Property ToDate As DateWithoutTime?

    ''' <summary>
    ''' Interface-only view of FromDate as a plain Date, relying on DateWithoutTime converting to
    ''' Date. EndDate does the same for the optional ToDate.
    ''' </summary>
    Private ReadOnly Property StartDate As Date Implements AppointmentInterfaces.IEditAppointment.StartDate
        Get
            Return FromDate
        End Get
    End Property

    Private ReadOnly Property EndDate As Date? Implements AppointmentInterfaces.IEditAppointment.EndDate
        Get
            Return ToDate
        End Get
    End Property

    Public ReadOnly Property AgendaItemID As Integer?
        Get
            Return mAgendaItemID
        End Get
    End Property

    Public ReadOnly Property Predecessor As Lookup
        Get
            Return mPredecessor
        End Get
    End Property

    Public Property SwornInBy As SwearInModel

    Public Property NotCountAgainstTermLimit As Boolean Implements AppointmentInterfaces.IEditAppointment.NotCountAgainstTermLimit

    ''' <summary>
    ''' Required and nullable, so a missing value fails Required instead of silently defaulting to
    ''' the enum's zero member. Json.NET reads and writes it through DescriptionEnumConverter.
    ''' </summary>
    <Required()>
    <AppointedByCorrect()>
    <AppointedBySpecifiedSettingOne()>
    <Newtonsoft.Json.JsonConverter(GetType(DescriptionEnumConverter))>
    Public Property AppointedBy As Enums.AppointmentTypes? Implements DepartmentInterfaces.IAppointedBy.AppointedBy

    ''' <summary>
    ''' AppointedByUser, AppointedByDepartment and AppointedByExternalAgency are the appointing
    ''' sources that IAppointedBy exposes next to AppointedBy. Each carries its own attribute, and
    ''' StringLength caps the agency name at 250 characters.
    ''' </summary>
    <UserType(PortalUserType.Administrator)>
    Public Property AppointedByUser As Lookup Implements DepartmentInterfaces.IAppointedBy.AppointedByUser

    <DepartmentLookupExists(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Does_Not_Exists")>
    Public Property AppointedByDepartment As Lookup Implements DepartmentInterfaces.IAppointedBy.AppointedByDepartment

    <StringLength(250, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
    Public Property AppointedByExternalAgency As String Implements DepartmentInterfaces.IAppointedBy.AppointedByExternalAgency

    Public ReadOnly Property IsPositionActive As Boolean
        Get
            Return mIsPositionActive
        End Get
    End Property
End Class
End Namespace
