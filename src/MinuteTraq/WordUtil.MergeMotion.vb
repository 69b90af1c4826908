Option Compare Text

Imports System.IO
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraqMisc
Imports System.Text.RegularExpressions
Imports M2Common.Extensions
Imports Word = Microsoft.Office.Interop.Word
Imports VoterRole = M2Common.VoterRole

Partial Friend Module WordUtil

#Region " * Motion * "
    Private Sub Word_MergeLinkedItems(ByVal oRange As Word.Range, ByVal sFormat As String, _
            ByVal oResolution As ResolutionRow, ByVal oLinks As ResLinkRow())
        ' IndexOf is a case-sensitive substring test, so "NoStyle" also matches "NoStyles" and
        ' any longer switch containing it. NoHeading and NoComments below follow the same
        ' rule.
        Dim bApplyStyle As Boolean = sFormat.IndexOf("NoStyle") < 0  'apply styles if the NoStyles switch is NOT present

        ' insert heading
        If sFormat.IndexOf("NoHeading") < 0 Then
            ' The heading ends with CrLf so it forms its own paragraph and takes its style
            ' separately from the lines after it.
            oRange.InsertAfter("Links:" & ControlChars.CrLf)
            ' apply the "Link Heading" style
            If bApplyStyle Then Word_AssignStyle(oRange, "Link Heading")
            ' InsertAfter grows oRange to cover the new text, so Word_AssignStyle styles
            ' everything inserted since the last collapse. Collapsing to the end keeps the
            ' heading style from spreading onto the link lines that follow.
            oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
        End If

        ' insert links
        For Each oLink As ResLinkRow In oLinks
            ' A link row can be read from either end. When this resolution is the row's
            ' ResolutionID, the other party is ToResolutionID; otherwise it is the row's
            ' ResolutionID. bTo is also passed to GetResLinkTypeName.
            Dim bTo As Boolean = oLink.ResolutionID = oResolution.ResolutionID
            ' IIf returns Object and evaluates both branches, so both IDs are read on every
            ' link before the chosen one is converted to Long.
            Dim lResID As Long = IIf(bTo, oLink.ToResolutionID, oLink.ResolutionID)

            ' insert the link type and resolution number/title
            oRange.InsertAfter(Main.Data.Cache.Util.GetResLinkTypeName(CType(oLink.ResLinkTypeID, ResLinkType), bTo) & ":")
            oRange.InsertAfter(ControlChars.Tab)
            oRange.InsertAfter(Main.Data.Cache.Util.GetResolutionNum(lResID, True) & " : " & Main.Data.Cache.Util.GetResolutionTitle(lResID))
            oRange.InsertAfter(ControlChars.CrLf)

            ' apply the link line style
            If bApplyStyle Then Word_AssignStyle(oRange, "Link Line")
            oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)

            ' insert the memo if present
            If Not oLink.IsMemoNull AndAlso sFormat.IndexOf("NoComments") < 0 Then
                ' The memo follows its link line and gets the Link Comments style. The
                ' NoComments switch suppresses it.
                oRange.InsertAfter(oLink.Memo)
                If Not oLink.Memo.EndsWith(ControlChars.CrLf) Then oRange.InsertAfter(ControlChars.CrLf)


                ' apply the comments style
                If bApplyStyle Then Word_AssignStyle(oRange, "Link Comments")
                oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
            End If
        Next
    End Sub

#End Region

#Region " * Financial Impact * "
    Private Sub Word_MergeFinancialImpact(ByVal oRange As Word.Range, ByVal oResolution As ResolutionRow)
        ' A null description still replaces the field with empty text so the field code does
        ' not survive the merge.
        If oResolution.IsFinImpDescriptionNull Then
            Word_ReplaceField(oRange, "ResFinImpDescription", String.Empty)
        Else
            Word_ReplaceField(oRange, "ResFinImpDescription", oResolution.FinImpDescription)
        End If

        ' Duplicate gives Word_FindField its own range to move, leaving oRange spanning the
        ' whole area.
        Dim oFRange As Word.Range = oRange.Duplicate
        If Word_FindField(oFRange, "ResFinImpDetails", True) Then
            Word_GenerateFinancialImpactDetailsTable(oFRange, oResolution)
        End If
    End Sub

