' Carries a whole outline as a flat array of items plus a count. Merge combines two such messages
' through MergeUtil. MergeInto maps the items to OutlineItem objects, merges them with an existing
' tree and fills that tree only when the result has the expected size.
Imports System.Runtime.Serialization

Imports EBoardroom.Mapping
Imports M2Common
Imports M2Common.Model
Imports M2Common.Model.Abstraction

Namespace Messages
    <Serializable()> _
    Public Class OutlineMessage
        Implements IEBoardroomMessage

#Region "Serialized Properties"
        <DataMember()>
        Public Property AllItems As OutlineItemMessage()

        <DataMember()>
        Public Property TotalItemCount As Integer

#End Region

        Public Sub Merge(other As OutlineMessage)
            ' Both AllItems arrays must be set, because Cast on Nothing throws.
            Dim oLeft As List(Of IMergeable(Of OutlineItemMessage)) = Me.AllItems.Cast(Of IMergeable(Of OutlineItemMessage)).ToList()
            Dim oRight As List(Of IMergeable(Of OutlineItemMessage)) = other.AllItems.Cast(Of IMergeable(Of OutlineItemMessage)).ToList()
            Me.AllItems = M2Common.MergeUtil.Merge(Of OutlineItemMessage)(oLeft, oRight, False).ToArray()
            ' The count is reset to the merged length rather than taken from other.TotalItemCount.
            Me.TotalItemCount = Me.AllItems.Length
        End Sub

        Public Function MergeInto(root As Abstraction.OutlineRoot, totalCount As Integer) As Boolean
            Try
                Dim existingItems As OutlineItem() = root.Traverse.ToArray()
                Dim mergeFrom As OutlineItem() = Me.AllItems.Select(Function(i) i.ToOutlineItem).ToArray()
                Dim merged As OutlineItem() = MergeUtil.Merge(existingItems, mergeFrom, False).ToArray()

                ' A mismatch leaves the tree untouched and returns False; for example, 10 merged
                ' items against an expected 12 gives False.
                If (merged.Count <> totalCount) Then
                    Return False
                Else
                    root.FillChildren(merged)
                    Return True
                End If
            Catch e As Exception
                ' Any error, including one from FillChildren, is wrapped with the original kept as
                ' the inner exception.
                Throw New Exception("Unable to merge Agenda changes", e)
            End Try
        End Function
    End Class

End Namespace
