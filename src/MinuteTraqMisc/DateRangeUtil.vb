''' <summary>
''' Treats a missing range, or one with neither start nor end date, as empty.
''' </summary>
Public Module DateRangeUtil
    <Runtime.CompilerServices.Extension()>
    Function IsEmpty(range As DateRange) As Boolean
        Return range Is Nothing OrElse
            (Not range.StartDate.HasValue AndAlso
            Not range.EndDate.HasValue)
    End Function
End Module