#End Region

#Region " * Fiscal Impact * "
    ''' <summary>
    ''' Searches for field within the range and generates the fiscal impact table if the field exists.
    ''' </summary>
    ''' <param name="oRange">The range.</param>
    ''' <param name="oResolution">The resolution.</param>
    Private Sub Word_MergeFiscalImpact(ByVal oRange As Word.Range, ByVal oResolution As ResolutionRow)
        Dim oFRange As Word.Range = oRange.Duplicate
        Dim sFormat As String = Nothing
        Dim sDescription As String = Nothing

        If Word_FindField(oFRange, "FiscalImpact", sFormat) Then
            If Not oResolution.IsFinImpDescriptionNull Then sDescription = oResolution.FinImpDescription
            ' Lines are ordered by Timing, then by Amount from largest down, so two lines
            ' sharing a date list the bigger amount first.
            Dim oBudgetLines As ResolutionBudgetLineRow() = DirectCast(DirectCast(M2Common.Util.GetDB(oResolution), DB_1_0).ResolutionBudgetLine.Select("ResolutionID = " & oResolution.ResolutionID, "Timing, Amount DESC"), ResolutionBudgetLineRow())
            ' The field's text is cleared first so the generated content takes its place.
            oFRange.Text = String.Empty

            ' The heading is written only when there is something to put under it. An empty
            ' but non-null description still passes this test and can yield a heading with no
            ' text below it.
            If sDescription IsNot Nothing OrElse oBudgetLines.Length > 0 Then
                ' if the resolution has information regarding fiscal impact, generate the merged description
                Word_MergeFiscalImpact(oFRange, sFormat, sDescription, oBudgetLines)
            End If

            oFRange.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Merges the fiscal impact field.
    ''' </summary>
    ''' <param name="oRange">The range.</param>
    ''' <param name="sFormat">The format string from the inserted field.</param>
    ''' <param name="sDescription">The fiscal impact description.</param>
    ''' <param name="oBudgetLines">The budgetary lines representing the fiscal impact details.</param>
    Private Sub Word_MergeFiscalImpact(ByVal oRange As Word.Range, ByVal sFormat As String, _
            ByVal sDescription As String, ByVal oBudgetLines As ResolutionBudgetLineRow())
        ' Same switch rules as the link merge: case-sensitive substring tests on the field's
        ' format.
        Dim bApplyStyle As Boolean = sFormat.IndexOf("NoStyle") < 0 ' apply styles if the NoStyles switch is NOT present
        Dim mTotal As Decimal = 0@

        ' Nothing becomes empty text. Trimming also removes leading and trailing line breaks
        ' from the stored description.
        If sDescription Is Nothing Then
            sDescription = String.Empty
        Else
            sDescription = sDescription.Trim()
        End If

        ' insert heading
        If sFormat.IndexOf("NoHeading") < 0 Then
            oRange.InsertAfter("Fiscal Impact:" & ControlChars.CrLf)
            ' apply the "Fiscal Heading" style
            If bApplyStyle Then Word_AssignStyle(oRange, "Fiscal Heading")
            oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
        End If

        ' insert description
        If sDescription IsNot Nothing AndAlso sDescription.Length > 0 Then
            oRange.InsertAfter(sDescription)
            If Not sDescription.EndsWith(ControlChars.CrLf) Then oRange.InsertAfter(ControlChars.CrLf)
            If bApplyStyle Then Word_AssignStyle(oRange, "Fiscal Description")
            oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
        End If

        ' insert budget lines
        For Each oLine As ResolutionBudgetLineRow In oBudgetLines
            ' The running total is kept in Decimal so cents add exactly. For lines of 100.00
            ' and 250.50 the total is 350.50.
            mTotal += oLine.Amount
            ' In a custom format "/" is the current culture's date separator, and "yy" gives a
            ' two-digit year.
            oRange.InsertAfter(oLine.Timing.ToString("MM/dd/yy"))
            oRange.InsertAfter(ControlChars.Tab)
            oRange.InsertAfter(Main.Data.Cache.Util.GetBudgetSource(oLine.BudgetSourceID, "Unknown", " · "))
            oRange.InsertAfter(ControlChars.Tab)
            ' "C" uses the current culture's currency symbol and decimals, so output follows
            ' the machine's regional settings.
            oRange.InsertAfter(oLine.Amount.ToString("C"))
            oRange.InsertAfter(ControlChars.CrLf)

            ' apply the fiscal line style
            If bApplyStyle Then Word_AssignStyle(oRange, "Fiscal Line")
            oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)

            ' insert the Memo if present
            If Not oLine.IsMemoNull AndAlso sFormat.IndexOf("NoComments") < 0 Then
                oRange.InsertAfter(oLine.Memo)
                If Not oLine.Memo.EndsWith(ControlChars.CrLf) Then oRange.InsertAfter(ControlChars.CrLf)
                If bApplyStyle Then Word_AssignStyle(oRange, "Fiscal Memo")
                oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
            End If
        Next

        ' insert total if more than one budget line is present
        If oBudgetLines.Length > 1 Then
            oRange.InsertAfter("Total:" & ControlChars.Tab & mTotal.ToString("C") & ControlChars.CrLf)
            If bApplyStyle Then Word_AssignStyle(oRange, "Fiscal Total")
            oRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
        End If
    End Sub

