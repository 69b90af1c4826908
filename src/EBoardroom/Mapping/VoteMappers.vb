' Builds the vote history of one set of minutes as an EBVoteInfoCollection. GetVoteHistory picks
' each item that requires a vote, adding for type 100 items their descendants that also require
' one, and passes each group to VoteInfoGetFromDataset. That function reads the recorded
' MinutesItemVote rows into one EBVoteInfo, fills no-votes from attendance and calculates the
' result. An optional delta dataset limits which items of other types are rebuilt.
Imports System.Runtime.CompilerServices
Imports EBoardroom.Logic
Imports M2Common
Imports MinuteTraqMisc


Namespace Mapping
<HideModuleName()>
Public Module VoteMappers

  <Extension()>
  Public Function GetVoteHistory(ByVal minutes As DB_1_0.MinutesRow,
  ByVal meetingInfo As EBoardroom.Messages.MeetingInfoMessage,
  ByVal attendance As EBUsersCollection,
  Optional deltaSet As DB = Nothing) As EBVoteInfoCollection

    Dim rez As New EBVoteInfoCollection
    Dim infoItems As New List(Of EBVoteInfo)

    For Each it In minutes.GetMinutesItemRows
      If it.VoteRequired Then

        ' With a delta set, an item absent from it is skipped; type 100 items bypass this check.
        If it.MinutesItemTypeID <> 100 AndAlso deltaSet IsNot Nothing Then
          If deltaSet.MinutesItem.FindByMinutesItemID(it.MinutesItemID) Is Nothing Then
            Continue For
          End If
        End If

        Dim aVotingItems As New List(Of Long)
        aVotingItems.Add(it.MinutesItemID)

        If it.MinutesItemTypeID = 100 Then
          aVotingItems.AddRange(
            (From i In GetAllDescendants(it) Where i.VoteRequired Select i.MinutesItemID))
        End If

        Dim aVoteInfo As EBVoteInfo = VoteInfoGetFromDataset(minutes.DS,
          aVotingItems.ToArray(), meetingInfo, attendance)

        infoItems.Add(aVoteInfo)
      End If
    Next

    rez.Items = infoItems.ToArray
    Return rez
  End Function

  Private Function VoteInfoGetFromDataset(
  ByVal ds As DB,
  ByVal aVotingItems() As Long,
  ByVal meetingInfo As Messages.MeetingInfoMessage,
  ByVal attendance As EBUsersCollection) As EBVoteInfo

    If ds Is Nothing Then Throw New Exception("Dataset not supplied")

    ' One EBVoteInfo serves the whole group, so votes on every item in aVotingItems collect in it.
    Dim rez As New EBVoteInfo(aVotingItems)

    '  gather data and calc results
    For Each MinutesItemID In aVotingItems
      Dim minutesItemRow As DB_1_0.MinutesItemRow = (ds).MinutesItem.FindByMinutesItemID(MinutesItemID)

      If minutesItemRow IsNot Nothing Then    'add info part from db if item votes were recorded
        Dim rows() As DataRow = ds.MinutesItemVote.Select( _
          "MinutesItemID = " & minutesItemRow.MinutesItemID)

        For Each row As DB_1_0.MinutesItemVoteRow In rows
          If row.IsVoteIDNull = False Then          'item is not 'deleted' vote

            ' The rank comes from the first vote row with a VoteID; a zero rank lets the next row
            ' try again.
            If rez.OrderingRank = 0 Then
              rez.OrderingRank = CalcOrderingRank(row)
            End If

            ' Role 10 sets the mover and 20 the seconder; a later matching row overwrites an
            ' earlier one.
            If row.VoterRoleID = 10 Then
              rez.MoverID = row.UserID
            End If
            If row.VoterRoleID = 20 Then
              rez.SeconderID = row.UserID
            End If

            Dim vote As EBVote
            Select Case Util.Cast(Of MinuteTraqMisc.Enums.Vote)(row.VoteID)
              Case MinuteTraqMisc.Enums.Vote.Yes
                vote = EBVote.Yes
              Case MinuteTraqMisc.Enums.Vote.No
                vote = EBVote.No
              Case MinuteTraqMisc.Enums.Vote.Abstain
                vote = EBVote.Abstain
              ' Any other vote value skips the row; this Continue For continues the loop over vote
              ' rows.
              Case Else
                Continue For
            End Select

            rez.SetUserVote(row.UserID, vote)
          End If
        Next


        ' calc the outcome. the method depends on abstaining votes
        rez.FillNoVotes(attendance)


        ' CalcResults runs only while Result is still Nothing, so the first item that sets it
        ' decides the group's outcome.
        If rez.Result Is Nothing Then
          rez.CalcResults(minutesItemRow, meetingInfo)
        End If

      End If
    Next

    Return rez
  End Function

  Private Function CalcOrderingRank(ByVal voteRow As DB_1_0.MinutesItemVoteRow) As Long
    ' Example: ID -5 gives rank 1000005, larger than any positive ID below 1000000.
    If voteRow.MinutesItemVoteID < 0 Then  ' Fix old invalid data
      Return Math.Abs(voteRow.MinutesItemVoteID) + 1000000
    Else
      Return voteRow.MinutesItemVoteID
    End If
  End Function

End Module

End Namespace
