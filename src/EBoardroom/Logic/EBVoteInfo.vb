' Holds the state of one motion vote on one or more outline item IDs: who voted what, the mover
' and seconder, whether voting is open, and the result. VoteStart clears the previous votes and
' opens voting. Vote records each ballot and takes the mover and seconder from the first Yes
' votes. VoteEnd closes voting, and CalcResults builds the result from the minutes data set.
' Per-user votes sit in a dictionary guarded by its own lock, which MergeNewValue can replace with
' another instance's dictionary and lock. The navigation helpers order items by OrderingRank to
' find the next or previous vote, and the alert helper keeps shared state across all instances.
Imports EBoardroom.Mapping
Imports EBoardroom.Messages
Imports M2Common
Imports M2Common.Model.Abstraction

Namespace Logic

Public Class EBVoteInfo
    Implements ITransferable(Of VoteInfoMessage),
               IMergeable(Of EBVoteInfo)

#Region " ----------------------- Public variables ----------------- "

  ''' <summary>
  ''' Starts as an empty array so Length, Contains and FirstOrDefault work before any item is
  ''' assigned. Copy and the constructors store the caller's array reference.
  ''' </summary>
  Public VoteItems() As Long = New Long() {}
  ''' <summary>
  ''' A value of 0 means no mover. HasMover also requires an open vote, so a leftover ID is ignored
  ''' once voting ends.
  ''' </summary>
  Public MoverID As Integer
  Public SeconderID As Integer
  Public Result As VoteResultView
  ''' <summary>
  ''' Used by CalcVoteRank to order votes along the outline. Zero is treated as having no rank.
  ''' </summary>
  Public OrderingRank As Long

  ''' <summary>
  ''' Keyed by user ID. Undefined entries mark present voters who have not voted yet, and VotedCount
  ''' leaves them out.
  ''' </summary>
  Private mResults As New Dictionary(Of Integer, EBVote)
  ''' <summary>
  ''' Not read-only because MergeNewValue swaps it together with mResults, so both must always be
  ''' replaced as a pair.
  ''' </summary>
  Private mResultLock As New Object()

  ''' <summary>
  ''' The last time any of the results were updated from the client.
  ''' </summary>
  Public LastUpdatedClient As DateTime = #1/2/0001#

  Private mfIsVoting As Boolean = False
  ''' <summary>
  ''' Shared alert state applies to every vote info in the process, not only to this instance.
  ''' </summary>
  Private Shared siAlertLastNumVotes As Integer
  ''' <summary>
  ''' The initial value has year 1, the same year as DateTime.MinValue, so NeedToAlertUser treats it
  ''' as "no alert started".
  ''' </summary>
  Private Shared sdAlertStartTime As DateTime = #1/2/0001#
  Private Shared sdLastVoteCountChangedTime As DateTime = #1/2/0001#

  ''' <summary>
  ''' Reads the votes through GetVoteResults, so the dictionary is copied under the lock before the
  ''' message is built.
  ''' </summary>
  Public Function ToDTO() As VoteInfoMessage Implements ITransferable(Of VoteInfoMessage).ToDTO
    Dim userVotes As New List(Of UserVote)
    For Each pair In GetVoteResults()
      userVotes.Add(New UserVote With {.UserID = pair.Item1, .Vote = pair.Item2})
    Next
    Return New VoteInfoMessage() With {.MoverID = MoverID,
                    .SeconderID = SeconderID,
                    .IsVoting = mfIsVoting,
                    .VoteItems = VoteItems,
                    .Votes = userVotes.ToArray(),
                    .Result = Result,
                    .OrderingRank = OrderingRank}
  End Function

  ''' <summary>
  ''' Overwrites every transferable field. Only the vote dictionary is rebuilt under the lock, and
  ''' Add throws if the message lists the same user twice.
  ''' </summary>
  Public Sub FromDTO(ByVal message As VoteInfoMessage) Implements ITransferable(Of VoteInfoMessage).FromDTO
    mfIsVoting = message.IsVoting
    VoteItems = message.VoteItems
    MoverID = message.MoverID
    SeconderID = message.SeconderID
    Result = message.Result
    OrderingRank = message.OrderingRank


    SyncLock mResultLock
      mResults.Clear()
      For Each vote As UserVote In message.Votes
        mResults.Add(CInt(vote.UserID), vote.Vote)
      Next
    End SyncLock
  End Sub


  ''' <summary>
  ''' Returns a snapshot array, so callers can iterate it without holding the lock while other
  ''' threads keep voting.
  ''' </summary>
  Public Function GetVoteResults() As Tuple(Of Integer, EBVote)()
    SyncLock mResultLock
      Return (From k In mResults.Keys Select New Tuple(Of Integer, EBVote)(k, mResults(k))).ToArray()
    End SyncLock
  End Function

  ''' <summary>
  ''' User IDs of zero or below are silently ignored. Otherwise the vote replaces any earlier vote
  ''' from that user.
  ''' </summary>
  Public Sub SetUserVote(ByVal userID As Integer, ByVal vote As EBVote)
    If userID > 0 Then
      SyncLock mResultLock
        mResults.DictionarySet(userID, vote)
      End SyncLock
    End If
  End Sub
  ''' <summary>
  ''' A missing entry reads as Undefined through the default argument, so this writes only when the
  ''' user has no real vote. An existing Yes, No or Abstain is never overwritten.
  ''' </summary>
  Public Sub SetUserVoteIfEmpty(ByVal userID As Integer, ByVal vote As EBVote)
    If userID > 0 Then
      SyncLock mResultLock
        If mResults.DictionaryGet(userID, EBVote.Undefined) = EBVote.Undefined Then
          mResults.DictionarySet(userID, vote)
        End If
      End SyncLock
    End If
  End Sub

  Public Function GetUserVote(ByVal userID As Integer) As EBVote
    SyncLock mResultLock
      Return mResults.DictionaryGet(userID, EBVote.Undefined)
    End SyncLock
  End Function


  ''' <summary>
  ''' Fill this vote info with EBVote.Undefined for anyone in the
  ''' attendance list who hasn't voted yet.  Remove anyone from the attendance
  ''' who hasn't voted and has left.
  ''' </summary>
  Public Sub FillNoVotes(ByVal attendance As EBUsersCollection)
    ' GetUserVote takes mResultLock again inside this block, which Monitor allows on the same
    ' thread. Example: present {5,7} with results {5:Yes, 9:Undefined, 3:No} becomes {5:Yes,
    ' 7:Undefined, 3:No}. User 9 is dropped, and user 3 stays because a real vote is kept.
    SyncLock mResultLock
      Dim present = attendance.GetPresentVoters().ToArray()
      For Each atnd In present
        If Not mResults.ContainsKey(atnd.UserID) Then
          mResults.Add(atnd.UserID, EBVote.Undefined)
        End If
      Next

      ' Remove anyone from the attendance who isn't present anymore
      ' and hasn't voted
      For Each userID In mResults.Keys.ToArray()
        If GetUserVote(userID) = EBVote.Undefined Then
          If Not present.Any(Function(i) i.UserID = userID) Then
            mResults.Remove(userID)
          End If
        End If
      Next
    End SyncLock
  End Sub

