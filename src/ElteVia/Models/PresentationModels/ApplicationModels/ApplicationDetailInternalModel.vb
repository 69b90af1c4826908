' Holds one application's detail data: applicant address and work details, attachments, status,
' selected positions, qualifications, review and recommendation votes, workflow steps and custom
' fields. Attributes enforce length limits and cross-field rules when DataAnnotations validation
' runs. ValidateNonDraftModel is a separate call that adds required-field checks and returns them
' as a list. Several values are exposed read-only from backing fields, so they go out with the
' model but cannot be set through it. GetAddress copies the address properties into a
' MinuteTraqMisc.Address for IWithAddress consumers.
Imports M2Common.Model.Abstraction
Imports MinuteTraqMisc
Imports ElteVia.Models.Interfaces.ApplicationInterfaces
Imports ElteVia.Models.PresentationModels.ApplicationModels.VoteModels
Imports ElteVia.Models.PresentationModels.CustomFieldModels
Imports ElteVia.Models.PresentationModels.GeneralModels
Imports ElteVia.Models.PresentationModels.WorkflowModels
Imports ElteVia.ValidationAttributes.Application
Imports Newtonsoft.Json
Imports System.ComponentModel.DataAnnotations


Namespace Models.PresentationModels.ApplicationModels

    Partial Public Class ApplicationDetailInternalModel

        Implements IWithAddress, IWithIDInt, IApplicationPositionIntentsModel



        ''' <summary>
        ''' Empty parameterless constructor, so every property starts at its type default:
        ''' collections are Nothing until assigned, and Status starts as Nothing, which the Required
        ''' check rejects.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Letter part of the composite ID; a Nothing prefix adds nothing to it.
        ''' </summary>
        Public Property Prefix As String

        Public Property CreatedUser As LookupModels.Lookup

        Public Property CreatedDate As DateTime

        Public Property UserModel As UserApplicationModel

        ''' <summary>
        ''' StringLength accepts Nothing, so these limits run only when a value is present; an empty
        ''' Address1 passes here and is caught only by ValidateNonDraftModel. Messages come from the
        ''' Must_Be_Less_Than resource.
        ''' </summary>
        <StringLength(50, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property Address1() As [String]

        <StringLength(50, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property Address2() As [String]

        <StringLength(50, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property City() As [String]

        ''' <summary>
        ''' At most two characters: "CA" passes, "CAL" fails.
        ''' </summary>
        <StringLength(2, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property State() As [String]

        ''' <summary>
        ''' Ten characters fit a value such as "12345-6789" exactly; one more character fails.
        ''' </summary>
        <StringLength(10, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property ZIP() As [String]


        <StringLength(50, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property Occupation As [String]

        <StringLength(50, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property CompanyName As [String]

        <StringLength(50, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property Position As [String]

        <StringLength(200, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property AvailabilityDetails As String

        <StringLength(2000, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
        Public Property EducationAndExperience As [String]

        ''' <summary>
        ''' The attribute receives the whole collection rather than each attachment.
        ''' </summary>
        <FileNameWithoutSpecialSymbols>
        Public Property Attachments As ICollection(Of ApplicationAttachmentInternalModel)

        ''' <summary>
        ''' Like UpdatedUserID, CurrentUserInWorkflow, AgendaItemID and AgendaItemRouting, this
        ''' returns a backing field and has no setter, so JSON deserialization does not write it.
        ''' </summary>
        Public ReadOnly Property AttachmentID As Integer
            Get
                Return mAttachmentID
            End Get
        End Property

        ''' <summary>
        ''' Serialized through ElteVia.DescriptionEnumConverter instead of Newtonsoft's default
        ''' numeric enum form; Status and AgendaItemRouting use the same converter.
        ''' </summary>
        <JsonConverter(GetType(ElteVia.DescriptionEnumConverter))>
        Public Property ApplicationType As Enums.ApplicationTypes

        Public ReadOnly Property UpdatedUserID As Integer
            Get
                Return mUpdatedUserID
            End Get
        End Property

        Public ReadOnly Property CurrentUserInWorkflow As Boolean
            Get
                Return mCurrentUserInWorkflow
            End Get
        End Property

        ''' <summary>
        ''' Application ID. Can be correct number only for granthed uploaded application
        ''' </summary>
        Public Property ApplicationID As Integer Implements IApplicationPositionIntentsModel.ApplicationID

        ''' <summary>
        ''' Unique string for Letter-Number Application ID
        ''' </summary>
        <JsonIgnore>
        Public ReadOnly Property ID As String
            Get
                ' Prefix "A" with ApplicationID 42 gives "A42", and a Nothing prefix is treated as
                ' empty, giving "42". JsonIgnore keeps this derived value out of the JSON.
                Return String.Concat(Prefix, ApplicationID.ToString)
            End Get
        End Property

        Public ReadOnly Property AgendaItemID As Integer?
            Get
                Return mAgendaItemID
            End Get
        End Property

        Public Property IsInternal As Boolean

        <ElteVia.ValidationAttributes.Application.TrackingInfo>
        <SendBackApplicationStatus>
        Public Property TrackingInfo As TrackingChangesModel

        ''' <summary>
        ''' Nullable so that Required can fail when no status is supplied; a non-nullable enum would
        ''' silently default to its zero member and pass.
        ''' </summary>
        <ScheduleStatusAllFinalRecommendations>
        <ScheduleStatusCurrentUserOnReviewStep>
        <InReviewStatusFromDraftStatus>
        <JsonConverter(GetType(ElteVia.DescriptionEnumConverter))>
        <Required>
        Public Property Status As Enums.ApplicationStatuses?

        ''' <summary>
        ''' List of the Positions applied for by the applicant, 
        ''' or chosen by the Department Manager so that the appointment can be made
        ''' </summary>
        Public Property ApplicationDepartmentPositionList As ICollection(Of ApplicationDepartmentPositionListView) Implements IApplicationPositionIntentsModel.ApplicationDepartmentPositionList

        <RemarkForAvailableQualification>
        Public Property Qualifications As ICollection(Of ApplicationQualificationRemarkModel)

        Public Property ApplicationAvatar As ApplicationSubmitAvatarModel

        <VoteSelectedItems>
        Public Property Review As VoteModels.WorklowStepVoteModel

        <ElteVia.ValidationAttributes.Application.RecommendSelectedItems>
        Public Property Recommendation As ICollection(Of DepartmentRecommendationModel)


        <CompleteInProgressStepattribute>
        <CurrentUserOnStep>
        <ApplicationStatusForCompletedStep>
        Public Property CompleteApplicationStepID As Integer?


        <WorkflowStepsSynchronized>
        <ContainsDefaultSteps>
        Public Property WorkflowSteps As ICollection(Of WorkflowApplicationListItemModel)

        <CustomFieldApplicationRequired>
        Public Property CustomFields As ICollection(Of BaseCustomFieldModel)


        ''' <summary>
        ''' The routing for the agendaItem on which the application resides.
        ''' </summary>
        <JsonConverter(GetType(ElteVia.DescriptionEnumConverter))>
        Public ReadOnly Property AgendaItemRouting As Enums.AgendaRouting
            Get
                Return mAgendaItemRouting
            End Get
        End Property

        ''' <summary>
        ''' Builds a fresh list with one ValidationResult per failed check and does not stop at the
        ''' first failure; an empty list means the model passed. The member names are UI keys rather
        ''' than property names: Address1 reports as "Address" and the position list as
        ''' "Appointments".
        ''' </summary>
        Function ValidateNonDraftModel() As List(Of ValidationResult)
            Dim Results = New List(Of ValidationResult)

            ' Whitespace-only counts as missing, so "   " fails; Address2 is never checked here.
            If M2Common.Util.IsNullOrWhitespace(Address1) Then Results.Add(
                New ValidationResult(My.Resources.ValidationMessages.Address_Required, {"Address"}))
            If M2Common.Util.IsNullOrWhitespace(City) Then Results.Add(
                New ValidationResult(My.Resources.ValidationMessages.City_Required, {"City"}))
            If M2Common.Util.IsNullOrWhitespace(State) Then Results.Add(
                New ValidationResult(My.Resources.ValidationMessages.State_Required, {"State"}))
            If M2Common.Util.IsNullOrWhitespace(ZIP) Then Results.Add(
                New ValidationResult(My.Resources.ValidationMessages.Zip_Required, {"ZIP"}))


            ' OrElse short-circuits, so Any is never called on Nothing; a null list and an empty
            ' list both produce the same PleaseSelectPositions error.
            If ApplicationDepartmentPositionList Is Nothing OrElse Not ApplicationDepartmentPositionList.Any Then
                Results.Add(
                    New ValidationResult(
                        My.Resources.ValidationMessages.PleaseSelectPositions, {"Appointments"}))
            End If
            Return Results
        End Function

        ''' <summary>
        ''' Builds a new Address on each call, mapping ZIP to Postal and Address1/Address2 to
        ''' Line1/Line2. Values pass through untrimmed and unvalidated, so a model that fails
        ''' validation still yields an Address.
        ''' </summary>
        Function GetAddress() As MinuteTraqMisc.Address Implements IWithAddress.GetAddress
            Return (
                New MinuteTraqMisc.Address() With {
                    .City = City,
                    .State = State,
                    .Postal = ZIP,
                    .Line1 = Address1,
                    .Line2 = Address2
                }
            )
        End Function


    End Class

End Namespace
