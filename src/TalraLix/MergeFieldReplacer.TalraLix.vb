Imports M2Common

' The rest of MergeFieldReplacer: the date format a date-list field uses.
Partial Friend Class MergeFieldReplacer

    ''' <summary>
    ''' The date format is the last modifier, as FormatValue(Date, modifiers) takes it; with none,
    ''' the short date pattern.
    ''' </summary>
    Private Function GetFormattingDateOption(ByVal oModifiers As List(Of String)) As String
        If oModifiers.Count > 0 AndAlso Not Util.Empty(oModifiers(oModifiers.Count - 1)) Then Return oModifiers(oModifiers.Count - 1)
        Return Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
    End Function

End Class
