' FindTableRows on a typed table, so the row type comes from the table (callers in 005 EBoardroom
' and 020 name no type argument).
Partial Public Module DBExtensions

	<System.Runtime.CompilerServices.Extension()>
	Public Function FindTableRows(Of T As DataRow)(ByVal oTable As TypedTableBase(Of T), ByVal sWhere As String, Optional ByVal sSort As String = "", Optional view As DataViewRowState = DataViewRowState.None) As IEnumerable(Of T)
		Return FindTableRows(Of T)(CType(oTable, DataTable), sWhere, sSort, view)
	End Function

End Module
