Imports System.Collections.Generic
Imports System.Linq
Imports System.Text.RegularExpressions
Imports Aspose.Words
Imports Aspose.Words.Drawing
Imports Aspose.Words.Fields
Imports M2Common
Imports M2Common.Util
Imports M2Common.OutlineUtil
Imports DB = M2Common.DB_1_0

Partial Friend Class MergeFieldReplacer
    Implements Aspose.Words.IReplacingCallback

    ''' <summary>
    ''' Returns the Outline number for an agenda item with some formatting.
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: ShowOriginal = Use the original outline item.</param>
    ''' <returns>Outline number</returns>
    <MergeFieldReplacer.MergeField("OutlineNumFull")> _
    Public Function FillOutlineNumFull(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        ' ShowOriginal selects the original outline item instead of the current one for numbering.
        Dim oAIT As AgendaOrMinutesItem = GetOutlineItemForOutlineNum(oModifiers.Contains("ShowOriginal"))
        If oAIT Is Nothing Then Return FormatValue("", oModifiers)

        ' Items marked DoNotNumber render an empty outline number.
        If oAIT.DoNotNumber Then Return FormatValue("", oModifiers)

        ' Outline levels are joined with ".".
        Return FormatValue(GetOutlineNumFull(oAIT.DataRow, "."), oModifiers)
    End Function

    <MergeFieldReplacer.MergeField("ItemStart")> _
    Public Function FillItemStart(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If moGenerator.CurrentItem Is Nothing Then Return FormatValue("", oModifiers)

        Return FormatValue(moGenerator.CurrentItem.Start, oModifiers)
    End Function

    <MergeFieldReplacer.MergeField("ItemDuration")> _
    Public Function FillItemDuration(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If moGenerator.CurrentItem Is Nothing Then Return FormatValue("", oModifiers)

        ' Integer division drops the remainder, so a Duration of 150 shows "2 min." and 59 shows
        ' "0 min.".
        Return FormatValue(moGenerator.CurrentItem.Duration \ 60 & " min.", oModifiers)
    End Function

    <MergeFieldReplacer.MergeField("ItemTitle")> _
    Public Function FillItemTitle(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If moGenerator.CurrentItem Is Nothing Then Return FormatValue("", oModifiers)

        ' A stored Title takes precedence over the generated title for resolutions,
        ' communications, publications and meetings. Sections always use the generated title.
        Dim sTitle As String = moGenerator.CurrentItem.GetPropertyValue(Of String)("Title", "")
        Select Case moGenerator.CurrentItem.ItemType
            Case MinutesItemType.Resolution
                If Not Empty(sTitle) Then Return FormatValue(sTitle, oModifiers)
                Return FillResTitle(oNode, oModifiers)
            Case MinutesItemType.Communication
                If Not Empty(sTitle) Then Return FormatValue(sTitle, oModifiers)
                Return FillCommTitle(oNode, oModifiers)
            Case MinutesItemType.PublicHearing
                If Not Empty(sTitle) Then Return FormatValue(sTitle, oModifiers)
                Return FillPubTitle(oNode, oModifiers)
            Case MinutesItemType.MinutesAcceptance
                If Not Empty(sTitle) Then Return FormatValue(sTitle, oModifiers)
                Dim oAcceptMinutesRow As DB.MinutesRow = Me.moGenerator.CurrentItem.GetAcceptMinutes()
                ' A meeting item is titled from the meeting referenced by its accept-minutes row,
                ' using the given description template.
                Dim sMeetingDescription As String = Me.moGenerator.DataCacheUtil.GetMeetingDescription(oAcceptMinutesRow.MeetingID, "{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMM d, yyyy h:mm tt}", Nothing)
                Return FormatValue(sMeetingDescription, oModifiers)
            ' Sections and section ranges ignore any stored Title.
            Case MinutesItemType.Section, MinutesItemType.SectionRange
                Return FillSectTitle(oNode, oModifiers)
            Case Else
                Return FormatValue(sTitle, oModifiers)
        End Select
    End Function

    ''' <summary>
    ''' Returns comments for the current item.
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: 
    ''' NoStyle = Suppress the styling of the comments.
    ''' NoHeading = Suppress the heading for the comments.</param>
    ''' <returns>Comments formatted based on the modifiers.</returns>
    ''' <remarks>Version 3.5 of the application is using Aspose functions:
    ''' 1) SetStyle(oBuilder, cStyleName) - Sets the Style for the current paragraph 
    ''' 2) DocumentApplyStyle(oDoc, cStyleName) - Applies style to all paragraphs of a Node
    ''' 3) EraseMergeField(oNode, True) - Erases the current merge field.
    ''' </remarks>
    <MergeFieldReplacer.MergeField("ItemComments")> _
    Public Function FillItemComments(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If moGenerator.CurrentItem Is Nothing Then Return FormatValue("", oModifiers)

        ' Items with no stored comment data produce nothing at all, not even the heading.
        If Empty(moGenerator.CurrentItem.GetPropertyValue(Of Byte())("FileData", Nothing)) Then Return FormatValue("", oModifiers)

        Dim oBuilder = New DocumentBuilder(oNode.Document)
        oBuilder.MoveTo(oNode)

        ' By default use styles in merge field
        Dim bUseStyles As Boolean = Not oModifiers.Contains("NoStyle")

        Dim oMovedNode As Node
        If Not oModifiers.Contains("NoHeading") Then
            If bUseStyles Then SetStyle(oBuilder, "Item Comments Heading")
            oBuilder.Writeln("COMMENTS - Current Meeting:")
            ' The heading paragraph becomes the insertion anchor, so the comment content lands
            ' after the heading and not at the field.
            oMovedNode = oBuilder.CurrentParagraph
        Else
            oMovedNode = oNode
        End If

        Dim nodes As List(Of Node) = InsertFileData(moGenerator, oMovedNode, oModifiers, False, Nothing, moGenerator.CurrentItem.DataRow, "FileData", "FileFormat", Nothing)

        ' The "Item Comments" style is applied to each inserted node. When that style cannot be
        ' applied, or NoStyle is given, the merge field's own paragraph style is used as the
        ' fallback.
        Dim bDocumentApplyStyle As Boolean = False
        ' Once bDocumentApplyStyle is set, it stays set for every later node in the list. From
        ' then on, each node also gets the style of the merge field's paragraph.
        For Each oInsertAfter As Node In nodes
            If Not oModifiers.Contains("NoStyle") Then
                If Not DocumentApplyStyle(oInsertAfter, "Item Comments") Then
                    bDocumentApplyStyle = True
                End If
            Else
                bDocumentApplyStyle = True
            End If

            If bDocumentApplyStyle AndAlso oNode.ParentNode IsNot Nothing Then
                Dim oParagraph As Paragraph = TryCast(oNode.ParentNode, Paragraph)
                If oParagraph IsNot Nothing AndAlso oParagraph.ParagraphFormat.Style IsNot Nothing Then
                    DocumentApplyStyle(oInsertAfter, oParagraph.ParagraphFormat.Style.Name)
                End If
            End If
        Next

        ' The field is erased only after insertion, because oNode is the anchor the builder and
        ' InsertFileData positioned against.
        EraseMergeField(oNode, True)
        Return CReplacingStop
    End Function

    ''' <summary>
    ''' Returns With Outlining and Styling - the text from the Comment Text Field in the MinutesItem record
    ''' </summary>
    ''' <param name="oNode">The node to populate with a history of Meetings, Actions, and Comments</param>
    ''' <param name="oModifiers">Supported Modifiers: 
    ''' All = Show All Meetings
    ''' NoStyle = Don't apply Paragraph or Character styles to the generated output.
    ''' NoHeading = Don't show the heading for meeting history.
    ''' NoComments = Don't show Comments for a meeting history item.</param>
    ''' <returns>History Heading only shows if a meeting history is found. If a Communication, Meeting History will be shown the first time when the item appeared on a meeting published. If an Resolution or Section, the History will be shown a meeting when it was amended. If no modifier is provided to show all meetings, then the first meeting history will only be presented starting after the Meeting most recently archived.</returns>
    ''' <remarks>Version 3.5 of the application is using Aspose functions:
    ''' 1) SetStyle(oBuilder, cStyleName) - Sets the Style for the current paragraph 
    ''' 2) FillMotionBlockText(moCurrentItem, oNextBuilder, oMovedNode, oModifiers as List(Of String)) - Adds motion text from the current Item dataRow
    ''' 3) EraseMergeField(oNode, True) - Erases the current merge field.
    ''' </remarks>
    <MergeFieldReplacer.MergeField("MeetHistory")> _
    Public Function FillMeetHistory(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If moGenerator.CurrentItem Is Nothing Then Return FormatValue("", oModifiers)

        Dim oHistoryMeeting As DB.MeetingRow = Nothing
        ' Without "All", history is limited relative to one meeting: the public hearing meeting
        ' when the item has one, otherwise the current meeting. Passing Nothing requests history
        ' from all meetings.
        If Not oModifiers.Contains("All") Then
            If moGenerator.CurrentItem.HasPublicHearing Then
                oHistoryMeeting = moGenerator.CurrentItem.GetPublicHearing().MeetingRow
            Else
                oHistoryMeeting = moGenerator.MeetingRow
            End If
        End If
        Dim oHistoryItems As DB.MinutesItemRow() = moGenerator.DataCacheUtil.GetMeetingHistory(moGenerator.CurrentItem.ItemType, moGenerator.CurrentItem.ChildID, oHistoryMeeting)

        ' Reset for each history item, so a history item whose MinutesRow is Nothing is
        ' skipped.
        Dim oHistoryMeetingRow As DB.MeetingRow = Nothing

        ' With no history rows, nothing is written, including the heading. The field is left to
        ' FormatValue.
        If oHistoryItems.Length = 0 Then Return FormatValue("", oModifiers)

        Dim bUseStyles As Boolean = Not oModifiers.Contains("NoStyle")
        Dim oBuilder = New DocumentBuilder(oNode.Document)
        oBuilder.MoveTo(oNode)

        If Not oModifiers.Contains("NoHeading") Then
            If bUseStyles Then SetStyle(oBuilder, "History Heading")
            DocumentWriteText(oBuilder, Nothing, "History:" & vbNewLine)
        End If

        For Each oHistoryItem As DB.MinutesItemRow In oHistoryItems

            ' When a history row has no FileData, it is filled from the locally cached file if one
            ' exists. The bytes are assigned into the row itself, so the IsFileDataNull check
            ' further down sees them and the comment gets written.
            If oHistoryItem.IsFileDataNull Then
                Dim sMinItemCacheFilePath As String = moGenerator.FileRetriever.GetMinutesItemCachedFilePath(oHistoryItem.MinutesItemID, Nothing)
                If sMinItemCacheFilePath IsNot Nothing AndAlso System.IO.File.Exists(sMinItemCacheFilePath) Then
                    oHistoryItem.FileData = System.IO.File.ReadAllBytes(sMinItemCacheFilePath)
                End If
            End If

            'Get the parent meeting row
            oHistoryMeetingRow = Nothing
            If oHistoryItem.MinutesRow IsNot Nothing Then
                oHistoryMeetingRow = oHistoryItem.MinutesRow.MeetingRowByMeetingMinutes
            End If

            If oHistoryMeetingRow IsNot Nothing Then
                If bUseStyles Then SetStyle(oBuilder, "History Line")

                'Date Heading
                DocumentWriteText(oBuilder, Nothing, oHistoryMeetingRow.MeetingDate.ToString("MM/dd/yy"))
                DocumentWriteText(oBuilder, Nothing, vbTab & moGenerator.DataCacheUtil.GetMeetingGroupName(oHistoryMeetingRow, "Unknown") & vbTab)

                If Not oHistoryItem.IsVoteResultIDNull Then
                    Dim sRes As String
                    ' ShowVoteCount writes the full vote sentence; otherwise only the vote result
                    ' name is written. Either way, it is upper-cased.
                    If oModifiers.Contains("ShowVoteCount") Then
                        sRes = moGenerator.DataCacheUtil.GetVoteResultSentence(oHistoryItem, UnanimousVoteOption.ShowUnanimous, True, False, False)
                    Else
                        sRes = moGenerator.DataCacheUtil.GetVoteResultName(oHistoryItem.VoteResultID, "Unknown")
                    End If
                    DocumentWriteText(oBuilder, Nothing, sRes.ToUpper())
                End If

                ' Both tabs are written even when there is no vote result, so the "Next:" column
                ' stays aligned across lines.
                DocumentWriteText(oBuilder, Nothing, vbTab & vbTab)
                If Not oHistoryItem.IsNextMeetingIDNull Then
                    DocumentWriteText(oBuilder, Nothing, "Next: " & moGenerator.DataCacheUtil.GetMeetingDate(oHistoryItem.NextMeetingID, "Unknown", "MM/dd/yy"))
                End If
                oBuilder.Writeln("")

                ' Meeting History Comment
                If Not oHistoryItem.IsFileDataNull AndAlso Not oModifiers.Contains("NoComments") Then
                    If bUseStyles Then SetStyle(oBuilder, "History Comments")

                    For Each oInsertNode As Node In InsertFileData(moGenerator, oBuilder.CurrentParagraph, oModifiers, False, Nothing, oHistoryItem, "FileData", "FileFormat", Nothing)
                        ' After each insert, an empty current paragraph is removed so inserted
                        ' comments leave no blank line behind.
                        If IsParagraphEmpty(oBuilder.CurrentParagraph, False) Then oBuilder.CurrentParagraph.Remove()
                        ' The builder is not moved into tables. For a table, it stays on the
                        ' current paragraph and the comment style is not reapplied.
                        If oInsertNode.NodeType <> NodeType.Table Then
                            oBuilder.MoveTo(oInsertNode)
                            If bUseStyles Then SetStyle(oBuilder, "History Comments")
                        End If
                    Next

                    oBuilder.Writeln("")
                End If

                'Motion Text
                If oModifiers.Contains("ShowMotionBlockText") Then
                    ' The motion text is built from a new AgendaOrMinutesItem that wraps the
                    ' history row, not from the current item.
                    FillMotionBlockText(New AgendaOrMinutesItem(oHistoryItem, moGenerator.DataCache), oBuilder, oBuilder.CurrentParagraph, oModifiers)
                End If
            End If
        Next

        EraseMergeField(oNode, True)
        Return CReplacingStop

    End Function

    ''' <summary>
    ''' Returns the tag name of the Tag of current item.
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: TBD</param>
    ''' <returns>Text string containing the tag's name.</returns>
    <MergeFieldReplacer.MergeField("ItemTag")> _
    Public Function FillItemTag(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If moGenerator.CurrentItem Is Nothing Then Return FormatValue("", oModifiers)

        Dim nTagID As Integer = moGenerator.CurrentItem.GetPropertyValue(Of Integer)("TagID", 0)
        ' Comparing an Integer to Nothing compares it to 0. A TagID of 0, the default used when no
        ' TagID is found, is treated as no tag.
        If nTagID = Nothing Then Return FormatValue("", oModifiers)

        Return FormatValue(moGenerator.DataCacheUtil.GetTagName(nTagID, ""), oModifiers)

    End Function

    ''' <summary>
    ''' Returns the tag description of the Tag of current item.
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: NoStyle suppresses the character style of the tag to flow it's paragraph style.</param>
    ''' <returns>Text string containing the tag's description.</returns>
    <MergeFieldReplacer.MergeField("ItemTagDescription")> _
    Public Function FillItemTagDescription(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If moGenerator.CurrentItem Is Nothing Then Return FormatValue("", oModifiers)

        Dim nTagID As Integer = moGenerator.CurrentItem.GetPropertyValue(Of Integer)("TagID", 0)
        ' Same as ItemTag: a TagID of 0 means no tag, and the field renders empty.
        If nTagID = Nothing Then Return FormatValue("", oModifiers)

        Return FormatValue(moGenerator.DataCacheUtil.GetTagDescription(nTagID, False, ""), oModifiers)

    End Function

    ''' <summary>
    ''' Returns Update Requests made for the current Agenda Item in the current Meeting. To be shown, the Update Requests must be visible to time of the Minutes Accept action.
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers:
    ''' NameCondense="Full" = Full Person Name
    ''' NameCondense="NoSalutation" = First Name Last Name
    ''' NameCondense="LastName" = Last Name
    ''' NameCondense="Title" = Full Name with Title
    ''' NameCondense="TitleSalutation" = Lastname of user with Title and Salutation(Mr,Ms,Etal)
    ''' NoStyle = Suppress styling of the lines.
    ''' NoHeading = Suppress the Heading
    ''' NoComments = Suppress Comments</param>
    ''' <returns>Text string containing the user name, creation date and comments of the update request.</returns>
    <MergeFieldReplacer.MergeField("UpdateRequestList")> _
    Public Function FillUpdateRequestList(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If moGenerator.CurrentItem Is Nothing Then Return FormatValue("", oModifiers)

        Dim colUpdateReq As New List(Of DB.AgendaUpdateRequestRow)
        If moGenerator.CurrentItem.DataRow Is Nothing Then
            ' An item without a DataRow takes the agenda-level requests, meaning rows for this
            ' agenda whose AgendaItemID is NULL.
            colUpdateReq.AddRange(moGenerator.DataCache.AgendaUpdateRequest.Select("AgendaID=" & moGenerator.AgendaRow.AgendaID & " and AgendaItemID is NULL"))
        Else
            colUpdateReq.AddRange(moGenerator.CurrentItem.GetUpdateRequests)
        End If
        ' With no update requests, nothing is written, including the heading.
        If colUpdateReq.Count = 0 Then Return FormatValue("", oModifiers)

        Dim bUseStyles As Boolean = Not oModifiers.Contains("NoStyle")

        Dim oBuilder = New DocumentBuilder(oNode.Document)
        oBuilder.MoveTo(oNode)

        If Not oModifiers.Contains("NoHeading") Then
            If bUseStyles Then SetStyle(oBuilder, "Requested Update Heading")
            DocumentWriteText(oBuilder, Nothing, "Requested Updates:" & vbNewLine)
        End If

        ' The name option is resolved once and used for every request line.
        Dim eNameCondense As NameCondenseOption = GetNameCondenseOption(oModifiers)

        For Each oUpdateReq As DB.AgendaUpdateRequestRow In colUpdateReq
            If bUseStyles Then SetStyle(oBuilder, "Requested Update Line")

            ' Insert the user name at the beginning
            Dim cName As String = ""
            Dim oRow As DB.UserAccountRow = moGenerator.DataCache.UserAccount.FindByUserID(oUpdateReq.CreatedUserID)
            Select Case eNameCondense
                ' Case 0 covers the case where no NameCondense modifier was given, so the full
                ' name is the default.
                Case 0, NameCondenseOption.FullName
                    cName = moGenerator.DataCacheUtil.GetUserFullName(oRow, "Unknown")
                Case NameCondenseOption.FullNameTitle
                    cName = moGenerator.DataCacheUtil.GetUserFullNameTitle(oUpdateReq.CreatedUserID, 0, moGenerator.MeetingRow.MeetingID, "Unknown")
                Case NameCondenseOption.TitleLastName
                    cName = moGenerator.DataCacheUtil.GetUserTitleLastName(oUpdateReq.CreatedUserID, 0, moGenerator.MeetingRow.MeetingID, "Unknown")
                Case NameCondenseOption.LastName
                    cName = If(oRow IsNot Nothing, oRow.LastName, "Unknown")
            End Select

            DocumentWriteText(oBuilder, Nothing, cName)

            ' Append the date on the end of the user name
            DocumentWriteText(oBuilder, Nothing, vbTab & oUpdateReq.Created.ToString("MM/dd/yy"))
            oBuilder.Writeln("")

            If Not oModifiers.Contains("NoComments") Then
                If bUseStyles Then SetStyle(oBuilder, "Requested Update Comments")
                DocumentWriteText(oBuilder, Nothing, oUpdateReq.CreatorComment)
                oBuilder.Writeln("")
            End If
        Next

        EraseMergeField(oNode, True)
        Return CReplacingStop


    End Function

#Region "Resolution Specific"

    ''' <summary>
    ''' Returns the Work Item Description
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers:</param>
    ''' <returns>Text string containing the formatted resolution work item description.</returns>
    <MergeFieldReplacer.MergeField("ResWorkItemDesc")> _
    Public Function FillRResWorkItemDesc(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        ' Resolution fields are gated on HasResolution and render empty for items without one.
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        Dim oRow As DB.ResolutionRow = moGenerator.CurrentItem.GetResolution()

        ' The description comes from the approval record for this resolution at the current
        ' meeting. With no record or a null description, the field is empty.
        Dim oResApproval As DB.ResolutionApprovalRow = moGenerator.DataCacheUtil.GetResolutionApproval(oRow.ResolutionID, moGenerator.MeetingRow.MeetingID)
        If oResApproval Is Nothing OrElse oResApproval.IsDescriptionNull() = True Then Return FormatValue("", oModifiers)

        Return FormatValue(oResApproval.Description, oModifiers)

    End Function


    ''' <summary>
    ''' Returns The fully formatted resolution reading number like "Third-2008-1"
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Formatting modifiers.</param>
    ''' <returns>Text string containing a resolution reading number.</returns>
    <MergeFieldReplacer.MergeField("ReadingNum")> _
    Public Function FillReadingNum(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        ' If there is no resolution attached then return empty string
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' The reading number depends on the current meeting row as well as the resolution.
        Return FormatValue(moGenerator.DataCacheUtil.GetReadingNum(MinutesItemType.Resolution, moGenerator.CurrentItem.GetResolution.ResolutionID, moGenerator.MeetingRow), oModifiers)

    End Function
    ''' <summary>
    ''' Returns the Resolution ID of the current resolution item..
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: TBD</param>
    ''' <returns>Text string containing a resolution ID.</returns>
    <MergeFieldReplacer.MergeField("ResID")> _
    Public Function FillResID(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        Return FormatValue(CStr(moGenerator.CurrentItem.GetResolution.ResolutionID), oModifiers)

    End Function
    ''' <summary>
    ''' Returns the Resolution Number and respected modifiers
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: 
    ''' NoID = Don't show the Resolution ID afterwards
    ''' NoYear = Remove Year from the Resolution text.(Format would be 001) Mainly for Ordinance Number Text.</param>
    ''' <returns>Text string containing a resolution number.</returns>
    <MergeFieldReplacer.MergeField("ResNum")> _
    Public Function FillResNum(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        Dim oResolutionRow As DB.ResolutionRow = moGenerator.CurrentItem.GetResolution()

        Dim bShowID As Boolean = Not oModifiers.Contains("NoID")
        Dim bShowYear As Boolean = Not oModifiers.Contains("NoYear")

        ' If there isn't a resolution number, then use the resolution id
        If oResolutionRow.IsResolutionNumNull() Then
            If Not bShowID Then Return FormatValue("", oModifiers)

            ' The ID fallback text is returned as is, not passed through FormatValue.
            Return "(ID # " & oResolutionRow.ResolutionID & ")"
        End If
        ' NoYear returns only the numeric part from YearNumNum. It skips prefix stripping and
        ' FormatValue, and it takes priority over the formatted number.
        If Not bShowYear Then Return CStr(M2Common.Util.YearNumNum(oResolutionRow.ResolutionNum))
        Dim cResNum As String = oResolutionRow.ResolutionNumFormatted

        Dim sFilePrefix As String = String.Empty
        If oResolutionRow.LegiFileTypeRow IsNot Nothing AndAlso Not oResolutionRow.LegiFileTypeRow.IsNumPrefixNull Then
            sFilePrefix = oResolutionRow.LegiFileTypeRow.NumPrefix
            ' Strips the file-type prefix and any dashes, dots, whitespace or underscores after
            ' it, ignoring case. Regex.Escape makes the prefix match literally. With prefix "ORD",
            ' "ORD-2008-1" becomes "2008-1".
            cResNum = Regex.Replace(cResNum, Regex.Escape(sFilePrefix) & "[-\.\s_]*", "", RegexOptions.IgnoreCase)
        Else
            ' Without a file-type prefix, the number comes from YearNumFormat on ResolutionNum
            ' rather than from ResolutionNumFormatted.
            Return M2Common.Util.YearNumFormat(oResolutionRow.ResolutionNum)
        End If
        Return cResNum

    End Function
    ''' <summary>
    ''' Returns the Resolution Number and respected modifiers
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: 
    ''' NoID = Don't show the Resolution ID afterwards</param>
    ''' <returns>Text string containing a resolution number.</returns>
    <MergeFieldReplacer.MergeField("ResNumFull")> _
    Public Function FillResNumFull(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        Dim oResolutionRow As DB.ResolutionRow = moGenerator.CurrentItem.GetResolution()

        ' The agency setting ResolutionHideIDFromPublic hides the ID fallback even when NoID is
        ' absent. ResNum checks only the modifier.
        Dim bHideID As Boolean = oModifiers.Contains("NoID") OrElse moGenerator.AgencySettings.ResolutionHideIDFromPublic

        ' If there isn't a resolution number, then use the resolution id
        If oResolutionRow.IsResolutionNumNull() Then
            If bHideID Then Return FormatValue("", oModifiers)

            Return "(ID # " & oResolutionRow.ResolutionID & ")"
        End If

        ' The True argument is passed to GetResolutionNum; the prefix stripping done in ResNum is
        ' not applied here.
        Return moGenerator.DataCacheUtil.GetResolutionNum(oResolutionRow, True)

    End Function
    ''' <summary>
    ''' Returns The Legi File Type Name
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: TBD</param>
    ''' <returns>Text string containing the legislative file type name.</returns>
    <MergeFieldReplacer.MergeField("DocTypeName")> _
    Public Function FillDocTypeName(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' The type name is returned without FormatValue, with "Legislative File" as the fallback.
        Return moGenerator.DataCacheUtil.GetLegiFileTypeName(moGenerator.CurrentItem.GetResolution.LegiFileTypeID, "Legislative File")

    End Function
    ''' <summary>
    ''' Returns the Resolution Status of the current resolution item..
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: TBD</param>
    ''' <returns>Text string containing a resolution status.</returns>
    <MergeFieldReplacer.MergeField("ResStatus")> _
    Public Function FillResStatus(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        Return FormatValue(moGenerator.DataCacheUtil.GetResolutionStatusName(moGenerator.CurrentItem.GetResolution.ResolutionStatusID, "Unknown"), oModifiers)

    End Function
    ''' <summary>
    ''' Display the confidential status of the resolution
    ''' </summary>
    ''' <param name="oNode">The node to receive the function's output</param>
    ''' <param name="oModifiers">Supported Modifiers: TBD</param>
    ''' <returns>Text string containing ""Confidential."" if the resolution is confidential else nothing.</returns>
    <MergeFieldReplacer.MergeField("ResConfidential")> _
    Public Function FillResConfidential(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' IIf yields "Confidential" or an empty string; there is no other state.
        Dim cConfidential As String = IIf(moGenerator.CurrentItem.GetResolution.Confidential, "Confidential", String.Empty)

        Return FormatValue(cConfidential, oModifiers)

    End Function

    ''' <summary>
    ''' Returns the date of the current meeting for the resolution.
    ''' </summary>
    <MergeFieldReplacer.MergeField("ResMeeting")> _
    Public Function FillResMeeting(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' DateTime.MinValue is passed to FormatValue when there is no current meeting row.
        Dim dtMeeting As DateTime = DateTime.MinValue
        If moGenerator.MeetingRow IsNot Nothing Then
            dtMeeting = moGenerator.MeetingRow.MeetingDate
        End If

        Return FormatValue(dtMeeting, oModifiers)

    End Function

    ''' <summary>
    ''' Returns the date of the target meeting of the resolution.
    ''' </summary>
    <MergeFieldReplacer.MergeField("ResTargetMeeting")> _
    Public Function FillResTargetMeeting(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        Dim oResolutionRow As DB.ResolutionRow = moGenerator.CurrentItem.GetResolution()
        ' DateTime.MinValue is passed when MeetingID is null or the meeting is not found in the
        ' cache.
        Dim dtTargetMeeting As DateTime = DateTime.MinValue
        If Not oResolutionRow.IsMeetingIDNull() Then
            Dim oMeetingRow As DB.MeetingRow = moGenerator.DataCache.Meeting.FindByMeetingID(oResolutionRow.MeetingID)
            If oMeetingRow IsNot Nothing Then
                dtTargetMeeting = oMeetingRow.MeetingDate
            End If
        End If

        Return FormatValue(dtTargetMeeting, oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResPlacement")> _
    Public Function FillResPlacement(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' Placement is resolved for the resolution at the current meeting, with an empty string as
        ' the fallback.
        Return FormatValue(moGenerator.DataCacheUtil.GetResolutionPlacement(moGenerator.CurrentItem.GetResolution(), moGenerator.MeetingRow.MeetingID, ""), oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResDepartment")> _
    Public Function FillResDepartment(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        Dim oResolutionRow As DB.ResolutionRow = moGenerator.CurrentItem.GetResolution()
        ' The department row is handed to FormatValue whole. It is Nothing when the ID is not in
        ' the cache.
        Dim oDepartmentRow As DB.DepartmentRow = moGenerator.DataCache.Department.FindByDepartmentID(oResolutionRow.DepartmentID)

        Return FormatValue(oDepartmentRow, oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResDept")> _
    Public Function FillResDept(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' Department initials, with an empty string as the fallback.
        Return FormatValue(moGenerator.DataCacheUtil.GetDepartmentInitials(moGenerator.CurrentItem.GetResolution().DepartmentID, ""), oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResCategory")> _
    Public Function FillResCategory(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        Return FormatValue(moGenerator.DataCacheUtil.GetResolutionCategoryName(moGenerator.CurrentItem.GetResolution().ResolutionCategoryID, "Unknown"), oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResParentDepartment")> _
    Public Function FillResParentDepartment(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        ' This field always renders empty, whatever the item.
        Return FormatValue("", oModifiers)
    End Function

    <MergeFieldReplacer.MergeField("ResProject")> _
    Public Function FillResProject(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' Multiple project names are joined with ", ".
        Dim sProjects As String = moGenerator.DataCacheUtil.GetResolutionProjectNames(CInt(moGenerator.CurrentItem.GetResolution().ResolutionID), ", ")

        Return FormatValue(sProjects, oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResFunction")> _
    Public Function FillResFunction(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' Multiple function names are joined with ", ".
        Dim sFunctions As String = moGenerator.DataCacheUtil.GetResolutionFunctionNames(CInt(moGenerator.CurrentItem.GetResolution().ResolutionID), ", ")

        Return FormatValue(sFunctions, oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResFunctionDescription")> _
    Public Function FillResFunctionDescription(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' Multiple function descriptions are joined with ", ".
        Dim sDescriptions As String = moGenerator.DataCacheUtil.GetResolutionFunctionDescriptions(CInt(moGenerator.CurrentItem.GetResolution().ResolutionID), ", ")

        Return FormatValue(sDescriptions, oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResPreparer")> _
    Public Function FillResPreparer(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' The user row is passed to FormatValue whole. It is Nothing when PreparerUserID is not in
        ' the cache.
        Dim oUserRow As DB.UserAccountRow = moGenerator.DataCache.UserAccount.FindByUserID(moGenerator.CurrentItem.GetResolution().PreparerUserID)

        Return FormatValue(oUserRow, oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResInitiator")> _
    Public Function FillResInitiator(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' The user row is passed whole. It is Nothing when InitiatorUserID is not in the cache.
        Dim oUserRow As DB.UserAccountRow = moGenerator.DataCache.UserAccount.FindByUserID(moGenerator.CurrentItem.GetResolution().InitiatorUserID)

        Return FormatValue(oUserRow, oModifiers)

    End Function

    <MergeFieldReplacer.MergeField("ResUpdatedBy")> _
    Public Function FillResUpdatedBy(ByVal oNode As Node, ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue("", oModifiers)

        ' The user row is passed whole. It is Nothing when UpdatedUserID is not in the cache.
        Dim oUserRow As DB.UserAccountRow = moGenerator.DataCache.UserAccount.FindByUserID(moGenerator.CurrentItem.GetResolution().UpdatedUserID)

        Return FormatValue(oUserRow, oModifiers)

    End Function

#End Region 'Resolution Specific

End Class
