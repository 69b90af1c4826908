Imports System.Runtime.CompilerServices

' Members of Util that 005 EBoardroom (and 020) call and that Util lacked.
Partial Public Module Util

	''' <summary>
	''' Minutes passed since the moment.
	''' </summary>
	<Extension()>
	Public Function MinutesAgo(ByVal Moment As DateTime) As Double
		Return (DateTime.Now - Moment).TotalMinutes
	End Function

	''' <summary>
	''' ColumnName (or the source column's own name when empty) IN (the values of the column in the
	''' rows of its table that match the filter and the row states; deleted rows give their
	''' original values).
	''' </summary>
	Public Function SQLIn(ByVal SourceColumn As DataColumn, ByVal Filter As String, ByVal ColumnName As String, ByVal RowState As DataViewRowState) As String
		Return SQLIn(SourceColumn.ColumnName, SourceColumn.Table, Filter, ColumnName, RowState)
	End Function

End Module
