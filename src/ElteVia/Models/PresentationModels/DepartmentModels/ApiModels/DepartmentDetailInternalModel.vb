' Defines the data a department record carries, together with its member and bulk-action payloads,
' and states the validation rules as attributes. DepartmentDetailInternalModel holds the
' department's own fields, its members as DepartmentUserEditModel items and its positions. Each
' member item takes its permission flags and roll-call order from DepartmentUserCommonModel and
' adds the required user. PerformDepartmentActionModel pairs a set of department IDs with one
' action. No member here runs a check itself, so the attributes take effect only when the model is
' validated.
Imports System.ComponentModel.DataAnnotations
Imports ElteVia.ValidationAttributes
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.PositionModels.ApiModels
Imports ElteVia.Models.PresentationModels.CustomFieldModels
Imports ElteVia.Models.Interfaces.DepartmentInterfaces
Imports ElteVia.My.Resources
Imports Newtonsoft.Json

Namespace Models.PresentationModels.DepartmentModels.ApiModels
    ''' <summary>
    ''' Implementing IAppointedBy lets code written against that interface read and set the four
    ''' AppointedBy members through this model.
    ''' </summary>
    Public Class DepartmentDetailInternalModel
        Implements IAppointedBy

        Public Property DepartmentID As Integer

        <DepartmentParent>
        Public Property ParentDepartment As Lookup

        ''' <summary>
        ''' Required never rejects a non-nullable Integer, because it always has a value, so Range
        ''' is what rejects the default 0. An unset OrgGroupTypeID of 0 fails with the
        ''' Must_Be_More_Than message.
        ''' </summary>
        <Required>
        <Range(1, Integer.MaxValue, ErrorMessageResourceName:="Must_Be_More_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property OrgGroupTypeID As Integer

        ''' <summary>
        ''' StringLength lets Nothing pass, so Required is what rejects a missing or empty name. A
        ''' 101-character name fails StringLength with Must_Be_Less_Than.
        ''' </summary>
        <Required>
        <DepartmentNameUnique>
        <StringLength(100, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        <ValidationAttributes.CommonAttributes.NotContainsSimbols("^;")>
        Public Property DepartmentName As String

        <Required>
        <StringLength(100, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        <ValidationAttributes.CommonAttributes.NotContainsSimbols("^;")>
        Public Property DepartmentFormalName As String

        Public Property IsMeetingGroup As Boolean

        Public Property ActiveStatus As Boolean

        <StringLength(50, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property Address1 As String

        <StringLength(50, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property Address2 As String

        <StringLength(30, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property City As String

        ''' <summary>
        ''' At most two characters are allowed, so "ABC" fails. Nothing or an empty value passes
        ''' because this property has no Required.
        ''' </summary>
        <StringLength(2, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property State As String

        <StringLength(15, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property ZIP As String

        <StringLength(25, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property Phone As String

        <StringLength(25, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property Fax As String

        <StringLength(7000, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property Description As String

        <StringLength(1024, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property MeetingFrequency As String

        <StringLength(7000, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property AffectingLegislation As String

        <UserType(PortalUserType.Clerk)>
        Public Property ChairpersonUser As Lookup

        <UserType(PortalUserType.Clerk)>
        <RequiredForMeetingGroup>
        Public Property OrganizerUser As Lookup

        <StringLength(10, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property Initials As String

        Public Property VotePassBasis As Lookup
        <RequiredForMeetingGroup>
        Public Property TemplateSet As Lookup
        Public Property SendLettersToDistributionList As Lookup

        ''' <summary>
        ''' The enum is nullable so that an absent value stays Nothing and Required can reject it. A
        ''' non-nullable enum would default to its zero member and pass.
        ''' </summary>
        <Required>
        <AppointedByCorrect>
        <AppointedBySpecifiedSettingOne>
        <JsonConverter(GetType(DescriptionEnumConverter))>
        Public Property AppointedBy As AppointmentTypes? Implements IAppointedBy.AppointedBy

        <UserType(PortalUserType.Clerk)>
        Public Property AppointedByUser As Lookup Implements IAppointedBy.AppointedByUser
        <DepartmentLookupExists(ErrorMessageResourceType:=GetType(ValidationMessages), ErrorMessageResourceName:="Does_Not_Exists")>
        Public Property AppointedByDepartment As Lookup Implements IAppointedBy.AppointedByDepartment
        <StringLength(250, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property AppointedByExternalAgency As String Implements IAppointedBy.AppointedByExternalAgency

        Public Property Qualifications As ICollection(Of Lookup)

        ''' <summary>
        ''' Range lets Nothing through, so only a supplied value must be 1 or more: 0 fails and 12
        ''' passes.
        ''' </summary>
        <RequiredIfHasPositions>
        <Range(1, Integer.MaxValue, ErrorMessageResourceName:="Must_Be_More_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property TermDuration As Integer?
        <Range(1, Integer.MaxValue, ErrorMessageResourceName:="Must_Be_More_Than", ErrorMessageResourceType:=GetType(ValidationMessages))>
        <RequiredIfHasPositions>
        Public Property MaximumNumberOfTerms As Integer?
        Public Property TermsNumberNotLimited As Boolean
        <Department.BreakDuration>
        Public Property TermBreakDuration As Integer?

        <DepartmentMemberPermission>
        <DepartmentUserEditModelUnique>
        <Department.DepartmentMemberIsNotECitizen>
        Public Property DepartmentUsers As ICollection(Of DepartmentUserEditModel)

        <PositionTermDurationAndTermLimitNotZero>
        <DepartmentPositionsCouldBeDeleted>
        Public Property DepartmentPositions As ICollection(Of PositionEditModel)

        Public Property CustomFields As ICollection(Of BaseCustomFieldModel)

        Public Property IsLifeTime As Boolean

    End Class

    ''' <summary>
    ''' Adds the user lookup to the shared permission fields, and Required rejects a Nothing lookup.
    ''' </summary>
    Public Class DepartmentUserEditModel
        Inherits DepartmentUserCommonModel

        <Required>
        Public Property User As Lookup

    End Class

    ''' <summary>
    ''' Title is the only member with a validation attribute. RollCallSort is a nullable Short, so a
    ''' member without an order keeps Nothing rather than 0.
    ''' </summary>
    Public Class DepartmentUserCommonModel
        Implements IRollCallSort

        Public Property Initiate As Boolean
        Public Property Prepare As Boolean
        Public Property Approve As Boolean
        Public Property BAApprove As Boolean
        Public Property Manage As Boolean
        Public Property Voter As Boolean
        Public Property Clerk As ClerkPermissions
        Public Property RollCallSort As Short? Implements IRollCallSort.RollCallSort

        ''' <summary>
        ''' No resource name is given here, so a title over 50 characters fails with the default
        ''' StringLength message, not the Must_Be_Less_Than text used above.
        ''' </summary>
        <StringLength(50)>
        Public Property Title As String

    End Class

    ''' <summary>
    ''' Nothing here rejects a Nothing or empty IDs collection, so whatever receives this model must
    ''' handle both cases.
    ''' </summary>
    Public Class PerformDepartmentActionModel
        Public Property IDs As ICollection(Of Integer)
        Public Property ActionType As DepartmentManagementActionType
    End Class

End Namespace
