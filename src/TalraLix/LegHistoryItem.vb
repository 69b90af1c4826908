' Holds one entry of a resolution's history, which a repeater emits as one row. The entry is built
' either from a workflow approval row or from a meeting minutes item. Each constructor fills the
' date, type, subtype, user, department, action and result in a fixed order, because some derived
' values read properties set earlier. The originating row is kept so that history merge fields can
' later read comments or build a temporary item from it.
Imports M2Common
Imports MinuteTraqMisc

Friend Class LegHistoryItem
  Implements IRepeaterItem

  Public Property [Type] As LegHistoryType
  Public Property SubType As LegHistorySubType
  Public Property Resolution As DB_1_0.ResolutionRow
  Public Property IsInvalid As Boolean
  Public Property [Date] As DateTime
  Public Property User As DB_1_0.UserAccountRow
  Public Property Department As DB_1_0.DepartmentRow
  Public Property Action As String
  Public Property Result As String
  Public Property OriginalApprovalRow As DB_1_0.ResolutionApprovalRow
  Public Property OriginMinutesItem As DB_1_0.MinutesItemRow

  Private ReadOnly Property If_Type As String
    Get
      Return [Type].ToString
    End Get
  End Property
  Private ReadOnly Property If_SubType As String
    Get
      Return SubType.ToString
    End Get
  End Property

  ''' <summary>
  ''' Meeting work items take their date from the meeting. Other work items take it from the status
  ''' update time.
  ''' </summary>
  Public Sub New(workflow As DB_1_0.ResolutionApprovalRow)
    If workflow.WorkItemTypeID = WorkItemType.Meeting Then
      Dim meeting = CType(workflow.DS, DB_1_0).Meeting.FindByMeetingID(workflow.MeetingID)
      [Date] = meeting.MeetingDate
    Else
      ' Without a status update time the entry is flagged invalid and Date keeps its default
      ' value, so it sorts before every dated entry.
      If workflow.IsStatusUpdatedNull Then
        IsInvalid = True
      Else
        [Date] = workflow.StatusUpdated
      End If
    End If
    Resolution = workflow.ResolutionRow
    [Type] = LegHistoryType.Workflow
    ' DocSign and Sign both map to Sign. A work item type not listed leaves SubType at its default
    ' value.
    Select Case workflow.WorkItemTypeID
      Case WorkItemType.Attach
        SubType = LegHistorySubType.AttachmentReview
      Case WorkItemType.AttachSign
        SubType = LegHistorySubType.AttachmentSign
      Case WorkItemType.DocSign
        SubType = LegHistorySubType.Sign
      Case WorkItemType.Meeting
        SubType = LegHistorySubType.Meeting
      Case WorkItemType.Review
        SubType = LegHistorySubType.Review
      Case WorkItemType.Sign
        SubType = LegHistorySubType.Sign
    End Select
    ' Prefers the user who last updated the status and falls back to the assigned user. The
    ' department is the row's department either way.
    If Not workflow.IsStatusUpdatedUserIDNull Then
      User = CType(workflow.DS, DB_1_0).UserAccount.FindByUserID(workflow.StatusUpdatedUserID)
      Department = workflow.DepartmentRow
    Else
      User = workflow.UserAccountRowByUserAccountResolutionApproval
      Department = workflow.DepartmentRow
    End If
    ' CalcAction can fall back to SubType, so SubType must already be set. CalcResult for minutes
    ' reads Action, so the minutes constructor must keep the action before the result.
    Action = CalcAction(workflow)
    Result = CalcResult(workflow)
    OriginalApprovalRow = workflow
  End Sub

  ''' <summary>
  ''' Entries built from minutes have no user, and their department comes from the meeting.
  ''' </summary>
  Public Sub New(minutesItem As DB_1_0.MinutesItemRow)
    Dim meeting = minutesItem.MinutesRow.MeetingRowByMeetingMinutes
    [Date] = meeting.MeetingDate
    Resolution = minutesItem.ResolutionRow
    [Type] = LegHistoryType.Meeting
    SubType = LegHistorySubType.Meeting
    Department = meeting.DepartmentRow
    Action = CalcAction(minutesItem)
    Result = CalcResult(minutesItem)
    OriginMinutesItem = minutesItem
  End Sub

  Private Function CalcAction(workflow As DB_1_0.ResolutionApprovalRow) As String
    If workflow.IsDescriptionNull Then
      Return SubType.ToString
    Else
      Return workflow.Description
    End If
  End Function

  Private Function CalcAction(minutesItem As DB_1_0.MinutesItemRow) As String
    Dim voteResult = minutesItem.VoteResultRow
    If voteResult Is Nothing Then
      Return String.Empty
    Else
      Return voteResult.VoteResultName
    End If
  End Function

  Private Function CalcResult(workflow As DB_1_0.ResolutionApprovalRow) As String
    ' Gives the status enum's name for the ID, or Nothing when the ID is not a defined value.
    Return [Enum].GetName(GetType(Enums.ResolutionApprovalStatus), workflow.ResolutionApprovalStatusID)
  End Function

  Private Function CalcResult(minutesItem As DB_1_0.MinutesItemRow) As String
    Dim voteResult = minutesItem.VoteResultRow
    If voteResult Is Nothing Then
      Return String.Empty
    Else
      ' When the vote result needs no vote details, the item passes if the vote result has a
      ' non-empty name (already held in Action), and fails otherwise.
      If Not voteResult.RequireVoteInfo Then
        If Not String.IsNullOrEmpty(Action) Then
          Return "Passed"
        Else
          Return "Failed"
        End If
      Else
        ' Otherwise the pass or fail outcome comes from the recorded votes of the item's meeting.
        Dim voteSuccess = minutesItem.Util.MinutesItemSuccessfulVote(minutesItem, minutesItem.MinutesRow.MeetingID, UnanimousVoteOption.Yes Or UnanimousVoteOption.No, -1)
        If voteSuccess.IsPassed Then
          Return "Passed"
        Else
          Return "Failed"
        End If
      End If
    End If
  End Function


#Region "Added for Togglelist to the docs"
  Public Property IsLastItem As Boolean Implements IRepeaterItem.IsLastItem
  Public Property IsSecondToLastItem As Boolean Implements IRepeaterItem.IsSecondToLastItem
#End Region
End Class
