' Resolves resolution-related merge fields for the current minutes item. Each attributed method
' either returns formatted text through FormatValue or writes content straight into the document
' with a DocumentBuilder positioned at the field node. Methods that write content erase the field
' run and return CReplacingStop. Nearly every method first checks
' moGenerator.CurrentItem.HasResolution and returns a blank formatted value when there is none.
' Data comes from moGenerator.DataCache tables filtered by ResolutionID, and signature images are
' built by SignatureCreator and sized from the first section's usable page width.
Imports M2Common
Imports M2Common.Util
Imports System.Text.RegularExpressions.Regex
Imports Aspose.Words
Imports Aspose.Words.Fields
Imports System.Xml.XPath
Imports System.IO
Imports M2Common.Main.MinutesRendererOptions
Imports M2Common.DB_1_0
Imports Aspose.Words.Themes
Imports ceTe.BelleTor.PageElements
Imports DynamicTable_Images_Watermark
Imports System.Text.RegularExpressions.Match
Imports System.Text.RegularExpressions.Group
Imports System.CodeDom

Partial Friend Class MergeFieldReplacer
    Implements Aspose.Words.IReplacingCallback

    <MergeField("ResSponsors")>
    Public Function FillResSponsors(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
        ' Without a resolution, the field formats as empty, so templates can use this field on any
        ' item type.
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)

        Dim lResolutionID As Int64 = moGenerator.CurrentItem.GetResolution().ResolutionID
        Dim lMeetingID As Int64 = moGenerator.MeetingRow.MeetingID

        ' The HancockImageOnly modifier both forces the image path and is passed on to
        ' SignatureCreator, so it implies Signatures.
        Dim lbHancockOnly As Boolean = oModifiers.Contains("HancockImageOnly")

        If lbHancockOnly OrElse oModifiers.Contains("Signatures") Then
            ' Sponsors are taken in their Sort order, so images appear in the same order as the
            ' sponsor list.
            Dim oSponsorBuAry As DataRow() = moGenerator.DataCache.ResolutionSponsor.Select("ResolutionID=" & lResolutionID, "Sort")

            For Each oSponsorDr As DB_1_0.ResolutionSponsorRow In oSponsorBuAry

                ' Usable width is page width minus both margins. For example, 612 minus (72 plus
                ' 72) gives 468 points, and each image is then 0.49 × 468 ≈ 229.3 wide by 229.3 ×
                ' 0.35 ≈ 80.3 tall.
                Dim lfPageWidth As Single = CType(moGenerator.Document.FirstSection.PageSetup.PageWidth _
                    - (moGenerator.Document.FirstSection.PageSetup.LeftMargin _
                    + moGenerator.Document.FirstSection.PageSetup.RightMargin), Single)

                'Create the signature
                Dim oSignatureCreator As New SignatureCreator(moGenerator)
                Dim lsImgLoc As String = oSignatureCreator.CreateSignature(oSponsorDr, lfPageWidth, lbHancockOnly)
                ' A sponsor for whom no image path comes back is skipped, so that sponsor simply
                ' contributes no picture.
                If Util.Empty(lsImgLoc) Then Continue For

                Dim oBuilder As New DocumentBuilder(oNode.Document)
                oBuilder.MoveTo(oNode)
                oBuilder.InsertImage(lsImgLoc, lfPageWidth * 0.49F, lfPageWidth * 0.49F * 0.35F)

            Next

            ' After images are inserted in place, the original field run is removed and
            ' CReplacingStop is returned instead of text.
            EraseMergeField(CType(oNode, Run), True)
            Return CReplacingStop
        End If

        Dim oCond As NameCondenseOption = GetNameCondenseOption(oModifiers)
        Dim oSponsorNameAry() As String = New String() {}

        ' The formatted sponsor names from DataCacheUtil are used when a non-zero condense option
        ' is found or no modifiers are given. Any other modifier set falls back to the raw
        ' SponsorName column in Sort order.
        If oCond <> 0 OrElse oModifiers.Count = 0 Then
            oSponsorNameAry = moGenerator.DataCacheUtil.GetResolutionSponsorNames(lResolutionID, _
                True, oCond, 0, lMeetingID)
        Else
            Dim oDrAry As DataRow() = moGenerator.DataCache.ResolutionSponsor.Select("ResolutionID=" _
                & lResolutionID, "Sort")

            oSponsorNameAry = (From oDr As DataRow In oDrAry Select CStr(oDr("SponsorName"))).ToArray
        End If

        ' AndAlso binds tighter than OrElse here, so this is blank for zero names, or for exactly
        ' one name that is empty.
        If oSponsorNameAry.Length = 0 OrElse oSponsorNameAry.Length = 1 AndAlso Util.Empty(oSponsorNameAry(0)) Then
            Return FormatValue(String.Empty, oModifiers)
        End If

        Return FormatValue(oSponsorNameAry, oModifiers)
    End Function

    <MergeField("ResRecipients")>
    Public Function FillResRecipients(ByVal oNode As Aspose.Words.Node, _
                                      ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)
        Dim lResolutionID As Int64 = moGenerator.CurrentItem.GetResolution.ResolutionID

        ' Recipient names arrive as one ready-made string from DataCacheUtil, so no joining
        ' happens here.
        Dim lsRecipientNames As String = moGenerator.DataCacheUtil.GetResolutionRecipientNames(lResolutionID)
        Return FormatValue(lsRecipientNames, oModifiers)
    End Function

    <MergeField("ResRevision")>
    Public Function FillResRevision(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
     As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)

        Dim oResRow As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution

        ' The revision number is turned into text by RevisionNumToString with an empty second
        ' argument before formatting.
        Return FormatValue(RevisionNumToString(oResRow.RevisionNum, ""), oModifiers)
    End Function

    <MergeField("ResShortTitle")>
    Public Function FillResShortTitle(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
     As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)

        Return FormatValue(moGenerator.CurrentItem.GetResolution.ShortTitle, oModifiers)
    End Function

    <MergeField("ResTitle")>
    Public Function FillResTitle(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
     As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)

        ' Line breaks in the title are flattened to spaces so the title stays on one line where
        ' the field sits.
        Return FormatValue(moGenerator.CurrentItem.GetResolution.Title.Replace(vbCrLf, " "), oModifiers)
    End Function

    <MergeField("ResDiscussion")>
    Public Function FillResDiscussion(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
        As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)
        ' Besides having a resolution, the item must pass ShouldPrintDiscussion; otherwise the
        ' field formats as empty.
        If Not ShouldPrintDiscussion(moGenerator.CurrentItem) Then Return FormatValue(String.Empty, oModifiers)

        ' Styling is on by default; only the NoStyle modifier turns it off.
        Dim lbAsTable As Boolean = Not oModifiers.Contains("NoStyle")

        Dim lsDiscussionPath As String = moGenerator.FileRetriever.GetResolutionDiscussionPath( _
         moGenerator.CurrentItem.GetResolution().ResolutionID)
        ' InsertFileData receives the discussion-specific data and format column names plus the
        ' file path, and returns the nodes it inserted.
        Dim oDrAry As List(Of Node) = MergeFileHelper.InsertFileData(moGenerator, oNode, oModifiers, lbAsTable, "ResDiscussion", moGenerator.CurrentItem.GetResolution(), "FileDataDiscussion", "FileFormatDiscussion", lsDiscussionPath)

        ' An empty node list means nothing was merged, so the field falls back to blank text
        ' rather than being erased.
        If oDrAry.Count = 0 Then
            'Nothing was merged in, insert blank
            Return FormatValue(String.Empty, oModifiers)
        Else
            EraseMergeField(CType(oNode, Run), True)
            Return CReplacingStop
        End If
    End Function

    <MergeField("ResComments")>
    Public Function FillResComments(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
        As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)
        ' Comments follow the same pattern as discussion, gated by ShouldPrintComments and using
        ' the comments columns and path.
        If Not ShouldPrintComments(moGenerator.CurrentItem) Then Return FormatValue(String.Empty, oModifiers)

        Dim lbAsTable As Boolean = Not oModifiers.Contains("NoStyle")

        Dim lsCommentsPath As String = moGenerator.FileRetriever.GetResolutionCommentsPath( _
         moGenerator.CurrentItem.GetResolution().ResolutionID)
        Dim oDrAry As List(Of Node) = MergeFileHelper.InsertFileData(moGenerator, oNode, oModifiers, lbAsTable, "ResComments", moGenerator.CurrentItem.GetResolution(), "FileDataComments", "FileFormatComments", lsCommentsPath)

        If oDrAry.Count = 0 Then
            'Nothing was merged in, insert blank

            Return FormatValue(String.Empty, oModifiers)
        Else
            EraseMergeField(CType(oNode, Run), True)
            Return CReplacingStop
        End If
    End Function

    <MergeField("ResBody")>
    Public Function FillResBody(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
        As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)
        ' The body uses the plain FileData and FileFormat columns and the main resolution path,
        ' gated by ShouldPrintBody.
        If Not ShouldPrintBody(moGenerator.CurrentItem) Then Return FormatValue(String.Empty, oModifiers)

        Dim lbAsTable As Boolean = Not oModifiers.Contains("NoStyle")

        Dim lsPath As String = moGenerator.FileRetriever.GetResolutionPath(moGenerator.CurrentItem.GetResolution().ResolutionID)
        Dim oDrAry As List(Of Node) = MergeFileHelper.InsertFileData(moGenerator, oNode, oModifiers, lbAsTable, "ResBody", moGenerator.CurrentItem.GetResolution(), "FileData", "FileFormat", lsPath)

        If oDrAry.Count = 0 Then
            'Nothing was merged in, insert blank
            Return FormatValue(String.Empty, oModifiers)
        Else
            EraseMergeField(CType(oNode, Run), True)
            Return CReplacingStop
        End If
    End Function

    <MergeField("ResCreated")>
    Public Function FillResCreated(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
        As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)
        Dim ldCreated As DateTime = moGenerator.CurrentItem.GetResolution.Created
        ' The created timestamp is handed to FormatValue as a DateTime, so date modifiers can
        ' shape the output.
        Return FormatValue(ldCreated, oModifiers)
    End Function

    <MergeField("ResSubmitted")>
    Public Function FillResSubmitted(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
        As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)
        Dim oResolutionRow As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution
        ' A null Submitted value is passed on as DateTime.MinValue rather than an empty string,
        ' leaving FormatValue to decide how it renders.
        If oResolutionRow.IsSubmittedNull() Then Return FormatValue(DateTime.MinValue, oModifiers)
        Return FormatValue(oResolutionRow.Submitted, oModifiers)
    End Function

    <MergeField("ResUpdated")>
    Public Function FillResUpdated(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
        As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)
        Dim oResolutionRow As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution
        Return FormatValue(oResolutionRow.Updated, oModifiers)
    End Function

    <MergeField("ResHistorySentence")>
    Public Function FillResHistorySentence(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
        As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)
        Dim oResolutionRow As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution
        ' The history sentence uses the resolution as item type, the current meeting row, a fixed
        ' "M/d/yyyy h:mm tt" date pattern and ", " as the separator.
        Dim lsHistory As String = moGenerator.DataCacheUtil.GetMeetingHistorySentence( _
            M2Common.MinutesItemType.Resolution, oResolutionRow.ResolutionID, moGenerator.MeetingRow, _
            "M/d/yyyy h:mm tt", ", ", False)
        Return FormatValue(lsHistory, oModifiers)
    End Function

    <MergeField("ResFinImpDetails")>
    Public Function FillResFinImpDetails(ByVal oNode As Aspose.Words.Node, _
                                         ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)

        ' When a resolution exists, this field always throws, directing template authors to the
        ' FiscalImpact field. Without a resolution it still formats as blank.
        Throw New Exception("Use FiscalImpact instead")
    End Function

    <MergeField("ResFinImpDescription")>
    Public Function FillResFinImpDescription(ByVal oNode As Aspose.Words.Node, _
                                             ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)
        Dim oResolutionRow As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution
        ' A null description formats as empty instead of reading the column.
        If oResolutionRow.IsFinImpDescriptionNull() Then Return FormatValue(String.Empty, oModifiers)
        Return FormatValue(oResolutionRow.FinImpDescription, oModifiers)
    End Function

