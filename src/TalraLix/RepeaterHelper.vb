Friend Class RepeaterHelper

    ''' <summary>
    ''' Repeaters resolve in this order, and each one finishes all its blocks before the next one
    ''' starts.
    ''' </summary>
    Private Shared Function GetRepeaters(generator As Generator, mergeFieldReplacer As MergeFieldReplacer) As IMergeFieldRepeater()
        Return {New LegHistoryRepeater(generator, mergeFieldReplacer),
                New RollCallRepeater(generator, mergeFieldReplacer),
                New VoterRepeater(generator, mergeFieldReplacer)}
    End Function

    ''' <remarks>Repeater blocks are resolved with the item in the block selected - blocks with matching items are filled in, blocks with no match are removed.</remarks>
    Public Shared Sub ProcessRepeaterBlocks(generator As Generator, mergeFieldReplacer As MergeFieldReplacer)
        'import inline blocks
        Dim repeaters() As IMergeFieldRepeater = GetRepeaters(generator, mergeFieldReplacer)
        For i As Integer = 0 To repeaters.Length - 1
            repeaters(i).Resolve()
        Next
    End Sub

End Class
