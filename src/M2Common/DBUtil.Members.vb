' Reads the in-memory typed dataset, either DS or the dataset that owns a passed row, and turns it
' into display data for meetings. It lists a meeting group's members and voters, and it renders
' minutes-item votes as text: voter names by role or by vote, and a result sentence with counts.
' It also resolves agenda and minutes items to a key column, key value, type name, title and
' nearest page number. Most item methods branch on MinutesItemTypeID to choose which linked table
' (Resolution, Communication, PublicHearing, Attachment, Minutes, SpeakerSignup) supplies the
' value, and each comes as a pair of overloads for AgendaItemRow and MinutesItemRow. Lookups use
' DataTable.Select filter strings, Util.FindRow, or the generated FindBy methods.
Partial Public Class DBUtil


#Region " Member Declarations "

#End Region

#Region " Members "
    ''' <summary>
    ''' Selects UserDepartment rows for the department whose DepartmentID equals MeetingGroupID,
    ''' ordered by RollCallSort. A row is kept if it is a voter or has a roll-call position, so
    ''' non-voting members who sit on the roll call are included. Each row is then mapped to its
    ''' parent UserAccountRow. For example, a voter with sort 1, a non-voter with sort 2 and a
    ''' non-voter with no sort yield only the first two accounts, in that order.
    ''' </summary>
    Public Function GetMembers(ByVal MeetingGroupID As Integer) As DB_1_0.UserAccountRow()

        Dim oList As New ArrayList
        ' MeetingGroupID is an Integer, so concatenating it into the filter needs no quoting.
        Dim rows As DataRow() = DS.UserDepartment.Select("DepartmentID = " & MeetingGroupID & " AND (Voter = True OR RollCallSort is not null)", "RollCallSort")
        For Each oRow As DB_1_0.UserDepartmentRow In rows
            Dim oUser As DB_1_0.UserAccountRow = oRow.UserAccountRow
            ' Drops rows whose account relation does not resolve and accounts flagged Inactive, so
            ' the result can be shorter than the matched rows.
            If oUser IsNot Nothing AndAlso Not oUser.Inactive Then
                oList.Add(oUser)
            End If
        Next

        ' ArrayList.ToArray(Type) builds a real UserAccountRow array, which is what makes the
        ' DirectCast valid. When nothing matches, the result is a zero-length array rather than
        ' Nothing.
        Return DirectCast(oList.ToArray(GetType(DB_1_0.UserAccountRow)), DB_1_0.UserAccountRow())

    End Function
    ''' <summary>
    ''' Same pipeline as GetMembers, but the filter keeps only Voter = True. Members who have a
    ''' RollCallSort but are not voters are therefore excluded. Order is still RollCallSort, and
    ''' inactive or unlinked accounts are still skipped.
    ''' </summary>
    Public Function GetVoters(ByVal MeetingGroupID As Integer) As DB_1_0.UserAccountRow()
        Dim oList As New ArrayList
        Dim rows As DataRow() = DS.UserDepartment.Select("DepartmentID = " & MeetingGroupID & " AND Voter = True", "RollCallSort")
        For Each oRow As DB_1_0.UserDepartmentRow In rows
            Dim oUser As DB_1_0.UserAccountRow = oRow.UserAccountRow
            If oUser IsNot Nothing AndAlso Not oUser.Inactive Then
                oList.Add(oUser)
            End If
        Next

        Return DirectCast(oList.ToArray(GetType(DB_1_0.UserAccountRow)), DB_1_0.UserAccountRow())
    End Function

    ''' <summary>
    ''' Returns the user holding a given voter role on a minutes item, such as mover or seconder. It
    ''' returns Nothing when the item is Nothing or no vote row carries that role. Only the first
    ''' matching current row is used.
    ''' </summary>
    Public Function GetVoterByRole(ByVal oItem As DB_1_0.MinutesItemRow, ByVal Role As VoterRole) As DB_1_0.UserAccountRow
        If oItem Is Nothing Then Return Nothing

        ' The vote table comes from GetDB(oItem), the dataset tied to the item, rather than DS.
        ' DataViewRowState.CurrentRows leaves out rows that are marked deleted. CInt puts the
        ' role's numeric ID into the filter string.
        Dim oMember As DB_1_0.MinutesItemVoteRow = DirectCast(Util.FindRow(GetDB(oItem).MinutesItemVote, "MinutesItemID=" & oItem.MinutesItemID & " AND VoterRoleID = " & CInt(Role), Nothing, DataViewRowState.CurrentRows), DB_1_0.MinutesItemVoteRow)
        If oMember Is Nothing Then Return Nothing
        ' Prefers the related UserAccountRow reached through the vote row's relation before
        ' falling back to the UserID lookup below.
        If oMember.UserAccountRow IsNot Nothing Then Return oMember.UserAccountRow

        Return DS.UserAccount.FindByUserID(oMember.UserID) 'Find by UserID, incase older dataview in use (does not have UserAccountID)
    End Function

    ''' <summary>
    ''' Joins the names of every voter with the given role on the item, using Separator.
    ''' NameCondense picks the format. Always, or Auto with more than four voters, gives last names.
    ''' FullNameTitle and TitleLastName force those forms. Otherwise, two to four voters give full
    ''' names and a single voter gives full name with title. For example, Auto with 3 voters gives
    ''' "A Full, B Full, C Full", and Auto with 5 gives last names only.
    ''' </summary>
    Public Function GetVoterSentenceByRole(ByVal oItem As DB_1_0.MinutesItemRow, ByVal iRole As VoterRole, Optional ByVal Separator As String = ", ", Optional ByVal NameCondense As NameCondenseOption = NameCondenseOption.Auto) As String
        Dim sText As String = String.Empty
        ' A Nothing item returns Nothing, while an item with no matching votes returns
        ' String.Empty. Callers may see either value.
        If oItem Is Nothing Then Return Nothing

        Dim oVotes() As DB_1_0.MinutesItemVoteRow = CType(GetDB(oItem).MinutesItemVote.Select("MinutesItemID=" & oItem.MinutesItemID & " AND VoterRoleID = " & CInt(iRole)), DB_1_0.MinutesItemVoteRow())

        If oVotes.Length = 0 Then Return String.Empty

        ' Meeting group and meeting IDs are resolved once before the loop because the
        ' title-bearing name formats need them for every voter.
        Dim MeetingGroupID As Integer = GetMeetingGroupID(oItem)
        Dim MeetingID As Integer = GetMeetingID(oItem)

        For Each oVote As DB_1_0.MinutesItemVoteRow In oVotes
            ' The separator goes before every name except the first, so the result never starts or
            ' ends with it.
            If sText.Length > 0 Then
                sText &= Separator
            End If
            ' The Auto threshold counts all matched vote rows, so adding a fifth voter switches
            ' every name in the sentence to last name only.
            If NameCondense = NameCondenseOption.Always OrElse (NameCondense = NameCondenseOption.Auto AndAlso oVotes.Length > 4) Then
                sText &= GetUserLastName(oVote.UserID, "Unknown")
            ElseIf NameCondense = NameCondenseOption.FullNameTitle Then
                sText &= GetUserFullNameTitle(oVote.UserID, MeetingGroupID, MeetingID, "Unknown")
            ElseIf NameCondense = NameCondenseOption.TitleLastName Then
                sText &= GetUserTitleLastName(oVote.UserID, MeetingGroupID, MeetingID, "Unknown")
            ElseIf oVotes.Length > 1 Then
                sText &= GetUserFullName(oVote.UserID, "Unknown")
            Else
                sText &= GetUserFullNameTitle(oVote.UserID, MeetingGroupID, MeetingID, "Unknown")
            End If
        Next

        Return sText
    End Function

    ''' <summary>
    ''' Same as GetVoterSentenceByRole, but it matches vote rows by VoteID (for example, all who
    ''' voted No). There is no single-voter branch here, so under Auto one voter gets
    ''' GetUserFullName without a title. Two to four voters also get full names, and more than four
    ''' get last names.
    ''' </summary>
    Public Function GetVoterSentenceByVote(ByVal oItem As DB_1_0.MinutesItemRow, ByVal iVote As dpc_Vote, Optional ByVal Separator As String = ", ", Optional ByVal NameCondense As NameCondenseOption = NameCondenseOption.Auto) As String
        Dim sText As String = String.Empty
        If oItem Is Nothing Then Return Nothing

        Dim oVotes() As DB_1_0.MinutesItemVoteRow = CType(GetDB(oItem).MinutesItemVote.Select("MinutesItemID=" & oItem.MinutesItemID & " AND VoteID = " & CInt(iVote)), DB_1_0.MinutesItemVoteRow())

        If oVotes.Length = 0 Then Return String.Empty

        Dim MeetingGroupID As Integer = GetMeetingGroupID(oItem)
        Dim MeetingID As Integer = GetMeetingID(oItem)

        For Each oVote As DB_1_0.MinutesItemVoteRow In oVotes
            If sText.Length > 0 Then
                sText &= Separator
            End If
            If NameCondense = NameCondenseOption.Always OrElse (NameCondense = NameCondenseOption.Auto AndAlso oVotes.Length > 4) Then
                sText &= GetUserLastName(oVote.UserID, "Unknown")
            ElseIf NameCondense = NameCondenseOption.FullNameTitle Then
                sText &= GetUserFullNameTitle(oVote.UserID, MeetingGroupID, MeetingID, "Unknown")
            ElseIf NameCondense = NameCondenseOption.TitleLastName Then
                sText &= GetUserTitleLastName(oVote.UserID, MeetingGroupID, MeetingID, "Unknown")
            Else
                sText &= GetUserFullName(oVote.UserID, "Unknown")
            End If
        Next

        Return sText
    End Function

    ''' <summary>
    ''' Returns Nothing for a Nothing item or an item with no recorded result. Otherwise it
    ''' delegates to the integer overload.
    ''' </summary>
    Public Function GetVoteResult(ByVal oItem As DB_1_0.MinutesItemRow) As DB_1_0.VoteResultRow
        If oItem Is Nothing Then Return Nothing
        If oItem.IsVoteResultIDNull Then Return Nothing

        Return GetVoteResult(CInt(oItem.VoteResultID))
    End Function
    Public Function GetVoteResult(ByVal VoteResultID As Integer) As DB_1_0.VoteResultRow
        ' CShort raises an OverflowException for IDs outside the Short range before any lookup
        ' happens.
        Return DS.VoteResult.FindByVoteResultID(CShort(VoteResultID))
    End Function
    ''' <summary>
    ''' Returns the VoteResultName, or NotFoundText ("Unknown" by default) when no VoteResult row
    ''' has that ID.
    ''' </summary>
    Public Function GetVoteResultName(ByVal VoteResultID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String

        Dim oResult As DB_1_0.VoteResultRow = GetVoteResult(VoteResultID)
        If oResult Is Nothing Then
            Return NotFoundText
        Else
            Return oResult.VoteResultName
        End If

    End Function
    ''' <summary>
    ''' Looks the vote up with a filter through Util.FindRow instead of a FindBy method. Deleted
    ''' rows are ignored, and NotFoundText defaults to Nothing rather than "Unknown".
    ''' </summary>
    Public Function GetVoteName(ByVal VoteID As Integer, Optional ByVal NotFoundText As String = Nothing) As String

        Dim oVote As DB_1_0.VoteRow = DirectCast(Util.FindRow(DS.Vote, "VoteID=" & VoteID, Nothing, DataViewRowState.CurrentRows), DB_1_0.VoteRow)
        If oVote Is Nothing Then
            Return NotFoundText
        Else
            Return oVote.VoteName
        End If

    End Function
    ''' <summary>
    ''' Builds text such as "Passed By Consent Vote [Unanimous]" or "Passed [5 to 2]". The result
    ''' name comes first, then an optional consent label, then either a unanimity label or a
    ''' yes-to-no tally. When fShowResultName is False, the text starts with the appended pieces,
    ''' for example " [5 to 2]" with a leading space.
    ''' </summary>
    Public Function GetVoteResultSentence(ByVal oItem As DB_1_0.MinutesItemRow, Optional ByVal UnanimousVote As UnanimousVoteOption = UnanimousVoteOption.NoneOpposed,
                                          Optional ByVal fShowResultName As Boolean = True, Optional ByVal fShowConsentLabel As Boolean = True, Optional ByVal fShowUnanimousLabel As Boolean = True) As String

        If oItem Is Nothing Then Return String.Empty
        ' Items without a VoteResultID get the fixed text "No Vote", and nothing is counted.
        If oItem.IsVoteResultIDNull Then Return "No Vote"

        'Get Named Vote Result
        Dim sResult As String = ""
        If fShowResultName Then sResult = DS.VoteResult.FindByVoteResultID(oItem.VoteResultID).VoteResultName

        ' The consent label depends on both DS.Util.IsConsentVote and fShowConsentLabel, and it is
        ' appended right after the result name.
        If DS.Util.IsConsentVote(oItem) AndAlso fShowConsentLabel Then
            sResult &= " By Consent Vote"
        End If

        'Count Votes
        Dim iVoteYesCount As Integer
        Dim iVoteNoCount As Integer
        Dim iVoteAbsentCount As Integer
        Dim iVoteExcusedCount As Integer
        Dim iVoteAbstainCount As Integer
        Dim iVoteAwayCount As Integer
        Dim iVoterCount As Integer
        ' Walks the item's child vote rows. Rows with a null VoteID are skipped entirely and are
        ' not counted in iVoterCount.
        For Each oVote As DB_1_0.MinutesItemVoteRow In oItem.GetMinutesItemVoteRows
            If Not oVote.IsVoteIDNull Then
                iVoterCount += 1
                ' Each vote value increments exactly one counter.
                Select Case CType(oVote.VoteID, dpc_Vote)
                    Case dpc_Vote.Absent : iVoteAbsentCount += 1
                    Case dpc_Vote.Abstain : iVoteAbstainCount += 1
                    Case dpc_Vote.Excused : iVoteExcusedCount += 1
                    Case dpc_Vote.No : iVoteNoCount += 1
                    Case dpc_Vote.Yes : iVoteYesCount += 1
                    ' Away and Recused share one counter, so both block unanimity under AllPresent
                    ' and AllMembers but not under NoneOpposed.
                    Case dpc_Vote.Away, dpc_Vote.Recused : iVoteAwayCount += 1
                    ' Any VoteID outside the listed dpc_Vote cases throws, so a new vote kind must
                    ' be given a case here before it can appear in the data.
                    Case Else : Throw New Exception("Unhandled Vote in GetVoteResultSentence.")
                End Select
            End If
        Next

        'Check for Unanimity
        Dim fUnanimous As Boolean = False
        ' NoneOpposed needs only zero No votes. AllPresent also rules out Abstain and Away/Recused
        ' but ignores Absent and Excused. AllMembers rules out every non-Yes vote. Any other
        ' option behaves like NoneOpposed. Example: Yes 5, Absent 1 is unanimous under NoneOpposed
        ' and AllPresent but gives "[5 to 0]" under AllMembers.
        Select Case UnanimousVote
            Case UnanimousVoteOption.AllPresent
                fUnanimous = (iVoteNoCount = 0 AndAlso iVoteAbstainCount = 0 AndAlso iVoteAwayCount = 0)
            Case UnanimousVoteOption.NoneOpposed
                fUnanimous = iVoteNoCount = 0
            Case UnanimousVoteOption.AllMembers
                fUnanimous = iVoteNoCount = 0 AndAlso iVoteAbstainCount = 0 AndAlso iVoteAwayCount = 0 AndAlso iVoteAbsentCount = 0 AndAlso iVoteExcusedCount = 0
            Case Else
                fUnanimous = iVoteNoCount = 0
        End Select

        ' With no counted votes, neither the unanimity label nor the tally is added, so only the
        ' name and consent parts remain.
        If iVoterCount > 0 Then
            If fUnanimous AndAlso fShowUnanimousLabel Then
                sResult &= " [Unanimous]"
            Else
                ' The tally shows only Yes and No counts. Abstain, Absent, Excused and Away votes
                ' do not appear in it.
                sResult &= " [" & iVoteYesCount & " to " & iVoteNoCount & "]"
            End If
        End If

        Return sResult
    End Function


    ''' <summary>
    ''' CByte raises an OverflowException for IDs below 0 or above 255. A missing row returns
    ''' NotFoundText, which defaults to "Unknown".
    ''' </summary>
    Public Function GetWorkItemTypeName(ByVal WorkItemTypeID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String

        Dim oWorkItem As DB_1_0.WorkItemTypeRow = DS.WorkItemType.FindByWorkItemTypeID(CByte(WorkItemTypeID))
        If oWorkItem Is Nothing Then
            Return NotFoundText
        Else
            Return oWorkItem.WorkItemTypeName
        End If

    End Function

    ''' <summary>
    ''' Returns the ID of the record the item stands for. Linked types return their foreign ID, and
    ''' Motion, RollCall, Section and Statement return the item's own MinutesItemID. Unlike
    ''' GetItemKey, unlisted types such as SpeakerSignup or ConsentAgenda return 0.
    ''' </summary>
    Public Function GetID(ByVal oItem As DB_1_0.MinutesItemRow) As Long
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Attachment : Return oItem.AttachmentID
            Case MinutesItemType.Communication : Return oItem.CommunicationID
            Case MinutesItemType.MinutesAcceptance : Return oItem.AcceptMinutesID
            Case MinutesItemType.Motion : Return oItem.MinutesItemID
            Case MinutesItemType.PublicHearing : Return oItem.PublicHearingID
            Case MinutesItemType.Resolution : Return oItem.ResolutionID
            Case MinutesItemType.RollCall : Return oItem.MinutesItemID
            Case MinutesItemType.Section : Return oItem.MinutesItemID
            Case MinutesItemType.Statement : Return oItem.MinutesItemID
            Case Else : Return 0
        End Select
    End Function
    ''' <summary>
    ''' Agenda counterpart of the MinutesItemRow overload. Own-ID types return AgendaItemID, and
    ''' unlisted types return 0.
    ''' </summary>
    Public Function GetID(ByVal oItem As DB_1_0.AgendaItemRow) As Long
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Attachment : Return oItem.AttachmentID
            Case MinutesItemType.Communication : Return oItem.CommunicationID
            Case MinutesItemType.MinutesAcceptance : Return oItem.AcceptMinutesID
            Case MinutesItemType.Motion : Return oItem.AgendaItemID
            Case MinutesItemType.PublicHearing : Return oItem.PublicHearingID
            Case MinutesItemType.Resolution : Return oItem.ResolutionID
            Case MinutesItemType.RollCall : Return oItem.AgendaItemID
            Case MinutesItemType.Section : Return oItem.AgendaItemID
            Case MinutesItemType.Statement : Return oItem.AgendaItemID
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>
    ''' Dispatches a plain DataRow to the typed overload for agenda or minutes rows. Any other row
    ''' type throws.
    ''' </summary>
    Public Function GetClosestPageNum(ByVal oItem As DataRow, ByVal iVersion As TemplateSetDocType) As Integer
        If TypeOf oItem Is DB_1_0.AgendaItemRow Then
            Return GetClosestPageNum(DirectCast(oItem, DB_1_0.AgendaItemRow), iVersion)
        ElseIf TypeOf oItem Is DB_1_0.MinutesItemRow Then
            Return GetClosestPageNum(DirectCast(oItem, DB_1_0.MinutesItemRow), iVersion)
        End If
        Throw New Exception("Invalid row type")
    End Function


    ''' <summary>
    ''' Finds a page number for the item in the given document type. It tries the column named by
    ''' Util.GetPageNumColName, then the same name with an "Appendix" suffix, then recurses into the
    ''' parent item. It returns 0 once a root item has neither. Example: an item with no page values
    ''' under a parent whose page column holds 7 returns 7.
    ''' </summary>
    Public Function GetClosestPageNum(ByVal oItem As DB_1_0.AgendaItemRow, ByVal iVersion As TemplateSetDocType) As Integer
        Dim ColName As String = Util.GetPageNumColName(iVersion, False)
        If Not oItem.IsNull(ColName) Then Return CType(oItem.Item(ColName), Integer)
        If Not oItem.IsNull(ColName & "Appendix") Then Return CType(oItem.Item(ColName & "Appendix"), Integer)
        If Not oItem.IsParentItemIDNull Then Return GetClosestPageNum(oItem.AgendaItemRowParent, iVersion)
        Return 0
    End Function
    ''' <summary>
    ''' Same lookup order as the agenda overload: own page column, then the Appendix column, then
    ''' the parent chain through MinutesItemRowParent, then 0.
    ''' </summary>
    Public Function GetClosestPageNum(ByVal oItem As DB_1_0.MinutesItemRow, ByVal iVersion As TemplateSetDocType) As Integer
        Dim ColName As String = Util.GetPageNumColName(iVersion, False)
        If Not oItem.IsNull(ColName) Then Return CType(oItem.Item(ColName), Integer)
        If Not oItem.IsNull(ColName & "Appendix") Then Return CType(oItem.Item(ColName & "Appendix"), Integer)
        If Not oItem.IsParentItemIDNull Then Return GetClosestPageNum(oItem.MinutesItemRowParent, iVersion)
        Return 0
    End Function

    ''' <summary>
    ''' Names the column that holds the item's identifying key for its type. Linked types point at
    ''' their own table's ID column, and all other types, including Motion and Section, fall back to
    ''' AgendaItemID.
    ''' </summary>
    Public Shared Function GetItemKeyName(ByVal oItem As DB_1_0.AgendaItemRow) As String
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Attachment : Return "AttachmentID"
            Case MinutesItemType.Communication : Return "CommunicationID"
            Case MinutesItemType.MinutesAcceptance : Return "AcceptMinutesID"
            Case MinutesItemType.PublicHearing : Return "PublicHearingID"
            Case MinutesItemType.Resolution : Return "ResolutionID"
            Case MinutesItemType.SpeakerSignup : Return "SpeakerSignupID"
            Case Else
                Return "AgendaItemID"
        End Select
    End Function
    ''' <summary>
    ''' Minutes counterpart of the agenda overload. Its fallback column is MinutesItemID.
    ''' </summary>
    Public Shared Function GetItemKeyName(ByVal oItem As DB_1_0.MinutesItemRow) As String
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Attachment : Return "AttachmentID"
            Case MinutesItemType.Communication : Return "CommunicationID"
            Case MinutesItemType.MinutesAcceptance : Return "AcceptMinutesID"
            Case MinutesItemType.PublicHearing : Return "PublicHearingID"
            Case MinutesItemType.Resolution : Return "ResolutionID"
            Case MinutesItemType.SpeakerSignup : Return "SpeakerSignupID"
            Case Else
                Return "MinutesItemID"
        End Select
    End Function
    ''' <summary>
    ''' Returns the key value for the item's type. Types not listed here, including SpeakerSignup,
    ''' fall back to the item's own AgendaItemID rather than 0, unlike GetID.
    ''' </summary>
    Public Shared Function GetItemKey(ByVal oItem As DB_1_0.AgendaItemRow) As Long
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Attachment : Return oItem.AttachmentID
            Case MinutesItemType.Communication : Return oItem.CommunicationID
            Case MinutesItemType.MinutesAcceptance : Return oItem.AcceptMinutesID
            Case MinutesItemType.PublicHearing : Return oItem.PublicHearingID
            Case MinutesItemType.Resolution : Return oItem.ResolutionID
            Case Else
                Return oItem.AgendaItemID
        End Select
    End Function
    ''' <summary>
    ''' Same as the agenda overload, with MinutesItemID as the fallback value.
    ''' </summary>
    Public Shared Function GetItemKey(ByVal oItem As DB_1_0.MinutesItemRow) As Long
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Attachment : Return oItem.AttachmentID
            Case MinutesItemType.Communication : Return oItem.CommunicationID
            Case MinutesItemType.MinutesAcceptance : Return oItem.AcceptMinutesID
            Case MinutesItemType.PublicHearing : Return oItem.PublicHearingID
            Case MinutesItemType.Resolution : Return oItem.ResolutionID
            Case Else
                Return oItem.MinutesItemID
        End Select
    End Function
    ''' <summary>
    ''' Prefixes the key with the type ID so that equal keys from different tables stay distinct.
    ''' For example, type ID 3 with key 120 gives "3-120".
    ''' </summary>
    Public Shared Function GetItemFullKey(ByVal oItem As DB_1_0.AgendaItemRow) As String
        Return oItem.MinutesItemTypeID & "-" & GetItemKey(oItem)
    End Function
    Public Shared Function GetItemFullKey(ByVal oItem As DB_1_0.MinutesItemRow) As String
        Return oItem.MinutesItemTypeID & "-" & GetItemKey(oItem)
    End Function

    'These should really be named Parent Legistar File of an Item, but they are better located in DBUtil
    Public Function GetItemTypeName(ByVal oItem As DB_1_0.AgendaItemRow) As String
        ' Looks up tables in the dataset that owns the row, not in DS. For resolutions, the name
        ' comes from GetLegiFileTypeName with "Legislative File" as its fallback, and a missing
        ' resolution gives "Unknown". Every other type uses the generic minutes item type name.
        Dim db As DB = CType(oItem.Table.DataSet, DB)
        If oItem.MinutesItemTypeID = MinutesItemType.Resolution Then
            Dim oResolution As DB_1_0.ResolutionRow = db.Resolution.FindByResolutionID(oItem.ResolutionID)
            If oResolution Is Nothing Then Return "Unknown"
            Return GetLegiFileTypeName(oResolution, "Legislative File")
        Else
            Return GetMinutesItemTypeName(oItem.MinutesItemTypeID, "Unknown")
        End If
    End Function
    Public Function GetItemTypeName(ByVal oItem As DB_1_0.MinutesItemRow) As String
        ' Same logic as the agenda overload, using the minutes row's own dataset.
        Dim db As DB = CType(oItem.Table.DataSet, DB)
        If oItem.MinutesItemTypeID = MinutesItemType.Resolution Then
            Dim oResolution As DB_1_0.ResolutionRow = db.Resolution.FindByResolutionID(oItem.ResolutionID)
            If oResolution Is Nothing Then Return "Unknown"
            Return GetLegiFileTypeName(oResolution, "Legislative File")
        Else
            Return GetMinutesItemTypeName(oItem.MinutesItemTypeID, "Unknown")
        End If
    End Function

    ''' <summary>
    ''' Produces the display title for an agenda item by type, using the dataset that owns the row.
    ''' Communications use the subject, and accepted minutes become "Minutes of" plus the meeting
    ''' date. Public hearings use the short title, and resolutions use their number and title.
    ''' Attachments use their title, speaker signups use the signup name, and other types use the
    ''' item's own Title, or empty when it is null.
    ''' </summary>
    Public Function GetItemTitle(ByVal oItem As DB_1_0.AgendaItemRow, _
                                 Optional ByVal FullTitle As Boolean = False, _
                                 Optional ByVal AllowOverride As Boolean = False, _
                                 Optional ByVal ShowIDIfNumEmpty As Boolean = True) As String

        Dim db As DB = CType(oItem.Table.DataSet, DB)
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Communication
                Return db.Communication.FindByCommunicationID(oItem.CommunicationID).Subject

            Case MinutesItemType.MinutesAcceptance
                Dim oMinutes As DB_1_0.MinutesRow = db.Minutes.FindByMinutesID(oItem.AcceptMinutesID)
                Return "Minutes of " & GetMeetingDate(oMinutes.MeetingID, "Unknown", "MMM d, yyyy h:mm tt")

            Case MinutesItemType.PublicHearing
                Return db.PublicHearing.FindByPublicHearingID(oItem.PublicHearingID).ShortTitle

            Case MinutesItemType.Resolution
                Dim oResolution As DB_1_0.ResolutionRow = db.Resolution.FindByResolutionID(oItem.ResolutionID)
                ' With AllowOverride set, a non-null item Title replaces the resolution's number
                ' and title.
                If AllowOverride AndAlso Not oItem.IsTitleNull Then Return oItem.Title
                Return GetResolutionNumTitle(oResolution, False, FullTitle, Not ShowIDIfNumEmpty)

            Case MinutesItemType.Attachment
                Dim oAttachment As DB_1_0.AttachmentRow = db.Attachment.FindByAttachmentID(oItem.AttachmentID)
                If oAttachment Is Nothing Then Return String.Empty
                Return oAttachment.Title

            Case MinutesItemType.SpeakerSignup
                ' A null SpeakerSignupID gives empty text. Otherwise the signup name is preferred,
                ' and the item's Title is used only when the signup is missing or its name is
                ' empty.
                If oItem.IsSpeakerSignupIDNull Then
                    Return String.Empty
                Else
                    Dim oSpeakerSignup As DB_1_0.SpeakerSignupRow = DirectCast(Util.FindRow(db.SpeakerSignup, "SpeakerSignupID=" & oItem.SpeakerSignupID, Nothing, DataViewRowState.CurrentRows), DB_1_0.SpeakerSignupRow)
                    If oSpeakerSignup Is Nothing OrElse Util.IsNullOrEmpty(oSpeakerSignup.Name) Then
                        If Not oItem.IsTitleNull Then Return oItem.Title
                    End If
                    If oSpeakerSignup Is Nothing Then Return String.Empty
                    Return oSpeakerSignup.Name
                End If

            Case Else
                If oItem.IsTitleNull Then
                    Return String.Empty
                Else
                    Return oItem.Title
                End If
        End Select
    End Function
    ''' <summary>
    ''' Minutes-row counterpart of the agenda overload. A Nothing item returns empty, and tables
    ''' come from the row's dataset, or from Me.DS when the row's table has no dataset. Each
    ''' linked-row lookup returns empty text when the row is not found.
    ''' </summary>
    Public Function GetItemTitle(ByVal oItem As DB_1_0.MinutesItemRow, _
                                 Optional ByVal FullTitle As Boolean = False, _
                                 Optional ByVal AllowOverride As Boolean = False, _
                                 Optional ByVal ShowIDIfNumEmpty As Boolean = True) As String

        If oItem Is Nothing Then Return String.Empty
        Dim db As DB
        If oItem.Table Is Nothing OrElse oItem.Table.DataSet Is Nothing Then
            db = Me.DS
        Else
            db = CType(oItem.Table.DataSet, DB)
        End If

        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Communication
                Dim oCommunication As DB_1_0.CommunicationRow = db.Communication.FindByCommunicationID(oItem.CommunicationID)
                If oCommunication Is Nothing Then Return String.Empty
                Return oCommunication.Subject

            Case MinutesItemType.MinutesAcceptance
                Dim oMinutes As DB_1_0.MinutesRow = db.Minutes.FindByMinutesID(oItem.AcceptMinutesID)
                If oMinutes Is Nothing Then Return String.Empty
                Return "Minutes of " & GetMeetingDate(oMinutes.MeetingID, "Unknown", "MMM d, yyyy h:mm tt")

            Case MinutesItemType.PublicHearing
                Dim oPublicHearing As DB_1_0.PublicHearingRow = db.PublicHearing.FindByPublicHearingID(oItem.PublicHearingID)
                If oPublicHearing Is Nothing Then Return String.Empty
                Return oPublicHearing.ShortTitle

            Case MinutesItemType.Resolution
                Dim oResolution As DB_1_0.ResolutionRow = db.Resolution.FindByResolutionID(oItem.ResolutionID)
                If oResolution Is Nothing Then Return String.Empty
                If AllowOverride AndAlso Not oItem.IsTitleNull Then Return oItem.Title
                Return GetResolutionNumTitle(oResolution, False, FullTitle, Not ShowIDIfNumEmpty)

            Case MinutesItemType.Attachment
                Dim oAttachment As DB_1_0.AttachmentRow = db.Attachment.FindByAttachmentID(oItem.AttachmentID)
                If oAttachment Is Nothing Then Return String.Empty
                Return oAttachment.Title

            Case MinutesItemType.SpeakerSignup
                Dim oSpeakerSignup As DB_1_0.SpeakerSignupRow = DirectCast(Util.FindRow(db.SpeakerSignup, "SpeakerSignupID=" & oItem.SpeakerSignupID, Nothing, DataViewRowState.CurrentRows), DB_1_0.SpeakerSignupRow)
                ' Here the item's own Title, when set, takes priority over the signup name, which
                ' differs from the agenda overload. The signup name is therefore used only when
                ' the item Title is null.
                If oItem IsNot Nothing AndAlso Not oItem.IsTitleNull Then Return oItem.Title
                If oSpeakerSignup Is Nothing OrElse Util.IsNullOrEmpty(oSpeakerSignup.Name) Then
                    If Not oItem.IsTitleNull Then Return oItem.Title
                End If
                If oSpeakerSignup Is Nothing Then Return String.Empty
                Return oSpeakerSignup.Name

            Case Else
                If oItem.IsTitleNull Then
                    Return String.Empty
                Else
                    Return oItem.Title
                End If
        End Select
    End Function
    ''' <summary>
    ''' Title variant for web output. FullTitle defaults to True and chooses between a public
    ''' hearing's Title and ShortTitle. Resolutions go through GetWebResolutionNumTitle with the
    ''' full number, and the agency setting WebPortalMeetingOutlineShowDocID controls whether the ID
    ''' is shown when the number is empty.
    ''' </summary>
    Public Function GetItemWebTitle(ByVal oItem As DB_1_0.AgendaItemRow, Optional ByVal FullTitle As Boolean = True) As String
        Dim db As DB = CType(oItem.Table.DataSet, DB)
        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Communication
                Return db.Communication.FindByCommunicationID(oItem.CommunicationID).Subject

            Case MinutesItemType.MinutesAcceptance
                Dim oMinutes As DB_1_0.MinutesRow = db.Minutes.FindByMinutesID(oItem.AcceptMinutesID)
                Return "Minutes of " & GetMeetingDate(oMinutes.MeetingID, "Unknown", "MMM d, yyyy h:mm tt")

            Case MinutesItemType.PublicHearing
                Dim oPublicHearing As DB_1_0.PublicHearingRow = db.PublicHearing.FindByPublicHearingID(oItem.PublicHearingID)
                If FullTitle Then
                    Return oPublicHearing.Title
                Else
                    Return oPublicHearing.ShortTitle
                End If

            Case MinutesItemType.Resolution
                Dim oResolution As DB_1_0.ResolutionRow = db.Resolution.FindByResolutionID(oItem.ResolutionID)
                Return GetWebResolutionNumTitle(oResolution, True, FullTitle, Main.Master.AgencySettings.WebPortalMeetingOutlineShowDocID)

            Case MinutesItemType.Attachment
                Dim oAttachment As DB_1_0.AttachmentRow = db.Attachment.FindByAttachmentID(oItem.AttachmentID)
                Return oAttachment.Title

            Case MinutesItemType.SpeakerSignup
                Dim oSpeakerSignup As DB_1_0.SpeakerSignupRow = DirectCast(Util.FindRow(db.SpeakerSignup, "SpeakerSignupID=" & oItem.SpeakerSignupID, Nothing, DataViewRowState.CurrentRows), DB_1_0.SpeakerSignupRow)
                Return oSpeakerSignup.Name

            Case Else
                If oItem.IsTitleNull Then
                    Return String.Empty
                Else
                    Return oItem.Title
                End If
        End Select
    End Function
    ''' <summary>
    ''' Minutes-row web title. It falls back to Me.DS when the row has no dataset and returns empty
    ''' for any linked row that is not found. There is no SpeakerSignup case, so those items use the
    ''' item's own Title through Case Else.
    ''' </summary>
    Public Function GetItemWebTitle(ByVal oItem As DB_1_0.MinutesItemRow, Optional ByVal FullTitle As Boolean = True) As String

        If oItem Is Nothing Then Return String.Empty
        Dim db As DB
        If oItem.Table Is Nothing OrElse oItem.Table.DataSet Is Nothing Then
            db = Me.DS
        Else
            db = CType(oItem.Table.DataSet, DB)
        End If

        Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
            Case MinutesItemType.Communication
                Dim oCommunication As DB_1_0.CommunicationRow = db.Communication.FindByCommunicationID(oItem.CommunicationID)
                If oCommunication Is Nothing Then Return String.Empty
                Return oCommunication.Subject

            Case MinutesItemType.MinutesAcceptance
                Dim oMinutes As DB_1_0.MinutesRow = db.Minutes.FindByMinutesID(oItem.AcceptMinutesID)
                If oMinutes Is Nothing Then Return String.Empty
                Return "Minutes of " & GetMeetingDate(oMinutes.MeetingID, "Unknown", "MMM d, yyyy h:mm tt")

            Case MinutesItemType.PublicHearing
                Dim oPublicHearing As DB_1_0.PublicHearingRow = db.PublicHearing.FindByPublicHearingID(oItem.PublicHearingID)
                If oPublicHearing Is Nothing Then Return String.Empty
                If FullTitle Then
                    Return oPublicHearing.Title
                Else
                    Return oPublicHearing.ShortTitle
                End If

            Case MinutesItemType.Resolution
                Dim oResolution As DB_1_0.ResolutionRow = db.Resolution.FindByResolutionID(oItem.ResolutionID)
                If oResolution Is Nothing Then Return String.Empty
                Return GetWebResolutionNumTitle(oResolution, True, FullTitle, Main.Master.AgencySettings.WebPortalMeetingOutlineShowDocID)

            Case MinutesItemType.Attachment
                Dim oAttachment As DB_1_0.AttachmentRow = db.Attachment.FindByAttachmentID(oItem.AttachmentID)
                If oAttachment Is Nothing Then Return String.Empty
                Return oAttachment.Title

            Case Else
                If oItem.IsTitleNull Then
                    Return String.Empty
                Else
                    Return oItem.Title
                End If
        End Select
    End Function

    ''' <summary>
    ''' Builds "number : title". The number comes from GetResolutionNumFull when FullNum is set,
    ''' otherwise from GetWebResolutionNum. The title is the full or short resolution title.
    ''' Example: number "R-15" and short title "Budget" give "R-15 : Budget".
    ''' </summary>
    Public Function GetWebResolutionNumTitle(ByVal oResolution As DB_1_0.ResolutionRow, _
                                             Optional ByVal FullNum As Boolean = False, _
                                             Optional ByVal FullTitle As Boolean = False, _
                                             Optional ByVal ShowIDIfNumEmpty As Boolean = True) As String

        Dim sNumTitle As String = ""
        If FullNum Then
            sNumTitle = GetResolutionNumFull(oResolution, ShowIDIfNumEmpty)
        Else
            sNumTitle = GetWebResolutionNum(oResolution, ShowIDIfNumEmpty)
        End If

        ' The " : " separator is added only when Util.Empty does not report the number empty, so a
        ' resolution without a number yields just its title.
        If Not Util.Empty(sNumTitle) Then sNumTitle &= " : "

        If FullTitle Then
            sNumTitle &= oResolution.Title
        Else
            sNumTitle &= oResolution.ShortTitle
        End If

        Return sNumTitle

    End Function

    ''' <summary>
    ''' Returns empty text for Nothing. When ResolutionNum is null, it returns the ResolutionID as
    ''' text if ShowIDIfNumEmpty is set, or empty otherwise. A present number goes to
    ''' GetResolutionNumFull.
    ''' </summary>
    Public Function GetWebResolutionNum(ByVal oResolution As DB_1_0.ResolutionRow, _
                                        Optional ByVal ShowIDIfNumEmpty As Boolean = True) As String
        If oResolution Is Nothing Then
            Return String.Empty
        ElseIf oResolution.IsResolutionNumNull Then
            If ShowIDIfNumEmpty Then
                Return CStr(oResolution.ResolutionID)
            Else
                Return String.Empty
            End If
        Else
            Return GetResolutionNumFull(oResolution, ShowIDIfNumEmpty)
        End If
    End Function
    ''' <summary>
    ''' Returns True for item types whose display title is the item's own Title field. Resolution
    ''' counts only when fIncludeOverridableTitles is set, which corresponds to the AllowOverride
    ''' path in GetItemTitle where the item's Title can replace the resolution's title. Every other
    ''' type returns False.
    ''' </summary>
    Public Function CanRenameItem(ByVal ItemType As MinutesItemType, Optional ByVal fIncludeOverridableTitles As Boolean = False) As Boolean
        Select Case ItemType
            Case MinutesItemType.Statement,
                 MinutesItemType.Motion,
                 MinutesItemType.Section,
                 MinutesItemType.RollCall,
                 MinutesItemType.ConsentAgenda,
                 MinutesItemType.SpeakerSignup,
                 MinutesItemType.SpeakerSignupItem
                Return True
            Case MinutesItemType.Resolution
                Return fIncludeOverridableTitles
            Case Else
                Return False
        End Select


    End Function
#End Region

End Class