#Region " Fiscal Impact "
    <MergeField("FiscalImpact")>
    Public Function FillResFiscalImpact(ByVal oNode As Aspose.Words.Node, _
                                        ByVal oModifiers As List(Of String)) As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)

        Dim oResolutionRow As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution

        Dim lsFinImpDescr As String = ""
        ' The description defaults to "" when the column is null, so later string calls have a
        ' value to work on.
        If Not oResolutionRow.IsFinImpDescriptionNull Then lsFinImpDescr = oResolutionRow.FinImpDescription

        ' Budget lines are sorted by Timing, then by larger Amount first within the same timing.
        Dim oBudgetBuAry() As DB_1_0.ResolutionBudgetLineRow = _
            moGenerator.DataCache.ResolutionBudgetLine.Select("ResolutionID = " & _
            oResolutionRow.ResolutionID, "Timing, Amount DESC")

        ' The field is blanked only when there is neither a description nor any budget line.
        ' Either one alone is enough to build the block.
        If Util.Empty(lsFinImpDescr) AndAlso oBudgetBuAry.Length = 0 Then
            'Nothing was merged in, insert blank
            Return FormatValue(String.Empty, oModifiers)
        End If

        Dim lbAsTable As Boolean = Not oModifiers.Contains("NoStyle")

        Dim oTotal As Decimal = 0D

        If lsFinImpDescr Is Nothing Then
            lsFinImpDescr = String.Empty
        Else
            lsFinImpDescr = lsFinImpDescr.Trim
        End If

        Dim oBuilder As New DocumentBuilder(oNode.Document)
        oBuilder.MoveTo(oNode)

        ' The heading text is the configured financial-impact term followed by a colon, and it is
        ' skipped with NoHeading.
        If Not oModifiers.Contains("NoHeading") Then
            If lbAsTable Then SetStyle(oBuilder, "Fiscal Heading")
            oBuilder.Writeln(Main.Master.Terminology.LegislativeFileFinancialImpact & ":")
        End If

        ' The description is trimmed first, so a description of only whitespace writes no
        ' paragraph.
        If lsFinImpDescr IsNot Nothing AndAlso lsFinImpDescr.Length > 0 Then
            If lbAsTable Then SetStyle(oBuilder, "Fiscal Description")
            oBuilder.Writeln(lsFinImpDescr.TrimEnd(vbCr))
        End If

        ' Each budget line becomes one paragraph: the date as MM/dd/yy, a tab, the budget source
        ' name (with "Unknown" as fallback), a tab, and the amount in currency format.
        For Each oRow As DB_1_0.ResolutionBudgetLineRow In oBudgetBuAry
            If lbAsTable Then SetStyle(oBuilder, "Fiscal Line")
            oTotal += oRow.Amount
            oBuilder.Write(oRow.Timing.ToString("MM/dd/yy"))
            oBuilder.Write(vbTab)
            oBuilder.Write(moGenerator.DataCacheUtil.GetBudgetSource(oRow.BudgetSourceID, "Unknown", " · "))
            oBuilder.Write(vbTab)
            oBuilder.Writeln(oRow.Amount.ToString("C"))
            ' A line's memo follows as its own paragraph unless the memo is null or NoComments is
            ' given.
            If Not oRow.IsMemoNull AndAlso Not oModifiers.Contains("NoComments") Then
                If lbAsTable Then SetStyle(oBuilder, "Fiscal Memo")
                oBuilder.Writeln(oRow.Memo.TrimEnd(vbCr))
            End If
        Next

        ' The total is written only with two or more lines. For example, lines of 100 and 250 give
        ' "Total:" followed by a tab and 350 in currency, while a single line shows no total.
        If oBudgetBuAry.Length > 1 Then
            If lbAsTable Then SetStyle(oBuilder, "Fiscal Total")
            oBuilder.Writeln("Total:" & vbTab & oTotal.ToString("C"))
        End If

        EraseMergeField(CType(oNode, Run), True)
        Return CReplacingStop
    End Function
