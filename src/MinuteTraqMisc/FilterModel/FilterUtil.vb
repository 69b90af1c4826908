Imports System.Text

Namespace FilterModel
Public Module FilterUtil
    ''' <summary>
    ''' Gets the QueryString based on the values provided in a MediaEventListFilter.
    ''' </summary>
    ''' <param name="filter">A MediaEventListFilter object populated with item for the criterion to filter on.</param>
    ''' <returns>A string representation of the media event filter.</returns>
    ''' <remarks>Does not include media criteria </remarks>
    Public Function GetQueryString(filter As MediaEventListFilter) As String
        Dim sb As New StringBuilder
        If filter IsNot Nothing Then
            If filter.DateRange IsNot Nothing Then
                sb.AppendFormat("{0}Range={1}", GetQueryStringCommandCharacter(sb), filter.DateRange.ToQueryStringFormat())
            End If
            ' A limit of zero or less is left out rather than sent.
            If filter.MediaEventLimit > 0 Then
                sb.AppendFormat("{0}resultCountLimit={1}", GetQueryStringCommandCharacter(sb), filter.MediaEventLimit)
            End If
            If Not filter.MediaEventType Is Nothing Then
                sb.AppendFormat("{0}mediaEventTypeID={1}", GetQueryStringCommandCharacter(sb), filter.MediaEventType.ID)
            End If
        End If
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Gets the character used to start a query string command
    ''' </summary>
    ''' <param name="currentQuery">The current query string to be extended</param>
    ''' <returns>If the query is empty, returns "?" otherwise "&"</returns>
    Private Function GetQueryStringCommandCharacter(currentQuery As StringBuilder) As String
        ' The first parameter is detected by the builder being empty, so nothing may be written to
        ' it beforehand.
        If currentQuery.Length > 0 Then Return "&"
        Return "?"
    End Function
End Module
End Namespace
