' Edit model for a board member. It combines a user lookup, a public bio, email and phone with
' length and format validation, and collections of active and closed appointments and
' applications. The User property implements IUserLookup by storing the lookup in a private field.
' Email, Phone and the edit-permission flag are read-only values exposed alongside the editable
' public contact details.
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.Interfaces.UserAccountInterfaces
Imports ElteVia.ValidationAttributes

Namespace Models.PresentationModels.DepartmentModels.ApiModels
    Public Class BoardMemberEditModel
        Implements IUserLookup

        Private ReadOnly mEmail As String
        Private ReadOnly mPhone As String
        Private ReadOnly mCurrentUserCanEditGeneralDetails As Boolean
        Private _Member As Lookup

        ''' <summary>
        ''' Friend constructor, so only code in the same assembly can create instances directly.
        ''' </summary>
        Friend Sub New()

        End Sub

        ''' <summary>
        ''' Validation restricts the chosen user to the attendee or guest portal user types.
        ''' </summary>
        <UserType(PortalUserType.Attendee, PortalUserType.Guest)>
        Public Property User As Lookup Implements IUserLookup.User
            Get
                Return _Member
            End Get
            Set(ByVal value As Lookup)
                _Member = value
            End Set
        End Property

        Public ReadOnly Property Email As String
            Get
                Return mEmail
            End Get
        End Property

        Public ReadOnly Property Phone As String
            Get
                Return mPhone
            End Get
        End Property

        Public ReadOnly Property CurrentUserCanEditGeneralDetails() As Boolean
            Get
                Return mCurrentUserCanEditGeneralDetails
            End Get
        End Property

        Public Property AvatarID() As String

        <StringLength(8000, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Must_Be_Less_Than")>
        Public Property BoardMemberBio As String

        ''' <summary>
        ''' PublicEmail must pass address validation and stay within 100 characters, while
        ''' PublicPhone allows 25. These public values are separate from the read-only Email and
        ''' Phone.
        ''' </summary>
        <EmailAddressValidation(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Email_Not_Valid")>
        <StringLength(100, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Must_Be_Less_Than")>
        Public Property PublicEmail As String

        <StringLength(25, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Must_Be_Less_Than")>
        Public Property PublicPhone As String

        ''' <summary>
        ''' Appointments are split into active and closed collections, both using the appointment
        ''' edit model.
        ''' </summary>
        Public Property ActiveAppointments As ICollection(Of AppointmentModels.AppointmentEditModel)

        Public Property ClosedAppointments As ICollection(Of AppointmentModels.AppointmentEditModel)

        Public Property Applications As IEnumerable(Of ApplicationModels.ApplicationListViewModel)

    End Class
End Namespace
