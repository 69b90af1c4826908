' Repeats the "LegHistory" tagged block of a template once per history entry of one resolution.
' GetDataItems collects an entry for every approval row and every minutes item and orders them by
' date. While a row is generated, every field starting with "Historic" is resolved against the
' current entry by a HistoricMergeFieldResolver that shares this repeater's generator and
' replacer.
Imports System.Collections.Generic
Imports System.Linq
Imports Aspose.Words
Imports M2Common

Class LegHistoryRepeater
  Inherits RepeaterBase(Of LegHistoryItem)

#Region "Member Variables"
  Private mHistoricMergeFieldResolver As HistoricMergeFieldResolver
#End Region

  Public Sub New(generator As Generator, mergeFieldReplacer As MergeFieldReplacer)
    MyBase.New(generator, mergeFieldReplacer)
    mHistoricMergeFieldResolver = New HistoricMergeFieldResolver(generator, mergeFieldReplacer)
  End Sub

  Protected Overrides ReadOnly Property TagName() As String
    Get
      Return "LegHistory"
    End Get
  End Property

  Public Overrides Function ResolveMergeField(field As String, node As Node, modifiers As System.Collections.Generic.List(Of String), replacer As MergeFieldReplacer) As String
    Return mHistoricMergeFieldResolver.ResolveHistoryMergeField(CurrentDataItem, field, node, modifiers)
  End Function

  Public Overrides Function ShouldResolveMergeField(field As String, modifiers As System.Collections.Generic.List(Of String)) As Boolean
    ' Only the prefix is checked, case-insensitively. The resolver decides whether the full name
    ' is known.
    Return field.StartsWith("Historic", StringComparison.OrdinalIgnoreCase)
  End Function

  Protected Overrides Function GetDataItems(generator As Generator) As IEnumerable(Of LegHistoryItem)
    Dim resolution As DB_1_0.ResolutionRow = Nothing
    ' A printout uses its own resolution row. Otherwise the resolution comes from the current
    ' item, and when there is none the list stays empty.
    If generator.GeneratingPrintout Then
      resolution = generator.PrintoutRow
    Else
      Dim currentItem = generator.CurrentItem
      If currentItem.HasResolution Then
        resolution = currentItem.GetResolution()
      End If
    End If

    Dim allItems As IList(Of LegHistoryItem) = New List(Of LegHistoryItem)
    If resolution IsNot Nothing Then
      For Each workflow In resolution.GetResolutionApprovalRows
        allItems.Add(New LegHistoryItem(workflow))
      Next
      For Each minutesItem In resolution.GetMinutesItemRows
        allItems.Add(New LegHistoryItem(minutesItem))
      Next
    End If

    ' OrderBy is stable, so entries with equal dates keep workflow entries ahead of meeting
    ' entries. Invalid entries with a default date come first.
    Return allItems.OrderBy(Function(i) i.Date).ToArray
  End Function
End Class