#End Region

#Region " * Item Comments * "
    ''' <summary>
    ''' Searches for field within the range and generates the item comments if the field exists and comments are specified.
    ''' </summary>
    ''' <param name="oRange">The range.</param>
    ''' <param name="sFileFormat">The file format specifying the type of merge data.</param>
    ''' <param name="aFileData">The file data representing the comments for the item.</param>
    Public Sub Word_MergeItemComments(ByVal oRange As Word.Range, ByVal sFileFormat As String, ByVal aFileData As Byte())
        Dim oFRange As Word.Range = oRange.Duplicate
        Dim sFormat As String = Nothing

        ' Without an ItemComments field nothing in the range is changed.
        If Word_FindField(oFRange, "ItemComments", sFormat) Then
            Dim bApplyStyle As Boolean = sFormat.IndexOf("NoStyle") < 0 'apply styles if the NoStyles switch is NOT present
            oFRange.Text = String.Empty

            ' Both a format and data are required. With either missing, the field text is
            ' cleared and no heading is written.
            If sFileFormat IsNot Nothing AndAlso aFileData IsNot Nothing Then
                ' insert heading
                If sFormat.IndexOf("NoHeading") < 0 Then
                    oFRange.InsertAfter("COMMENTS - Current Meeting:" & ControlChars.CrLf)
                    ' apply the "Item Comments Heading" style
                    If bApplyStyle Then Word_AssignStyle(oFRange, "Item Comments Heading")
                    oFRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
                End If
                Word_CleanAndInsertDocument(oFRange, aFileData, sFileFormat, False, Nothing)
                ' apply the "Item Comments" style
                If bApplyStyle Then Word_AssignStyle(oFRange, "Item Comments")
                oFRange.Collapse(Word.WdCollapseDirection.wdCollapseEnd)
            End If

            oFRange.Delete()
        End If
    End Sub

#End Region

#Region " * Minutes Acceptance * "
    Public Sub Word_MergeMinutesAcceptance(ByVal oRange As Word.Range, ByVal oMinutes As MinutesRow)
        ' The date and type come from the meeting the minutes belong to.
        Word_ReplaceField(oRange, "MinDate", oMinutes.MeetingRowByMeetingMinutes.MeetingDate)
        Word_ReplaceField(oRange, "MinType", Main.Data.Cache.Util.GetMeetingTypeName(oMinutes.MeetingRowByMeetingMinutes.MeetingTypeID, "Unknown"))
    End Sub
#End Region

