' Edit model for a position. Its writable properties carry the position settings and are checked
' by data-annotation and custom validation attributes. Its read-only properties describe the
' current appointment, with its member and board. The four AppointedBy properties implement
' IAppointedBy, and AppointedBy goes to and from JSON through DescriptionEnumConverter.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.Interfaces.DepartmentInterfaces
Imports ElteVia.ValidationAttributes.CommonAttributes
Imports MinuteTraqMisc.Extensions
Imports Newtonsoft.Json

Namespace Models.PresentationModels.PositionModels.ApiModels
    Public Class PositionEditModel
        Implements IAppointedBy

        ''' <summary>
        ''' Exposed only through CanBeAdvertising; of the two advertising flags, only DoNotAdvertise
        ''' is writable.
        ''' </summary>
        Private ReadOnly mCanBeAdvertising As Boolean
#Region " IAppointed By "
        Private ReadOnly mNotCountAgainstTermLimit As Boolean
        Private ReadOnly mAppointmentID As Integer
        ''' <summary>
        ''' Nothing when no term number is known.
        ''' </summary>
        Private ReadOnly mTermNumber As Integer?
        ''' <summary>
        ''' Held as Date?, while StartDate returns DateWithoutTime? and converts the value on each
        ''' read; the other appointment dates are already stored as DateWithoutTime?.
        ''' </summary>
        Private ReadOnly mStartDate As Date?
        Private ReadOnly mEndDate As DateWithoutTime?
        ''' <summary>
        ''' IsSwornIn uses only whether this holds a value, and SwornInDate turns Nothing into
        ''' Date.MinValue.
        ''' </summary>
        Private ReadOnly mSwornInDate As DateWithoutTime?
        Private ReadOnly mNextAppointmentStartDate As DateWithoutTime?
        Private ReadOnly mAppointmentType As String
        Private ReadOnly mMember As String
        Private ReadOnly mBoard As String
        Private ReadOnly mPredecessor As String
        Private ReadOnly mPredecessorReason As String
        Private ReadOnly mMemberID As Integer
        Private ReadOnly mBoardID As Integer
#End Region

        ''' <summary>
        ''' Has no validation attribute and reads 0 when not supplied.
        ''' </summary>
        Public Property PositionID As Integer
        ''' <summary>
        ''' Required, at most 100 characters, and it must also pass NotContainsSimbols with "^;".
        ''' </summary>
        <Required>
        <MaxLength(100)>
        <NotContainsSimbols("^;")>
        Public Property PositionName As String
        ''' <summary>
        ''' Range(1, Integer.MaxValue) rejects 0 and negative numbers, so a missing number, which
        ''' defaults to 0, fails validation.
        ''' </summary>
        <Range(1, Integer.MaxValue)>
        Public Property PositionNumber As Integer
        ''' <summary>
        ''' Required on a nullable enum, so Nothing fails validation; the two custom attributes add
        ''' further checks on the chosen value.
        ''' </summary>
        <Required>
        <AppointedByCorrect()>
        <AppointedBySpecifiedSettingOne()>
        <JsonConverter(GetType(DescriptionEnumConverter))> Public Property AppointedBy As AppointmentTypes? Implements IAppointedBy.AppointedBy
        ''' <summary>
        ''' Validated by UserType with PortalUserType.Member.
        ''' </summary>
        <UserType(PortalUserType.Member)>
        Public Property AppointedByUser As Lookup Implements IAppointedBy.AppointedByUser
        ''' <summary>
        ''' On failure, DepartmentLookupExists reports the Does_Not_Exists message from
        ''' ValidationMessages.
        ''' </summary>
        <DepartmentLookupExists(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Does_Not_Exists")>
        Public Property AppointedByDepartment As Lookup Implements IAppointedBy.AppointedByDepartment
        ''' <summary>
        ''' At most 250 characters, with the error text taken from the Must_Be_Less_Than resource.
        ''' </summary>
        <StringLength(250, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property AppointedByExternalAgency As String Implements IAppointedBy.AppointedByExternalAgency
        Public Property DoNotAdvertise As Boolean
        Public ReadOnly Property CanBeAdvertising As Boolean
            Get
                Return mCanBeAdvertising
            End Get
        End Property
        Public Property PositionStatus As String
        Public Property Qualifications As ICollection(Of Lookup)
        ''' <summary>
        ''' The term settings are nullable, so Nothing means no value was given, which is distinct
        ''' from 0; TermsNumberNotLimited likewise has three states.
        ''' </summary>
        Public Property TermDuration As Integer?
        Public Property TermLimit As Integer?
        Public Property TermsNumberNotLimited As Boolean?
        Public Property BreakDuration As Integer?
        ''' <summary>
        ''' ActiveStatus is checked by MakeInactiveOccupiedPosition.
        ''' </summary>
        <MakeInactiveOccupiedPosition>
        Public Property ActiveStatus As Boolean

        Public Property SettingsOverridden As Boolean

        Public Property IsLifeTime As Boolean

#Region " IAppointed By "
        Public ReadOnly Property AppointmentID As Integer
            Get
                Return mAppointmentID
            End Get
        End Property

        Public ReadOnly Property TermNumber As Integer?
            Get
                Return mTermNumber
            End Get
        End Property

        Public ReadOnly Property StartDate As DateWithoutTime?
            Get
                Return mStartDate
            End Get
        End Property

        Public ReadOnly Property EndDate As DateWithoutTime?
            Get
                Return mEndDate
            End Get
        End Property

        ''' <summary>
        ''' True whenever a sworn-in date is stored, whatever that date is.
        ''' </summary>
        Public ReadOnly Property IsSwornIn As Boolean
            Get
                Return mSwornInDate.HasValue
            End Get
        End Property

        Public ReadOnly Property AppointmentType As String
            Get
                Return mAppointmentType
            End Get
        End Property

        Public ReadOnly Property Member As String
            Get
                Return mMember
            End Get
        End Property

        Public ReadOnly Property MemberID As Integer
            Get
                Return mMemberID
            End Get
        End Property


        Public ReadOnly Property NotCountAgainstTermLimit As Boolean
            Get
                Return mNotCountAgainstTermLimit
            End Get
        End Property

        ''' <summary>
        ''' Non-nullable view of the sworn-in date that returns Date.MinValue when none is stored,
        ''' so test IsSwornIn rather than comparing with MinValue.
        ''' </summary>
        Public ReadOnly Property SwornInDate As Date
            Get
                Return If(mSwornInDate.HasValue, mSwornInDate.Value, Date.MinValue)
            End Get
        End Property

        Public ReadOnly Property Board As String
            Get
                Return mBoard
            End Get
        End Property

        Public ReadOnly Property BoardID As Integer
            Get
                Return mBoardID
            End Get
        End Property


        Public ReadOnly Property Predecessor As String
            Get
                Return mPredecessor
            End Get
        End Property

        Public ReadOnly Property PredecessorReason As String
            Get
                Return mPredecessorReason
            End Get
        End Property

        Public ReadOnly Property NextAppointmentStartDate As DateWithoutTime?
            Get
                Return mNextAppointmentStartDate
            End Get
        End Property
#End Region

    End Class
End Namespace
