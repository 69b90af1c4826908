' Models for voting on an application. Each workflow step's votes (WorklowStepVoteModel) are
' grouped by department (DepartmentVoteModel) and then by position (PositionVoteModel).
' Recommendations are grouped by department and position in the parallel Recommendation classes.
' ReviewModel bundles the step votes, the department recommendations and the lookups listed under
' YouCanVote. Each class pairs a parameterless constructor with a Friend constructor that fills
' its properties.
Imports M2Common.JsonCustomModels
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.ApplicationModels.VoteModels
Public Class DepartmentRecommendationModel

    Property Department As MeetingGroupLookupModel

    Property Positions As ICollection(Of PositionRecommendationModel)

    ''' <summary>
    ''' Nullable, so Nothing means no recommendation was given, which is distinct from every
    ''' Enums.Recommendation value.
    ''' </summary>
    Property Recommendation As Enums.Recommendation?

    Sub New()

    End Sub

    ''' <summary>
    ''' The parameter order differs from the property order: Recommendation comes first, then
    ''' Department and Positions. The Positions collection is stored by reference, not copied.
    ''' </summary>
    Friend Sub New(Recommendation As Enums.Recommendation?, Department As MeetingGroupLookupModel, Positions As ICollection(Of PositionRecommendationModel))
        Me.Department = Department
        Me.Recommendation = Recommendation
        Me.Positions = Positions
    End Sub
End Class

Public Class DepartmentVoteModel
    Property Department As MeetingGroupLookupModel

    ''' <summary>
    ''' Three states: True, False, or Nothing when no vote is set. The VoteDerpartment attribute
    ''' checks the value.
    ''' </summary>
    <VoteDerpartment>
    Property Vote As Boolean?

    Property Positions As ICollection(Of PositionVoteModel)

    Sub New()

    End Sub

    Friend Sub New(Department As MeetingGroupLookupModel, Vote As Boolean?, Positions As ICollection(Of PositionVoteModel))
        Me.Department = Department
        Me.Vote = Vote
        Me.Positions = Positions
    End Sub

End Class

Public Class PositionRecommendationModel
    Property Position As Lookup

    Property Recommendation As Enums.Recommendation?

    Sub New()

    End Sub

    Friend Sub New(Recommendation As Enums.Recommendation?, Position As Lookup)
        Me.Recommendation = Recommendation
        Me.Position = Position
    End Sub
End Class

Public Class PositionVoteModel
    ''' <summary>
    ''' Nothing marks a position with no vote recorded, separate from a True or False vote.
    ''' </summary>
    Property Vote As Boolean?

    Property Position As Lookup

    Sub New()

    End Sub

    Friend Sub New(Vote As Boolean?, Position As Lookup)
        Me.Vote = Vote
        Me.Position = Position
    End Sub
End Class

Public Class ReviewModel
    ''' <summary>
    ''' Read-only fields that only the Friend constructor sets. An instance built with the
    ''' parameterless constructor exposes Nothing for all three properties.
    ''' </summary>
    Private ReadOnly mYouCanVote As ICollection(Of Lookup)
    Private ReadOnly mStepsReview As ICollection(Of WorklowStepVoteModel)
    Private ReadOnly mStepsRecommendation As ICollection(Of DepartmentRecommendationModel)

    Public ReadOnly Property YouCanVote As ICollection(Of Lookup)
        Get
            Return mYouCanVote
        End Get
    End Property

    Public ReadOnly Property StepsReview As ICollection(Of WorklowStepVoteModel)
        Get
            Return mStepsReview
        End Get
    End Property

    Public ReadOnly Property StepsRecommendation As ICollection(Of DepartmentRecommendationModel)
        Get
            Return mStepsRecommendation
        End Get
    End Property

    ' ReSharper disable once MemberCanBePrivate.Global
    Sub New()

    End Sub

    Friend Sub New(YouCanVote As ICollection(Of Lookup),
                   StepsReview As ICollection(Of WorklowStepVoteModel),
                   StepsRecommendation As ICollection(Of DepartmentRecommendationModel))
        mStepsReview = StepsReview
        mStepsRecommendation = StepsRecommendation
        ' An empty YouCanVote collection, such as a List with Count 0, is stored as Nothing.
        ' Callers therefore see Nothing both for no input and for an empty list. StepsReview and
        ' StepsRecommendation are kept as passed, even when empty.
        mYouCanVote = If(YouCanVote IsNot Nothing AndAlso YouCanVote.Any(), YouCanVote, Nothing)
    End Sub
End Class

Public Class WorklowStepVoteModel
    Private ReadOnly mStepNumber As Integer
    Private ReadOnly mVoter As Lookup
    Private ReadOnly mVoterTitle As String

    ''' <summary>
    ''' Departments and StepID are the only settable members here. StepNumber, Voter and VoterTitle
    ''' are exposed read-only from their fields.
    ''' </summary>
    Property Departments As ICollection(Of DepartmentVoteModel)

    Public ReadOnly Property StepNumber As Integer
        Get
            Return mStepNumber
        End Get
    End Property

    Public ReadOnly Property Voter As Lookup
        Get
            Return mVoter
        End Get
    End Property

    ' ReSharper disable once ConvertToAutoProperty
    Public ReadOnly Property VoterTitle As String
        Get
            Return mVoterTitle
        End Get

    End Property

    Public Property StepID As Integer

    ' ReSharper disable once MemberCanBePrivate.Global
    Friend Sub New()

    End Sub

End Class
End Namespace
