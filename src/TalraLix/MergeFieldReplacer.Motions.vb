' Fills the motion-related merge fields of a generated agenda or minutes document: a vote-record
' table, a motion block of result, mover, seconder and per-vote lines, a list of nay voters, and
' the motion name, result and title. Each field method reads the current item from moGenerator and
' its data cache, then either returns text for the caller to insert or writes Aspose.Words content
' at the field node itself. FillMotionTable and the node-based FillMotionBlockText write directly,
' erase the merge field and return CReplacingStop. FillNayVotes can instead return one of the
' CReplacing clear constants when it has nothing to show. GetVoteResultsForVoteRecord,
' GetMotionBlockVotePrefix and WriteMotionBlockLine are helpers for these fields.
Imports System.Collections.Generic
Imports Aspose.Words
Imports Aspose.Words.Tables
Imports CydeVio.DocxConverter.Client
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums

Partial Class MergeFieldReplacer
    Implements IReplacingCallback


    '********************************************************************************
    ' Returns a vote record table for the motion
    '********************************************************************************
    <MergeFieldAttribute("MotionTable")>
    Public Function FillMotionTable(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        Dim oItem As M2Common.AgendaOrMinutesItem = moGenerator.CurrentItem
        ' The legislative file type is set only when the item has a resolution, and it narrows the
        ' vote-result list built later.
        Dim oLegiFileType As LegiFileTypeRow = Nothing
        If moGenerator.CurrentItem.HasResolution Then
            oLegiFileType = oItem.GetResolution.LegiFileTypeRow
        End If
        ' With no recorded vote result, nothing is drawn unless the ShowAlways modifier forces the
        ' table.
        If moGenerator.CurrentItem.HasVoteResult = False And oModifiers.Contains("ShowAlways") = False Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        ' The outer table gets a shaded header row and one content row; that row's first cell
        ' hosts the vote-result list and its second cell hosts the per-voter grid.
        Dim oTableBuilder As New TableBuilder(oNode, 2, 95, PreferredWidthType.Points)
        Dim oBuilder = New DocumentBuilder(oNode.Document)
        ' oMinutesItem is Nothing when the item's data row is not a MinutesItemRow. In that case
        ' every checkbox is drawn unticked and the voter rows come from the meeting group's voters
        ' instead of attendance.
        Dim oMinutesItem = TryCast(oItem.DataRow, MinutesItemRow)
        ' If no vote results apply, the field is left empty before any row is inserted.
        If GetVoteResultsForVoteRecord(oItem.ItemType, oLegiFileType, oMinutesItem).Length = 0 Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        ' A resolution supplies its type and number as the title; otherwise the item's Title
        ' property is read, with "Motion" passed as the second argument.
        Dim sMotionTitle As String = ""
        If moGenerator.CurrentItem.HasResolution Then
            sMotionTitle = moGenerator.DataCacheUtil.GetResolutionTypeAndNum(moGenerator.CurrentItem.GetResolution, True)
        Else
            sMotionTitle = moGenerator.CurrentItem.GetPropertyValue(Of String)("Title", "Motion")
        End If

        ' The first inserted row is the header, which receives the gray shading below; the second
        ' is the content row.
        oTableBuilder.InsertRow(True)
        oTableBuilder.InsertRow(False)
        For Each oCell As Cell In AsposeHelper.TableGetCells(oTableBuilder.Table, -1, -1, -1, -1)
            oCell.CellFormat.Borders.LineStyle = LineStyle.Single
            oCell.CellFormat.LeftPadding = 0
            oCell.CellFormat.RightPadding = 0
            oCell.CellFormat.TopPadding = 0
            oCell.CellFormat.BottomPadding = 0
            oCell.CellFormat.VerticalAlignment = CellVerticalAlignment.Center
        Next
        For Each oCell As Cell In oTableBuilder.Table.FirstRow
            oCell.CellFormat.Shading.BackgroundPatternColor = System.Drawing.Color.FromArgb(&HE6, &HE6, &HE6)
        Next

        ' The builder is moved into the header cell before its font name is read, and that font is
        ' reused for all later text in this method.
        If oTableBuilder.Table.FirstRow.FirstCell IsNot Nothing Then
            AsposeHelper.DocumentBuilderMoveToParagraph(oBuilder, oTableBuilder.Table.FirstRow.FirstCell)
        End If
        Dim fontname As String = oBuilder.Font.Name

        ' The header text is a space, a Wingdings checkmark, then "Vote Record - " and the title,
        ' all in 8 pt bold.
        AsposeHelper.DocumentWriteText(oBuilder, oTableBuilder.Table.FirstRow.FirstCell, " ")
        'Note the char 252 in Wingdings produces a checkmark
        AsposeHelper.DocumentWriteTextFormatted(oBuilder, oTableBuilder.Table.FirstRow.FirstCell, "ü", "Wingdings", 8, True)
        AsposeHelper.DocumentWriteTextFormatted(oBuilder, oTableBuilder.Table.FirstRow.FirstCell, " Vote Record - " + sMotionTitle, fontname, 8, True)

        oTableBuilder.Table.Alignment = TableAlignment.Center
        oTableBuilder.Table.LastRow.FirstCell.CellFormat.PreferredWidth = PreferredWidth.FromPercent(30)
        ' KeepWithNext on the header paragraph keeps the header on the same page as the content
        ' row.
        oTableBuilder.Table.FirstRow.FirstCell.FirstParagraph.ParagraphFormat.KeepWithNext = True
        oTableBuilder.FinishTable()

        ' Nested table A sits in the left content cell and holds one row per vote result, each
        ' with a checkbox and the result name.
        Dim oTableBuilderA As New TableBuilder(oTableBuilder.Table.LastRow.Cells(0), 2, 100, PreferredWidthType.Points)
        For Each oVoteResult In GetVoteResultsForVoteRecord(oItem.ItemType, oLegiFileType, oMinutesItem)
            Dim oRow = oTableBuilderA.InsertRow(False)
            ' A box is ticked only for the result whose VoteResultID matches the minutes item's
            ' non-null VoteResultID.
            AsposeHelper.DocumentDrawCheckbox(oBuilder, oRow.Cells(0), oMinutesItem IsNot Nothing AndAlso Not oMinutesItem.IsVoteResultIDNull AndAlso oMinutesItem.VoteResultID = oVoteResult.VoteResultID, 8)
            AsposeHelper.DocumentWriteTextFormatted(oBuilder, oRow.Cells(1), oVoteResult.VoteResultName, fontname, 8, False)
        Next
        For Each oCell As Cell In AsposeHelper.TableGetCells(oTableBuilderA.Table, -1, -1, -1, -1)
            oCell.CellFormat.Borders.LineStyle = LineStyle.None
            oCell.CellFormat.LeftPadding = 0
            oCell.CellFormat.RightPadding = 0
            oCell.CellFormat.TopPadding = 0
            oCell.CellFormat.BottomPadding = 0
            oCell.CellFormat.VerticalAlignment = CellVerticalAlignment.Center
        Next
        ' The table is auto-fitted first; the loop below then pins the checkbox column to 16
        ' points and centers it.
        oTableBuilderA.Table.AutoFit(AutoFitBehavior.AutoFitToContents)
        oTableBuilder.Table.PreferredWidth = PreferredWidth.FromPercent(100)

        For Each oRow As Row In oTableBuilderA.Table.Rows
            oRow.FirstCell.CellFormat.PreferredWidth = PreferredWidth.FromPoints(16)
            oRow.FirstCell.CellFormat.Width = 16
            oRow.FirstCell.FirstParagraph.ParagraphFormat.Alignment = ParagraphAlignment.Center
            oRow.LastCell.FirstParagraph.ParagraphFormat.Alignment = ParagraphAlignment.Left
        Next
        oTableBuilderA.FinishTable()

        ' When the minutes item names a next meeting, a bold "Next:" line is written with that
        ' meeting's date in M/d/yy h:mm tt form, passing "Unknown" as the fallback text.
        If Not oMinutesItem Is Nothing AndAlso Not oMinutesItem.IsNextMeetingIDNull Then
            oBuilder.Bold = True
            oBuilder.Writeln()
            oBuilder.Write("Next: " + moGenerator.DataCacheUtil.GetMeetingDate(oMinutesItem.NextMeetingID, "Unknown", "M/d/yy h:mm tt"))
            oBuilder.ParagraphFormat.Alignment = ParagraphAlignment.Center
        End If

        Dim oNextRow As Row = Nothing
        Dim oDB = moGenerator.DataCache
        ' The vote columns exclude Guest, OutOfOrder and NoVote and are ordered by VoteID. Guest
        ' and OutOfOrder votes are shown as text in the Abstain column instead.
        Dim oVoteArray As VoteRow() = oDB.Vote.Select("VoteID <> " & dpc_Vote.Guest & " AND VoteID <> " & dpc_Vote.OutOfOrder & " AND VoteID <> " & dpc_Vote.NoVote, "VoteID")
        ' Nested table B has two leading columns (name, role) plus one per vote. For example, with
        ' Aye, Nay, Absent and Abstain kept, it has 6 columns and the vote names go in cells 2 to
        ' 5.
        Dim oTableBuilderB As New TableBuilder(oTableBuilder.Table.LastRow.Cells(1), oVoteArray.Length + 2, 100, PreferredWidthType.Points)
        ' Index of the first vote column, after the name and role cells; i is reset to it for
        ' every voter row.
        Dim oStartingCell As Integer = 2
        Dim i As Integer = oStartingCell
        ' The header row leaves the name and role cells blank and writes each vote name in bold.
        oNextRow = oTableBuilderB.InsertRow(False)
        AsposeHelper.DocumentWriteTextFormatted(oBuilder, oNextRow.Cells(0), " ", fontname, 8, True)
        AsposeHelper.DocumentWriteTextFormatted(oBuilder, oNextRow.Cells(1), " ", fontname, 8, True)
        For Each oVote In oVoteArray
            AsposeHelper.DocumentWriteTextFormatted(oBuilder, oNextRow.Cells(i), oVote.VoteName, fontname, 8, True)
            i += 1
        Next
        ' Without a minutes item, each voter of the meeting group gets a row with an unticked box
        ' in every vote column, giving a blank form.
        If oMinutesItem Is Nothing Then
            Dim oVoters = moGenerator.DataCacheUtil.GetVoters(moGenerator.MeetingGroupID)
            oNextRow = Nothing
            For Each oVoter In oVoters
                oNextRow = oTableBuilderB.InsertRow(False)
                AsposeHelper.DocumentWriteTextFormatted(oBuilder, oNextRow.Cells(0), moGenerator.DataCacheUtil.GetUserFullName(oVoter, "Unknown"), fontname, 8, False)
                i = oStartingCell
                For Each oVote In oVoteArray
                    AsposeHelper.DocumentDrawCheckbox(oBuilder, oNextRow.Cells(i), False, 8)
                    i += 1
                Next
            Next
        Else
            ' With a minutes item, the rows are the attendees marked as voters for that meeting,
            ' sorted by Sort and then FullName.
            Dim oRows As DataRow() = oDB.Attendance.Select("(MeetingID = " & oMinutesItem.MinutesRow.MeetingID & ") AND (Voter = True)", "Sort, FullName")
            For Each oAttendanceRow As AttendanceRow In oRows
                oNextRow = oTableBuilderB.InsertRow(False)
                AsposeHelper.DocumentWriteTextFormatted(oBuilder, oNextRow.Cells(0), oAttendanceRow.FullName, fontname, 8, False)

                ' The voter's vote row for this item may be absent; then the role cell stays empty
                ' and every box is unticked.
                Dim oMinutesItemVote As MinutesItemVoteRow = Util.FindRow(oDB.MinutesItemVote, "MinutesItemID=" & oMinutesItem.MinutesItemID & " And UserID=" & oAttendanceRow.UserID, Nothing, DataViewRowState.CurrentRows)
                If oMinutesItemVote IsNot Nothing AndAlso Not oMinutesItemVote.IsVoterRoleIDNull Then
                    AsposeHelper.DocumentWriteTextFormatted(oBuilder, oNextRow.Cells(1), oDB.VoterRole.FindByVoterRoleID(oMinutesItemVote.VoterRoleID).VoterRoleName, fontname, 8, False)
                End If
                i = oStartingCell
                For Each oVote In oVoteArray
                    ' Guest and OutOfOrder have no column of their own. A voter recorded with
                    ' either gets that vote's name written as text in the Abstain column, and
                    ' unticked boxes in the other columns.
                    If oMinutesItemVote IsNot Nothing AndAlso Not oMinutesItemVote.IsVoteIDNull AndAlso (oMinutesItemVote.VoteID = dpc_Vote.Guest Or oMinutesItemVote.VoteID = dpc_Vote.OutOfOrder) AndAlso oVote.VoteID = dpc_Vote.Abstain Then
                        AsposeHelper.DocumentWriteTextFormatted(oBuilder, oNextRow.Cells(i), oDB.Vote.FindByVoteID(oMinutesItemVote.VoteID).VoteName, fontname, 8, False)
                    Else
                        AsposeHelper.DocumentDrawCheckbox(oBuilder, oNextRow.Cells(i), oMinutesItemVote IsNot Nothing AndAlso Not oMinutesItemVote.IsVoteIDNull AndAlso oMinutesItemVote.VoteID = oVote.VoteID, 8)
                    End If
                    i += 1
                Next
            Next
        End If
        ' All cells of table B are centered with thin gray borders and no padding; the row loop
        ' after this overrides the name and role cells.
        For Each oCell As Cell In AsposeHelper.TableGetCells(oTableBuilderB.Table, -1, -1, -1, -1)
            CType(oCell.GetChild(NodeType.Paragraph, 0, True), Paragraph).ParagraphFormat.Alignment = ParagraphAlignment.Center
            oCell.CellFormat.Borders.LineStyle = LineStyle.Single
            oCell.CellFormat.LeftPadding = 0
            oCell.CellFormat.RightPadding = 0
            oCell.CellFormat.TopPadding = 0
            oCell.CellFormat.BottomPadding = 0
            oCell.CellFormat.VerticalAlignment = CellVerticalAlignment.Center
            oCell.CellFormat.Borders.Color = System.Drawing.Color.FromArgb(&HB4, &HB4, &HB4)
            oCell.CellFormat.FitText = False
        Next

        ' This runs after the cell loop so that left alignment and the 4 pt padding win for the
        ' name and role columns. The role column is also fixed at 16 points.
        For Each oRow As Row In oTableBuilderB.Table.Rows
            oRow.Cells(0).FirstParagraph.ParagraphFormat.Alignment = ParagraphAlignment.Left
            oRow.Cells(1).FirstParagraph.ParagraphFormat.Alignment = ParagraphAlignment.Left
            oRow.Cells(0).CellFormat.LeftPadding = 4
            oRow.Cells(1).CellFormat.LeftPadding = 4

            oRow.Cells(1).CellFormat.Width = 16
            oRow.Cells(1).CellFormat.PreferredWidth = PreferredWidth.FromPoints(16)
        Next
        oTableBuilderB.FinishTable()

        ' The table has replaced the field, so the field is erased and CReplacingStop is returned.
        EraseMergeField(oNode, True)
        Return CReplacingStop
    End Function


    ''' <summary>
    ''' Builds a DataTable.Select filter over VoteResult, sorted by Sort. A supplied minutes item's
    ''' own type overrides iType. Its current VoteResultID is OR'd in, so the recorded result is
    ''' listed even if it is cancelled, inactive or of another type. For example, type 3, file type
    ''' 7 and result 12 give "((Cancelled = False) And (Inactive = False) And (MinutesItemTypeID=3)
    ''' AND (LegiFileTypeID = 7)) OR (VoteResultID = 12)".
    ''' </summary>
    Private Function GetVoteResultsForVoteRecord(iType As M2Common.MinutesItemType, oLegiFileType As LegiFileTypeRow, Optional oItem As MinutesItemRow = Nothing) As VoteResultRow()
        If oItem IsNot Nothing Then
            iType = oItem.MinutesItemTypeID
        End If
        Dim sFilter As String = "(Cancelled = False) And (Inactive = False) And (MinutesItemTypeID=" + CStr(iType) + ")"
        If oLegiFileType IsNot Nothing Then
            sFilter = sFilter + " AND (LegiFileTypeID = " + CStr(oLegiFileType.LegiFileTypeID) + ")"
        End If
        If Not oItem Is Nothing AndAlso Not oItem.IsVoteResultIDNull Then
            sFilter = "(" + sFilter + ") OR (VoteResultID = " + CStr(oItem.VoteResultID) + ")"
        End If
        Return moGenerator.DataCache.VoteResult.Select(sFilter, "Sort")
    End Function

    <MergeFieldAttribute("MotionBlockText")>
    Public Function FillMotionBlockText(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        Dim oBuilder = New DocumentBuilder(oNode.Document)
        ' A non-Nothing result means the overload returned early with a formatted value, and that
        ' value is passed back unchanged.
        Dim fillResult = FillMotionBlockText(moGenerator.CurrentItem, oBuilder, oNode, oModifiers)
        If fillResult IsNot Nothing Then
            Return fillResult
        End If
        EraseMergeField(oNode, True)
        ' After the field is erased, a paragraph left holding only whitespace is removed so no
        ' blank line remains.
        If oBuilder.CurrentParagraph IsNot Nothing AndAlso oBuilder.CurrentParagraph.ParentNode IsNot Nothing AndAlso M2Common.Util.Empty(oBuilder.CurrentParagraph.Range.Text.Trim) Then
            oBuilder.CurrentParagraph.Remove()
        End If
        Return CReplacingStop
    End Function

    ''' <summary>
    ''' Writes the motion block through oBuilder. It returns Nothing when it has written content,
    ''' and a formatted empty value when it has not.
    ''' </summary>
    Public Function FillMotionBlockText(oItem As AgendaOrMinutesItem, oBuilder As DocumentBuilder, oNode As Node, oModifiers As List(Of String)) As String
        If Not oItem.HasVoteResult Then Return FormatValue(String.Empty, oModifiers)
        Dim oMinutesItem = TryCast(oItem.DataRow, M2Common.DB_1_0.MinutesItemRow)
        ' When generating minutes, consent-vote items get no motion block unless ShowAlways is
        ' given.
        If moGenerator.GeneratingMinutes AndAlso oMinutesItem IsNot Nothing AndAlso moGenerator.DataCacheUtil.IsConsentVote(oMinutesItem) AndAlso Not oModifiers.Contains("ShowAlways") Then Return FormatValue(String.Empty, oModifiers)


        ' NoStyle skips the Block Motion style, CSV joins entries with "; " and uses a space in
        ' place of a tab, and VotesOnly omits the RESULT, TO, MOVER and SECONDER lines.
        Dim bMotionBlockStyle As Boolean = Not oModifiers.Contains("NoStyle")
        Dim tnco As NameCondenseOption = GetNameCondenseOption(oModifiers)
        Dim bCSV As Boolean = oModifiers.Contains("CSV")
        Dim bVotesOnly As Boolean = oModifiers.Contains("VotesOnly")
        Dim sNewLine As String = IIf(bCSV, "; ", vbCrLf)
        Dim sTab As String = IIf(bCSV, " ", vbTab)

        Dim oVoteResult As M2Common.DB_1_0.VoteResultRow = oItem.VoteResult
        Dim sReferredTo As String = String.Empty
        ' b is True when MinutesItemSuccessfulVote returns non-zero; it is used only to decide
        ' whether the vote lines are written.
        Dim b As Boolean = moGenerator.DataCacheUtil.MinutesItemSuccessfulVote(oMinutesItem, moGenerator.MeetingRow.MeetingID, CByte(moGenerator.AgencySettings.MinutesUnanimousVote = 2), -1) <> 0
        ' The TO line has text only with IncludeReferredTo and a resolution; otherwise
        ' WriteMotionBlockLine skips it.
        If oModifiers.Contains("IncludeReferredTo") AndAlso oItem.HasResolution Then
            Dim oResolution As ResolutionRow = oItem.GetResolution
            sReferredTo = moGenerator.DataCacheUtil.GetResolutionFromTo(CInt(oResolution.ResolutionID), False, False, False, moGenerator.MeetingRow.MeetingID, ",")
        End If
        ' The result sentence is uppercased. Unless NoNextMeeting is given, a positive
        ' next-meeting ID appends "Next:" and the date in M/d/yyyy h:mm tt form after the tab
        ' separator.
        Dim sResult = moGenerator.DataCacheUtil.GetVoteResultSentence(oItem.DataRow, moGenerator.AgencySettings.MinutesUnanimousVote, True, True, True).ToUpper
        If Not oModifiers.Contains("NoNextMeeting") Then
            Dim iNextMeetingID As Integer = oItem.GetNextMeetingID
            If iNextMeetingID > 0 Then sResult += sTab & _
               "Next: " & moGenerator.DataCacheUtil.GetMeetingDate(iNextMeetingID, "Unknown", "M/d/yyyy h:mm tt")
        End If
        ' Mover and seconder are always listed in List form, while the vote lines use the condense
        ' option taken from the modifiers.
        Dim sMover = moGenerator.DataCacheUtil.GetVoterSentenceByRole(oItem.DataRow, M2Common.VoterRole.Mover, ", ", NameCondenseOption.List)
        Dim sSeconder = moGenerator.DataCacheUtil.GetVoterSentenceByRole(oItem.DataRow, M2Common.VoterRole.Seconder, ", ", NameCondenseOption.List)
        Dim sAyes = moGenerator.DataCacheUtil.GetVoterSentenceByVote(oItem.DataRow, dpc_Vote.Aye, ", ", tnco)
        Dim sNayes = moGenerator.DataCacheUtil.GetVoterSentenceByVote(oItem.DataRow, dpc_Vote.Nay, ", ", tnco)
        Dim sAbsents = moGenerator.DataCacheUtil.GetVoterSentenceByVote(oItem.DataRow, dpc_Vote.Absent, ", ", tnco)
        Dim sAbstentions = moGenerator.DataCacheUtil.GetVoterSentenceByVote(oItem.DataRow, dpc_Vote.Abstain, ", ", tnco)
        Dim sOutOfOrder = moGenerator.DataCacheUtil.GetVoterSentenceByVote(oItem.DataRow, dpc_Vote.OutOfOrder, ", ", tnco)
        Dim sGuests = moGenerator.DataCacheUtil.GetVoterSentenceByVote(oItem.DataRow, dpc_Vote.Guest, ", ", tnco)
        Dim sNoVote = moGenerator.DataCacheUtil.GetVoterSentenceByVote(oItem.DataRow, dpc_Vote.NoVote, ", ", tnco)

        '****  Format style for block motion.
        If bMotionBlockStyle Then
            ' The Block Motion style is applied to the field's paragraph only when the document
            ' defines it.
            Dim oPara As Paragraph = AsposeHelper.GetAncestorParagraph(oNode)
            Dim oStyle = oNode.Document.Styles("Block Motion")
            If oStyle IsNot Nothing Then oPara.ParagraphFormat.Style = oStyle

            oPara.ParagraphFormat.KeepWithNext = True
        End If

        If Not bVotesOnly Then
            AsposeHelper.DocumentWriteTextFormatted(oBuilder, oNode, "RESULT:" & sTab & sResult & sNewLine, "", 0, True)
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, "TO:", sReferredTo)
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, "MOVER:", sMover)
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, "SECONDER:", sSeconder)
        Else
            ' An empty bold write at the node comes before the vote lines, which
            ' WriteMotionBlockLine writes with Nothing as the target node.
            AsposeHelper.DocumentWriteTextFormatted(oBuilder, oNode, "", "", 0, True)
        End If
        ' In Tally mode a successful vote writes no per-vote lines; otherwise all seven are
        ' attempted, and each is skipped when its voter sentence is empty.
        If tnco <> NameCondenseOption.Tally OrElse Not b Then
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, GetMotionBlockVotePrefix(M2Common.dpc_Vote.Aye), sAyes)
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, GetMotionBlockVotePrefix(M2Common.dpc_Vote.Nay), sNayes)
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, GetMotionBlockVotePrefix(M2Common.dpc_Vote.Absent), sAbsents)
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, GetMotionBlockVotePrefix(M2Common.dpc_Vote.Abstain), sAbstentions)
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, GetMotionBlockVotePrefix(M2Common.dpc_Vote.OutOfOrder), sOutOfOrder)
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, GetMotionBlockVotePrefix(M2Common.dpc_Vote.Guest), sGuests)
            WriteMotionBlockLine(oBuilder, sTab, sNewLine, GetMotionBlockVotePrefix(M2Common.dpc_Vote.NoVote), sNoVote)
        End If
        Return Nothing
    End Function

    <MergeFieldAttribute("NayVotes")>
    Public Function FillNayVotes(ByVal node As Node, ByVal modifiers As List(Of String)) As String
        Dim item = moGenerator.CurrentItem
        ' Only minutes items have recorded votes; other items yield an empty formatted value.
        If Not item.IsMinutesItem Then Return FormatValue(String.Empty, modifiers)

        ' ClearPrevLine also turns on the clear-line behaviour through lineFlagA. The three clear
        ' modifiers matter only when there are no nay voters, and they are stripped before names
        ' are formatted.
        Dim lineFlag = modifiers.Contains("ClearPrevLine")
        Dim lineFlagA = lineFlag OrElse modifiers.Contains("ClearLine")
        Dim tableRowFlag = modifiers.Contains("ClearTableRow")

        Dim baseModifiers = modifiers.Where(Function(m) Not Util.EqualsIgnoreCase(m, "ClearLine") AndAlso
                                           Not Util.EqualsIgnoreCase(m, "ClearPrevLine") AndAlso
                                           Not Util.EqualsIgnoreCase(m, "ClearTableRow")).ToList()
        Dim choice As NameCondenseOption = GetNameCondenseOption(baseModifiers)
        Dim sbText As New Text.StringBuilder
        ' The voter sentence is used unless the List option is combined with other modifiers. In
        ' that case each nay voter's attendance row is formatted with those modifiers and joined
        ' by ", ".
        If choice <> NameCondenseOption.List OrElse baseModifiers.Count = 0 Then
            sbText.Append(moGenerator.DataCacheUtil.GetVoterSentenceByVote(item.DataRow, dpc_Vote.Nay, ", ", choice))
        Else
            Dim fFirst As Boolean = True
            For Each oMVItem In DBExtensions.FindTableRows(Of MinutesItemVoteRow)(M2Common.DBExtensions.DS(item.DataRow).MinutesItemVote, String.Format("MinutesItemID={0} AND VoteID = {1}", item.IDValue, dpc_Vote.Nay), "", DataViewRowState.None)
                If Not fFirst Then sbText.Append(", ")
                Dim oAttendanceRow As AttendanceRow = DBExtensions.FindTableRow(Of AttendanceRow)(moGenerator.DataCache.Attendance, "UserID=" & oMVItem.UserID & " and MeetingID=" & DirectCast(item.DataRow, MinutesItemRow).MinutesRow.MeetingID, "", DataViewRowState.CurrentRows)
                sbText.Append(FormatValue(oAttendanceRow, baseModifiers))
                fFirst = False
            Next
        End If
        Dim retval As String
        ' With no nay voters, ClearPrevLine yields CReplacingClearLineAndPrevLine and ClearLine
        ' yields CReplacingClearLine. ClearTableRow applies only when neither is given. For
        ' example, ClearLine plus ClearTableRow yields CReplacingClearLine, and no clear modifier
        ' yields the empty text.
        If Util.Empty(sbText.ToString) Then
            If lineFlagA And lineFlag Then
                retval = CReplacingClearLineAndPrevLine
            ElseIf lineFlagA Then
                retval = CReplacingClearLine
            ElseIf tableRowFlag Then
                retval = CReplacingClearTableRow
            ElseIf lineFlag Then
                retval = CReplacingClearPrevLine
            Else
                retval = sbText.ToString
            End If
        Else
            retval = sbText.ToString
        End If

        Return retval
    End Function


    ''' <summary>
    ''' Uppercases the vote's name, collapses a name ending in "/AYE" or "/NAY" to "AYES" or "NAYS",
    ''' and appends a colon. For example, "YES/AYE" becomes "AYES:" and "ABSENT" becomes "ABSENT:".
    ''' </summary>
    Private Function GetMotionBlockVotePrefix(iVote As Vote) As String

        Dim s As String = moGenerator.DataCache.Vote.FindByVoteID(iVote).VoteName.ToUpper
        If s.EndsWith("/AYE") Then s = "AYES"
        If s.EndsWith("/NAY") Then s = "NAYS"
        s += ":"
        Return s
    End Function

    ''' <summary>
    ''' Writes nothing for an empty line; otherwise it writes the title in bold, then the separator,
    ''' the text and the line ending in regular weight.
    ''' </summary>
    Private Sub WriteMotionBlockLine(oBuilder As DocumentBuilder, sTab As String, sNewLine As String, sTitle As String, sLine As String)
        If Not Util.Empty(sLine) Then
            AsposeHelper.DocumentWriteTextFormatted(oBuilder, Nothing, sTitle, "", 0, True)
            AsposeHelper.DocumentWriteTextFormatted(oBuilder, Nothing, sTab & sLine & sNewLine, "", 0, False)
        End If
    End Sub

    '********************************************************************************
    ' Returns Name from Motion line
    '********************************************************************************
    <MergeFieldAttribute("MotionName")>
    Public Function FillMotionName(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        ' The motion name applies only to Motion, Resolution and Uncodified items that have a vote
        ' result.
        If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Motion AndAlso
           moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Resolution AndAlso
           moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Uncodified Then Return FormatValue(String.Empty, oModifiers)

        Dim oVoteResult As VoteResultRow = moGenerator.CurrentItem.VoteResult
        If oVoteResult Is Nothing Then Return FormatValue(String.Empty, oModifiers)

        Return FormatValue(oVoteResult.MotionName, oModifiers)
    End Function

    '********************************************************************************
    ' Returns Result of Motion
    '********************************************************************************
    <MergeFieldAttribute("MotionResultName")>
    Public Function FillMotionResultName(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        ' Unlike MotionName, this also accepts MotionNoAction items, and it passes the ShowAlways
        ' flag through to VoteResult.
        If moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Motion AndAlso
           moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Resolution AndAlso
           moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.Uncodified AndAlso
           moGenerator.CurrentItem.ItemType <> M2Common.MinutesItemType.MotionNoAction Then Return FormatValue(String.Empty, oModifiers)

        Dim fShowAlways As Boolean = oModifiers.Contains("ShowAlways")
        Dim oVoteResult As VoteResultRow = moGenerator.CurrentItem.VoteResult(fShowAlways)
        If oVoteResult Is Nothing Then Return FormatValue(String.Empty, oModifiers)

        Return FormatValue(oVoteResult.VoteResultName, oModifiers)
    End Function

    '********************************************************************************
    ' Returns Title of motion
    '********************************************************************************
    <MergeFieldAttribute("MotionTitle")>
    Public Function FillMotionTitle(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        ' When a resolution exists, its type and number are returned without FormatValue; the
        ' modifiers are applied only to the empty result.
        If moGenerator.CurrentItem.HasResolution = True Then
            Dim oResolution As ResolutionRow = moGenerator.CurrentItem.GetResolution
            Return moGenerator.DataCacheUtil.GetResolutionTypeAndNum(oResolution, True)
        Else
            Return FormatValue(String.Empty, oModifiers)
        End If
    End Function


End Class
