' Fills Word merge fields and builds vote-record blocks for meeting minutes, using the
' meeting-group, clerk, letter and vote data held in Main.Data. Word_MergeMeetingGroupInfo and
' Word_MergeDocumentInfo replace named fields in an open document, while Word_MergeLetter swaps
' braced tokens in a plain letter body string and returns the result. Word_GenerateVoteRecordTable
' writes a bordered outer table at a range and nests two tables in its lower row: vote-result
' checkboxes on the left and a voter-by-vote grid on the right. Word_GenerateVoteRecordBlockText
' writes the same vote information as labelled text lines, or as one semicolon-separated run. Both
' vote writers read the item's result, next meeting and per-voter votes, so they need a
' MinutesItemRow to show any actual votes.
Imports Infragistics.Win.UltraWinTree
Imports M2Common
Imports M2Common.Util
Imports M2Common.DB_1_0
Imports System
Imports System.Text
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing.Color
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Util
Imports System.Drawing
Imports System.Collections.Generic
Imports VoterRole = M2Common.VoterRole
Imports Vote = MinuteTraqMisc.Enums.Vote

Partial Friend Module WordUtil
    Public Sub Word_MergeMeetingGroupInfo(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal MeetingGroupID As Integer)
        'Add Meeting Group Info
        Dim oMeetingGroup As M2Common.DB_1_0.DepartmentRow = Main.Data.Cache.Department.FindByDepartmentID(MeetingGroupID)
        ' The Board custom fields are merged only when the group exists in the department cache;
        ' the fixed Board fields below are always replaced.
        If Not oMeetingGroup Is Nothing Then
            Dim oCustomField As New CustomFieldsHelper(oMeetingGroup)
            Word_ReplaceFieldEx(oDoc, "Board", oCustomField)
        End If
        Word_ReplaceField(oDoc, "BoardName", Main.Data.AgencySettings.BoardName(MeetingGroupID))
        Word_ReplaceField(oDoc, "BoardInit", Main.Data.AgencySettings.BoardInit(MeetingGroupID))
        Word_ReplaceField(oDoc, "BoardPhone", Main.Data.AgencySettings.BoardPhone(MeetingGroupID))
        Word_ReplaceField(oDoc, "BoardWebsite", Main.Data.AgencySettings.AgencyWebsite)
        Word_ReplaceField(oDoc, "BoardAddress1", Main.Data.AgencySettings.BoardAddress1(MeetingGroupID))
        Word_ReplaceField(oDoc, "BoardAddress2", Main.Data.AgencySettings.BoardAddress2(MeetingGroupID))
        Word_ReplaceField(oDoc, "BoardCity", Main.Data.AgencySettings.BoardAddressCity(MeetingGroupID))
        Word_ReplaceField(oDoc, "BoardState", Main.Data.AgencySettings.BoardAddressState(MeetingGroupID))
        Word_ReplaceField(oDoc, "BoardPostal", Main.Data.AgencySettings.BoardAddressPostal(MeetingGroupID))
        ' Example: Address1 "1 Main St", blank Address2, city "Springfield", state "ST", postal
        ' "12345" gives "1 Main St, Springfield, ST 12345". An Address2 that is empty or only
        ' spaces is left out together with its comma.
        Word_ReplaceField(oDoc, "BoardAddressSentence", _
            Main.Data.AgencySettings.BoardAddress1(MeetingGroupID) _
            & IIf(Main.Data.AgencySettings.BoardAddress2(MeetingGroupID).Trim.Length > 0, ", " & Main.Data.AgencySettings.BoardAddress2(MeetingGroupID), String.Empty) & ", " _
            & Main.Data.AgencySettings.BoardAddressCity(MeetingGroupID) & ", " _
            & Main.Data.AgencySettings.BoardAddressState(MeetingGroupID) & " " _
            & Main.Data.AgencySettings.BoardAddressPostal(MeetingGroupID))
        ' Same parts as the sentence form, but on separate lines: Address2, when present, gets its
        ' own line, city starts a new line, and two spaces go before the postal code.
        Word_ReplaceField(oDoc, "BoardAddressBlock", _
            Main.Data.AgencySettings.BoardAddress1(MeetingGroupID) _
            & IIf(Main.Data.AgencySettings.BoardAddress2(MeetingGroupID).Trim.Length > 0, vbCrLf & Main.Data.AgencySettings.BoardAddress2(MeetingGroupID), String.Empty) & vbCrLf _
            & Main.Data.AgencySettings.BoardAddressCity(MeetingGroupID) & ", " _
            & Main.Data.AgencySettings.BoardAddressState(MeetingGroupID) & "  " _
            & Main.Data.AgencySettings.BoardAddressPostal(MeetingGroupID))
        Word_ReplaceImages(oDoc, "BoardLogo", Main.App.AgencyLogoPath)

        ' With no organizer, each clerk field is still replaced with an empty string, so the field
        ' tags are always removed from the document.
        Dim sAgencyClerk As M2Common.DB_1_0.UserAccountRow = Main.Data.Cache.Util.GetMeetingGroupOrganizer(MeetingGroupID)
        If sAgencyClerk Is Nothing Then
            Word_ReplaceField(oDoc, "ClerkName", String.Empty)
        Else
            Word_ReplaceField(oDoc, "ClerkName", sAgencyClerk.UserName)
        End If
        ' Title and phone are nullable columns, so each is checked on its own; a clerk with a name
        ' but no title still gets an empty ClerkTitle.
        If sAgencyClerk Is Nothing OrElse sAgencyClerk.IsTitleNull Then
            Word_ReplaceField(oDoc, "ClerkTitle", String.Empty)
        Else
            Word_ReplaceField(oDoc, "ClerkTitle", sAgencyClerk.Title)
        End If
        If sAgencyClerk Is Nothing OrElse sAgencyClerk.IsPhoneNull Then
            Word_ReplaceField(oDoc, "ClerkPhone", String.Empty)
        Else
            Word_ReplaceField(oDoc, "ClerkPhone", sAgencyClerk.Phone)
        End If
    End Sub

    Public Sub Word_MergeDocumentInfo(ByVal oDoc As Microsoft.Office.Interop.Word.Document)
        ' Stamps the document with the current local date and time at merge.
        Word_ReplaceField(oDoc, "DocGenerated", Now())
    End Sub

    Public Function Word_MergeLetter(ByVal sBody As String, ByVal oLetter As M2Common.DB_1_0.LetterRow) As String

        ' StringBuilder.Replace changes every occurrence and is case-sensitive, so only exact-case
        ' tokens such as "{BoardName}" are replaced.
        Dim sbuBody As New StringBuilder(sBody)
        sbuBody.Replace("{BoardName}", Main.Data.AgencySettings.BoardName)
        ' Both {BoardName} and {AgencyName} get the agency-level board name, taken without a
        ' meeting group argument.
        sbuBody.Replace("{AgencyName}", Main.Data.AgencySettings.BoardName)
        ' {MeetingGroup} is filled only when the letter is linked to minutes whose meeting can be
        ' found; otherwise the token stays in the text.
        If Not oLetter.MinutesRow Is Nothing AndAlso Not oLetter.MinutesRow.MeetingRowByMeetingMinutes Is Nothing Then
            sbuBody.Replace("{MeetingGroup}", Main.Data.AgencySettings.BoardName(oLetter.MinutesRow.MeetingRowByMeetingMinutes.DepartmentID))
        End If

        sbuBody.Replace("{LetterType}", oLetter.LetterTypeRow.LetterTypeName)

        'Replace the list of fields on the current letter
        Dim oMeetingGroup As M2Common.DB_1_0.DepartmentRow = Main.Data.Cache.Util.GetMeetingGroup(oLetter)
        ' With no meeting group or no organizer, the function returns early, and {ClerkName},
        ' {ClerkPhone} and {ClerkEmail} are left unreplaced.
        If oMeetingGroup Is Nothing Then Return sbuBody.ToString
        Dim sAgencyClerk As M2Common.DB_1_0.UserAccountRow = Main.Data.Cache.Util.GetMeetingGroupOrganizer(oMeetingGroup.DepartmentID)
        If sAgencyClerk Is Nothing Then Return sbuBody.ToString

        sbuBody.Replace("{ClerkName}", Main.Data.Cache.Util.GetUserFullName(sAgencyClerk, "Unknown"))
        ' A null phone or email leaves its token in the body rather than blanking it.
        If Not sAgencyClerk.IsPhoneNull Then sbuBody.Replace("{ClerkPhone}", sAgencyClerk.Phone)
        If Not sAgencyClerk.IsEmailNull Then sbuBody.Replace("{ClerkEmail}", sAgencyClerk.Email)

        Return sbuBody.ToString

    End Function

    Private Sub Word_GenerateVoteRecordTable(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal sFormat As String, ByVal sTitle As String, ByVal iType As MinuteTraqMisc.Enums.MinutesItemType, ByVal oLegiFileType As LegiFileTypeRow, ByVal iMeetingGroupID As Integer, Optional ByVal oItem As MinutesItemRow = Nothing)

        'Ok, a multicolumn table was way too conplicated, so decided to do the table in two tables
        Dim tblMain As Microsoft.Office.Interop.Word.Table
        ' Nested inside tblMain's second row: tblVote in the first cell and tblVoter in the
        ' second.
        Dim tblVote As Microsoft.Office.Interop.Word.Table
        Dim tblVoter As Microsoft.Office.Interop.Word.Table
        Dim row As Microsoft.Office.Interop.Word.Row

        Dim aVoteResult As M2Common.DB_1_0.VoteResultRow()
        ' The result list drives the left-hand checkboxes, one row per VoteResultRow.
        aVoteResult = GetVoteResultsForVoteRecord(iType, oLegiFileType, oItem)
        Dim oRes As M2Common.DB_1_0.VoteResultRow

        'Get the list of values we want to display
        'We remove the Laid On Table votes
        Dim aRow() As M2Common.DB_1_0.VoteRow = Main.Data.Cache.Vote.Select( _
            "VoteID <> " & CByte(MinuteTraqMisc.Enums.Vote.LaidonTable) & " AND " _
            & "VoteID <> " & CByte(MinuteTraqMisc.Enums.Vote.LaidonTableWithChanges) & " AND " _
            & "VoteID <> " & CByte(MinuteTraqMisc.Enums.Vote.LaidonTableWithCorrections), "VoteID")

        ' The table is built on a duplicate, so the caller's Range object is not moved or resized
        ' by the inserts below.
        oRange = oRange.Duplicate
        ' Two rows by two columns: row 1 becomes the merged title bar, and row 2 holds the
        ' vote-result and voter tables.
        tblMain = oRange.Tables.Add(oRange, 2, 2)
        tblMain.Range.Font.Size = 8
        tblMain.Borders.OutsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
        tblMain.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
        tblMain.LeftPadding = 0 : tblMain.RightPadding = 0 : tblMain.TopPadding = 0 : tblMain.BottomPadding = 0
        tblMain.Rows.Alignment = Microsoft.Office.Interop.Word.WdRowAlignment.wdAlignRowCenter
        tblMain.PreferredWidthType = Microsoft.Office.Interop.Word.WdPreferredWidthType.wdPreferredWidthPercent
        tblMain.PreferredWidth = 95
        ' Along with KeepWithNext on the title row, this keeps the title and its record from being
        ' split across pages.
        tblMain.Rows.AllowBreakAcrossPages = False

        tblMain.Rows.First.Cells.Merge()
        tblMain.Rows.First.Range.InsertAfter(" ü Vote Record - " & sTitle)
        tblMain.Rows.First.Range.Font.Bold = True
        ' Characters are 1-based, so item 2 is the "ü" after the leading space; only that
        ' character is switched to the Wingdings font.
        tblMain.Rows.First.Range.Characters.Item(2).Font.Name = "Wingdings"
        tblMain.Rows.First.Shading.BackgroundPatternColor = Microsoft.Office.Interop.Word.WdColor.wdColorGray10
        tblMain.Rows.First.Range.ParagraphFormat.KeepWithNext = True

        tblMain.Rows.Last.Cells.VerticalAlignment = Microsoft.Office.Interop.Word.WdCellVerticalAlignment.wdCellAlignVerticalCenter

        tblMain.Rows.Last.Cells.Item(1).PreferredWidthType = Microsoft.Office.Interop.Word.WdPreferredWidthType.wdPreferredWidthPercent
        ' The result column takes 30% of the outer table, and the voter grid gets the remaining
        ' width.
        tblMain.Rows.Last.Cells.Item(1).PreferredWidth = 30
        tblVote = oRange.Tables.Add(tblMain.Rows.Last.Cells.Item(1).Range, 1, 2)
        ' The first column is only 16 points wide, enough for the checkbox.
        tblVote.Columns.First.Width = 16

        'Add Vote and Vote Results to top table
        row = Nothing
        For Each oRes In aVoteResult
            ' The table is created with one row, so the first result reuses it and later results
            ' add rows. With no results, one empty row remains.
            If row Is Nothing Then
                row = tblVote.Rows.First
            Else
                row = tblVote.Rows.Add
            End If
            ' A box is checked only when the item has a VoteResultID equal to this row's result;
            ' with no item, every box is unchecked.
            Word_GenerateCheckBox(row.Cells.Item(1).Range, Not oItem Is Nothing AndAlso Not oItem.IsVoteResultIDNull AndAlso oItem.VoteResultID = oRes.VoteResultID, 0)

            row.Cells.Item(2).Range.Text = oRes.VoteResultName
        Next
        tblVote.AutoFitBehavior(Microsoft.Office.Interop.Word.WdAutoFitBehavior.wdAutoFitContent)
        tblVote.PreferredWidthType = Microsoft.Office.Interop.Word.WdPreferredWidthType.wdPreferredWidthPercent
        tblVote.PreferredWidth = 100

        ' The next meeting date is put just after the vote table's range, inside the same outer
        ' cell, and centred.
        If Not oItem Is Nothing AndAlso Not oItem.IsNextMeetingIDNull Then
            'individualized minutes - show the next meeting
            Dim oNext As Microsoft.Office.Interop.Word.Range = tblVote.Range.Duplicate
            oNext.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oNext.InsertAfter("Next: " & Main.Data.Cache.Util.GetMeetingDate(oItem.NextMeetingID, "Unknown", "MMM d, yyyy h:mm tt"))
            oNext.Bold = True
            oNext.Paragraphs.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter
        End If

        'Create the Voters table
        tblVoter = oRange.Tables.Add(tblMain.Rows.Last.Cells.Item(2).Range, 1, aRow.Length + 2)
        ' The voter table has aRow.Length + 2 columns: column 1 is the voter name, column 2 the
        ' voter role, then one column per listed vote. For example, 5 votes give 7 columns.
        tblVoter.Borders.InsideLineStyle = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleSingle
        tblVoter.Borders.InsideColor = Microsoft.Office.Interop.Word.WdColor.wdColorGray25

        'Create the voters header - the Vote names
        Dim CurCell As Microsoft.Office.Interop.Word.Cell = Nothing
        ' Header cells start at column 3 and step with Cell.Next, so the columns follow aRow's
        ' VoteID order; the first two header cells stay blank.
        For Each oMeeting In aRow
            If CurCell Is Nothing Then
                CurCell = tblVoter.Rows.First.Cells.Item(3)
            Else
                CurCell = CurCell.Next
            End If

            CurCell.Range.Text = oMeeting.VoteName
            CurCell.Range.Paragraphs.First.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter
        Next

        Dim aUser() As M2Common.DB_1_0.UserAccountRow
        Dim oUser As M2Common.DB_1_0.UserAccountRow

        'If no item is defined, just add the voters with no votes
        If oItem Is Nothing Then
            ' With no item, each voter of the meeting group gets a row with an empty role and an
            ' unchecked box in every vote column.
            aUser = Main.Data.Cache.Util.GetVoters(iMeetingGroupID)

            row = Nothing
            For Each oUser In aUser
                row = tblVoter.Rows.Add
                row.Cells.Item(1).Range.InsertAfter(Main.Data.Cache.Util.GetUserFullName(oUser, "Unknown"))
                'Generate all vote cells
                CurCell = Nothing
                For Each oMeeting In aRow
                    If CurCell Is Nothing Then
                        CurCell = row.Cells.Item(3)
                    Else
                        CurCell = CurCell.Next
                    End If

                    Word_GenerateCheckBox(CurCell.Range, False, 0)
                Next
            Next
        Else
            'An Minutes Item has been defined, get a list of votes for each
            Dim aAttend() As M2Common.DB_1_0.AttendanceRow = CType(CType(M2Common.Util.GetDB(oItem), M2Common.DB_1_0).Attendance.Select( _
                "(MeetingID = " & oItem.MinutesRow.MeetingID & ") AND (Voter = True)", "Sort, FullName"), M2Common.DB_1_0.AttendanceRow())

            ' Voters come from the attendance rows of the item's own meeting, sorted by Sort then
            ' FullName, and read from the dataset that owns oItem. Each adds a row below the
            ' header row.
            row = Nothing
            For Each oAttend In aAttend
                row = tblVoter.Rows.Add
                row.Cells.Item(1).Range.InsertAfter(oAttend.FullName)
                'See if this user voted for anything
                Dim oMivote As M2Common.DB_1_0.MinutesItemVoteRow = CType(M2Common.Util.FindRow(CType(M2Common.Util.GetDB(oItem), M2Common.DB_1_0).MinutesItemVote, "MinutesItemID=" & oItem.MinutesItemID & " And UserID=" & oAttend.UserID, Nothing, DataViewRowState.CurrentRows), M2Common.DB_1_0.MinutesItemVoteRow)
                ' At most one vote row is taken per item and user, counting only current (not
                ' deleted) rows. With none, the role cell stays empty and every box is unchecked.
                If Not oMivote Is Nothing AndAlso Not oMivote.IsVoterRoleIDNull Then
                    row.Cells.Item(2).Range.InsertAfter(Main.Data.Cache.VoterRole.FindByVoterRoleID(oMivote.VoterRoleID).VoterRoleName)
                End If

                'Generate all vote cells
                CurCell = Nothing
                For Each oMeeting In aRow
                    If CurCell Is Nothing Then
                        CurCell = row.Cells.Item(3)
                    Else
                        CurCell = CurCell.Next
                    End If

                    ' The three laid-on-table votes have no column of their own. A voter with one
                    ' of them gets that vote's name written as text in the RemovedfromTable
                    ' column, not a checkbox.
                    If Not oMivote Is Nothing AndAlso Not oMivote.IsVoteIDNull AndAlso (oMivote.VoteID = Vote.LaidonTable Or oMivote.VoteID = Vote.LaidonTableWithChanges Or oMivote.VoteID = Vote.LaidonTableWithCorrections) AndAlso (oMeeting.VoteID = Vote.RemovedfromTable) Then
                        CurCell.Range.Text = Main.Data.Cache.Vote.FindByVoteID(oMivote.VoteID).VoteName
                        CurCell.Range.Font.Name = "Verdana"
                    Else
                        ' Checked only where the voter's VoteID equals this column's VoteID, so a
                        ' null vote leaves the whole row unchecked.
                        Word_GenerateCheckBox(CurCell.Range, Not oMivote Is Nothing AndAlso Not oMivote.IsVoteIDNull AndAlso (oMivote.VoteID = oMeeting.VoteID), 0)
                    End If
                Next
            Next
        End If

        ' Row 1 is the vote-name header. Autofit sizes the columns to their content, and the
        ' preferred width then stretches the table to fill its cell.
        tblVoter.Rows.First.Range.Font.Bold = True
        tblVoter.AutoFitBehavior(Microsoft.Office.Interop.Word.WdAutoFitBehavior.wdAutoFitContent)
        tblVoter.PreferredWidthType = Microsoft.Office.Interop.Word.WdPreferredWidthType.wdPreferredWidthPercent
        tblVoter.PreferredWidth = 100

    End Sub

    Private Sub Word_GenerateVoteRecordBlockText(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal sFormat As String, ByVal sTitle As String, ByVal iType As MinuteTraqMisc.Enums.MinutesItemType, Optional ByVal oItem As MinutesItemRow = Nothing)
        'Format values for ^Voting tag
        Dim bStyle As Boolean = sFormat.IndexOf("NoStyle") < 0
        Dim oNameType As NameCondenseOption = ParseNameCondenseOption(sFormat)

        Dim bUseCSV As Boolean = sFormat.IndexOf("CSV") >= 0


        ' With no item, or no recorded result, the range is extended to take in its empty
        ' paragraph and cleared, so the tag leaves no blank line behind.
        If oItem Is Nothing OrElse oItem.IsVoteResultIDNull Then
            Word_ExtendRangeToEmptyParagraph(oRange)
            oRange.Text = String.Empty
            Return
        End If


        oRange.Text = String.Empty
        ' In CSV mode, entries are separated by "; " and labels by a space. Otherwise each entry
        ' ends with a line break, and a tab follows each label.
        Dim sSep As String = CStr(IIf(bUseCSV, "; ", vbCrLf))
        Dim sTab As String = CStr(IIf(bUseCSV, " ", vbTab))

        'Result
        Dim oResult As M2Common.DB_1_0.VoteResultRow = Main.Data.Cache.VoteResult.FindByVoteResultID(oItem.VoteResultID)
        ' The result sentence is upper-cased, and the next meeting date is added to the same
        ' RESULT line when there is one.
        Dim svrDescription As String = Main.Data.Cache.Util.GetVoteResultSentence(oItem, Master.AgencySettings.MinutesUnanimousVote, True, True, True).ToUpper
        If Not oItem.IsNextMeetingIDNull Then
            svrDescription &= sTab & "Next: " & Main.Data.Cache.Util.GetMeetingDate(oItem.NextMeetingID, "Unknown", "M/d/yyyy h:mm tt")
        End If

        ' Mover and seconder always use full first, middle and last names; only the vote lists
        ' below use the name option parsed from the format.
        Dim sMoved As String = Main.Data.Cache.Util.GetVoterSentenceByRole(oItem, VoterRole.Mover, ", ", NameCondenseOption.FirstMiddleLastName)
        Dim sSeconded As String = Main.Data.Cache.Util.GetVoterSentenceByRole(oItem, VoterRole.Seconder, ", ", NameCondenseOption.FirstMiddleLastName)
        Dim sAyes As String = Main.Data.Cache.Util.GetVoterSentenceByVote(oItem, dpc_Vote.Aye, ", ", oNameType)
        Dim sNayes As String = Main.Data.Cache.Util.GetVoterSentenceByVote(oItem, dpc_Vote.Nay, ", ", oNameType)
        Dim sAbstained As String = Main.Data.Cache.Util.GetVoterSentenceByVote(oItem, dpc_Vote.Abstain, ", ", oNameType)
        Dim sAbsent As String = Main.Data.Cache.Util.GetVoterSentenceByVote(oItem, dpc_Vote.Absent, ", ", oNameType)
        Dim sExcused As String = Main.Data.Cache.Util.GetVoterSentenceByVote(oItem, dpc_Vote.Excused, ", ", oNameType)
        Dim sAway As String = Main.Data.Cache.Util.GetVoterSentenceByVote(oItem, dpc_Vote.Away, ", ", oNameType)
        Dim sRecused As String = Main.Data.Cache.Util.GetVoterSentenceByVote(oItem, dpc_Vote.Recused, ", ", oNameType)

        ' The RESULT line is always written; each later section appears only when its name list is
        ' not empty.
        oRange.InsertAfter("RESULT:" & sTab & svrDescription & sSep)

        If bStyle Then Word_AssignStyle(oRange, "Block Motion")
        oRange.Bold = True
        ' InsertAfter grows the range to take in the new text, so bold and style reach the whole
        ' inserted line; collapsing to its end starts the next insert with an empty range.
        oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)

        If sMoved.Length > 0 Then
            ' Each section follows the same pattern: label, then style, bold and collapse; then
            ' value, with bold off, and collapse. Only the label ends up bold. Example in CSV
            ' mode: "AYES: Ann, Bob; ".
            oRange.InsertAfter("MOVER:")
            If bStyle Then Word_AssignStyle(oRange, "Block Motion")
            oRange.Bold = True
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oRange.InsertAfter(sTab & sMoved & sSep)
            oRange.Bold = False
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If

        If sSeconded.Length > 0 Then
            oRange.InsertAfter("SECONDER:")
            If bStyle Then Word_AssignStyle(oRange, "Block Motion")
            oRange.Bold = True
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oRange.InsertAfter(sTab & sSeconded & sSep)
            oRange.Bold = False
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If

        If sAyes.Length > 0 Then
            oRange.InsertAfter("AYES:")
            If bStyle Then Word_AssignStyle(oRange, "Block Motion")
            oRange.Bold = True
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oRange.InsertAfter(sTab & sAyes & sSep)
            oRange.Bold = False
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If

        If sNayes.Length > 0 Then
            oRange.InsertAfter("NAYS:")
            If bStyle Then Word_AssignStyle(oRange, "Block Motion")
            oRange.Bold = True
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oRange.InsertAfter(sTab & sNayes & sSep)
            oRange.Bold = False
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If

        If sAbstained.Length > 0 Then
            oRange.InsertAfter("ABSTAIN:")
            If bStyle Then Word_AssignStyle(oRange, "Block Motion")
            oRange.Bold = True
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oRange.InsertAfter(sTab & sAbstained & sSep)
            oRange.Bold = False
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If

        If sAbsent.Length > 0 Then
            oRange.InsertAfter("ABSENT:")
            If bStyle Then Word_AssignStyle(oRange, "Block Motion")
            oRange.Bold = True
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oRange.InsertAfter(sTab & sAbsent & sSep)
            oRange.Bold = False
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If

        If sExcused.Length > 0 Then
            oRange.InsertAfter("EXCUSED:")
            If bStyle Then Word_AssignStyle(oRange, "Block Motion")
            oRange.Bold = True
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oRange.InsertAfter(sTab & sExcused & sSep)
            oRange.Bold = False
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If

        If sAway.Length > 0 Then
            oRange.InsertAfter("AWAY:")
            If bStyle Then Word_AssignStyle(oRange, "Block Motion")
            oRange.Bold = True
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oRange.InsertAfter(sTab & sAway & sSep)
            oRange.Bold = False
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If

        If sRecused.Length > 0 Then
            oRange.InsertAfter("RECUSED:")
            If bStyle Then Word_AssignStyle(oRange, "Block Motion")
            oRange.Bold = True
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
            oRange.InsertAfter(sTab & sRecused & sSep)
            oRange.Bold = False
            oRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
        End If

        'Remove final separator
        oRange.MoveEnd(Microsoft.Office.Interop.Word.WdUnits.wdParagraph, 1)
        ' The collapsed range sits just after the last separator. It is extended forward by one
        ' paragraph and then deleted, so the block does not end with a dangling break or "; ".
        oRange.Delete()
    End Sub


End Module
