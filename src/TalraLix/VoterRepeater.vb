' Lists the votes cast on the current minutes item. Each VoterRepeaterItem pairs a vote row with
' the attendee's attendance row for the same meeting. While an item is current, the Vote, Voter
' and Role fields are taken from it, and the replacer formats each one with its modifiers.
Imports M2Common
Imports M2Common.DB_1_0
Imports Aspose.Words

Friend Class VoterRepeater
    Inherits RepeaterBase(Of VoterRepeaterItem)

    Protected Overrides ReadOnly Property TagName As String
        Get
            Return "Voters"
        End Get
    End Property

    Public Sub New(generator As Generator, mergeFieldReplacer As MergeFieldReplacer)
        MyBase.New(generator, mergeFieldReplacer)
    End Sub

    Public Overrides Function ResolveMergeField(field As String, node As Node, modifiers As List(Of String), replacer As MergeFieldReplacer) As String
        If EqualsIgnoreCase(field, "Vote") Then
            Return ResolveVote(modifiers, replacer)
        ElseIf EqualsIgnoreCase(field, "Voter") Then
            Return ResolveVoter(modifiers, replacer)
        ElseIf EqualsIgnoreCase(field, "Role") Then
            Return ResolveRole(modifiers, replacer)
        Else
            Return Nothing
        End If
    End Function

    Public Overrides Function ShouldResolveMergeField(field As String, modifiers As List(Of String)) As Boolean
        Return EqualsIgnoreCase(field, "Vote") OrElse
            EqualsIgnoreCase(field, "Voter") OrElse
            EqualsIgnoreCase(field, "Role")
    End Function
    ''' <summary>
    ''' Only minutes items carry votes. For any other current item the list is empty, so the block
    ''' produces no entries.
    ''' </summary>
    Protected Overrides Function GetDataItems(generator As Generator) As IEnumerable(Of VoterRepeaterItem)
        Dim votes As New List(Of VoterRepeaterItem)
        Dim item As AgendaOrMinutesItem = generator.CurrentItem

        If item.IsMinutesItem Then
            Dim voteRows As IEnumerable(Of MinutesItemVoteRow) = CType(generator.DataCache, DB_1_0).MinutesItemVote.FindTableRows(Of MinutesItemVoteRow)("MinutesItemID=" & item.IDValue, "", DataViewRowState.None)
            votes.AddRange(From v As MinutesItemVoteRow In voteRows
                           Select New VoterRepeaterItem(v))
        End If

        Return votes
    End Function
    ''' <summary>
    ''' Keeps only the text after the first slash: "Yes/Aye" gives "Aye", and "A/B/C" gives "B/C".
    ''' Names without a slash pass through unchanged.
    ''' </summary>
    Private Function ResolveVote(modifiers As List(Of String), replacer As MergeFieldReplacer) As String
        Dim vote As String = CurrentDataItem.MinutesItemVote.VoteRow.VoteName
        If vote.Contains("/") Then
            vote = vote.Substring(vote.IndexOf("/") + 1)
        End If

        Return replacer.FormatValue(vote, modifiers)
    End Function

    Private Function ResolveVoter(modifiers As List(Of String), replacer As MergeFieldReplacer) As String
        Return replacer.FormatValue(CurrentDataItem.Attendee, modifiers)
    End Function

    ''' <summary>
    ''' The ID is converted to the VoterRole enum, so ToString gives the member name, or the bare
    ''' number when no member matches.
    ''' </summary>
    Private Function ResolveRole(modifiers As List(Of String), replacer As MergeFieldReplacer) As String
        Dim voterRole As VoterRole = CurrentDataItem.MinutesItemVote.VoterRoleID

        Return replacer.FormatValue(voterRole.ToString(), modifiers)
    End Function


End Class

Friend Class VoterRepeaterItem
    Implements IRepeaterItem


    Public MinutesItemVote As MinutesItemVoteRow
    Public Attendee As AttendanceRow

    Public Property IsLastItem As Boolean Implements IRepeaterItem.IsLastItem
    Public Property IsSecondToLastItem As Boolean Implements IRepeaterItem.IsSecondToLastItem

    ''' <summary>
    ''' The attendee is found by the vote's user and by the meeting that owns the vote's minutes, so
    ''' Voter fields format that attendance row.
    ''' </summary>
    Public Sub New(vote As MinutesItemVoteRow)
        Me.MinutesItemVote = vote
        Me.Attendee = CType(vote.DS(), DB_1_0).Attendance.FindTableRow(Of AttendanceRow)("UserID=" & vote.UserID &
                                                        " and MeetingID=" & vote.MinutesItemRow.MinutesRow.MeetingID, "", DataViewRowState.CurrentRows)

    End Sub

    ''' <summary>
    ''' Type and SubType both report "Voter".
    ''' </summary>
    Public ReadOnly Property Type As String
        Get
            Return "Voter"
        End Get
    End Property

    Public ReadOnly Property SubType() As String
        Get
            Return "Voter"
        End Get
    End Property

End Class
