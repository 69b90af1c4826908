' Presentation models for a user's application: UserApplicationModel carries the applicant's
' identity, email, birth date, lookups and an array of UserPhoneModel entries. Data-annotation
' attributes check the format of single properties, while Validate adds required-field checks.
' Those required checks apply only when UserID is zero or negative. The model remembers that it
' has been validated, so the body of Validate runs once per instance.
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.Interfaces.UserAccountInterfaces
Imports System.ComponentModel.DataAnnotations

Namespace Models.PresentationModels.ApplicationModels
Public Class UserApplicationModel
    Implements IValidatableObject
    Implements IUserNameLookup
    Implements IUserName

    ''' <summary>
    ''' Set at the end of the first Validate call. After that, Validate returns an empty list, so
    ''' the required-field errors are reported only by the first run on this instance.
    ''' </summary>
    Private mIsValidated As Boolean

    Property ApplicationUserID As Long

    Property UserID As Integer Implements IUserNameLookup.UserID

    Property UserName As String Implements IUserNameLookup.UserName

    ''' <summary>
    ''' Accepts only Mr, Mrs or Ms, each with or without a trailing period, so "Dr." or "mr" fail.
    ''' Null or empty values pass, because RegularExpressionAttribute skips them.
    ''' </summary>
    <RegularExpression("^(Mr\.|Mrs\.|Ms\.|Mr|Mrs|Ms)$",
                       ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                       ErrorMessageResourceName:="Incorrect_Prefix")>
    Property Salutation As String Implements IUserName.Salutation

    Property FirstName As String Implements IUserNameLookup.FirstName

    Property MiddleName As String Implements IUserNameLookup.MiddleName

    Property LastName As String Implements IUserNameLookup.LastName

    <EmailAddressValidation(ErrorMessageResourceName:="Email_Not_Valid",
                                ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
    <StringLength(100,
        ErrorMessageResourceName:="Must_Be_Less_Than",
        ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
    Property Email As String

    <MinDate("01/01/1800")>
    <ErlierThanToday>
    Property BirthDate As Date?

    <GenderExistsValidation>
    Property Gender As Lookup

    <EthnicityExistsValidation>
    Property Ethnicity As Lookup

    Property Phones As UserPhoneModel()

    Public Function Validate(ValidationContext As ValidationContext) As IEnumerable(Of ValidationResult) Implements IValidatableObject.Validate
        Dim lRes As New List(Of ValidationResult)

        If mIsValidated Then Return lRes

        ' With a positive UserID none of these checks run. With UserID 0 and only Email blank, one
        ' result keyed to "Email" is returned, and the member name attaches the message to that
        ' field.
        If UserID <= 0 Then
            If M2Common.Util.IsNullOrWhitespace(UserName) Then
                lRes.Add(New ValidationResult(My.Resources.ValidationMessages.UserName_Required, {"UserName"}))
            End If

            If M2Common.Util.IsNullOrWhitespace(FirstName) Then
                lRes.Add(New ValidationResult(My.Resources.ValidationMessages.FirstName_Required, {"FirstName"}))
            End If

            If M2Common.Util.IsNullOrWhitespace(LastName) Then
                lRes.Add(New ValidationResult(My.Resources.ValidationMessages.LastName_Required, {"LastName"}))
            End If

            If M2Common.Util.IsNullOrWhitespace(Email) Then
                lRes.Add(New ValidationResult(My.Resources.ValidationMessages.Email_Required, {"Email"}))
            End If
        End If

        mIsValidated = True
        Return lRes
    End Function

    Property Title As String Implements IUserName.Title
End Class

Public Class UserPhoneModel
    Property Primary As Boolean

    ''' <summary>
    ''' Json.NET reads and writes Name through DescriptionEnumConverter instead of its default enum
    ''' handling.
    ''' </summary>
    <Newtonsoft.Json.JsonConverter(GetType(DescriptionEnumConverter))>
    Property Name As Enums.Contacts

    ''' <summary>
    ''' Requires the form "(212) 555-0100", optionally followed by a space, an x and 1 to 8 digits,
    ''' as in "(212) 555-0100 x42". Any other spacing or punctuation fails.
    ''' </summary>
    <RegularExpression("^\([0-9]{3}\)\s[0-9]{3}-[0-9]{4}(\sx[0-9]{1,8})?$",
                       ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                       ErrorMessageResourceName:="PhoneNumber_Incorrect_Format")>
    Property Value As String

    Sub New()

    End Sub

    ''' <summary>
    ''' Friend constructor for code in this assembly. The public parameterless one leaves Primary
    ''' False, Name at its default and Value Nothing.
    ''' </summary>
    Friend Sub New(Name As Enums.Contacts, Value As String, IsPrimary As Boolean)
        Me.Name = Name
        Me.Value = Value
        Me.Primary = IsPrimary
    End Sub
End Class
End Namespace
