' Supplies the text for merge fields in generated meeting documents. Each method tagged with a
' MergeField name reads context from moGenerator, such as the current agenda item, meeting group,
' legal notice or letter, and returns a value passed through FormatValue with that field's
' modifiers. Simple fields return that string. Fields that build content in place (the attachment
' list, legislative history and legal notice body) write at the field's node, erase the field and
' return CReplacingStop. The methods read the current item, notice or letter from the generator
' rather than taking it as an argument, so the generator must point at the right record before a
' field is filled. A missing row or null column gives a formatted empty string, so the field
' renders blank.
Imports LegacyDB = M2Common.DB_1_0
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc
Imports M2Common
Imports M2Common.M2Common
Imports Aspose.Words
Imports Aspose.Words.Drawing
Imports LMCore.Data
Imports System.Drawing

Imports System.Drawing.Imaging
Imports System.IO

Partial Friend Class MergeFieldReplacer
    Implements Aspose.Words.IReplacingCallback


#Region "Item RegionName"

    ''' <summary>
    ''' Fills the mover's name for the current agenda item, and the modifiers choose the form of the
    ''' name. Last gives the user row's LastName. FullName and TitleLast ask the data cache for a
    ''' composed name. Any other option hands the whole user row to FormatValue. A current item
    ''' whose row is not a MinutesItemRow, or one with no voter in the Mover role, yields a
    ''' formatted empty string.
    ''' </summary>
    <MergeField("MotionMover")>
    Public Function FillMotionMover(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim oAgendaItem As DB_1_0.MinutesItemRow
        Dim oUserRow As DB_1_0.UserAccountRow
        Dim GroupID As Integer


        ' TryCast gives Nothing rather than throwing when the current item's row is of another
        ' type, and the next check turns that into a blank field.
        oAgendaItem = TryCast(moGenerator.CurrentItem.DataRow, DB_1_0.MinutesItemRow)

        If oAgendaItem Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        oUserRow = moGenerator.DataCacheUtil.GetVoterByRole(oAgendaItem, M2Common.VoterRole.Mover)
        If oUserRow Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If


        GroupID = moGenerator.DataCacheUtil.GetMeetingGroupID(oAgendaItem)

        Select Case GetNameCondenseOption(oModifiers)
            Case NameCondenseOption.Last
                Return FormatValue(oUserRow.LastName, oModifiers)

            Case NameCondenseOption.FullName
                ' Both composed-name lookups pass the user ID, 0, the current meeting's ID and
                ' "Unknown" as arguments. Only the Last option reads the name straight from the
                ' user row.
                Return FormatValue(moGenerator.DataCacheUtil.GetUserFullNameTitle(oUserRow.UserID, 0, moGenerator.MeetingRow.MeetingID, "Unknown"), oModifiers)

            Case NameCondenseOption.TitleLast
                Return FormatValue(moGenerator.DataCacheUtil.GetUserTitleLastName(oUserRow.UserID, 0, moGenerator.MeetingRow.MeetingID, "Unknown"), oModifiers)

            Case Else
                ' No listed condense option matched, so FormatValue receives the user row itself
                ' and decides how to render it.
                Return FormatValue(oUserRow, oModifiers)
        End Select

    End Function

    ''' <summary>
    ''' Follows FillMotionMover step for step but looks up the voter in the Seconder role. A change
    ''' to the name options in one of these two methods has to be repeated in the other to keep the
    ''' fields consistent.
    ''' </summary>
    <MergeField("MotionSeconder")>
    Public Function FillMotionSeconder(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
        Dim oAgendaItem As DB_1_0.MinutesItemRow
        Dim oUserRow As DB_1_0.UserAccountRow
        Dim GroupID As Integer

        oAgendaItem = TryCast(moGenerator.CurrentItem.DataRow, DB_1_0.MinutesItemRow)

        If oAgendaItem Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        oUserRow = moGenerator.DataCacheUtil.GetVoterByRole(oAgendaItem, M2Common.VoterRole.Seconder)
        If oUserRow Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If


        GroupID = moGenerator.DataCacheUtil.GetMeetingGroupID(oAgendaItem)

        Select Case GetNameCondenseOption(oModifiers)
            Case NameCondenseOption.Last
                Return FormatValue(oUserRow.LastName, oModifiers)

            Case NameCondenseOption.FullName
                Return FormatValue(moGenerator.DataCacheUtil.GetUserFullNameTitle(oUserRow.UserID, 0, moGenerator.MeetingRow.MeetingID, "Unknown"), oModifiers)

            Case NameCondenseOption.TitleLast
                Return FormatValue(moGenerator.DataCacheUtil.GetUserTitleLastName(oUserRow.UserID, 0, moGenerator.MeetingRow.MeetingID, "Unknown"), oModifiers)

            Case Else
                Return FormatValue(oUserRow, oModifiers)
        End Select

    End Function


    ''' <summary>
    ''' Inserts legislative history content, using the path from LegHistoryDefault, at the field's
    ''' position. The NoStyle modifier turns off styling of the inserted content. If InsertFileData
    ''' reports nothing inserted (Count = 0), the field becomes a formatted empty string. Otherwise
    ''' the field is erased and CReplacingStop is returned, because the inserted content, not a
    ''' returned string, takes the field's place.
    ''' </summary>
    <MergeField("LegHistory")> _
    Public Function FillLegHistory(ByVal node As Aspose.Words.Node, ByVal modifiers As List(Of String)) As String

        Dim sPath As String = LegHistoryDefault.GetTemplateFilePath()
        Dim useStyle As Boolean = (Not modifiers.Contains("NoStyle"))


        If MergeFileHelper.InsertFileData(moGenerator, node, modifiers, useStyle, "LegHistory", sPath).Count = 0 Then
            Return FormatValue(String.Empty, modifiers)
        End If

        EraseMergeField(node, True)
        Return CReplacingStop
    End Function

    ''' <summary>
    ''' Fills the meeting group's organizer, looked up by the generator's MeetingGroupID.
    ''' AgendaFinal and MinutesFinal are tested independently, so giving both requires both the
    ''' agenda row and the minutes row to exist and be finalized. A missing row counts the same as
    ''' an unfinalized one.
    ''' </summary>
    <MergeField("MeetingOrganizer")>
    Public Function FillClerk(ByVal node As Aspose.Words.Node, ByVal modifiers As List(Of String)) As String

        ' If they specified the Final modifier then do not show the signature unless the section is Finalized.
        If modifiers.Contains("AgendaFinal") Then
            If moGenerator.AgendaRow Is Nothing OrElse moGenerator.AgendaRow.IsFinalizedNull() Then
                Return FormatValue(String.Empty, modifiers)
            End If
        End If

        If modifiers.Contains("MinutesFinal") Then
            If moGenerator.MinutesRow Is Nothing OrElse moGenerator.MinutesRow.IsFinalizedNull() Then
                Return FormatValue(String.Empty, modifiers)
            End If
        End If

        Dim admin As DB_1_0.UserAccountRow = moGenerator.DataCacheUtil.GetMeetingGroupOrganizer(moGenerator.MeetingGroupID)

        ' Unlike the other blank results in this method, a missing organizer returns String.Empty
        ' directly, so the modifiers are not applied to it.
        If admin Is Nothing Then
            Return String.Empty
        Else
            Return FormatValue(admin, modifiers)
        End If
    End Function

    ''' <summary>
    ''' Prints "Revised" when AgendaUpdatedSincePublished returns True for the current time;
    ''' otherwise the field is blank. When any modifiers are present, the current date, formatted by
    ''' those modifiers, is appended after a space, as in "Revised " followed by today's date. The
    ''' combined text then passes through FormatValue again with the same modifiers, so they are
    ''' applied twice.
    ''' </summary>
    <MergeField("AgendaRevised")>
    Public Function FillAgendaRevised(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim revised As Boolean = moGenerator.MeetingRow.AgendaUpdatedSincePublished(Date.Now)

        If revised = False Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Dim toUse As String = "Revised"

        ' Nothing is tested before Count so that an absent modifier list falls through to plain
        ' "Revised" instead of throwing.
        If Not oModifiers Is Nothing AndAlso oModifiers.Count > 0 Then
            toUse += " " & FormatValue(Date.Now, oModifiers)
        End If

        Return FormatValue(toUse, oModifiers)

    End Function

    ''' <summary>
    ''' Fills the meeting group's chairperson from the data cache. No chairperson gives a formatted
    ''' empty string; otherwise the whole user row goes to FormatValue.
    ''' </summary>
    <MergeField("Chairperson")>
    Public Function FillChairperson(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim chairperson As DB_1_0.UserAccountRow = moGenerator.DataCacheUtil.GetMeetingGroupChairperson(moGenerator.MeetingGroupID)
        If chairperson Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        Else
            Return FormatValue(chairperson, oModifiers)
        End If
    End Function

    ''' <summary>
    ''' Looks up the department row whose ID equals the meeting group ID and formats it. A
    ''' typed-table FindBy lookup returns Nothing when no row matches, and that Nothing is passed on
    ''' to FormatValue as is.
    ''' </summary>
    <MergeField("Board")>
    Public Function FillBoard(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
        Dim GroupRow As DB_1_0.DepartmentRow = moGenerator.DataCache.Department.FindByDepartmentID(moGenerator.MeetingGroupID)
        Return FormatValue(GroupRow, oModifiers)
    End Function

#End Region

#Region "Attachment RegionName"

    ''' <summary>
    ''' Writes an attachment list at the field's position. During a printout that is not an
    ''' appendix, attachments come from the current item's resolution; otherwise they come from the
    ''' current item's children that carry attachments. Each entry gets an optional number from the
    ''' template set's numbering settings, then the title, then the upper-cased file format. The
    ''' title is a hyperlink for web links and PDFs that have a path. The modifiers NoHeading,
    ''' NoStyle and NoDetail drop the heading, the styles and the format column.
    ''' </summary>
    <MergeField("AttachmentList")>
    Public Function FillAttachmentList(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        ' Passed to IncludeAttachment, where it decides whether confidential attachments may
        ' appear in the list.
        Dim IncludeConfidentialInOutline As Boolean = oModifiers.Contains("IncludeConfidentialInOutline")

        Dim lAttachRows As List(Of DB_1_0.AttachmentRow)
        ' Filled only in the child-item branch, in step with lAttachRows, so that each attachment
        ' can later be numbered by the agenda item that holds it.
        Dim lParentAgendaItems As New List(Of AgendaOrMinutesItem)
        Dim UseStyle As Boolean
        Dim UseDetail As Boolean
        Dim bldr As DocumentBuilder
        Dim IsFirst As Boolean

        If moGenerator.GeneratingPrintout AndAlso moGenerator.GeneratingAppendix = False Then

            Dim oResolution As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution()

            lAttachRows = New List(Of DB_1_0.AttachmentRow)

            ' Selects the resolution's attachments whose include option is not None and sorts them
            ' by Sort, then Title; the list follows that order. The ID and the enum value are
            ' concatenated into the DataTable filter expression.
            Dim rows() As DataRow = moGenerator.DataCache.Attachment.Select("ResolutionID = " & oResolution.ResolutionID & " AND IncludeAgendaID <> " & CByte(MinuteTraqMisc.Enums.AttachmentIncludeOption.None), "Sort, Title")

            For Each row As DB_1_0.AttachmentRow In rows

                If IncludeAttachment(moGenerator, row, IncludeConfidentialInOutline) Then
                    lAttachRows.Add(row)
                End If

            Next

        Else

            lAttachRows = New List(Of DB_1_0.AttachmentRow)

            ' Only children that have an attachment and pass IncludeAttachment are listed, in the
            ' order GetChildren(False) returns them.
            For Each Item As AgendaOrMinutesItem In moGenerator.CurrentItem.GetChildren(False)
                If Item.HasAttachment Then
                    If IncludeAttachment(moGenerator, Item.GetAttachment, IncludeConfidentialInOutline) Then
                        lAttachRows.Add(Item.GetAttachment)
                        lParentAgendaItems.Add(Item)
                    End If
                End If
            Next

        End If

        ' With no attachments the heading is not written either; the field becomes a formatted
        ' empty string.
        If lAttachRows.Count = 0 Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        UseStyle = (oModifiers.Contains("NoStyle") = False)
        UseDetail = (oModifiers.Contains("NoDetail") = False)

        bldr = New DocumentBuilder(oNode.Document)
        ' The builder starts at the merge field node, so everything written below lands where the
        ' field was.
        bldr.MoveTo(oNode)

        If Not oModifiers.Contains("NoHeading") Then
            If UseStyle Then SetStyle(bldr, "Attachments Heading")
            bldr.Writeln("Attachments:")
        End If

        ' A line break is written before every entry except the first, so the list ends without an
        ' empty trailing paragraph.
        IsFirst = True
        For Each oAttach As DB_1_0.AttachmentRow In lAttachRows
            If IsFirst = True Then
                IsFirst = False
            Else
                bldr.Writeln()
            End If

            ' Without template set settings no number is written, and each line holds only the
            ' title and, if enabled, the format.
            If moGenerator.TemplateSetSettings IsNot Nothing Then

                Dim AttachmentNumbering As String = Nothing

                Dim RowToUseForOutline As DataRow = Nothing
                ' Finds the child item that holds this attachment so the number follows that
                ' item's outline position. In the printout branch the parent list is empty, so the
                ' attachment row itself is used.
                For Each oItem As AgendaOrMinutesItem In lParentAgendaItems
                    If oItem.HasAttachment AndAlso oItem.GetAttachment.AttachmentID = oAttach.AttachmentID Then
                        RowToUseForOutline = oItem.DataRow
                        Exit For
                    End If
                Next

                If RowToUseForOutline Is Nothing Then RowToUseForOutline = oAttach

                Dim sPrefix As String = moGenerator.TemplateSetSettings.AttachmentNumberingPrefix
                Dim sSuffix As String = M2Common.Util.Ne(moGenerator.TemplateSetSettings.AttachmentNumberingSuffix, "")
                Dim sNumber As String = ""

                ' Picks the number text for the chosen format: outline number, full outline
                ' number, sequential number, or that sequential number converted to letters. Any
                ' other format leaves sNumber empty, and the line is written without a number.
                Select Case moGenerator.TemplateSetSettings.AttachmentNumberingFormat

                    Case AttachmentNumberingFormat.Standard
                        sNumber = OutlineUtil.GetOutlineNum(RowToUseForOutline)

                    Case AttachmentNumberingFormat.Full
                        sNumber = OutlineUtil.GetOutlineNumFull(RowToUseForOutline)

                    Case AttachmentNumberingFormat.SequentialNumbers
                        sNumber = OutlineUtil.GetSortNum(RowToUseForOutline, True)

                    Case AttachmentNumberingFormat.SequentialLetters
                        sNumber = OutlineUtil.NumToLetter(OutlineUtil.GetSortNum(RowToUseForOutline, True), True)

                End Select

                ' The prefix and suffix surround the number only when a number was produced. An
                ' empty number leaves the line unnumbered even if a prefix is set.
                If Not M2Common.Util.IsNullOrEmpty(sNumber) Then
                    AttachmentNumbering = sPrefix & sNumber & sSuffix
                Else
                    AttachmentNumbering = Nothing
                End If


                If Not AttachmentNumbering Is Nothing Then

                    If UseStyle Then SetStyle(bldr, "Attachments Number")

                    ' A colon closes the number only when there is a prefix and no suffix. With
                    ' prefix "Attachment ", number "3" and no suffix, this writes "Attachment 3:"
                    ' and a tab. With no prefix and suffix ")", it writes "3)" and a tab.
                    If M2Common.Util.IsNullOrEmpty(sSuffix) AndAlso M2Common.Util.NotNullOrEmpty(sPrefix) Then
                        AttachmentNumbering &= ":"
                    End If

                    ' The tab separates the number from the title written next.
                    AttachmentNumbering &= vbTab

                    bldr.Write(AttachmentNumbering)
                End If

            End If

            If UseStyle Then SetStyle(bldr, "Attachments Line")

            Dim eType As M2Common.AttachmentType = CType(oAttach.AttachmentTypeID, M2Common.AttachmentType)

            ' Only web links and PDFs become hyperlinks, and only when a path is stored. The path
            ' becomes the link target and the title its text; every other type is written as plain
            ' title text.
            If eType = M2Common.AttachmentType.WebLink OrElse eType = M2Common.AttachmentType.Pdf Then
                If Not oAttach.IsPathNull Then
                    bldr.InsertHyperlink(oAttach.Title, oAttach.Path, False)
                Else
                    bldr.Write(oAttach.Title)
                End If
            Else
                bldr.Write(oAttach.Title)
            End If

            ' The format follows a tab in upper case, so a FileFormat of "pdf" shows as "(PDF)".
            ' NoDetail or a null format leaves it out.
            If UseDetail AndAlso Not oAttach.IsFileFormatNull() Then
                bldr.Write(vbTab & "(" & oAttach.FileFormat.ToUpper & ")")
            End If

        Next

        ' The list was written directly into the document, so the field is erased and
        ' CReplacingStop is returned instead of replacement text.
        EraseMergeField(oNode, True)
        Return CReplacingStop
    End Function


    ''' <summary>
    ''' Decides whether an attachment is listed. A missing generator or row excludes it, and every
    ''' attachment that is not confidential is listed. A confidential one is listed when
    ''' IncludeConfidentialInOutline is set and no appendix is being generated, or when
    ''' GeneratingAgendaBoard or GeneratingMinutesBoard is set; in all other cases it is left out.
    ''' For example, a confidential attachment met while an appendix is generated is listed only if
    ''' one of those two board flags is on.
    ''' </summary>
    Private Function IncludeAttachment(ByVal oGen As Generator, ByVal oAttach As DB_1_0.AttachmentRow, ByVal IncludeConfidentialInOutline As Boolean) As Boolean

        If oGen Is Nothing OrElse oAttach Is Nothing Then
            Return False
        Else

            If oAttach.AttachmentVisibilityID <> CByte(AttachmentVisibilityType.Confidential) Then
                Return True
            Else
                If IncludeConfidentialInOutline Then

                    ' Within this branch the attachment is already known to be confidential, so
                    ' the test passes only when no appendix is being generated.
                    If oAttach.AttachmentVisibilityID <> CByte(AttachmentVisibilityType.Confidential) OrElse Not oGen.GeneratingAppendix Then
                        Return True
                    End If

                End If

                ' Attachment is confidential.  If we are generating Agenda or 
                ' Minutes board book then show it.  Otherwise, do not.

                If oAttach.AttachmentVisibilityID = CByte(AttachmentVisibilityType.Confidential) Then
                    If oGen.GeneratingAgendaBoard OrElse oGen.GeneratingMinutesBoard Then
                        Return True
                    End If
                End If

                Return False
            End If
        End If

    End Function


    ''' <summary>
    ''' Returns FormatValue applied to an empty string for every item type, so the output depends
    ''' only on the modifiers.
    ''' </summary>
    <MergeField("IndexName")> _
    Public Function FillIndexName(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim eType As M2Common.MinutesItemType = moGenerator.CurrentItem.ItemType

        Dim sIndexName As String = String.Empty

        Return FormatValue(sIndexName, oModifiers)
    End Function

#End Region

#Region "LegalNotice RegionName"

    ''' <summary>
    ''' Formats the Publish column of the generator's current legal notice; no current notice gives
    ''' a formatted empty string.
    ''' </summary>
    <MergeField("LegalPublish")>
    Public Function FillLegalPublish(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LegalNoticeRow = moGenerator.CurrentLegalNotice

        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        Else
            Return FormatValue(row.Publish, oModifiers)
        End If

    End Function

    ''' <summary>
    ''' Formats the name of the notice's type, reached through the LegalNoticeTypeRow parent
    ''' relation. A missing notice and a missing type row both give an empty field.
    ''' </summary>
    <MergeField("LegalType")>
    Public Function FillLegalType(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LegalNoticeRow = moGenerator.CurrentLegalNotice

        If row Is Nothing OrElse row.LegalNoticeTypeRow Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        Else
            Return FormatValue(row.LegalNoticeTypeRow.LegalNoticeTypeName, oModifiers)
        End If

    End Function

    ''' <summary>
    ''' Inserts the legal notice body at the field's node. Unlike LegHistory, styling is always off
    ''' here. InsertFileData receives the notice row together with the names of its FileData and
    ''' FileFormat columns and the path from the file retriever. A zero count from the insert leaves
    ''' a formatted empty string; otherwise the field is erased and CReplacingStop returned.
    ''' </summary>
    <MergeField("LegalBody")> _
    Public Function FillLegalBody(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LegalNoticeRow = moGenerator.CurrentLegalNotice

        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Dim sPath As String = moGenerator.FileRetriever.GetLegalNoticePath(row.LegalNoticeID)

        If MergeFileHelper.InsertFileData(moGenerator, oNode, oModifiers, False, Nothing, row, "FileData", "FileFormat", sPath).Count = 0 Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        EraseMergeField(oNode, True)
        Return CReplacingStop
    End Function

#End Region

#Region "Letter RegionName"

#Region "Recipient RegionName"

    ''' <summary>
    ''' Recipient fields read the RecipientRow related to the generator's current letter, and each
    ''' method here returns a formatted empty string when there is no current letter. This one
    ''' formats RecipientName as it is stored.
    ''' </summary>
    <MergeField("RecipName")>
    Public Function FillRecipName(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.RecipientName, oModifiers)
    End Function

    <MergeField("RecipSalutation")>
    Public Function FillRecipSalutation(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        ' Typed DataSet columns throw when a null value is read through their property. Each
        ' nullable column is therefore tested with its Is...Null method first, and a null becomes
        ' an empty field.
        If row.RecipientRow.IsSalutationNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.Salutation, oModifiers)
    End Function

    <MergeField("RecipFirstName")>
    Public Function FillRecipFirstName(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        If row.RecipientRow.IsFirstNameNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.FirstName, oModifiers)
    End Function

    <MergeField("RecipLastName")>
    Public Function FillRecipLastName(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        If row.RecipientRow.IsLastNameNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.LastName, oModifiers)
    End Function

    <MergeField("RecipTitle")>
    Public Function FillRecipTitle(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        If row.RecipientRow.IsTitleNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.Title, oModifiers)
    End Function

    <MergeField("RecipFullName")>
    Public Function FillRecipFullname(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        ' The full name comes from the data cache helper working on the recipient row, not from a
        ' single column.
        Return FormatValue(moGenerator.DataCacheUtil.GetRecipientFullName(row.RecipientRow), oModifiers)
    End Function

    <MergeField("RecipNameTitle")>
    Public Function FillRecipNameTitle(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(moGenerator.DataCacheUtil.GetRecipientNameTitle(row.RecipientRow), oModifiers)
    End Function

    <MergeField("RecipTitleName")>
    Public Function FillRecipTitleName(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(moGenerator.DataCacheUtil.GetRecipientTitleName(row.RecipientRow), oModifiers)
    End Function

    <MergeField("RecipGreeting")>
    Public Function FillRecipGreeting(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        ' Passed to GetRecipientGreeting as the default greeting text.
        Dim sDefaultGreeting As String = "Sir or Madam"

        Return FormatValue(moGenerator.DataCacheUtil.GetRecipientGreeting(row.RecipientRow, sDefaultGreeting), oModifiers)
    End Function

    <MergeField("RecipGreetingFull")>
    Public Function FillRecipGreetingFull(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Dim sDefaultGreeting As String = "Sir or Madam"

        ' Uses the same default as RecipGreeting but asks the cache for the full form of the
        ' greeting.
        Return FormatValue(moGenerator.DataCacheUtil.GetRecipientGreetingFull(row.RecipientRow, sDefaultGreeting), oModifiers)
    End Function

    <MergeField("RecipCompany")>
    Public Function FillRecipCompany(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        If row.RecipientRow.IsCompanyNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.Company, oModifiers)
    End Function

    <MergeField("RecipAddress1")>
    Public Function FillRecipAddress1(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        If row.RecipientRow.IsAddress1Null() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.Address1, oModifiers)
    End Function

    <MergeField("RecipAddress2")>
    Public Function FillRecipAddress2(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        If row.RecipientRow.IsAddress2Null() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.Address2, oModifiers)
    End Function

    <MergeField("RecipCity")>
    Public Function FillRecipCity(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        If row.RecipientRow.IsCityNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.City, oModifiers)
    End Function

    <MergeField("RecipState")>
    Public Function FillRecipState(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        If row.RecipientRow.IsStateNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.State, oModifiers)
    End Function

    <MergeField("RecipPostal")>
    Public Function FillRecipPostal(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        ' The postal field is filled from the recipient's Zip column.
        If row.RecipientRow.IsZipNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.RecipientRow.Zip, oModifiers)
    End Function

    <MergeField("RecipAddressBlock")>
    Public Function FillRecipAddressBlock(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        ' Lines of the address block are joined with ControlChars.NewLine (CR LF), and "Not
        ' Available" is passed as the fallback text. The letter's own address block uses vbCr and
        ' a different fallback.
        Return FormatValue(moGenerator.DataCacheUtil.GetRecipientAddressBlock(row.RecipientRow, "Not Available", ControlChars.NewLine), oModifiers)
    End Function

    <MergeField("RecipAddressSentence")>
    Public Function FillRecipAddressSentence(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        ' The sentence form joins the address parts with ", " on a single line instead of line
        ' breaks.
        Return FormatValue(moGenerator.DataCacheUtil.GetRecipientAddressSentence(row.RecipientRow, "Not Available", ", "), oModifiers)
    End Function

#End Region

#Region "Addressee RegionName"

    ''' <summary>
    ''' Addressee fields read columns of the letter row itself, not of its linked recipient row. The
    ''' same no-letter and null-column checks apply as for recipient fields.
    ''' </summary>
    <MergeField("LetterCompany")>
    Public Function FillLetterCompany(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        If row.IsCompanyNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.Company, oModifiers)
    End Function

    <MergeField("LetterAddress1")>
    Public Function FillLetterAddress1(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        If row.IsAddress1Null() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.Address1, oModifiers)
    End Function

    <MergeField("LetterAddress2")>
    Public Function FillLetterAddress2(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        If row.IsAddress2Null() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.Address2, oModifiers)
    End Function

    <MergeField("LetterCity")>
    Public Function FillLetterCity(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        If row.IsCityNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.City, oModifiers)
    End Function

    <MergeField("LetterState")>
    Public Function FillLetterState(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        If row.IsStateNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.State, oModifiers)
    End Function

    <MergeField("LetterZip")>
    Public Function FillLetterZip(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        If row.IsZipNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.Zip, oModifiers)
    End Function

    <MergeField("LetterAddressBlock")>
    Public Function FillLetterAddressBlock(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        ' Joins address lines with vbCr, a bare carriage return, and passes "Address Not On File"
        ' as the fallback.
        Return FormatValue(moGenerator.DataCacheUtil.GetLetterAddressBlock(row, "Address Not On File", vbCr), oModifiers)
    End Function

    <MergeField("LetterAddressSentence")>
    Public Function FillLetterAddressSentence(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        ' Joins parts with ", " like RecipAddressSentence, with "(Address Not Available)" as the
        ' fallback.
        Return FormatValue(moGenerator.DataCacheUtil.GetLetterAddressSentence(row, "(Address Not Available)", ", "), oModifiers)
    End Function

    <MergeField("LetterAddressee")>
    Public Function FillLetterAddressee(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        Return FormatValue(row.Addressee, oModifiers)
    End Function

    <MergeField("LetterEmail")>
    Public Function FillLetterEmail(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        Dim row As DB_1_0.LetterRow = moGenerator.CurrentLetter
        If row Is Nothing Then
            Return FormatValue(String.Empty, oModifiers)
        End If
        ' Email gets the same null guard as the address columns, so a letter without one renders
        ' an empty field rather than throwing.
        If row.IsEmailNull() Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(row.Email, oModifiers)
    End Function

#End Region

#End Region

End Class
