' Carries a user account's editable values between the edit form and the server, with
' data-annotation attributes that set the checks each value must pass when the model is validated.
' The values cover login and password, name parts, private and public contact details, account
' status flags, delegates, department memberships, appointments, applications and custom fields.
' Through IUserNameLookup and IUserLoginLookup, code written against those interfaces reads and
' writes the same name and login values without knowing this type.
Imports M2Common
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports M2Common.ProfileConstants
Imports MinuteTraqMisc.LookupModels
Imports Newtonsoft.Json
Imports ElteVia.ValidationAttributes
Imports ElteVia.ValidationAttributes.CommonAttributes
Imports ElteVia.ValidationAttributes.Meeting
Imports ElteVia.ValidationAttributes.UserAccount
Imports ElteVia.Models.Interfaces.UserAccountInterfaces
Imports ElteVia.Models.PresentationModels.AppointmentModels
Imports ElteVia.Models.PresentationModels.ApplicationModels
Imports ElteVia.Models.PresentationModels.CustomFieldModels

Namespace Models.PresentationModels.UserModels
    Public Class UserAccountEditModel
        Implements Interfaces.UserAccountInterfaces.IUserNameLookup
        Implements IUserLoginLookup

#Region "Public Properties"

        ''' <summary>
        ''' Also serves as IUserNameLookup.UserID, so a value set under either name is the same
        ''' stored value.
        ''' </summary>
        Public Property UserAccountID As Integer Implements Interfaces.UserAccountInterfaces.IUserNameLookup.UserID

        ''' <summary>
        ''' IsBoardMember, CurrentUserCanEditGeneralDetails, UserType and DelegatedTo have no
        ''' setter, so their private backing fields can change only through code inside this class.
        ''' </summary>
        Private mIsBoardMember As Boolean
        Public ReadOnly Property IsBoardMember As Boolean
            Get
                Return mIsBoardMember
            End Get
        End Property

        Private mCurrentUserCanEditGeneralDetails As Boolean
        Public ReadOnly Property CurrentUserCanEditGeneralDetails As Boolean
            Get
                Return mCurrentUserCanEditGeneralDetails
            End Get
        End Property

        Public Property UserAccountInfoPopulated As Boolean
        Public Property BoardMemberInfoPopulated As Boolean

        Private mUserType As UserType
        ''' <summary>
        ''' Json.NET reads and writes UserType through DescriptionEnumConverter instead of its
        ''' built-in enum handling, so that converter decides the JSON form.
        ''' </summary>
        <JsonConverter(GetType(DescriptionEnumConverter))>
        Public ReadOnly Property UserType As UserType
            Get
                Return mUserType
            End Get
        End Property

        Private mDelegatedTo As ICollection(Of String)
        ''' <summary>
        ''' Returns the backing collection itself, not a copy, so callers can add or remove items
        ''' even though the property is read-only.
        ''' </summary>
        Public ReadOnly Property DelegatedTo As ICollection(Of String)
            Get
                Return mDelegatedTo
            End Get
        End Property

        ''' <summary>
        ''' Required rejects Nothing, empty and whitespace-only text, while StringLength passes
        ''' Nothing and caps the name at 160 characters; the string "^:;" is the argument handed to
        ''' NotContainsSimbols.
        ''' </summary>
        <Required()>
        <UserNameUnique(OnlyNormal:=True)>
        <StringLength(160, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        <NotContainsSimbols("^:;")>
        Public Property UserName As String Implements Interfaces.UserAccountInterfaces.IUserNameLookup.UserName

        ''' <summary>
        ''' Presence is checked by RequiredLogin rather than Required; the length cap and the "^:;"
        ''' argument match UserName's.
        ''' </summary>
        <RequiredLogin>
        <UserLoginUnique(OnlyNormal:=True)>
        <StringLength(160, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        <NotContainsSimbols("^:;")>
        Public Property UserLogin As String Implements Interfaces.UserAccountInterfaces.IUserLoginLookup.UserLogin

        ''' <summary>
        ''' No Required attribute here, and StringLength passes Nothing, so the 20-character maximum
        ''' applies only when a password is supplied.
        ''' </summary>
        <MinPasswordLength()>
        <StringLength(20, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        <NotEqualOldPassword()>
        <PasswordStrength()>
        Public Property Password As String

        ''' <summary>
        ''' Salutation and Title have only a 50-character cap, without the required check or the
        ''' "^:;" argument used on the name parts.
        ''' </summary>
        <StringLength(50, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property Salutation As String Implements Interfaces.UserAccountInterfaces.IUserNameLookup.Salutation

        ''' <summary>
        ''' FirstName and LastName are required; MiddleName has the same cap and argument but may be
        ''' left empty.
        ''' </summary>
        <Required()>
        <StringLength(50, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        <NotContainsSimbols("^:;")>
        Public Property FirstName As String Implements Interfaces.UserAccountInterfaces.IUserNameLookup.FirstName

        <StringLength(50, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        <NotContainsSimbols("^:;")>
        Public Property MiddleName As String Implements Interfaces.UserAccountInterfaces.IUserNameLookup.MiddleName

        <Required()>
        <StringLength(50, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        <NotContainsSimbols("^:;")>
        Public Property LastName As String Implements Interfaces.UserAccountInterfaces.IUserNameLookup.LastName

        <StringLength(50, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property Title As String Implements Interfaces.UserAccountInterfaces.IUserNameLookup.Title

        ''' <summary>
        ''' Email and PublicEmail carry identical rules but are stored separately, as are Phone and
        ''' PublicPhone and the two addresses, so each private value can differ from its public one.
        ''' </summary>
        <EmailAddressValidation(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                                ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Email_Not_Valid))>
        <StringLength(100, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property Email As String

        <EmailAddressValidation(ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                                ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Email_Not_Valid))>
        <StringLength(100, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property PublicEmail As String

        Public Property Address As UserAddressEditModel
        Public Property PublicAddress As UserAddressEditModel

        ''' <summary>
        ''' Accepts "(503) 555-0199", optionally followed by " x" and 1 to 8 digits, as in "(503)
        ''' 555-0199 x42"; "503-555-0199" fails. The longest match is 14 + 2 + 8 = 24 characters, so
        ''' the 25-character cap never rejects a value the pattern accepts. RegularExpression passes
        ''' Nothing and empty text, so the phone is optional.
        ''' </summary>
        <RegularExpression("^\([0-9]{3}\)\s[0-9]{3}-[0-9]{4}(\sx[0-9]{1,8})?$", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                           ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.PhoneNumber_Incorrect_Format))>
        <StringLength(25, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property Phone As String

        <RegularExpression("^\([0-9]{3}\)\s[0-9]{3}-[0-9]{4}(\sx[0-9]{1,8})?$", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                           ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.PhoneNumber_Incorrect_Format))>
        <StringLength(25, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property PublicPhone As String

        ''' <summary>
        ''' Only a length cap applies; unlike Phone, there is no format pattern.
        ''' </summary>
        <StringLength(25, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property Fax As String

        <StringLength(8000, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property BoardMemberBio As String
        Public Property Permissions As PermissionEditModel
        Public Property ChangePasswordNextLogin As Boolean

        <MinDate("01/01/1753")>
        Public Property DisableAccountOnDate As Date?
        Public Property Disabled As Boolean

        Public Property Inactive As Boolean

        Public Property AvatarID As String
        Public Property SignatureID As String

        <MeetingGroupExists()>
        Public Property DefaultMeetingGroup As Lookup

        ''' <summary>
        ''' A property-level attribute receives the whole collection, so Delegates checks the list
        ''' as one value.
        ''' </summary>
        <Delegates()>
        Public Property Delegates As ICollection(Of Lookup)

        Public Property NoApprovals As Boolean
        Public Property DisableEmailNotices As Boolean
        Public Property DisableEmailDashboard As Boolean
        Public Property UpdateRecipientAutomatically As Boolean
        Public Property IsLocked As Boolean
        Public Property LockReason As String
        Public Property SendPasswordToUser As Boolean
        ''' <summary>
        ''' Nullable, so the date may stay unset.
        ''' </summary>
        <MinDate("01/01/1800")>
        <ErlierThanToday>
        Public Property BirthDate As Date?
        Public Property Gender As Lookup
        Public Property Ethnicity As Lookup

        ''' <summary>
        ''' Each of the three attributes receives the entire DepartmentUsers collection, so every
        ''' check sees all entries at once.
        ''' </summary>
        <DepartmentUserPermission()>
        <DepartmentUserDepartmentUnique()>
        <DepartmentUsersPrimeValidation()>
        Public Property DepartmentUsers As ICollection(Of DepartmentUserMemberModel)

        Public Property ActiveAndPendingAppointments As ICollection(Of AppointmentEditModel)
        Public Property ClosedAppointments As ICollection(Of AppointmentEditModel)
        Public Property Applications As IEnumerable(Of ApplicationListViewModel)

        ''' <summary>
        ''' Both collections are typed by the base BaseCustomFieldModel, so entries may be instances
        ''' of derived field model types.
        ''' </summary>
        Public Property UserCustomFields As ICollection(Of BaseCustomFieldModel)
        Public Property MemberCustomFields As ICollection(Of BaseCustomFieldModel)

#End Region


        ''' <summary>
        ''' Leaves every property at its default: Nothing for strings, dates, lookups, nested models
        ''' and collections, 0 for UserAccountID and False for flags, so collections must be
        ''' assigned before items are added.
        ''' </summary>
        Public Sub New()


        End Sub

    End Class
End Namespace