#End Region

    <MergeField("ReviewList")>
    Public Function FillResReviewList(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
        As String
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, oModifiers)

        Dim lsCriteria As String = "ResolutionID = " & _
                moGenerator.CurrentItem.GetResolution.ResolutionID
        ' Approvals are listed in stage order and then by status update time within a stage.
        Dim oBuAry As DB_1_0.ResolutionApprovalRow() = _
           moGenerator.DataCache.ResolutionApproval.Select(lsCriteria, "StageNum, StatusUpdated")
        ' Without any approval rows, the field is blank and no heading is written.
        If oBuAry.Length = 0 Then Return FormatValue(String.Empty, oModifiers)

        Dim lbAsTable As Boolean = Not oModifiers.Contains("NoStyle")
        Dim lbExtraInfo As Boolean = oModifiers.Contains("ExtraInfo")

        Dim oBuilder As New DocumentBuilder(oNode.Document)
        oBuilder.MoveTo(oNode)

        If Not oModifiers.Contains("NoHeading") Then
            If lbAsTable Then SetStyle(oBuilder, "Review Heading")
            oBuilder.Writeln("Review:")
        End If

        ' Either spelling of the signatures-only modifier is accepted.
        Dim onlySignatures As Boolean = (oModifiers.Contains("SignaturesOnly") Or oModifiers.Contains("Signatures Only"))
        Dim lbSkipGMER As Boolean = oModifiers.Contains("NoSignatures")

        ' The Review Line style is applied before the filters, so it is set even for rows that end
        ' up skipped.
        For Each oRow As DB_1_0.ResolutionApprovalRow In oBuAry

            If lbAsTable Then SetStyle(oBuilder, "Review Line")

            ' With SignaturesOnly, only Sign and AttachSign rows pass this test. Without it, every
            ' row passes.
            If Not onlySignatures OrElse oRow.WorkItemTypeID = M2Common.WorkItemType.Sign OrElse oRow.WorkItemTypeID = M2Common.WorkItemType.AttachSign Then

                ' NoSignatures removes exactly the Sign and AttachSign rows. Combined with
                ' SignaturesOnly, no row is written at all.
                If Not lbSkipGMER OrElse (oRow.WorkItemTypeID <> M2Common.WorkItemType.Sign AndAlso oRow.WorkItemTypeID <> M2Common.WorkItemType.AttachSign) Then
                    ' The default layout writes a single approval name. ExtraInfo instead writes
                    ' department, user full name and description, each followed by a tab.
                    If Not lbExtraInfo Then
                        oBuilder.Write(moGenerator.DataCacheUtil.GetResolutionApprovalName(oRow, "Not Available", False) _
                            & vbTab)
                    Else
                        oBuilder.Write(moGenerator.DataCacheUtil.GetResolutionApprovalDepartmentName(oRow, ""))
                        oBuilder.Write(vbTab)
                        oBuilder.Write(moGenerator.DataCacheUtil.GetResolutionApprovalUserFullName(oRow, ""))
                        oBuilder.Write(vbTab)
                        oBuilder.Write(moGenerator.DataCacheUtil.GetResolutionApprovalDescription(oRow, ""))
                        oBuilder.Write(vbTab)
                    End If

                    oBuilder.Write(moGenerator.DataCacheUtil.GetResolutionApprovalStatusName( _
                        oRow, "Not Available"))
                    oBuilder.Write(vbTab)
                    ' A linked meeting date takes precedence over the row's own status timestamp.
                    ' With neither, the date column is left empty.
                    If oRow.MeetingRow IsNot Nothing Then
                        oBuilder.Write(oRow.MeetingRow.MeetingDate.ToString("MM/dd/yyyy h:mm tt"))
                    ElseIf Not oRow.IsStatusUpdatedNull() Then
                        oBuilder.Write(oRow.StatusUpdated.ToString("MM/dd/yyyy h:mm tt"))
                    End If
                    oBuilder.Writeln()

                    ' Approval comments go on their own paragraph, with trailing carriage returns
                    ' trimmed, unless NoComments is given.
                    If Not oRow.IsCommentNull AndAlso Not oModifiers.Contains("NoComments") Then
                        If lbAsTable Then SetStyle(oBuilder, "Review Comments")
                        oBuilder.Writeln(oRow.Comment.TrimEnd(vbCr))
                    End If
                End If
            End If
        Next

        ' Each Writeln leaves a new, empty paragraph behind. This removes it when it holds only
        ' whitespace, so no blank line trails the list.
        If oBuilder.CurrentParagraph IsNot Nothing AndAlso Util.Empty(oBuilder.CurrentParagraph.Range.Text.Trim) Then
            oBuilder.CurrentParagraph.Remove()
        End If

        EraseMergeField(CType(oNode, Run), True)
        Return CReplacingStop
    End Function