#Region " * Motion * "
    ''' <summary>
    ''' Merges the motion information for use in M2Generator3
    ''' </summary>
    ''' <param name="oRange">The range to merge data into.</param>
    ''' <param name="oItem">The agenda item to be used to merge data.</param>
    Public Sub Word_MergeMotion(ByVal oRange As Word.Range, ByVal oItem As MinutesItemRow)
        Dim sTitle As String = Nothing
        Dim iMeetingGroupID As Integer = Main.Data.Cache.Util.GetMeetingGroupID(oItem.MinutesRow)

        If Not oItem.IsTitleNull Then sTitle = oItem.Title
        ' This overload looks up mover and seconder from the minutes item itself.
        Word_MergeMotion(oRange, sTitle, oItem.MinutesItemTypeID, Main.Data.Cache.Util.GetLegiFileType(oItem), iMeetingGroupID, Main.Data.Cache.Util.IsConsentVote(oItem), oItem)
    End Sub


    ''' <summary>
    ''' Merges the motion information for use in the A-to-Z workflow
    ''' </summary>
    ''' <param name="oRange">The range to merge data into.</param>
    ''' <param name="oItem">The agenda item to be used to merge data.</param>
    Public Sub Word_MergeMotion(ByVal oRange As Word.Range, ByVal oItem As AgendaItemRow)
        Dim sTitle As String = Nothing
        Dim iMeetingGroupID As Integer = Main.Data.Cache.Util.GetMeetingGroupID(oItem.AgendaRow)

        If Not oItem.IsTitleNull Then sTitle = oItem.Title
        ' The agenda path has no minutes item, so mover, seconder and minutes item are passed
        ' as Nothing. The vote result then comes from the type defaults.
        Word_MergeMotion(oRange, sTitle, oItem.MinutesItemTypeID, Main.Data.Cache.Util.GetLegiFileType(oItem), Nothing, Nothing, iMeetingGroupID, Main.Data.Cache.Util.IsConsentVote(oItem), Nothing)
    End Sub

    ''' <summary>
    ''' Merges the motion information for use in M2Generator3
    ''' </summary>
    ''' <param name="oDoc">The document to merge motion data.</param>
    ''' <param name="Title">Motion title.</param>
    ''' <param name="iType">Minutes Item Type.</param>
    ''' <param name="oLegiFileType">LegiFileType</param>
    ''' <param name="iMeetingGroupID">The meeting group ID.</param>
    ''' <param name="fConsentVote">if set to <c>true</c> is a consent vote.</param>
    ''' <param name="oMinutesItem">(optional) This parameter MUST be provided when running within minutes.</param>
    Public Sub Word_MergeMotion(ByVal oDoc As Word.Document, ByVal Title As String, ByVal iType As Enums.MinutesItemType,
            ByVal oLegiFileType As LegiFileTypeRow, ByVal iMeetingGroupID As Integer, ByVal fConsentVote As Boolean,
            ByVal oMinutesItem As MinutesItemRow)

        ' Body, headers and footers are separate ranges in Word, so each is merged on its own.
        ' Headers and footers that do not exist are skipped.
        For Each oSection As Word.Section In oDoc.Sections
            Word_MergeMotion(oSection.Range, Title, iType, oLegiFileType, Main.Data.Cache.Util.GetVoterByRole(oMinutesItem, VoterRole.Mover), Main.Data.Cache.Util.GetVoterByRole(oMinutesItem, VoterRole.Seconder), iMeetingGroupID, fConsentVote, oMinutesItem)
            For Each oHeader As Word.HeaderFooter In oSection.Headers
                If oHeader.Exists Then Word_MergeMotion(oHeader.Range, Title, iType, oLegiFileType, Main.Data.Cache.Util.GetVoterByRole(oMinutesItem, VoterRole.Mover), Main.Data.Cache.Util.GetVoterByRole(oMinutesItem, VoterRole.Seconder), iMeetingGroupID, fConsentVote, oMinutesItem)
            Next
            For Each oFooter As Word.HeaderFooter In oSection.Footers
                If oFooter.Exists Then Word_MergeMotion(oFooter.Range, Title, iType, oLegiFileType, Main.Data.Cache.Util.GetVoterByRole(oMinutesItem, VoterRole.Mover), Main.Data.Cache.Util.GetVoterByRole(oMinutesItem, VoterRole.Seconder), iMeetingGroupID, fConsentVote, oMinutesItem)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Merges the motion information for use in the A-to-Z workflow
    ''' </summary>
    ''' <param name="oDoc">The document to merge motion data.</param>
    ''' <param name="Title">Motion title.</param>
    ''' <param name="iType">Minutes Item Type.</param>
    ''' <param name="oLegiFileType">LegiFileType</param>
    ''' <param name="oMover">The mover.</param>
    ''' <param name="oSeconder">The seconder.</param>
    ''' <param name="iMeetingGroupID">The meeting group ID.</param>
    ''' <param name="fConsentVote">if set to <c>true</c> is a consent vote.</param>
    ''' <param name="oMinutesItem">(optional) This parameter MUST be provided when running within minutes.</param>
    Public Sub Word_MergeMotion(ByVal oDoc As Word.Document, ByVal Title As String, ByVal iType As Enums.MinutesItemType,
            ByVal oLegiFileType As LegiFileTypeRow, ByVal oMover As UserAccountRow, ByVal oSeconder As UserAccountRow,
            ByVal iMeetingGroupID As Integer, ByVal fConsentVote As Boolean, Optional ByVal oMinutesItem As MinutesItemRow = Nothing)

        ' Same traversal as the overload above, with the voters supplied by the caller.
        For Each oSection As Word.Section In oDoc.Sections
            Word_MergeMotion(oSection.Range, Title, iType, oLegiFileType, oMover, oSeconder, iMeetingGroupID, fConsentVote, oMinutesItem)
            For Each oHeader As Word.HeaderFooter In oSection.Headers
                If oHeader.Exists Then Word_MergeMotion(oHeader.Range, Title, iType, oLegiFileType, oMover, oSeconder, iMeetingGroupID, fConsentVote, oMinutesItem)
            Next
            For Each oFooter As Word.HeaderFooter In oSection.Footers
                If oFooter.Exists Then Word_MergeMotion(oFooter.Range, Title, iType, oLegiFileType, oMover, oSeconder, iMeetingGroupID, fConsentVote, oMinutesItem)
            Next
        Next
    End Sub


    ''' <summary>
    ''' Merges the motion information for use in M2Generator3
    ''' </summary>
    ''' <param name="oRange">The range to merge motion data.</param>
    ''' <param name="Title">Motion title.</param>
    ''' <param name="iType">Minutes Item Type.</param>
    ''' <param name="oLegiFileType">LegiFileType</param>
    ''' <param name="iMeetingGroupID">The meeting group ID.</param>
    ''' <param name="fConsentVote">if set to <c>true</c> is a consent vote.</param>
    ''' <param name="oMinutesItem">(optional) This parameter MUST be provided when running within minutes.</param>
    Public Sub Word_MergeMotion(ByVal oRange As Word.Range, ByVal Title As String, ByVal iType As Enums.MinutesItemType,
            ByVal oLegiFileType As LegiFileTypeRow, ByVal iMeetingGroupID As Integer, ByVal fConsentVote As Boolean,
            ByVal oMinutesItem As MinutesItemRow)

        ' Mover and seconder are looked up from oMinutesItem, so the merge needs that item to
        ' fill them.
        Word_MergeMotion(oRange, Title, iType, oLegiFileType,
                Main.Data.Cache.Util.GetVoterByRole(oMinutesItem, VoterRole.Mover),
                Main.Data.Cache.Util.GetVoterByRole(oMinutesItem, VoterRole.Seconder),
                iMeetingGroupID, fConsentVote, oMinutesItem)
    End Sub

    ''' <summary>
    ''' Merges the motion information for use in the A-to-Z workflow
    ''' </summary>
    ''' <param name="oRange">The range to merge motion data.</param>
    ''' <param name="Title">Motion title.</param>
    ''' <param name="iType">Minutes Item Type.</param>
    ''' <param name="oLegiFileType">LegiFileType</param>
    ''' <param name="oMover">The mover.</param>
    ''' <param name="oSeconder">The seconder.</param>
    ''' <param name="iMeetingGroupID">The meeting group ID.</param>
    ''' <param name="fConsentVote">if set to <c>true</c> is a consent vote.</param>
    ''' <param name="oMinutesItem">(optional) This parameter MUST be provided when running within minutes.</param>
    Public Sub Word_MergeMotion(ByVal oRange As Word.Range, ByVal Title As String, ByVal iType As Enums.MinutesItemType,
            ByVal oLegiFileType As LegiFileTypeRow, ByVal oMover As UserAccountRow, ByVal oSeconder As UserAccountRow,
            ByVal iMeetingGroupID As Integer, ByVal fConsentVote As Boolean, Optional ByVal oMinutesItem As MinutesItemRow = Nothing)

        Dim oFRange As Word.Range
        Dim sFormat As String = Nothing

        ' Initialize title
        If Title Is Nothing Then Title = String.Empty

        ' Clear title if no vote results are available
        If GetVoteResultsForVoteRecord(iType, oLegiFileType, oMinutesItem).Length = 0 Then Title = String.Empty

        ' Clear title if consent vote flag is set
        If fConsentVote Then Title = String.Empty

        ' Generate the motion table custom field
        oFRange = oRange.Duplicate
        ' Each pass handles one MotionTable field, so a template with several tables gets them
        ' all. An empty title, produced above when there are no vote results or for a consent
        ' vote, suppresses the table unless ShowAlways is given.
        While Word_FindField(oFRange, "MotionTable", sFormat, True)
            ' This test is a case-insensitive substring match, unlike the case-sensitive
            ' IndexOf switch tests elsewhere in this module. The table is built when a title
            ' exists or the field says ShowAlways; otherwise the field is replaced with nothing.
            If Title.Length = 0 AndAlso sFormat.IndexOf("ShowAlways", StringComparison.OrdinalIgnoreCase) < 0 Then
                Word_ReplaceFieldEx(oFRange, "MotionTable", String.Empty, False)
            Else
                Word_GenerateVoteRecordTable(oFRange, sFormat, Title, iType, oLegiFileType, iMeetingGroupID, oMinutesItem)
            End If
            ' resync range end, since the generate motion table custom field may have updated it
            oFRange.End = oRange.End
        End While

        ' Generate the motion blocktext custom field
        If Title.Length = 0 Then
            ' With no title the block text field is replaced by nothing rather than left in
            ' the template.
            Word_ReplaceFieldEx(oRange, "MotionBlockText", String.Empty, False)
        Else
            oFRange = oRange.Duplicate
            ' Same loop pattern as the motion table, reached only with a non-empty title.
            While Word_FindField(oFRange, "MotionBlockText", sFormat)
                Word_GenerateVoteRecordBlockText(oFRange, sFormat, Title, iType, oMinutesItem)
                ' resync range end, since the generate motion blocktext custom field may have updated it
                oFRange.End = oRange.End
            End While
        End If

        ' Replace the motion name and result name fields
        Dim oVoteResult As VoteResultRow
        ' Vote result precedence: without a minutes item, the default for the item type and
        ' file type is used, with file type 0 when none is given. A minutes item with no
        ' recorded result gets its own default; otherwise the recorded result row is looked
        ' up.
        If oMinutesItem Is Nothing Then
            oVoteResult = Main.Data.Cache.Util.GetDefaultVoteResult(iType, (If(oLegiFileType Is Nothing, 0, oLegiFileType.LegiFileTypeID)), True)
        Else
            If oMinutesItem.IsVoteResultIDNull Then
                oVoteResult = Main.Data.Cache.Util.GetDefaultVoteResult(oMinutesItem, True)
            Else
                ' DirectCast throws InvalidCastException if the cache is not a DB_1_0.
                ' FindByVoteResultID returns Nothing for an unknown ID, and the check below
                ' turns that into blank fields.
                oVoteResult = DirectCast(Main.Data.Cache, DB_1_0).VoteResult.FindByVoteResultID(oMinutesItem.VoteResultID)
            End If
        End If

        ' Both fields are replaced even without a result so the field codes do not remain in
        ' the output.
        If oVoteResult Is Nothing Then
            Word_ReplaceField(oRange, "MotionName", String.Empty)
            Word_ReplaceField(oRange, "MotionResultName", String.Empty)
        Else
            Word_ReplaceField(oRange, "MotionName", oVoteResult.MotionName)
            Word_ReplaceField(oRange, "MotionResultName", oVoteResult.VoteResultName)
        End If

        ' Replace the motion title
        Word_ReplaceField(oRange, "MotionTitle", Title)

        ' Replace the motion mover and seconder
        Word_ReplaceFieldEx(oRange, "MotionMover", oMover, False)
        ' On the A-to-Z path both voters arrive as Nothing, since there is no minutes item to
        ' look them up from.
        Word_ReplaceFieldEx(oRange, "MotionSeconder", oSeconder, False)
    End Sub

