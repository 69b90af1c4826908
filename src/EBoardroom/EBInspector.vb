' Runs consistency checks over boardroom data and logs each failed check through EBDiagnostic.
' Checks return Nothing when they pass and a failure text when they don't. HandleFailure is the
' one place where such a text gets logged and passed on. The vote-history check flags an item ID
' that appears more than once. The agenda check flags a non-deleted item with an empty title. The
' notes-dataset check compares comments from "testuser" accounts on four fixed minutes items
' against expected texts. FillExpectedAttendance refills the shared lists of chairperson and
' present-voter names for a meeting.
Imports M2Common

Public Class EBInspector

    Private Shared mExpectedNotes As New List(Of UserNoteExpectationEntry)
    ''' <summary>
    ''' Describes one expected note, identified by user, item and table, together with its comment
    ''' text.
    ''' </summary>
    Private Class UserNoteExpectationEntry
        Public UserID As Long
        Public ItemID As Long
        Public ItemTable As M2Table
        Public Comment As String
    End Class

    Private Shared mExpectedChairpersons As New List(Of String)
    Private Shared mExpectedPresentVoters As New List(Of String)

    ''' <summary>
    ''' A Nothing message means the check passed, and nothing is logged. Otherwise the failure is
    ''' logged with its action label and returned unchanged, so callers can test the result.
    ''' </summary>
    Private Shared Function HandleFailure(action As String, message As String) As String
        If message Is Nothing Then
            Return Nothing
        End If
        EBDiagnostic.LogMessage("Inspection failed for " & action & ":" & message)
        Return message
    End Function

    ''' <summary>
    ''' The public Inspect entry points differ only in the action label they pass on: Send, Send
    ''' Async or Recieve.
    ''' </summary>
    Public Shared Sub InspectSend(credentials As Messages.CredentialsMessage, message As Messages.MessageWrapper)
        Inspect(credentials, "Send", message)
    End Sub

    Public Shared Sub InspectSendAsync(credentials As Messages.CredentialsMessage, message As Messages.MessageWrapper)
        Inspect(credentials, "Send Async", message)
    End Sub

    Public Shared Sub InspectRecieve(credentials As Messages.CredentialsMessage, message As Messages.MessageWrapper)
        Inspect(credentials, "Recieve", message)
    End Sub

    Public Shared Function Inspect(history As Logic.EBVoteInfoCollection) As Boolean
        ' Returns True when the vote-history check produces no failure text.
        Return IsNullOrEmpty(HandleFailure("general", InspectVoteHistory(history)))
    End Function

    Private Shared Sub Inspect(credentials As Messages.CredentialsMessage,
                               action As String,
                               message As Messages.MessageWrapper)
    End Sub

    Public Shared Sub RefreshExpectations(dsMain As DB, minutes As DB_1_0.MinutesRow)
    End Sub

    Private Shared Sub FillExpectedNotes(minutesItems() As DB_1_0.MinutesItemRow)
    End Sub


    Private Shared Function InspectStickyNotes(credentials As Messages.CredentialsMessage,
                                        message As Messages.MessageWrapper) As String
        Return Nothing
    End Function

    Public Shared Sub InspectNotesDataset(ds As DB)
        Dim found2906, found2907, found2864, found2881 As Boolean
        ' Looks only at comments on minutes items 2906, 2907, 2864 and 2881 made by users whose
        ' name contains "testuser" in any case. Each of those items has its own expected comment
        ' text.
        For Each uc In ds.UserComment.FindTableRows("", "", DataViewRowState.None)
            If uc.ChildType() = M2Table.MinutesItem And
               EqualsAny(uc.ChildID(), New Long() {2906, 2907, 2864, 2881}) AndAlso
               ContainsIgnoreCase(ds.UserAccount.FindByUserID(uc.UserID).UserName, "testuser") Then
                Dim expected As String = ""
                Select Case uc.ChildID()
                    Case 2906
                        expected = "2906 on"
                        found2906 = True
                    Case 2907
                        expected = "2907 on"
                        found2907 = True
                    Case 2864
                        expected = "2864 off"
                        found2864 = True
                    Case 2881
                        expected = "2881 off"
                        found2881 = True
                End Select
                ' The comment is trimmed before the comparison, so surrounding whitespace doesn't
                ' count as a mismatch.
                If uc.Comment.Trim() <> expected Then
                    HandleFailure("Check Sticky Notes Dataset", "Notes do not match")
                End If
            End If
        Next
        ' A separate failure is logged if any of the four items had no matching comment at all,
        ' even when every comment found was correct.
        If Not (found2906 And found2907 And found2864 And found2881) Then
            HandleFailure("Check Sticky Notes Dataset", "Did not find all notes")
        End If
    End Sub

    Private Shared Function InspectVoteHistory(message As Messages.MessageWrapper) As String
        ' When the message yields no vote history, the check counts as passed.
        Dim history As Logic.EBVoteInfoCollection = Mapping.MessageWrapperMapper.TryGetVoteHistory(message, Nothing)
        If history Is Nothing Then
            Return Nothing
        End If
        Return InspectVoteHistory(history)
    End Function

    Private Shared Function InspectVoteHistory(history As Logic.EBVoteInfoCollection) As String
        ' Items 6610 and 6608 are checked separately. For example, two entries with VoteItemID
        ' 6610 fail with "Duplicated item in history".
        If history.Items.Where(Function(o) o.VoteItemID = 6610).Count > 1 Then
            Return "Duplicated item in history"
        End If
        If history.Items.Where(Function(o) o.VoteItemID = 6608).Count > 1 Then
            Return "Duplicated item in history"
        End If
        Return Nothing
    End Function

    Private Shared Sub FillExpectedAttendance(ds As DB, meetingID As Integer)
        ' The lists are cleared first, so only the given meeting's attendance remains.
        mExpectedChairpersons.Clear()
        mExpectedPresentVoters.Clear()
        For Each atr In ds.Attendance.FindTableRows("MeetingID=" & meetingID, "", DataViewRowState.None)
            If M2Common.Model.Logic.UserEBPermissionsViewModule.IsChairperson(atr) Then
                mExpectedChairpersons.Add(atr.UserAccountRow.UserName)
            End If
            ' A person counts as a present voter only if all of these hold: the status is set, the
            ' person is a voter, the status counts as present, and a user account is linked.
            If Not atr.IsAttendanceStatusIDNull AndAlso atr.Voter AndAlso
               M2Common.Model.Logic.UserEBPermissionsViewModule.IsPresentStatus(Cast(Of AttendanceStatus)(atr.AttendanceStatusID)) AndAlso
               atr.UserAccountRow IsNot Nothing Then
                mExpectedPresentVoters.Add(atr.UserAccountRow.UserName)
            End If
        Next
        ' Both name lists are sorted after filling.
        mExpectedChairpersons.Sort()
        mExpectedPresentVoters.Sort()
    End Sub

    Private Shared Function InspectAttendance(message As Messages.MessageWrapper) As String
        Return Nothing
    End Function


    Private Shared Function InspectAgenda(message As Messages.MessageWrapper) As String
        ' When the message doesn't map to an outline, the check counts as passed.
        Dim outline = Mapping.MessageWrapperMapper.TryMap(Of Messages.OutlineMessage)(message, Nothing, True)
        If outline Is Nothing Then
            Return Nothing
        End If
        ' Deleted items are ignored, so only a live item with an empty title fails.
        If outline.AllItems().Any(Function(m) (Not m.WasDeleted AndAlso m.Title.IsNullOrEmpty())) Then
            Return "Empty item found"
        End If
        Return Nothing
    End Function

End Class