#End Region

#Region " ------------------- Public properties ----------------- "

  Public ReadOnly Property VoteItemID() As Long
    Get
      ' Returns the first item ID, or 0 when VoteItems is Nothing or empty.
      Return If(VoteItems Is Nothing, 0, VoteItems.FirstOrDefault())
    End Get
  End Property

  Public ReadOnly Property VotedCount() As Integer
    Get
      SyncLock mResultLock
        Return Aggregate k In mResults.Values Where k <> EBVote.Undefined Into Count()
      End SyncLock
    End Get
  End Property
  ''' <summary>
  ''' Default property, so Me(users) elsewhere means the number of present voters. A Nothing
  ''' collection counts as 0.
  ''' </summary>
  Default Public ReadOnly Property VoterCount(ByVal users As EBUsersCollection) As Integer
    Get
      If users Is Nothing Then Return 0
      Return users.GetPresentVoters.Count
    End Get
  End Property

  Public ReadOnly Property SecondsSinceLastUpdated() As Double
    Get
      ' Until LastUpdatedClient is set, this returns the seconds elapsed since year 1.
      Return (DateTime.Now - LastUpdatedClient).TotalSeconds
    End Get
  End Property

  Public ReadOnly Property LastVoteWasCancelled() As Boolean
    Get
      Return Result IsNot Nothing AndAlso
             Result.Cancelled
    End Get
  End Property

  Public Sub VoteStart()
    ' Transitions lock on Me rather than mResultLock. Reset clears votes and mover/seconder but
    ' leaves Result, so the previous outcome stays until VoteEnd or CalcResults replaces it.
    SyncLock Me
      If IsVoting Then
        Throw New Exception("There is already a vote in progress.  Please wait until the vote has ended and retry.")
      Else
        Reset()
        mfIsVoting = True
      End If
    End SyncLock
  End Sub

  ''' <summary>
  ''' Only Yes votes assign roles. Example: user 4 votes Yes and becomes mover, but cannot also be
  ''' seconder. User 6 then votes Yes and becomes seconder. Later changed votes never remove either
  ''' role.
  ''' </summary>
  Public Sub Vote(ByVal UserID As Integer, ByVal Vote As EBVote)
    SyncLock Me
      If Not IsVoting Then
        Throw New Exception("There is currently no vote in progress.  Please start a motion to begin voting.")
      End If

      If Vote = EBVote.Yes AndAlso
         Not HasMover Then
        MoverID = UserID
      End If
      If Vote = EBVote.Yes AndAlso
         Not HasSeconder AndAlso
         MoverID <> UserID Then
        SeconderID = UserID
      End If

      SetUserVote(UserID, Vote)

    End SyncLock
  End Sub

  Public Sub VoteEnd(ByVal fCancelled As Boolean)
    SyncLock Me
      ' A cancel replaces Result outright. A normal end keeps any existing Result but clears its
      ' cancel flag and text, and a Nothing Result stays Nothing.
      If fCancelled Then
        'We don't know the user vote result until everyone
        'has unblocked or an AllowVote has been acknowledged
        Result = New VoteResultView() With {.Cancelled = True, .VoteResultText = "Cancelled"}
      Else
        If Result IsNot Nothing Then
          Result.Cancelled = False
          Result.VoteResultText = String.Empty
        End If
      End If
      mfIsVoting = False
    End SyncLock
  End Sub

  Public ReadOnly Property IsVoting() As Boolean
    Get
      Return mfIsVoting
    End Get
  End Property

  ''' <summary>
  ''' After voting closes, this stays true only while Result carries a VoteSuccess other than
  ''' Undefined.
  ''' </summary>
  Public ReadOnly Property HasVoteStarted() As Boolean
    Get
      Return If(IsVoting,
                True,
                Result IsNot Nothing AndAlso
                   Result.VoteSuccess <> VoteSuccess.Undefined)
    End Get
  End Property

  Public ReadOnly Property HasMover() As Boolean
    Get
      Return IsVoting AndAlso
             MoverID > 0
    End Get
  End Property

  Public ReadOnly Property HasSeconder() As Boolean
    Get
      Return IsVoting AndAlso
             SeconderID > 0
    End Get
  End Property
  ''' <summary>
  ''' Counts only Yes, No and Abstain, so Undefined placeholders added by FillNoVotes are skipped.
  ''' </summary>
  Public ReadOnly Property VoteSummary() As EBVoteSummary
    Get
      Dim oVS As New EBVoteSummary

      SyncLock mResultLock
        For Each vote As EBVote In mResults.Values
          Select Case vote
            Case EBVote.Yes : oVS.Yes += 1
            Case EBVote.No : oVS.No += 1
            Case EBVote.Abstain : oVS.Abstain += 1
          End Select
        Next
      End SyncLock

      Return oVS
    End Get
  End Property

