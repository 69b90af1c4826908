' Turns a "Historic..." merge field into text for one history entry. ResolveHistoryMergeField
' matches the field name case-insensitively and hands the entry, the document node and the
' modifiers to one resolver. Most resolvers pass a property of the entry to the shared
' MergeFieldReplacer's FormatValue, so the modifiers are applied the same way for every field.
' Comments and motion block text for meeting entries are handled differently: a temporary
' AgendaOrMinutesItem is built from the originating minutes row, and the replacer's fill method
' runs inside a callback passed to the generator's OverrideCurrentItem.
Imports System.Collections.Generic
Imports System.Linq
Imports Aspose.Words
Imports M2Common

Class HistoricMergeFieldResolver
  Public Sub New(generator As Generator, mergeFieldReplacer As MergeFieldReplacer)
    mGenerator = generator
    mMergeFieldReplacer = mergeFieldReplacer
  End Sub

  Private mGenerator As Generator
  Private mMergeFieldReplacer As MergeFieldReplacer

  ''' <summary>
  ''' A name outside these eight throws, and that includes other names starting with "Historic",
  ''' which LegHistoryRepeater still routes here because it checks only the prefix.
  ''' </summary>
  Public Function ResolveHistoryMergeField(item As LegHistoryItem, field As String, node As Node, modifiers As List(Of String)) As String
    If Util.EqualsIgnoreCase(field, "HistoricDate") Then
      Return ResolveHistoricDate(item, node, modifiers)
    ElseIf Util.EqualsIgnoreCase(field, "HistoricRevision") Then
      Return ResolveHistoricRevision(item, node, modifiers)
    ElseIf Util.EqualsIgnoreCase(field, "HistoricUser") Then
      Return ResolveHistoricUser(item, node, modifiers)
    ElseIf Util.EqualsIgnoreCase(field, "HistoricDepartment") Then
      Return ResolveHistoricDepartment(item, node, modifiers)
    ElseIf Util.EqualsIgnoreCase(field, "HistoricAction") Then
      Return ResolveHistoricAction(item, node, modifiers)
    ElseIf Util.EqualsIgnoreCase(field, "HistoricResult") Then
      Return ResolveHistoricResult(item, node, modifiers)
    ElseIf Util.EqualsIgnoreCase(field, "HistoricComments") Then
      Return ResolveHistoricComments(item, node, modifiers)
    ElseIf Util.EqualsIgnoreCase(field, "HistoricMotionBlockText") Then
      Return ResolveHistoricMotionBlockText(item, node, modifiers)
    Else
      Throw New Exception(field & " is not implemented")
    End If
  End Function

  Private Function ResolveHistoricDate(item As LegHistoryItem, node As Node, modifiers As List(Of String)) As String
    Return mMergeFieldReplacer.FormatValue(item.Date, modifiers)
  End Function

  Private Function ResolveHistoricRevision(item As LegHistoryItem, node As Node, modifiers As List(Of String)) As String
    ' The revision shown is the one in force when the history entry happened, not the resolution's
    ' current revision.
    Dim revNum As Short = GetHistoryRevisionNum(item)
    Return mMergeFieldReplacer.FormatValue(Util.RevisionNumToString(revNum, ""), modifiers)
  End Function

  ''' <summary>
  ''' Walks the revision rows in ascending RevisionNum and treats each one as a window that starts
  ''' where the previous one ended (the first starts at the resolution's creation time) and ends,
  ''' exclusively, at its ValidThrough. For example, with Created at T0, revision 1 valid through T1
  ''' and revision 2 valid through T2, an entry dated between T1 and T2 gives 2. An entry that falls
  ''' in no window gets the resolution's own RevisionNum.
  ''' </summary>
  Private Function GetHistoryRevisionNum(item As LegHistoryItem) As Short
    Dim resolutionCreatedTime As DateTime = item.Resolution.Created
    For Each row In item.Resolution.GetDocRevisionRows().OrderBy(Function(r) r.RevisionNum)
      If item.Date >= resolutionCreatedTime AndAlso item.Date < row.ValidThrough Then
        Return row.RevisionNum
      End If
      ' Moving the window start here is what keeps the windows contiguous; without it every window
      ' would start at Created.
      resolutionCreatedTime = row.ValidThrough
    Next
    Return item.Resolution.RevisionNum
  End Function

  Private Function ResolveHistoricUser(item As LegHistoryItem, node As Node, modifiers As List(Of String)) As String
    Dim displayUser As DB_1_0.UserAccountRow = item.User
    ' A workflow entry that has a department shows no user, so a step assigned to a department is
    ' shown under that department only. The "ShowAlways" modifier, matched case-sensitively by
    ' List.Contains, keeps the user.
    If Not modifiers.Contains("ShowAlways") AndAlso item.Type = LegHistoryType.Workflow AndAlso item.Department IsNot Nothing Then
      displayUser = Nothing
    End If

    ' A missing user still goes through FormatValue, as an empty string, so the modifiers are
    ' applied to blank output too.
    If displayUser Is Nothing Then
      Return mMergeFieldReplacer.FormatValue("", modifiers)
    Else
      Return mMergeFieldReplacer.FormatValue(displayUser, modifiers)
    End If
  End Function

  Private Function ResolveHistoricDepartment(item As LegHistoryItem, node As Node, modifiers As List(Of String)) As String
    Dim displayDepartment As DB_1_0.DepartmentRow = item.Department
    If displayDepartment Is Nothing Then
      Return mMergeFieldReplacer.FormatValue("", modifiers)
    Else
      Return mMergeFieldReplacer.FormatValue(displayDepartment, modifiers)
    End If
  End Function

  Private Function ResolveHistoricAction(item As LegHistoryItem, node As Node, modifiers As List(Of String)) As String
    Return mMergeFieldReplacer.FormatValue(item.Action, modifiers)
  End Function

  Private Function ResolveHistoricResult(item As LegHistoryItem, node As Node, modifiers As List(Of String)) As String
    Return mMergeFieldReplacer.FormatValue(item.Result, modifiers)
  End Function

  Private Function ResolveHistoricComments(item As LegHistoryItem, node As Node, modifiers As List(Of String)) As String
    ' For workflow entries the comment comes from the approval row, and a null comment becomes an
    ' empty string before formatting.
    If item.Type = LegHistoryType.Workflow Then
      Dim comment As String = ""
      If Not item.OriginalApprovalRow.IsCommentNull Then
        comment = item.OriginalApprovalRow.Comment
      End If
      Return mMergeFieldReplacer.FormatValue(comment, modifiers)

    ElseIf item.Type = LegHistoryType.Meeting Then
      ' Meeting entries have no comment of their own. FillItemComments runs inside the
      ' OverrideCurrentItem callback with a temporary item wrapping the originating minutes row,
      ' and its result is captured through the closure variable.
      Dim tempItem = New AgendaOrMinutesItem(item.OriginMinutesItem, item.Resolution.DS)
      Dim resolvedData As String = Nothing
      mGenerator.OverrideCurrentItem(tempItem, Sub(g As Generator) _
                                              resolvedData = mMergeFieldReplacer.FillItemComments(node, modifiers))
      Return resolvedData

    Else
      Throw New NotImplementedException("Unsupported type")
    End If
  End Function

  Private Function ResolveHistoricMotionBlockText(item As LegHistoryItem, node As Node, modifiers As List(Of String)) As String
    ' Only meeting entries have motion block text. Every other type yields the formatted empty
    ' string instead of throwing, unlike the comments resolver.
    If item.Type = LegHistoryType.Meeting Then
      Dim tempItem = New AgendaOrMinutesItem(item.OriginMinutesItem, item.Resolution.DS)
      Dim resolvedData As String = Nothing
      mGenerator.OverrideCurrentItem(tempItem, Sub(g As Generator) _
                                                 resolvedData = mMergeFieldReplacer.FillMotionBlockText(node, modifiers))
      Return resolvedData

    Else
      Return mMergeFieldReplacer.FormatValue("", modifiers)
    End If
  End Function
End Class