#End Region

#Region " * Meeting Info * "

    ''' <summary>
    ''' Merges the meeting information.
    ''' </summary>
    ''' <param name="oMeeting">The meeting.</param>
    Public Sub Word_MergeMeeting(ByVal oDoc As Word.Document, ByVal oMeeting As MeetingRow)
        Dim oLocation As MeetingLocationRow = Nothing
        ' With no meeting every meeting field is still replaced, dates with the fixed value
        ' shown and text with empty strings, so no field code is left behind.
        If oMeeting Is Nothing Then
            Word_ReplaceField(oDoc, "MeetDate", #1/2/0001#)
            Word_ReplaceField(oDoc, "MeetDueDate", #1/2/0001#)
            Word_ReplaceField(oDoc, "MeetName", String.Empty)
            Word_ReplaceField(oDoc, "MeetInit", String.Empty)
            Word_ReplaceField(oDoc, "DocGenerated", #1/2/0001#)
            Word_ReplaceField(oDoc, "MeetType", String.Empty)
            Word_ReplaceField(oDoc, "MeetNumForYear", String.Empty)
        Else
            Word_ReplaceField(oDoc, "MeetDate", oMeeting.MeetingDate)
            Word_ReplaceField(oDoc, "MeetDueDate", oMeeting.ResolutionDueDate)
            Word_ReplaceField(oDoc, "MeetName", Main.Data.Cache.Util.GetDepartmentFormalName(oMeeting.DepartmentID, "Unknown"))
            Word_ReplaceField(oDoc, "MeetInit", Main.Data.Cache.Util.GetDepartmentInitials(oMeeting.DepartmentID, ""))
            ' Now is the local time at the moment of the merge.
            Word_ReplaceField(oDoc, "DocGenerated", Now) 'Field will be updated when merged to Word
            Word_ReplaceField(oDoc, "MeetType", oMeeting.MeetingTypeRow.MeetingTypeName)
            Word_ReplaceField(oDoc, "MeetNumForYear", M2Common.Util.FormatNumPresentTense(Main.Data.Cache.Util.GetMeetingNumForYear(oMeeting, False)))
            oLocation = oMeeting.MeetingLocationRow
        End If

        ' Runs in both branches. A missing meeting passes Nothing, which blanks every location
        ' field.
        Word_MergeMeetingLocation(oDoc, oLocation)
    End Sub

    ''' <summary>
    ''' Merges the meeting location.
    ''' </summary>
    ''' <param name="oLocation">The meeting location.</param>
    Public Sub Word_MergeMeetingLocation(ByVal oDoc As Word.Document, ByVal oLocation As MeetingLocationRow)
        If oLocation Is Nothing Then
            Word_ReplaceField(oDoc, "MeetLocation", String.Empty)
            Word_ReplaceField(oDoc, "MeetAddress1", String.Empty)
            Word_ReplaceField(oDoc, "MeetAddress2", String.Empty)
            Word_ReplaceField(oDoc, "MeetCity", String.Empty)
            Word_ReplaceField(oDoc, "MeetState", String.Empty)
            Word_ReplaceField(oDoc, "MeetPostal", String.Empty)
            Word_ReplaceField(oDoc, "MeetAddressSentence", String.Empty)
            Word_ReplaceField(oDoc, "MeetAddressBlock", String.Empty)
        Else
            Word_ReplaceField(oDoc, "MeetLocation", oLocation.MeetingLocationName)
            Word_ReplaceField(oDoc, "MeetAddress1", oLocation.Address1)
            ' Address2 is left out only when it is null. A non-null value is included as
            ' stored.
            If oLocation.IsAddress2Null Then
                Word_ReplaceField(oDoc, "MeetAddress2", String.Empty)
            Else
                Word_ReplaceField(oDoc, "MeetAddress2", oLocation.Address2)
            End If
            Word_ReplaceField(oDoc, "MeetCity", oLocation.AddressCity)
            Word_ReplaceField(oDoc, "MeetState", oLocation.AddressState)
            Word_ReplaceField(oDoc, "MeetPostal", oLocation.AddressPostal)
            If oLocation.IsAddress2Null Then
                ' The sentence form is "Address1, City, State Postal" on one line. The block
                ' form puts the street on its own line and uses two spaces before the postal
                ' code.
                Word_ReplaceField(oDoc, "MeetAddressSentence", oLocation.Address1 & ", " & oLocation.AddressCity & ", " & oLocation.AddressState & " " & oLocation.AddressPostal)
                Word_ReplaceField(oDoc, "MeetAddressBlock", oLocation.Address1 & ControlChars.CrLf & oLocation.AddressCity & ", " & oLocation.AddressState & "  " & oLocation.AddressPostal)
            Else
                Word_ReplaceField(oDoc, "MeetAddressSentence", oLocation.Address1 & ", " & oLocation.Address2 & ", " & oLocation.AddressCity & ", " & oLocation.AddressState & " " & oLocation.AddressPostal)
                Word_ReplaceField(oDoc, "MeetAddressBlock", oLocation.Address1 & ControlChars.CrLf & oLocation.Address2 & ControlChars.CrLf & oLocation.AddressCity & ", " & oLocation.AddressState & "  " & oLocation.AddressPostal)
            End If
        End If
    End Sub

#End Region

#Region " * Agency Info * "

    ''' <summary>
    ''' Merges the Agency information.
    ''' </summary>
    Public Sub Word_MergeAgencyInfo(ByVal oDoc As Word.Document)
        ' Agency values come from the application settings, not the meeting, so they are the
        ' same in every generated document.
        Word_ReplaceField(oDoc, "AgencyName", Main.Data.AgencySettings.AgencyName)
        Word_ReplaceField(oDoc, "AgencyPhone", Main.Data.AgencySettings.AgencyPhone)
        Word_ReplaceField(oDoc, "AgencyWebsite", Main.Data.AgencySettings.AgencyWebsite)
        Word_ReplaceField(oDoc, "AgencyAddress1", Main.Data.AgencySettings.AgencyAddress1)
        Word_ReplaceField(oDoc, "AgencyAddress2", Main.Data.AgencySettings.AgencyAddress2)
        Word_ReplaceField(oDoc, "AgencyCity", Main.Data.AgencySettings.AgencyAddressCity)
        Word_ReplaceField(oDoc, "AgencyState", Main.Data.AgencySettings.AgencyAddressState)
        Word_ReplaceField(oDoc, "AgencyPostal", Main.Data.AgencySettings.AgencyAddressPostal)
        ' Here Address2 is left out when blank after trimming, not only when null, so a
        ' whitespace-only setting adds no extra comma or line.
        Word_ReplaceField(oDoc, "AgencyAddressSentence", Main.Data.AgencySettings.AgencyAddress1 & IIf(Main.Data.AgencySettings.AgencyAddress2.Trim.Length > 0, ", " & Main.Data.AgencySettings.AgencyAddress2, String.Empty) & ", " & Main.Data.AgencySettings.AgencyAddressCity & ", " & Main.Data.AgencySettings.AgencyAddressState & " " & Main.Data.AgencySettings.AgencyAddressPostal)
        Word_ReplaceField(oDoc, "AgencyAddressBlock", Main.Data.AgencySettings.AgencyAddress1 & IIf(Main.Data.AgencySettings.AgencyAddress2.Trim.Length > 0, ControlChars.CrLf & Main.Data.AgencySettings.AgencyAddress2, String.Empty) & ControlChars.CrLf & Main.Data.AgencySettings.AgencyAddressCity & ", " & Main.Data.AgencySettings.AgencyAddressState & "  " & Main.Data.AgencySettings.AgencyAddressPostal)
        ' The logo is placed by Word_ReplaceImages from the configured file path rather than
        ' inserted as text.
        Word_ReplaceImages(oDoc, "AgencyLogo", Main.App.AgencyLogoPath)
    End Sub

#End Region

End Module