#End Region

#Region " -------------------- Public instance methods ----------------- "
  Public Sub New()
    ' Reset runs before the other constructors assign VoteItems, so every instance starts with an
    ' empty vote set.
    Reset()
  End Sub
  Public Sub New(ByVal Items() As Long)
    Me.New()
    VoteItems = Items
  End Sub
  Public Sub New(ByVal Item As Long)
    Me.New()
    VoteItems = New Long() {Item}
  End Sub

  ''' <summary>
  ''' Leaves Result, mfIsVoting, OrderingRank and LastUpdatedClient untouched.
  ''' </summary>
  Public Sub Reset()
    SyncLock mResultLock
      mResults.Clear()
      MoverID = 0
      SeconderID = 0
    End SyncLock
  End Sub

  ''' <summary>
  ''' The local Result is the new instance and shadows the Result field. VoteItems is shared by
  ''' reference, and votes go into a fresh dictionary. Result, the voting flag, OrderingRank and
  ''' LastUpdatedClient are not copied.
  ''' </summary>
  Public Function Copy() As EBVoteInfo
    Dim Result As New EBVoteInfo

    SyncLock Me
      Result.VoteItems = Me.VoteItems
      Result.MoverID = Me.MoverID
      Result.SeconderID = Me.SeconderID

      SyncLock mResultLock
        For Each k In mResults
          Result.mResults.Add(k.Key,
                              k.Value)
        Next
      End SyncLock
    End SyncLock

    Return Result
  End Function

  Public Function GetVoteInfoString(
    ByVal users As EBUsersCollection,
    ByVal iVote As EBVote,
    Optional ByVal fCondensed As Boolean = False) As String

    If users Is Nothing Then Return ""

    ' When a mover or seconder exists, their names are appended after the start text. The count or
    ' own-vote suffix always follows, and only surrounding spaces are trimmed.
    Dim sRet As String = ""
    Dim user As AttendanceView

    If Not mfIsVoting Then
      sRet = ""
    ElseIf Not HasMover AndAlso
           Not HasSeconder Then
      sRet = "The Vote has Started"
    End If

    If HasMover Then
      user = users.GetAttendant(MoverID)
      If user IsNot Nothing Then
        sRet &= "Mover: " & GetUserName(user, fCondensed)
      End If
    End If

    If HasSeconder Then
      user = users.GetAttendant(SeconderID)
      If user IsNot Nothing Then
        sRet &= ", Seconder: " & GetUserName(user, fCondensed)
      End If
    End If

    ' A real vote by the viewing user shows that vote. Otherwise it shows progress, for example ".
    ' 2 of 5 votes cast." with 2 votes among 5 present voters.
    Select Case iVote
      Case EBVote.Yes, EBVote.Abstain, EBVote.No
        sRet &= ". Your vote: " & iVote.ToString
      Case Else
        sRet &= ". " & VotedCount & " of " & Me(users) & " votes cast."
    End Select

    Return sRet.Trim()
  End Function

  ''' <summary>
  ''' Shortens the longer of the first and last words to its initial, so "Abcdef Gh" gives "A Gh"
  ''' and "Ab Cdefg" gives "Ab C". Equal lengths shorten the last word, and a single-word name is
  ''' returned whole.
  ''' </summary>
  Private Function GetUserName(ByVal user As AttendanceView, ByVal fAbbreviated As Boolean) As String
    If Not fAbbreviated Then Return user.UserName
    Dim parts = user.UserName.Split(" "c)
    If parts.Length < 2 Then Return parts.FirstOrDefault()
    Dim first = parts.First()
    Dim last = parts.Last()
    If first.Length > last.Length Then
      Return first.Substring(0, 1) & " " & last
    Else
      Return first & " " & last.Substring(0, 1)
    End If
  End Function


  Function VoteDescriptionGet(ByVal outline As OutlineRoot,
                              Optional ByVal FullTitle As Boolean = True,
                              Optional ByVal NoTitle As Boolean = False) As String
    ' Any failure returns an empty string, including an ID that FindItemByID cannot resolve and so
    ' makes ItemType throw.
    Try
      Dim items = (From i In VoteItems Select outline.FindItemByID(i)).ToArray()
      If items.Length = 0 Then Return String.Empty
      ' Consent items are left out of the count. With several counted items, a leading consent
      ' item gives "Title (3 Items)", and otherwise "Motion on 3 Items" is returned.
      Dim itemCount = items.Where(Function(o) o.ItemType <> MinutesItemType.Consent).Count
      If itemCount <= 1 Then
        Dim number = items.First.ItemNumFormatted
        If NoTitle Then Return number
        ' Example: number "4.1" and title "Budget" give "4.1.  Budget". An empty number leaves
        ' just the title.
        If Not Empty(number) Then number &= ".  "
        Return number & items.First.Title
      Else
        If items(0).ItemType = MinutesItemType.Consent Then
          Return items(0).Title & " (" & itemCount & " Items)"
        Else
          Return "Motion on " & itemCount & " Items"
        End If
      End If
    Catch ex As Exception
      Return String.Empty
    End Try
  End Function

#End Region

#Region " ------------- Interface and Message helpers --------------- "


  ''' <summary>
  ''' Returns true once an alert has started for a user who still has not voted in an open vote. Any
  ''' call after the user votes, or after voting closes, clears the shared start time.
  ''' </summary>
  Public Function NeedToAlertUser(ByVal iMyVote As EBVote,
                                  ByVal users As EBUsersCollection) As Boolean
    If Not mfIsVoting OrElse
       iMyVote <> EBVote.Undefined Then
      'No vote in progress
      'The user already voted
      sdAlertStartTime = DateTime.MinValue
      Return False
    End If

    Dim iVotedCount = VotedCount

    If iVotedCount <> siAlertLastNumVotes Then
      siAlertLastNumVotes = iVotedCount
      sdLastVoteCountChangedTime = DateTime.Now
    End If

    ' An alert can only start on a call made within 3 seconds of the count changing, and only once
    ' at least 3 votes are in. Example: the count goes from 2 to 3 and an alert starts at once.
    Dim fVoteCountChangedRecently As Boolean = sdLastVoteCountChangedTime.SecondsAgo() < 3
    Dim fWaitedLongEnough As Boolean = iVotedCount >= 3

    ' Both DateTime.MinValue and the initial field value have year 1, so a year comparison serves
    ' as the "not started" test.
    If sdAlertStartTime.Year = DateTime.MinValue.Year Then
      If fVoteCountChangedRecently Then
        If fWaitedLongEnough Then
          sdAlertStartTime = DateTime.Now
        End If
      Else
        'Do nothing
      End If

    ElseIf (Me(users) - VotedCount) > 2 AndAlso
           sdAlertStartTime.MinutesAgo > 1 Then

      'A previous vote is no longer relevant. Start over
      sdAlertStartTime = DateTime.MinValue
    End If

    If sdAlertStartTime.Year > DateTime.MinValue.Year Then
      Return True
    Else
      Return False
    End If

  End Function
#End Region

#Region " ------------------------- Next Vote Item ------------------------- "

  ''' <summary>
  ''' Only looks ahead once this vote has finished. If nothing ranks after it but the client has a
  ''' vote open, that open vote's item is returned.
  ''' </summary>
  Function GetNextVoteItem(ByVal oClient As IVoteManager, ByVal outline As OutlineRoot) As OutlineItem
    If IsVoting Then Return Nothing
    If Not HasVoteStarted Then Return Nothing

    Dim nextVoteItem = GetNextPrevVoteItem(oClient, True, outline)
    If nextVoteItem Is Nothing AndAlso
       oClient.IsVoting Then
      Return oClient.VoteInfo.GetMinutesItem(outline)
    Else
      Return nextVoteItem
    End If
  End Function

  Function GetPreviousVoteItem(ByVal oClient As IVoteManager,
                               ByVal outline As OutlineRoot) As OutlineItem

    If Not HasVoteStarted AndAlso
       oClient.IsVoting Then

      Return oClient.VoteInfo.GetMinutesItem(outline)
    End If
    Return GetNextPrevVoteItem(oClient, False, outline)
  End Function

  Function GetMinutesItem(ByVal outline As OutlineRoot) As OutlineItem
    ' Resolves only the first vote item.
    Return outline.FindItemByID(VoteItems.FirstOrDefault())

    'Note: do NOT cache this.  It is dangerous to cache outline item references.
    ' There is a difference between an outline vs. a sequence and this is the issue.
    ' New outline items can be added during vote, resulting in a recalc of rank.
    ' The reference would be out of date.
  End Function

  Private Function GetNextPrevVoteItem(ByVal voteManager As IVoteManager,
                                       ByVal fNext As Boolean,
                                       ByVal outline As OutlineRoot) As OutlineItem
    ' Returns the closest ranked item after or before this vote. Items inside a consent agenda are
    ' skipped, and items of this vote get rank Long.MaxValue, so they are never chosen. Example:
    ' with this vote at 20 and others at 10, 25 and 30, next gives 25 and previous gives 10.
    Dim myItem As OutlineItem = GetMinutesItem(outline)
    If myItem Is Nothing Then Return Nothing
    Dim value As OutlineItem = Nothing
    Dim diff As Long = IifT(fNext, Long.MaxValue, Long.MinValue)
    ' A vote that has not started ranks at Long.MaxValue, so next finds nothing and previous finds
    ' the highest ranked item overall.
    Dim iVoteRank As Long = IifT(Not HasVoteStarted, Long.MaxValue, CalcVoteRank(voteManager, outline, myItem, IsVoting))

    If iVoteRank = 0 Then Return Nothing
    For Each item In outline.Traverse()
      If item.GetConsentAgenda(outline) IsNot Nothing Then Continue For
      Dim currentRank As Long = CalcVoteRank(voteManager, outline, item,
                                               VoteItems.Contains(item.ID))
      If currentRank = 0 Then Continue For

      If fNext Then
        If currentRank > iVoteRank AndAlso
           currentRank < diff Then
          diff = currentRank
          value = item
        End If
      Else
        If (currentRank < iVoteRank AndAlso
            currentRank > diff) Then
          diff = currentRank
          value = item
        End If
      End If
    Next
    If value Is Nothing Then
      Return Nothing
    Else
      Return value
    End If
  End Function

  ''' <summary>
  ''' An open vote ranks Long.MaxValue, a missing item or vote info ranks 0, and consent-agenda
  ''' children take their agenda's rank. A cancelled vote with no ordering rank yet also ranks
  ''' Long.MaxValue.
  ''' </summary>
  Private Shared Function CalcVoteRank(ByVal voteManager As IVoteManager,
                                       ByVal root As OutlineRoot,
                                       ByVal minutesItem As OutlineItem,
                                       ByVal fIsVotingNow As Boolean) As Long

    If fIsVotingNow Then Return Long.MaxValue
    If minutesItem Is Nothing Then Return 0

    Dim consentAgenda = minutesItem.GetConsentAgenda(root)
    If consentAgenda IsNot Nothing Then Return CalcVoteRank(voteManager, root, consentAgenda, fIsVotingNow)


    Dim myVoteInfo = minutesItem.GetVoteInfo(voteManager)
    If myVoteInfo Is Nothing Then Return 0

    If myVoteInfo.LastVoteWasCancelled AndAlso
       myVoteInfo.OrderingRank = 0 Then

      'If the item is in the VoteManager, but has no HashCollection yet,
      'ordering rank is not yet applied, so let's return the max rank.
      'When the outline updates, the ordering rank changes.
      Return Long.MaxValue
    Else
      Return myVoteInfo.OrderingRank
    End If
  End Function

  ''' <summary>
  ''' Picks the vote-required item with the highest positive rank, and ties keep the first in
  ''' traversal order. Returns 0 when no item ranks above 0.
  ''' </summary>
  Public Shared Function GetMostRecentVotingItemID(ByVal voteManager As IVoteManager, ByVal outline As OutlineRoot) As Long
    Dim result As Long = 0
    Dim itemId As Long = 0
    For Each item In outline.Traverse().Where(Function(m) m.IsVoteRequired(voteManager))
      Dim currentVoteOrder = CalcVoteRank(voteManager, outline, item, False)
      If currentVoteOrder > result Then
        result = currentVoteOrder
        itemId = item.ID
      End If
    Next
    Return itemId
  End Function

