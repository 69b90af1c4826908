' Flat row describing one user for list views, plus a small record pairing an ID with a name and a
' title. UserListViewModel adds account state, module permissions, role flags, personal details
' and delegate text to the custom-field list item it inherits. Only the two address models can be
' set from outside. Every other property is read-only, and the constructor is limited to this
' assembly.
Imports M2Common
Imports M2Common.Objects
Imports M2Common.M2Utility
Imports ElteVia.Models.PresentationModels.UserModels
Imports M2Common.Objects.UserObjects
Imports Newtonsoft.Json

Namespace Models.PresentationModels.UserModels
Public Class UserListViewModel
    Inherits PresentationModels.GeneralModels.CustomFieldListItemModel

    Public ReadOnly Property UserID As Integer
    Public ReadOnly Property LastActivity As Date?
    Public ReadOnly Property LastUpdated As Date?
    ''' <summary>
    ''' In JSON, UserType goes through DescriptionEnumConverter instead of Json.NET's default
    ''' numeric enum form.
    ''' </summary>
    <JsonConverter(GetType(DescriptionEnumConverter))>
    Public ReadOnly Property UserType As MinuteTraqMisc.Enums.UserType
    Public ReadOnly Property FullName As String
    Public ReadOnly Property Login As String
    Public ReadOnly Property PrimaryDepartment As String
    ''' <summary>
    ''' These flags are nullable, so each one can hold Nothing as well as True or False.
    ''' </summary>
    Public ReadOnly Property Admin As Boolean?
    Public ReadOnly Property Clerk As MinuteTraqMisc.Enums.PermissionType
    Public ReadOnly Property Active As Boolean?
    Public ReadOnly Property Manager As MinuteTraqMisc.Enums.PermissionType
    Public ReadOnly Property Online As Boolean?
    Public ReadOnly Property BoardTraq As MinuteTraqMisc.Enums.PermissionType
    Public ReadOnly Property LetterFactory As MinuteTraqMisc.Enums.PermissionType
    Public ReadOnly Property Minutes As MinuteTraqMisc.Enums.PermissionType
    Public ReadOnly Property Agenda As MinuteTraqMisc.Enums.PermissionType
    Public ReadOnly Property RecipientAutoUpdate As Boolean?
    Public ReadOnly Property EmailNotices As Boolean?
    Public ReadOnly Property NoApprovals As Boolean?
    Public ReadOnly Property Voter As Boolean?
    Public ReadOnly Property BaApprover As Boolean?
    Public ReadOnly Property Approver As Boolean?
    Public ReadOnly Property Preparer As Boolean?
    Public ReadOnly Property Initiator As Boolean?
    Public ReadOnly Property MediaManager As Boolean?
    Public ReadOnly Property Sponsor As Boolean?
    Public ReadOnly Property MyDelegates As String
    Public ReadOnly Property DefaultMeetingGroup As String
    Public ReadOnly Property Phone As String
    Public ReadOnly Property Title As String
    Public ReadOnly Property LastName As String
    Public ReadOnly Property BirthDate As Date?
    Public ReadOnly Property Gender As String
    Public ReadOnly Property Ethnicity As String
    Public ReadOnly Property MiddleName As String
    Public ReadOnly Property FirstName As String
    Public ReadOnly Property Prefix As String
    Public ReadOnly Property LastPasswordChange As Date?
    Public ReadOnly Property Email As String
    Public ReadOnly Property DelegatedToMe As String
    Public ReadOnly Property EmailDashboard As Boolean?
    ''' <summary>
    ''' The address models are the only settable properties, so they can be filled in after
    ''' construction.
    ''' </summary>
    Public Property Address As UserAddressEditModel
    Public Property PublicAddress As UserAddressEditModel

    Friend Sub New()
    End Sub
End Class

''' <summary>
''' Minimal user record pairing an ID with a display name and a title.
''' </summary>
Public Class UserTitleView
    Public Property ID As Integer
    Public Property Name As String
    Public Property Title As String
End Class
End Namespace
