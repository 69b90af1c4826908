Imports System.IO
Imports CydeVio.GeneralUtils
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraqMisc35
Imports CydeVio.DocxConverter.Client

Partial Friend Class MergeFieldReplacer
  Implements Aspose.Words.IReplacingCallback 'General callback

#Region "General"

#Region "Review approval fields and current approvals get/set methods"

  '-----------------------------------------------------------------------------
  <MergeField("ReviewStatus")> _
  Public Function FillReviewStatus(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String


    Dim oApproval As ResolutionApprovalRow

    oApproval = GetMatchingApproval(oModifiers)

    If oApproval Is Nothing Then
      'No approval - simply return the status
      Return FormatValue(String.Empty, oModifiers)
    Else
      'Get the current approval status for this agenda item
      Return FormatValue(moGenerator.DataCacheUtil.GetResolutionApprovalStatusName(oApproval, "Not Available"), oModifiers)
    End If

  End Function

  '-----------------------------------------------------------------------------
  <MergeField("ReviewDate")> _
  Public Function FillReviewDate(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

    ' Date's default value (Date.MinValue) marks "no review date". The check before formatting
    ' relies on this same literal.
    Dim dtReview As Date = #12:00:00 AM#

    Dim oApproval As ResolutionApprovalRow

    oApproval = GetMatchingApproval(oModifiers)
    If oApproval Is Nothing Then
      'No approval - simply return
      Return FormatValue(String.Empty, oModifiers)
    End If
    If Not oApproval.IsStatusUpdatedNull Then
      dtReview = oApproval.StatusUpdated
    End If
    'Check for special meeting (20) items as they are reviewed from a different field
    If oApproval.WorkItemTypeID = M2Common.WorkItemType.Meeting Then
      If oApproval.MeetingRow Is Nothing = False Then
        dtReview = oApproval.MeetingRow.MeetingDate
      End If
    End If

    'Stop if there is no review date
    If dtReview = #12:00:00 AM# Then Return FormatValue(String.Empty, oModifiers)

    ' This adds to the caller's list, so the extra empty entry stays in oModifiers after the call
    ' returns.
    If oModifiers.Count = 1 Then
      'Add an empty modifier so it gets formatted to use an empty string if its undefined
      oModifiers.Add("")
    End If

    Return FormatValue(dtReview, oModifiers)

  End Function

#End Region

  '-----------------------------------------------------------------------------
  <MergeField("LinkedItems")> Function FillLinkedItems(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    Dim oResolution As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution()

    ' Matches links in either direction, so a link appears whether this file is its source or its
    ' target. Rows come back ordered by ResLinkID.
    Dim sFilter As String = "ResolutionID = " & oResolution.ResolutionID & " OR ToResolutionID = " & oResolution.ResolutionID
    Dim aoLinkedFrom() As DB_1_0.ResLinkRow = CType(moGenerator.DataCache, DB_1_0).ResLink.Select(sFilter, "ResLinkID")
    If (aoLinkedFrom.Length = 0) Then Return FormatValue(String.Empty, oModifiers)

    Dim fStyle As Boolean = Not (oModifiers.Contains("NoStyle"))
    Dim oBuilder As New Aspose.Words.DocumentBuilder(CType(oNode.Document, Aspose.Words.Document))
    oBuilder.MoveTo(oNode)

    If Not (oModifiers.Contains("NoHeading")) Then
      If fStyle Then AsposeHelper.SetStyle(oBuilder, "Link Heading")
      oBuilder.Writeln("Links:")
    End If

    For Each oLink As DB_1_0.ResLinkRow In aoLinkedFrom
      ' The direction decides both which end is the other file and which link type name is shown.
      Dim fFrom As Boolean = (oLink.ResolutionID = oResolution.ResolutionID)
      Dim nLinkedResolutionID As Long = IIf(fFrom, oLink.ToResolutionID, oLink.ResolutionID)
      If fStyle Then AsposeHelper.SetStyle(oBuilder, "Link Line")
      oBuilder.Write(moGenerator.DataCacheUtil.GetResLinkTypeName(oLink.ResLinkTypeID, fFrom) & ":")
      oBuilder.Write(ControlChars.Tab)
      oBuilder.Writeln(moGenerator.DataCacheUtil.GetResolutionNum(nLinkedResolutionID, True) & " : " & moGenerator.DataCacheUtil.GetResolutionTitle(nLinkedResolutionID))
      If Not (oLink.IsMemoNull) AndAlso Not (oModifiers.Contains("NoComments")) Then
        If fStyle Then AsposeHelper.SetStyle(oBuilder, "Link Comments")
        ' Writeln already ends the paragraph, so trailing CR characters are trimmed to avoid blank
        ' paragraphs after the memo.
        oBuilder.Writeln(oLink.Memo.TrimEnd(ControlChars.Cr))
      End If
    Next

    ' The field is erased only after the builder has written at its position, so the new text
    ' takes the field's place in the document.
    EraseMergeField(oNode, True)
    Return CReplacingStop

  End Function

  <MergeField("TaskList")> Function FillTaskList(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    Dim oResolution As DB_1_0.ResolutionRow = moGenerator.CurrentItem.GetResolution()

    Dim sFilter As String = "ResolutionID = " & oResolution.ResolutionID
    ' Unless the "All" modifier is given, tasks with TaskStatusID 100 are left out. The heading
    ' below then says "Incomplete".
    If Not (oModifiers.Contains("All")) Then sFilter &= " AND TaskStatusID <> " & 100
    Dim aoTasks() As DB_1_0.TaskRow = CType(moGenerator.DataCache, DB_1_0).Task.Select(sFilter, "DueDate")
    If (aoTasks.Length = 0) Then Return FormatValue(String.Empty, oModifiers)

    Dim fStyle As Boolean = Not (oModifiers.Contains("NoStyle"))
    Dim oBuilder As New Aspose.Words.DocumentBuilder(CType(oNode.Document, Aspose.Words.Document))
    oBuilder.MoveTo(oNode)

    If Not (oModifiers.Contains("NoHeading")) Then
      If fStyle Then AsposeHelper.SetStyle(oBuilder, "Task Heading")
      oBuilder.Writeln("Tasks - " & IIf(oModifiers.Contains("All"), "All", "Incomplete") & ":")
    End If

    For Each oTask As DB_1_0.TaskRow In aoTasks
      If fStyle Then AsposeHelper.SetStyle(oBuilder, "Task Line")
      ' With no due date the column stays blank, but the tab is still written so the other columns
      ' stay aligned.
      If Not (oTask.IsDueDateNull) Then oBuilder.Write(oTask.DueDate.ToString("MM/dd/yy"))
      oBuilder.Write(ControlChars.Tab)
      oBuilder.Write(moGenerator.DataCacheUtil.GetTaskUsersCSV(oTask))
      oBuilder.Write(ControlChars.Tab)
      ' Gives, for example, "50 %" for 50.
      oBuilder.Write(oTask.PercentCompleted & " %")
      oBuilder.Write(ControlChars.Tab)
      oBuilder.Writeln(oTask.Subject)
      If Not (oTask.IsSummaryNull) AndAlso Not (oModifiers.Contains("NoComments")) Then
        If fStyle Then AsposeHelper.SetStyle(oBuilder, "Task Summary")
        oBuilder.Writeln(oTask.Summary.TrimEnd(ControlChars.Cr))
      End If
    Next

    EraseMergeField(oNode, True)
    Return CReplacingStop

  End Function

  '-----------------------------------------------------------------------------
  <MergeField("ResFromInit")> Function FillResFromInit(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    Dim nResolutionID As Integer = moGenerator.CurrentItem.GetResolution().ResolutionID
    ' The Init variants differ from ResFrom/ResTo only in the third argument, and they join with
    ' ", " instead of a new line plus tab.
    Dim sInit As String = moGenerator.DataCacheUtil.GetResolutionFromTo(nResolutionID, True, True, False, moGenerator.MeetingRow.MeetingID, ", ")
    Return FormatValue(sInit, oModifiers)
  End Function

  <MergeField("ResToInit")> Function FillResToInit(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    Dim nResolutionID As Integer = moGenerator.CurrentItem.GetResolution().ResolutionID
    Dim sInit As String = moGenerator.DataCacheUtil.GetResolutionFromTo(nResolutionID, False, True, False, moGenerator.MeetingRow.MeetingID, ", ")
    Return FormatValue(sInit, oModifiers)
  End Function

  <MergeField("ResFrom")> Function FillResFrom(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    Dim nResolutionID As Integer = moGenerator.CurrentItem.GetResolution().ResolutionID
    Dim sResolution As String = moGenerator.DataCacheUtil.GetResolutionFromTo(nResolutionID, True, False, False, moGenerator.MeetingRow.MeetingID, (ControlChars.CrLf & ControlChars.Tab))
    Return FormatValue(sResolution, oModifiers)
  End Function
  <MergeField("ResFromVoteResult")> Function FillResFromVoteResult(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    Dim nResolutionID As Integer = moGenerator.CurrentItem.GetResolution().ResolutionID
    Dim sResolution As String = moGenerator.DataCacheUtil.GetResolutionFromTo(nResolutionID, True, False, True, moGenerator.MeetingRow.MeetingID, ", ")
    Return FormatValue(sResolution, oModifiers)
  End Function
  <MergeField("ResTo")> Function FillResTo(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    Dim nResolutionID As Integer = moGenerator.CurrentItem.GetResolution().ResolutionID
    Dim sResolution As String = moGenerator.DataCacheUtil.GetResolutionFromTo(nResolutionID, False, False, False, moGenerator.MeetingRow.MeetingID, (ControlChars.CrLf & ControlChars.Tab))
    Return FormatValue(sResolution, oModifiers)
  End Function

  '-----------------------------------------------------------------------------
  <MergeField("ResTypeName")> Function FillResTypeName(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    ' "Legislative File" is passed as the name to use when the type has no name.
    Dim sResType As String = moGenerator.DataCacheUtil.GetLegiFileTypeName(moGenerator.CurrentItem.GetResolution().LegiFileTypeID, "Legislative File")
    Return FormatValue(sResType, oModifiers)
  End Function

  '-----------------------------------------------------------------------------
  <MergeField("ResFromDate")> Function FillResFromDate(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    Dim nResolutionID As Integer = moGenerator.CurrentItem.GetResolution().ResolutionID
    Dim dtResolution As DateTime = moGenerator.DataCacheUtil.GetResolutionFromToDate(nResolutionID, True, moGenerator.MeetingRow.MeetingID)
    Return FormatValue(dtResolution, oModifiers)
  End Function
  <MergeField("ResToDate")> Function FillResToDate(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String
    If moGenerator.CurrentItem.HasResolution = False Then Return FormatValue(String.Empty, oModifiers)
    Dim nResolutionID As Integer = moGenerator.CurrentItem.GetResolution().ResolutionID
    Dim dtResolution As DateTime = moGenerator.DataCacheUtil.GetResolutionFromToDate(nResolutionID, False, moGenerator.MeetingRow.MeetingID)
    Return FormatValue(dtResolution, oModifiers)
  End Function

  <MergeField("SectTitle")> Function FillSectTitle(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

    Dim sTitle As String = moGenerator.CurrentItem.GetPropertyValue(Of String)("Title", "")
    If (M2Common.Util.Empty(sTitle)) Then Return FormatValue(String.Empty, oModifiers)

    If Not (oModifiers.Contains("NoStyle")) Then
      ' The heading level follows the item's depth. For example, Depth 2 gives style "Heading 2".
      AsposeHelper.DocumentApplyStyle(oNode, "Heading " & moGenerator.CurrentItem.Depth)
    End If
    Return FormatValue(sTitle, oModifiers)

  End Function

#Region "MergeField utilities"

  Private Sub EraseMergeField(ByVal oRun As Aspose.Words.Run, Optional ByVal fEraseParagraph As Boolean = True)

    'Remove all runs used for defining the merge field, but may look at multiple runs if mail merge field was defined in a complex way.
    'If flag fEraseParagraph is true then erase containing paragraph if it gets empty after field is erased.

    Dim fFound As Boolean = False
    Dim sMergeField As String = ""

    ' The paragraph is captured before any text is removed, so the empty-paragraph check below
    ' still has it if the runs go away.
    Dim oParentNode As Aspose.Words.CompositeNode = oRun.ParentNode

    While oRun IsNot Nothing

      If Not (fFound) Then

        'This is the first run in the search.
        If oRun.Text.Contains("{") Then
          'Start the field name here.
          sMergeField = oRun.Text.Substring(oRun.Text.IndexOf("{"))
          fFound = True
        End If

        'If the field is defined in this one run then end now.
        If sMergeField.Contains("}") Then
          ' Keeps text from the first "{" through the first "}". For example, run text "Links
          ' {LinkedItems} x" gives "{LinkedItems}".
          sMergeField = sMergeField.Substring(0, sMergeField.IndexOf("}") + 1)
          Exit While
        End If

      Else

        'The field start bracket was in one of the prior runs, this run is the middle of a complex field output.
        If Not (oRun.Text.Contains("}")) Then
          'Add the entire run to the field name.
          sMergeField &= oRun.Text
        Else
          'Get out here.
          sMergeField &= oRun.Text.Substring(0, oRun.Text.IndexOf("}") + 1)
          Exit While
        End If

      End If

      oRun = oRun.NextSibling

    End While

    'Remove all runs. Only do this now as the code became too difficult to do this while
    'selecting the runs as we go through the document nodes.
    oRun.ParentNode.Range.Replace(sMergeField, "", False, False)

    If (fEraseParagraph) AndAlso (oParentNode IsNot Nothing) AndAlso (oParentNode.ParentNode IsNot Nothing) Then
      ' Double check the parent node reference still exists here as removing the runs above
      ' could remove the entire paragraph already, depending on the arrangement of the runs
      If AsposeHelper.IsParagraphEmpty(CType(oParentNode, Aspose.Words.Paragraph), False) Then
        oParentNode.Remove()
      End If
    End If

  End Sub

  ''' <summary>
  ''' Erase a mail merge field and split the run so as to preserve the style of the text that follows the field name in the run.
  ''' </summary>
  ''' <returns>Return a run that follows the field name in its original run. Use this run to set the place where you want to continue adding text.</returns>
  Private Function EraseMergeFieldAndSplitRun(ByVal oRun As Aspose.Words.Run, Optional ByVal fEraseParagraph As Boolean = True) As Aspose.Words.Run

    Dim oParagraph As Aspose.Words.CompositeNode = oRun.ParentNode
    ' The clone is deep and is taken before the children are cleared. It is the only source for
    ' rebuilding the paragraph.
    Dim oParagraphClone As Aspose.Words.CompositeNode = oParagraph.Clone(True)

    'Find the run that contains the field start character.
    Dim nStartPosition As Integer = 0
    ' Counts how many siblings come before oRun. This index is where the field begins in the
    ' clone.
    For Each oChild As Aspose.Words.Node In oParagraph.ChildNodes
      If oRun.Equals(oChild) Then Exit For
      nStartPosition = nStartPosition + 1
    Next

    'Make sure we always get the string containing the merge field. Even if the merge field is contained in multiple runs.
    Dim fMergeFieldStarted As Boolean = False
    Dim fMergeFieldFinished As Boolean = False

    'Remove all runs from the first run containing the field start, Including the field start run.
    oParagraph.ChildNodes.Clear()

    'Re-add the runs that are not part of the mail merge field.
    For nRunIndex As Integer = 0 To nStartPosition - 1
      ' Nodes before the field's run are copied back unchanged.
      oParagraph.AppendChild(oParagraphClone.ChildNodes(nRunIndex).Clone(True))
    Next

    'This loop will go through all runs and delete them until 
    'it reaches the run that contains the end of a field name. 
    'In that run the text just after the field name end char,
    'will be saved in the run that follows the field name.
    Dim oNodeToStopAt As Aspose.Words.Node = oParagraphClone.ChildNodes(nStartPosition)
    ' Walks the clone from the field's run to the end of the paragraph. Runs that lie wholly
    ' inside the field are not copied back, which deletes them.
    Dim oCurrent As Aspose.Words.Node = oNodeToStopAt
    Dim oTrailingRun As Aspose.Words.Run = Nothing
    While oCurrent IsNot Nothing

      oRun = TryCast(oCurrent, Aspose.Words.Run)

      If oRun IsNot Nothing Then

        If fMergeFieldFinished Then
          If oTrailingRun Is Nothing Then
            ' After the field has ended, later runs are copied over. If the field's own run had no
            ' text after "}", the first of these becomes the returned run.
            oTrailingRun = oParagraph.AppendChild(oRun.Clone(False))
          Else
            oParagraph.AppendChild(oRun.Clone(False))
          End If
        Else

          'Look for the start of the field, or its end if it has already started
          Dim nPosition As Integer = CInt(IIf(Not (fMergeFieldStarted), oRun.Text.IndexOf("{"), -1))
          ' Searches for "}" from the "{" position, so a "}" earlier in the same run is ignored.
          ' Once the field has started, nPosition is -1 and the search starts at 0. Example: "a
          ' {X} b" gives nPosition 2, nFinished 4, before "a ", after " b".
          Dim nFinished As Integer = oRun.Text.IndexOf("}", Math.Max(nPosition, 0))
          If nPosition > -1 Then
            'Save the text from the start of the merge field name to the start of the field (inclusive), if any
            Dim sBeforeField As String = oRun.Text.Substring(0, nPosition)
            If Not (M2Common.Util.Empty(sBeforeField)) Then
              oParagraph.AppendChild(New Aspose.Words.Run(oParagraph.Document, sBeforeField))
            End If
            fMergeFieldStarted = True
          End If
          If nFinished >= 0 Then
            Dim sAfterField As String = oRun.Text.Substring(nFinished + 1)
            If Not (M2Common.Util.Empty(sAfterField)) Then
              oTrailingRun = CType(oParagraph.AppendChild(New Aspose.Words.Run(oParagraph.Document, sAfterField)), Aspose.Words.Run)
            End If
            'End the field
            fMergeFieldFinished = True
          End If

        End If

      Else
        'Add the non-run node (likely a fieldstart, fieldseparator, or fieldend) into the paragraph
        oParagraph.AppendChild(oCurrent.Clone(False))
      End If

      oCurrent = oCurrent.NextSibling

    End While

    If (oTrailingRun Is Nothing) Then
      ' An empty run is appended so the caller always gets an insertion point, even when nothing
      ' follows the field.
      oTrailingRun = CType(oParagraph.AppendChild(New Aspose.Words.Run(oParagraph.Document, "")), Aspose.Words.Run)
    End If

    Return oTrailingRun

  End Function

#End Region

  '-----------------------------------------------------------------------------
  <MergeField("Attendee")> Function FillAttendee(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

    Dim oAttendance As AttendanceRow

    ' The first modifier is required. It selects the attendee either by numeric Sort or by Title.
    If oModifiers.Count = 0 Then Return FormatValue(String.Empty, oModifiers)

    Dim sModifier As String = oModifiers(0)

    If IsNumeric(sModifier) Then
      Dim nSort As Integer = Convert.ToInt32(sModifier)
      oAttendance = moGenerator.GetAttendee("Sort=" & nSort, "")
    ElseIf sModifier = "*" Then
      'Special merge field portion for skipping this merge field entirely
      'at numeric index values, cut down on searching and handle this merge
      'field when we encounter it from the document nodes - otherwise, this 
      'will cause a rescan of the entire document for each attendee!
      Return CReplacingSkip
    Else
      ' The modifier is placed inside single quotes in the filter expression, with any single quote doubled.
      oAttendance = moGenerator.GetAttendee("Title='" & sModifier.Replace("'", "''") & "'", "")
    End If

    If oAttendance Is Nothing Then Return FormatValue(String.Empty, oModifiers)

    Return FormatValue(oAttendance, oModifiers)

  End Function

  '-----------------------------------------------------------------------------
  <MergeField("RollCall")> Function FillRollCall(ByVal oNode As Aspose.Words.Node, ByVal oModifiers As List(Of String)) As String

    ' Only roll call items produce output. On any other item the field is simply formatted as
    ' empty.
    If moGenerator.CurrentItem.ItemType <> CInt(M2Common.MinutesItemType.RollCall) Then Return FormatValue(String.Empty, oModifiers)

    If moGenerator.GeneratingAgenda Then
      GenerateAgendaRollCallTable(oNode)
    Else
      GenerateMinutesRollCallTable(oNode, oModifiers)
    End If

    'Try to remove the extra empty paragraph after the RollCall table if it has one
    Dim oParaComp As Aspose.Words.CompositeNode = oNode.ParentNode
    ' This only applies when a table directly follows the field's paragraph.
    If (oParaComp IsNot Nothing AndAlso oParaComp.NextSibling IsNot Nothing AndAlso oParaComp.NextSibling.NodeType = Aspose.Words.NodeType.Table) Then
      Dim oAfterTableNode As Aspose.Words.Node = oParaComp.NextSibling.NextSibling
      If (oAfterTableNode IsNot Nothing AndAlso oAfterTableNode.NodeType = Aspose.Words.NodeType.Paragraph AndAlso M2Common.Util.Empty(oAfterTableNode.Range.Text)) Then
        ' Removed before EraseMergeField runs, since that call may remove the field paragraph and
        ' change which nodes are siblings.
        oAfterTableNode.Remove()
      End If
    End If

    EraseMergeField(oNode, True)
    Return CReplacingStop

  End Function

  Private Sub GenerateAgendaRollCallTable(ByVal oNode As Aspose.Words.Node)

    Dim asHeading() As String = Nothing
    ' With no members, Formal writes nothing, List writes only ".", and the table formats get just
    ' a header row.
    Dim aoMembers() As UserAccountRow = moGenerator.DataCacheUtil.GetMembers(moGenerator.MeetingGroupID)

    Select Case moGenerator.RollCallFormat
      Case RollCallFormat.None
        Exit Sub
      Case RollCallFormat.Formal
        Dim oBuilder As New Aspose.Words.DocumentBuilder(CType(oNode.Document, Aspose.Words.Document))
        oBuilder.MoveTo(oNode)
        For Each oMember As UserAccountRow In aoMembers
          Dim sInsert As String = ControlChars.Tab & moGenerator.DataCacheUtil.GetUserFullName(oMember.UserID, "Unknown") & ControlChars.Tab & moGenerator.DataCacheUtil.GetUserTitle(oMember.UserID, moGenerator.MeetingGroupID, moGenerator.MeetingRow.MeetingID, Nothing)
          oBuilder.Writeln(sInsert)
        Next
        Exit Sub
      Case RollCallFormat.List
        Dim oBuilder As New Aspose.Words.DocumentBuilder(CType(oNode.Document, Aspose.Words.Document))
        oBuilder.MoveTo(oNode)
        ' Despite its name, the flag turns True after the first member is written, so a comma goes
        ' before every name but the first. Example: "Name1: ____________, Name2: ____________."
        Dim fFirst As Boolean = False
        For Each oMember As UserAccountRow In aoMembers
          oBuilder.Write(IIf(fFirst, ", ", String.Empty) & moGenerator.DataCacheUtil.GetUserFormalName(oMember.UserID, moGenerator.MeetingGroupID, moGenerator.MeetingRow.MeetingID, "Unknown") & ": ____________")
          fFirst = True
        Next
        oBuilder.Write(".")
        Exit Sub
      Case RollCallFormat.Table
        asHeading = New String() {"Attendee Name", "Organization", "Title", "Status", "Arrived"}
      Case RollCallFormat.TableNoOrg
        asHeading = New String() {"Attendee Name", "Title", "Status", "Arrived"}
      Case RollCallFormat.TableCheckbox
        asHeading = New String() {"Attendee Name", "Present", "Absent", "Late", "Arrived"}
    End Select

    ' Reached only for the table formats. Any other value leaves the document unchanged.
    If (asHeading Is Nothing) Then Exit Sub

    Dim oTable As New TableBuilder(oNode.ParentNode, asHeading.Length, 95, Aspose.Words.Tables.PreferredWidthType.Points)
    Dim oRow As Aspose.Words.Tables.Row = oTable.InsertRow(False)

    ' The header row has one cell per heading, so the index stays within asHeading.
    For cloop As Integer = 0 To oRow.Count - 1
      oTable.WriteText(oRow, cloop, asHeading(cloop), "", 0, True)
    Next

    For Each oMember As UserAccountRow In aoMembers
      Dim oMemberRow As Aspose.Words.Tables.Row = oTable.InsertRow(False)
      Select Case moGenerator.RollCallFormat
        Case RollCallFormat.TableNoOrg
          oTable.WriteText(oMemberRow, 0, moGenerator.DataCacheUtil.GetUserFullName(oMember.UserID, "Unknown"), "", 0, False)
          If Not (oMember.IsTitleNull) Then oTable.WriteText(oMemberRow, 1, oMember.Title, "", 0, False)
          ' The status column is pre-printed for marking by hand. Arrived, the last column, is
          ' left blank in every table format, and so is Title when it is null.
          oTable.WriteText(oMemberRow, 2, " Pr / Ab / Lt ", "", 0, False)
        Case RollCallFormat.Table
          oTable.WriteText(oMemberRow, 0, moGenerator.DataCacheUtil.GetUserFullName(oMember.UserID, "Unknown"), "", 0, False)
          oTable.WriteText(oMemberRow, 1, moGenerator.AgencySettings.AgencyName, "", 0, False)
          If Not (oMember.IsTitleNull) Then oTable.WriteText(oMemberRow, 2, oMember.Title, "", 0, False)
          oTable.WriteText(oMemberRow, 3, " Pr / Ab / Lt ", "", 0, False)
        Case RollCallFormat.TableCheckbox
          oTable.WriteText(oMemberRow, 0, moGenerator.DataCacheUtil.GetUserFormalName(oMember.UserID, moGenerator.MeetingGroupID, moGenerator.MeetingRow.MeetingID, "Unknown"), "", 0, False)
          oTable.DrawCheckbox(oMemberRow, 1, False, 13)
          oTable.DrawCheckbox(oMemberRow, 2, False, 13)
          oTable.DrawCheckbox(oMemberRow, 3, False, 13)
      End Select
    Next

    'Tweak the formatting of the table (proportions and styles of data)
    'Start header row formatting
    For Each oCell As Aspose.Words.Tables.Cell In oRow.Cells
      oCell.CellFormat.Shading.BackgroundPatternColor = MergeFieldConstants.CTableVeryLightGray
      AsposeHelper.SetCellAlignment(oCell, Aspose.Words.ParagraphAlignment.Center)
      ' Preferred widths are set to zero here and below, and AutoFitToContents then sizes the
      ' columns.
      oCell.CellFormat.PreferredWidth = Aspose.Words.Tables.PreferredWidth.FromPoints(0)
    Next
    ' Comes after the loop that centers every header cell, so only the name heading ends up
    ' left-aligned.
    AsposeHelper.SetCellAlignment(oRow.Cells(0), Aspose.Words.ParagraphAlignment.Left)
    'End header row formatting
    For Each oCell As Aspose.Words.Tables.Cell In oTable.GetCells(False)
      oCell.CellFormat.PreferredWidth = Aspose.Words.Tables.PreferredWidth.FromPoints(0)
      ' In the checkbox format every cell except the first in its row is centered. Names stay
      ' left-aligned.
      If (moGenerator.RollCallFormat = RollCallFormat.TableCheckbox) And Not (oCell.IsFirstCell) Then
        AsposeHelper.SetCellAlignment(oCell, Aspose.Words.ParagraphAlignment.Center)
      Else
        AsposeHelper.SetCellAlignment(oCell, Aspose.Words.ParagraphAlignment.Left)
      End If
    Next
    oTable.Table.AutoFit(Aspose.Words.Tables.AutoFitBehavior.AutoFitToContents)
    oTable.Table.Alignment = Aspose.Words.Tables.TableAlignment.Center

    oTable.SetBorders(System.Drawing.Color.Black, MergeFieldConstants.CTableLightGray)
    oTable.FinishTable()

  End Sub

#End Region

End Class