#End Region


#Region " User Rights to Vote "
  ''' <summary>
  ''' Non-voters can never vote, and any voter can vote while voting is open. Otherwise the user
  ''' needs CanStartVote, and a vote that already finished blocks them.
  ''' </summary>
  Function UserCanVote(ByVal oClient As IVoteManager) As Boolean
    If Not oClient.Credentials.IsVoter Then
      Return False
    End If

    If IsVoting Then
      Return True
    End If

    If Not oClient.Credentials.CanStartVote Then
      Return False
    End If

    If HasVoteStarted AndAlso
       Not IsVoting Then
      Return False
    End If

    Return True
  End Function

#End Region

#Region "Calc Results"

  ''' <summary>
  ''' 
  ''' Calculate the Vote Result for the current MinutesItemID
  ''' 
  ''' </summary>
  ''' <param name="minutesItem">Current drMinutesItem Record</param>
  Public Sub CalcResults(ByVal minutesItem As DB_1_0.MinutesItemRow,
                         ByVal meetingInfo As MeetingInfoMessage)
    ' Set the vote result to something if votes were cast without calculated results
    Dim voteResults = CType(minutesItem.DS, DB_1_0).MinutesItemVote
    ' With no vote rows for this item, the result resets to Undefined and nothing is computed.
    If voteResults.Select("MinutesItemID = " & minutesItem.MinutesItemID).Count = 0 Then
      Result = New VoteResultView() With {.Cancelled = False, .VoteResultText = String.Empty, .VoteSuccess = VoteSuccess.Undefined}
      Exit Sub
    End If

    'Calculate the Vote success value based on IsUnanimousVote flag and also for minutesitemid
    Dim iVoteSuccess = minutesItem.Util.MinutesItemSuccessfulVote(minutesItem, meetingInfo.MeetingID, meetingInfo.MinutesUnanimousVote, VoteSuccess.Undefined)

    ' Every outcome except Failed, including Undefined, reads "Motion Carried" unless a vote
    ' result record replaces the text.
    Dim sResultText = IifT(iVoteSuccess <> voteSuccess.Failed, "Motion Carried", "Motion NOT Carried")

    'If manually entered vote result text is matching with DB vote result record text then change the successful value according the DB Value
    Dim drVoteResult = minutesItem.Util.GetVoteResult(minutesItem)
    ' A stored vote result supplies the text, and a non-null Successful flag overrides the
    ' computed success. Example: computed Unanimous with Successful False becomes Failed.
    If drVoteResult IsNot Nothing Then
      sResultText = drVoteResult.VoteResultName
      If Not drVoteResult.IsSuccessfulNull Then
        'Change the VoteSuccess based on Actual Bol success value in dbo.VoteResult
        If iVoteSuccess = VoteSuccess.Undefined OrElse iVoteSuccess = VoteSuccess.Failed Then
          If drVoteResult.Successful Then
            iVoteSuccess = VoteSuccess.Carried

          End If
        ElseIf iVoteSuccess = VoteSuccess.Unanimous OrElse iVoteSuccess = VoteSuccess.Carried Then
          If Not drVoteResult.Successful Then
            iVoteSuccess = VoteSuccess.Failed

          End If
        End If
      End If
    ElseIf iVoteSuccess = VoteSuccess.Unanimous Or iVoteSuccess = VoteSuccess.Carried Then
      '319 If vote succeed now pick the actual succeed found on the otherwise DB result record type
      '319 for a specific meeting type, this is done to reflect special voting requirements
      '319 that deviate from the normal 2/3 of board majority required to carry a motion
      drVoteResult = minutesItem.Util.GetDefaultVoteResult(minutesItem, True)
      ' For carried outcomes without a stored result, the default successful result's name
      ' replaces the text when one exists.
      If drVoteResult IsNot Nothing Then
        sResultText = drVoteResult.VoteResultName
      End If
    Else
      ' For failed or undefined outcomes, the default unsuccessful result's name is used with a
      ' "Not " prefix.
      drVoteResult = minutesItem.Util.GetDefaultVoteResult(minutesItem, False)
      If drVoteResult IsNot Nothing Then
        sResultText = "Not " & drVoteResult.VoteResultName
      End If
    End If

    'Set the vote result to something if votes were cast but need to calculate results
    Result = New VoteResultView() With {.VoteResultText = sResultText,
                                        .VoteSuccess = iVoteSuccess,
                                        .Cancelled = False}

  End Sub

