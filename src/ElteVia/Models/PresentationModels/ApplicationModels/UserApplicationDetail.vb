' Binds and validates an applicant's personal and contact details for editing. Data annotation
' attributes enforce required names, length limits, phone and email formats and birth-date bounds.
' Their messages and labels come from resource classes. SalutationEnum is a typed view over the
' Salutation string rather than separate state.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Utilities

Namespace Models.PresentationModels.ApplicationModels
  Public Class UserApplicationDetail

    Private mBirthDate As Date?
    <Display(Name:="Salutation", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property Salutation As String

    ''' <summary>
    ''' Has no field of its own. Reading converts the stored Salutation description to the enum, and
    ''' setting writes the enum's description back, so both properties always describe the same
    ''' value.
    ''' </summary>
    <Display(Name:="Salutation", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property SalutationEnum As Enums.Salutations?
      Get
        Return EnumUtility.GetEnumValueFromDescription(Of Enums.Salutations)(Salutation)
      End Get
      Set(value As Enums.Salutations?)
        Salutation = EnumUtility.GetEnumDescription(value)
      End Set
    End Property

    Public Property Gender As String

    Public Property GenderNames As ICollection(Of String)

    Public Property Ethnicity As String

    Public Property EthnicityNames As ICollection(Of String)

    ''' <summary>
    ''' Only FirstName and LastName are Required, and the length and pattern checks accept a missing
    ''' value.
    ''' </summary>
    <Required>
    <Display(Name:="FirstName", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property FirstName As String

    <Display(Name:="MiddleName", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property MiddleName As String

    <Required>
    <Display(Name:="LastName", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property LastName As String

    ''' <summary>
    ''' Accepts, for example, "(555) 123-4567" or "(555) 123-4567 x89": three digits in parentheses,
    ''' one whitespace, three digits, a hyphen and four digits. An optional whitespace, x and one to
    ''' eight digits may follow. BusinessPhone and HomePhone use the same pattern.
    ''' </summary>
    <RegularExpression("^\([0-9]{3}\)\s[0-9]{3}-[0-9]{4}(\sx[0-9]{1,8})?$", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="PhoneNumber_Incorrect_Format")>
    <Display(Name:="CellPhone", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property CellPhone As String

    <RegularExpression("^\([0-9]{3}\)\s[0-9]{3}-[0-9]{4}(\sx[0-9]{1,8})?$", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="PhoneNumber_Incorrect_Format")>
    <Display(Name:="BusinessPhone", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property BusinessPhone As String

    <RegularExpression("^\([0-9]{3}\)\s[0-9]{3}-[0-9]{4}(\sx[0-9]{1,8})?$", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="PhoneNumber_Incorrect_Format")>
    <Display(Name:="HomePhone", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property HomePhone As String

    <Display(Name:="PrimaryContact", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property PrimaryContact As Enums.Contacts

    <Display(Name:="Address1", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property Address As String

    <Display(Name:="Address2", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property Address2 As String

    ''' <summary>
    ''' Allows at most two characters, and shorter values still pass.
    ''' </summary>
    <StringLength(2)>
    <Display(Name:="State", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property State As String

    Public Property City As String

    ''' <summary>
    ''' Ten characters fit a value such as "12345-6789", and anything longer fails.
    ''' </summary>
    <StringLength(10)>
    Public Property ZIP As String

    <MinDate("01/01/1800")>
    <ErlierThanToday>
    <Display(Name:="BirthDate", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property BirthDate As Date?

    <StringLength(50)>
    Public Property Occupation As String

    <StringLength(50)>
    <Display(Name:="CompanyName", ResourceType:=GetType(My.Resources.DisplayNames))>
    Public Property CompanyName As String

    <StringLength(50)>
    Public Property Position As String

    <RegularExpression("\w+([-+.]\w+)*@\w+([-.]\w+)*\.\w{1}([-.]?\w+)+",
                       ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                       ErrorMessageResourceName:="Invalid_Email_Message")>
    Public Property Email As String
  End Class
End Namespace