#Region " Resolution Signatures "
    <MergeField("VotePassBasisName")>
    Public Function FillVotePassBasisName(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
     As String

        ' This field does not check for a resolution. It reads the vote pass basis straight from
        ' the current item.
        Dim oVotePassBasisRow As DB_1_0.VotePassBasisRow = moGenerator.CurrentItem.VotePassBasis
        ' Without a pass basis row, the literal text "Simple Majority" is shown.
        If oVotePassBasisRow Is Nothing Then Return FormatValue("Simple Majority", oModifiers)
        Return FormatValue(oVotePassBasisRow.Name, oModifiers)
    End Function

    <MergeField("VoteCount")>
    Public Function FillVoteCount(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) _
     As String
        ' Only items whose DataRow is a MinutesItemRow get a vote sentence. Any other row type
        ' formats as empty.
        Dim oDataRow As DB_1_0.MinutesItemRow = TryCast(moGenerator.CurrentItem.DataRow, DB_1_0.MinutesItemRow)
        If oDataRow Is Nothing Then Return FormatValue(String.Empty, oModifiers)
        Dim lsDesc As String = moGenerator.DataCacheUtil.GetVoteResultSentence(oDataRow, UnanimousVoteOption.Unanimous, False, False, True)
        Return FormatValue(lsDesc, oModifiers)
    End Function

#End Region


    ''' <summary>
    ''' Signs on behalf of one user chosen by ID rather than by approval row. The caller must pass
    ''' at least one numeric modifier; the first such value is converted to Int32 and used as the
    ''' user ID.
    ''' </summary>
    Private Function FillSingleSignature(ByVal modifiers As List(Of String)) As String

        Dim lbHancockOnly As Boolean = modifiers.Contains("HancockImageOnly")

        Dim userID As Long = Convert.ToInt32(modifiers.First(Function(m As String) IsNumeric(m)))

        Dim user As DB_1_0.UserAccountRow = CType(moGenerator.DataCache, DB_1_0).UserAccount.FindByUserID(userID)
        ' An unknown user ID yields CReplacingSkip instead of an image path, and callers check for
        ' that value before inserting anything.
        If user Is Nothing Then Return CReplacingSkip

        Dim pageWidth As Single = CType(moGenerator.Document.FirstSection.PageSetup.PageWidth _
            - (moGenerator.Document.FirstSection.PageSetup.LeftMargin _
            + moGenerator.Document.FirstSection.PageSetup.RightMargin), Single)

        'Create the signature
        Dim creator As New SignatureCreator(moGenerator)
        Return creator.CreateSignature(user, moGenerator.MeetingRow, pageWidth, lbHancockOnly)

    End Function

    ''' <summary>
    ''' Collects only approvals of type Sign whose status is Signed, ordered by stage and update
    ''' time. When selectFirst is set, it returns the image path of the first matching row without
    ''' touching the document. Otherwise it inserts an image for every match and erases the field.
    ''' </summary>
    Private Function FillSignatures(ByVal node As Aspose.Words.Node, ByVal modifiers As List(Of String), ByVal selectFirst As String) As String

        Dim res As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution
        If Not moGenerator.CurrentItem.HasResolution Then Return FormatValue(String.Empty, modifiers)

        Dim signatureRow As DB_1_0.ResolutionApprovalRow
        Dim criteria As String = "ResolutionID = " & res.ResolutionID & " and WorkItemTypeID=" & CByte(M2Common.WorkItemType.Sign) &
            " and ResolutionApprovalStatusID = " & M2Common.ResolutionApprovalStatus.Signed

        Dim signatures() As DataRow = moGenerator.DataCache.ResolutionApproval.Select(criteria, "StageNum ASC, StatusUpdated ASC")

        For Each obj In signatures
            signatureRow = obj

            Dim uid = moGenerator.DataCacheUtil.GetResolutionApprovalUserID(signatureRow)

            Dim sAssignedTitle As String = moGenerator.DataCacheUtil.GetUserTitle(uid, res.DepartmentID, res.MeetingID, String.Empty)
            Dim sAssignedName As String = moGenerator.DataCacheUtil.GetResolutionApprovalName(signatureRow, String.Empty, False)
            Dim Description As String = String.Empty
            If Not signatureRow.IsDescriptionNull Then Description = signatureRow.Description

            ' Null-like values are normalized to empty strings so the Trim and ToLower calls below
            ' always have a string to work on.
            If Util.Empty(Description) Then Description = String.Empty
            If Util.Empty(sAssignedTitle) Then sAssignedTitle = String.Empty
            If Util.Empty(sAssignedName) Then sAssignedName = String.Empty

            ' Name, title and description are lower-cased and trimmed so the filter comparison
            ' below ignores case and surrounding spaces.
            sAssignedName = sAssignedName.Trim.ToLower
            sAssignedTitle = sAssignedTitle.Trim.ToLower
            Description = Description.Trim.ToLower

            'Calculate page width
            Dim pageWidth As Single = CType(moGenerator.Document.FirstSection.PageSetup.PageWidth _
                - (moGenerator.Document.FirstSection.PageSetup.LeftMargin _
                + moGenerator.Document.FirstSection.PageSetup.RightMargin), Single)

            'Create the signature
            Dim creator As New SignatureCreator(moGenerator)

            Dim lbHancockOnly As Boolean = Util.Ne(modifiers).Contains("HancockImageOnly")

            ' The filter is the first modifier other than HancockImageOnly. An empty filter
            ' matches every signed row; otherwise it must equal the row's title, name or
            ' description.
            Dim filter = Util.Ne(modifiers.FirstOrDefault(Function(m As String) m <> "HancockImageOnly"), "").Trim.ToLower
            'Add it to the document
            If Util.IsNullOrEmptyOrWhitespace(filter) OrElse
                (filter = sAssignedTitle OrElse filter = sAssignedName OrElse filter = Description) Then

                Dim imgPath As String = creator.CreateSignature(signatureRow, pageWidth, lbHancockOnly)

                ' In selectFirst mode, the first filter match ends the loop, even if its image
                ' path is empty.
                If selectFirst Then
                    Return imgPath
                End If
                ' Rows for which no image could be created are skipped in insert mode.
                If Util.Empty(imgPath) Then Continue For

                Dim oBuilder As New DocumentBuilder(node.Document)
                oBuilder.MoveTo(node)

                oBuilder.InsertImage(imgPath, pageWidth * 0.49F, pageWidth * 0.49F * 0.35F)
            End If

        Next

        ' If selectFirst finds no match, CReplacingSkip tells the shape caller to leave the
        ' existing image alone.
        If selectFirst Then Return CReplacingSkip

        EraseMergeField(CType(node, Run), True)

        Return CReplacingStop

    End Function

    <MergeField("Signature")>
    Public Function FillSignatures2(ByVal oShape As Aspose.Words.Drawing.Shape) As String

        ' The shape's alternative text holds the field markup. For example,
        ' "{Signature(Mayor):HancockImageOnly}" becomes "Signature(Mayor):HancockImageOnly" once
        ' the braces are trimmed.
        Dim modifiers As String = oShape.AlternativeText.Trim("{"c, "}"c)
        Dim params As New List(Of String)
        Dim endPos = modifiers.IndexOf(":")
        ' Text after the first colon becomes the parameter list via ExtractFormatModifiers, and
        ' the part before it is kept as the field name.
        If endPos > 0 Then
            params = ExtractFormatModifiers(modifiers.Substring(endPos + 1))
            modifiers = modifiers.Substring(0, endPos)
        End If

        ' A value in parentheses is put at the front of the list. For "Signature(Mayor)", "Mayor)"
        ' is trimmed to "Mayor" and inserted at index 0, so FillSignatures uses it as the filter.
        If modifiers.Contains("(") Then
            Dim r = modifiers.Substring(modifiers.IndexOf("(") + 1).TrimEnd(")"c)
            params.Insert(0, r)
        End If

        Dim path As String

        ' A numeric parameter selects one user by ID. Otherwise the first approval signature that
        ' matches the filter is used.
        If params.Count > 0 AndAlso params.Any(Function(m As String) IsNumeric(m)) Then
            path = FillSingleSignature(params)
        Else
            path = FillSignatures(Nothing, params, True)
        End If

        ' The shape's picture is replaced only when a path came back. On CReplacingSkip, the
        ' template image stays as it was.
        If path <> CReplacingSkip Then
            ReplaceImage(oShape, path)
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' The text form of the Signature field. A numeric modifier inserts one user's signature image
    ''' at the field; without one, it behaves like the Signatures field.
    ''' </summary>
    <MergeField("Signature")>
    Public Function FillSignatures2(ByVal node As Aspose.Words.Node, ByVal modifiers As List(Of String)) As String

        If modifiers.Count > 0 AndAlso modifiers.Any(Function(m As String) IsNumeric(m)) Then
            Dim pageWidth As Single = CType(moGenerator.Document.FirstSection.PageSetup.PageWidth _
            - (moGenerator.Document.FirstSection.PageSetup.LeftMargin _
            + moGenerator.Document.FirstSection.PageSetup.RightMargin), Single)

            Dim path = FillSingleSignature(modifiers)
            ' An unknown user leaves the field untouched by returning CReplacingSkip before any
            ' insertion.
            If path = CReplacingSkip Then Return CReplacingSkip

            Dim oBuilder As New DocumentBuilder(node.Document)
            oBuilder.MoveTo(node)

            ' The image uses the same 0.49-width and 0.35-aspect sizing as the other signature
            ' insertions, so all signatures render alike.
            oBuilder.InsertImage(path, pageWidth * 0.49F, pageWidth * 0.49F * 0.35F)
            EraseMergeField(CType(node, Run), True)

            Return CReplacingStop
        End If

        Return FillSignatures(node, modifiers)
    End Function

    <MergeField("Signatures")>
    Public Function FillSignatures(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

        ' Inserts every matching signature rather than selecting the first.
        Return FillSignatures(oNode, oModifiers, False)

    End Function


#Region " Helper Methods "

    ''' <summary>
    ''' Finds one approval row for the role given as the first modifier, so the list must not be
    ''' empty. The role is matched case-insensitively against the approval name and the user's
    ''' title, and Description is tried only when neither matched.
    ''' </summary>
    Private Function GetMatchingApproval(ByVal clsModifiers As List(Of String)) _
     As DB_1_0.ResolutionApprovalRow
        If Not moGenerator.CurrentItem.HasResolution Then Return Nothing

        Dim oResolution As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution
        Dim lsRole As String = clsModifiers(0)

        Dim oMatchedRow As DB_1_0.ResolutionApprovalRow = Nothing
        Dim oBuAry As DataRow() = _
         moGenerator.DataCache.ResolutionApproval.Select("ResolutionID=" & oResolution.ResolutionID, _
                                                         "StageNum, StatusUpdated")
        For Each oRow As DB_1_0.ResolutionApprovalRow In oBuAry
            ' Once a row has matched, a later row can replace it only if its status ID is above
            ' 10. The last qualifying row in stage order wins.
            If oMatchedRow Is Nothing OrElse oRow.ResolutionApprovalStatusID > 10 Then

                If moGenerator.DataCacheUtil.GetResolutionApprovalName(oRow, "Not Available", False).ToLower = _
                 lsRole.ToLower Then oMatchedRow = oRow

                ' A match on the user's title is checked after the name match and overrides it for
                ' the same row. Rows without a user ID skip this check.
                If Not oRow.IsUserIDNull() Then
                    Dim oUserRow As DB_1_0.UserAccountRow = _
                        moGenerator.DataCache.UserAccount.FindByUserID(oRow.UserID)
                    If oUserRow IsNot Nothing AndAlso Not oUserRow.IsTitleNull() _
                    AndAlso oUserRow.Title.ToLower = lsRole.ToLower Then
                        oMatchedRow = oRow
                    End If
                End If

            End If
        Next

        'Try matching the Description field:
        If oMatchedRow Is Nothing Then
            ' The same ordered set is queried again so the Description fallback keeps the stage
            ' and update-time order and the status rule above.
            oBuAry = _
             moGenerator.DataCache.ResolutionApproval.Select("ResolutionID=" & oResolution.ResolutionID, _
                                                             "StageNum, StatusUpdated")
            For Each oRow As DB_1_0.ResolutionApprovalRow In oBuAry
                If oMatchedRow Is Nothing OrElse oRow.ResolutionApprovalStatusID > 10 Then
                    If Not oRow.IsDescriptionNull AndAlso oRow.Description.ToLower = lsRole.ToLower Then
                        oMatchedRow = oRow
                    End If
                End If
            Next
        End If

        ' Returns Nothing when no row matched by name, title or description, or when the item has
        ' no resolution.
        Return oMatchedRow
    End Function

#End Region ' Helper Methods

End Class