#End Region

#Region " IMergeable "
  ''' <summary>
  ''' Single-item votes compare IDs directly. Otherwise the items are compared through ArraysEqual
  ''' with a copy of VoteItems sorted ascending.
  ''' </summary>
  Function IsMatch(ByVal items() As Long) As Boolean
    If items.Length = 1 AndAlso
       VoteItems.Length = 1 Then
      Return items(0) = VoteItemID

    Else
      Return ArraysEqual(items, VoteItems.OrderBy(Function(i) i).ToArray(), False)
    End If
  End Function

  Public Function IsPartialMatch(ByVal items() As Long) As Boolean
    If items.Length = 1 AndAlso
       VoteItems.Length = 1 Then
      Return items(0) = VoteItemID
    Else
      ' True when any passed ID is also one of this vote's items.
      Return items.Any(Function(i) EqualsAny(i, VoteItems))
    End If
  End Function

  Public Function IsSameItem(ByVal other As IMergeable(Of EBVoteInfo)) As Boolean Implements IMergeable(Of EBVoteInfo).IsSameItem
    If ArraysEqual(VoteItems, other.Value.VoteItems, False) Then Return True
    ' A single-item vote also matches a multi-item vote that contains its item, which is the case
    ' MergeNewValue merges.
    If VoteItems.Length = 1 AndAlso other.Value.VoteItems.Contains(VoteItemID) Then Return True
    Return False
  End Function

  Public Function MergeNewValue(ByVal other As IMergeable(Of EBVoteInfo)) As IMergeable(Of EBVoteInfo) Implements IMergeable(Of EBVoteInfo).MergeNewValue
    If ArraysEqual(VoteItems, other.Value.VoteItems, False) Then
      ' Returning the other instance means it replaces this one outright.
      Return other
    End If

    ' A single-item vote that is part of the incoming multi-item vote takes that vote's result.
    ' mResults then refers to the same dictionary object and lock as the other instance, so later
    ' votes on either one appear in both.
    If VoteItems.Length = 1 AndAlso
       other.Value.VoteItems.Contains(VoteItemID) Then

      SyncLock mResultLock
        Result = other.Value.Result
        mResultLock = other.Value.mResultLock
        mResults = other.Value.mResults
      End SyncLock

    End If

    ' Nothing is returned both after sharing state and when the items merely overlap without
    ' matching.
    Return Nothing
  End Function
#End Region

#Region " IWasDeleted - Tombstones for a list view "
  ''' <summary>
  ''' Tombstone flag for list views.
  ''' </summary>
  Property WasDeleted As Boolean Implements IWasDeleted.WasDeleted

  ReadOnly Property Value As EBVoteInfo Implements IMergeable(Of EBVoteInfo).Value
    Get
      ' Returns this instance, so other.Value in the merge members is the other vote info itself.
      Return Me
    End Get
  End Property
#End Region

#Region " String conversion "
  Public Overrides Function ToString() As String
    ' Example: items {12,15} with result text "Motion Carried" give "12,15 Motion Carried".
    If Result IsNot Nothing Then

      Return StringJoin(VoteItems.Select(Function(i) i.ToString()), ",") &
             " " & Result.VoteResultText
    Else
      Return StringJoin(VoteItems.Select(Function(i) i.ToString()), ",")
    End If
  End Function
#End Region

End Class

End Namespace
