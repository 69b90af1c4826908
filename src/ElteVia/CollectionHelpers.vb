''' <summary>
''' Small list helpers the presentation models use.
''' </summary>
Public Module CollectionHelpers

    ''' <summary>
    ''' The given items that are not Nothing, in their order: (a, Nothing, b) gives {a, b}.
    ''' </summary>
    Public Function CreateListWhereNotNull(Of T As Class)(ParamArray items As T()) As List(Of T)
        Dim oList As New List(Of T)
        If items Is Nothing Then Return oList
        For Each oItem As T In items
            If oItem IsNot Nothing Then oList.Add(oItem)
        Next
        Return oList
    End Function

    ''' <summary>
    ''' Adds the item to the list and hands it back, so a new item can be added and kept in one step.
    ''' </summary>
    <Runtime.CompilerServices.Extension>
    Public Function AddItemAndReturn(Of T)(list As List(Of T), item As T) As T
        list.Add(item)
        Return item
    End Function

End Module
