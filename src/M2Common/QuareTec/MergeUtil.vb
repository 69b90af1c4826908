Imports M2Common
Namespace Global.M2Common
Public Module MergeUtil
    ''' <summary>
    ''' Merges the original array with the new array.
    ''' </summary>
    ''' <remarks>
    ''' If the original array is empty, the new value will be set as original value for that specific row. 
    ''' But the original value is never modified. So the old value of the original is never lost.
    ''' </remarks>
    ''' <param name="original">Original values array.</param>
    ''' <param name="newItems">New values to be merged.</param>
    ''' <param name="isSoftMerge">When true, soft merge will keep everything in the merged array. This is a true union of the items.</param>
	<System.Runtime.CompilerServices.Extension>
	Public Function MergeArray(Of T)(original As IMergeable(Of T)(), newItems As IMergeable(Of T)(), Optional isSoftMerge As Boolean = False) As IEnumerable(Of T)
        Return Merge(original, newItems, isSoftMerge)
    End Function


    ''' <summary>
    ''' Merges the original array with the new array.
    ''' </summary>
    ''' <remarks>
    ''' If the original array is empty, the new value will be set as original value for that specific row. 
    ''' But the original value is never modified. So the old value of the original is never lost.
    ''' </remarks>
    ''' <param name="original">Original values array.</param>
    ''' <param name="newItems">New values to be merged.</param>
    ''' <param name="isSoftMerge">When true, soft merge will keep everything in the merged array. This is a true union of the items.</param>
	<System.Runtime.CompilerServices.Extension>
	Public Function Merge(Of T)(original As IEnumerable(Of IMergeable(Of T)), newItems As IEnumerable(Of IMergeable(Of T)), Optional isSoftMerge As Boolean = False) As IEnumerable(Of T)
        Dim mergedList As New List(Of IMergeable(Of T))
        ' The new items are copied so matched ones can be removed without touching the caller's
        ' sequence. A Nothing newItems throws ArgumentNullException here.
        Dim newItemsOriginal As New LinkedList(Of IMergeable(Of T))(newItems)
        For Each row In original

            'Set an item to merge with
            Dim toMeerge As IMergeable(Of T) = Nothing

            'Get all the item that existis in the item list for the 
            For Each liveOriginal In newItemsOriginal.ToArray
                'If both items exists in the original row collection
                If row.IsSameItem(liveOriginal) Then

                    'If the original Item existes merge with it. 
                    'The new data has to be the ne and original how has always to be the original
                    'Lets say we have a "new item */ original item"
                    'in this case the original * will be used for basic data, and every thing else will be form the new
                    Dim singleMerge = row.MergeNewValue(liveOriginal)
                    ' When MergeNewValue returns Nothing, the new item stays unmatched and is
                    ' appended at the end as a separate item. If several new items merge with one
                    ' row, the last one wins but all of them are removed.
                    If singleMerge IsNot Nothing Then
                        'The row to be merged is the first of its kind
                        toMeerge = singleMerge
                        'The second instance of the row will be a new unique row and should not be added to the list.
                        newItemsOriginal.Remove(liveOriginal)
                    End If

                End If

            Next

            'If there is anything to merge add the new row coping the old value from the original
            'When soft delete we ignored everything that is not in the server seeds like removed items.
            If toMeerge IsNot Nothing Then
                ' Merged items flagged WasDeleted are dropped unless soft merging. Originals with
                ' no match are always kept.
                If isSoftMerge OrElse Not toMeerge.WasDeleted Then ' when not soft merge then do not add removed data
                    mergedList.Add(toMeerge)
                End If
            Else
                'If there is nothign to merge just add the original row, since it was not modified
                mergedList.Add(row)
            End If
        Next

        'At this point we covered the items that where edited in the original.
        'If there are any items left in the new items list they will be added to the table here since there was
        'no original data to be edited.
        For Each newItemRow In newItemsOriginal
            ' Leftover new items follow all originals, in their input order.
            mergedList.Add(newItemRow)
        Next

        ' The query is lazy, so Value is read only when the result is enumerated.
        Return (From o In mergedList Select o.Value)

    End Function

    ''' <summary>
    ''' Merge es the original array with the new array. 
    ''' </summary>
    ''' <remarks>
    ''' In the case where there are two objects (an item from the original array and an item from the new array) then merge the two 
    ''' into a new object which will use the data retrieved from the new object but populated with the original ID. This will 
    ''' cause the original object to be replaced by the newly created one.
    ''' </remarks>
    ''' <param name="original">Original item to be compared and the id considered.</param>
    ''' <param name="newItem">New values to be merged.</param>
    ''' <returns>A collection of T representing the new merged value compred against the Original.</returns>
	<System.Runtime.CompilerServices.Extension>
	Public Function Merge(Of T)(original As IEnumerable(Of IMergeable(Of T)), newItem As IMergeable(Of T)) As IEnumerable(Of T)
        ' isSoftMerge stays False here, so a merge that reports WasDeleted removes the item.
        Return original.Merge({newItem})
    End Function

End Module
End Namespace
