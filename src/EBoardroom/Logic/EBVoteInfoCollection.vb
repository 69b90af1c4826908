Imports EBoardroom.Messages
Imports M2Common
Imports System.Runtime.CompilerServices
Imports M2Common.Model.Abstraction

Namespace Logic

''' <summary>
''' Vote history, with a per-ID cache for single-item lookups.
''' </summary>
Public Class EBVoteInfoCollection
  Implements Mapping.ITransferable(Of VoteHistoryMessage)

  Private mLock As New Object
	Private mItems() As EBVoteInfo

	Public Property Items() As EBVoteInfo()
		Get
			Return mItems
		End Get
		Set(ByVal value As EBVoteInfo())
			' The cache must be emptied on every swap, because its entries, including cached
			' misses, describe the old array.
			SyncLock mLock
				mItems = value
				mLookup.Clear()
        EBInspector.Inspect(Me)
      End SyncLock
		End Set
	End Property

	Private mLookup As New Dictionary(Of Long, EBVoteInfo)

  Public Function ToDTO() As VoteHistoryMessage Implements Mapping.ITransferable(Of VoteHistoryMessage).ToDTO
    Return New VoteHistoryMessage With {
      .Items = M2Common.Util.SelectArray(Items, Function(o) o.ToDTO())
    }
	End Function

  ''' <summary>
  ''' Assigns through the Items setter so the lookup cache is reset.
  ''' </summary>
  Public Sub FromDTO(message As VoteHistoryMessage) Implements Mapping.ITransferable(Of VoteHistoryMessage).FromDTO
    Dim items As New List(Of EBVoteInfo)
    For Each v In message.Items
      Dim infoItem As New EBVoteInfo
      infoItem.FromDTO(v)
      items.Add(infoItem)
    Next
		Me.Items = items.ToArray()
  End Sub

  Public Sub Merge(ByVal voteInfo As EBVoteInfo)
    ' Merge also goes through the setter, so the cache is cleared after every merge.
    Items = MergeUtil.Merge(Items, voteInfo).ToArray()
  End Sub

  Public Sub Merge(ByVal other As EBVoteInfoCollection)
    Items = MergeUtil.Merge(Items, other.Items, False).ToArray()
  End Sub

  Public Function GetVoteInfo(ByVal items() As Long, _
		  ByVal defaultInfo As EBVoteInfo, _
		  ByVal matchExactOnly As Boolean) As EBVoteInfo
    ' Items should be ordered, because we decided for a merge where
    '   topic has ID 1 and subtopic has ID 1.5. Agenda item currently can have
    '   the same ID as the topic, so these topics correspond to the parent and 
    '   actual vote, respectively.
    '  06/18/2012: voter can vote on both topic and subtopic
    If items.Length = 1 AndAlso mLookup.ContainsKey(items(0)) Then
			' Cache as we go; this will greatly speed up lookups
			Dim result = mLookup(items(0))
			' Nothing marks an earlier miss. Here a copy of defaultInfo is returned, as on a
			' first miss.
			If result Is Nothing Then
				' See below for explanation.
				If defaultInfo Is Nothing Then Return Nothing
				Return defaultInfo.Copy()
			Else
				Return result
			End If
		Else
			' Sorting rebinds only the local parameter, so the caller's array keeps its order.
			' IsMatch receives the IDs in ascending order.
			items = (From i In items Order By i).ToArray
			' start off with exact match...
			' ie if there is no exact match, we do figure out if there is a parent.		
			For Each i In Me.Items
				If i.IsMatch(items) Then
					' Only exact single-ID hits are cached; partial matches are searched again on
					' every call.
					If items.Length = 1 Then mLookup.Add(items(0), i)
					Return i
				End If
      Next
      If Not matchExactOnly Then
        For Each i In Me.Items
          If i.IsPartialMatch(items) Then
            Return i
          End If
        Next
      End If
      ' A miss of both scans is cached as Nothing, so repeated lookups of that ID skip both scans.
      If items.Length = 1 AndAlso Not matchExactOnly Then
        ' Only add null answers to the lookup (not copied values)
        mLookup.Add(items(0), Nothing)
      End If
      ' Returns a copy so the caller can fill it as a template without changing the shared
      ' default.
      If defaultInfo Is Nothing Then Return Nothing
      ' For no match - return copy of default info so that it can be used as a template
      Return defaultInfo.Copy()
		End If

	End Function
End Class

End Namespace
