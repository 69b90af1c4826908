' Tolerant DataRow reads that return a default instead of failing on deleted, detached or null
' rows, a setter that adds a missing column on the fly, filtered row lookups, and conversions
' between DataFileType and AgendaMinutesType. Util and DS let any row reach its owning DB object
' through GetDB. The typed-row extension modules use them to reach sibling tables.
Option Compare Text
Imports LM.Auth
Imports M2Common.Util
Imports M2Common.Model.Abstraction

Public Module DBExtensions

	''' <summary>
	'''   Equivalent to Row.Field, but protected against when the column doesn't exist or the row isn't attached to a table.
	'''   Useful for custom ado columns in existing tables, to be used when the new column hasn't yet made it's way to the DB.
	''' </summary>
	<System.Runtime.CompilerServices.Extension()>
	Public Function FieldValueSafe(Of T)(ByVal oRow As DataRow, ByVal sCol As String, ByVal oDefault As T) As T
		' A deleted row cannot be read at its current version, so the Original version is read. A
		' column that is absent still throws here, unlike the branch for current rows.
		If oRow.RowState = DataRowState.Deleted Then
			Dim oVal = oRow(sCol, DataRowVersion.Original)
			If Convert.IsDBNull(oVal) Then
				Return oDefault
			Else
				Return oVal
			End If
		ElseIf oRow.RowState = DataRowState.Detached Then
			Return oDefault
		Else
			' For current rows, a missing column and DBNull both give the default. The stored
			' value is converted to T by VB's implicit conversion. Example: reading
			' "ResBodySecurity" as a Byte with default 0 from a table that lacks the column
			' returns 0.
			If (Not oRow.Table.Columns.Contains(sCol)) OrElse oRow.IsNull(sCol) Then
				Return oDefault
			Else
				Return oRow(sCol)
			End If
		End If
	End Function

	< Runtime.CompilerServices.Extension >
	Public Sub SetFieldNoSchema(Of T)(row As System.Data.DataRow, columnName As String, value As T)
		' Adds the column, typed as T, to the whole table when it is absent, so the write cannot
		' fail for an unknown name. A null value, including an empty Nullable, is stored as
		' DBNull.
		If Not row.Table.Columns.Contains(columnName) Then
			row.Table.Columns.Add(columnName, GetType(T))

		End If
		If value Is Nothing Then
			row(columnName) = System.Convert.DBNull
		Else
			row(columnName) = CType(value, Object)
		End If
	End Sub
	''' <summary>
	'''   FieldValueSafe only works if the underlying table actually contains the column.
	'''   This one doesn't require that for cases where you are using it on objects that may not
	'''   ever be stored in the DB (like the newsletter tracking table)
	''' </summary>
	<System.Runtime.CompilerServices.Extension()>
	Public Function FieldValueSafeNoSchema(Of T)(ByVal oRow As DataRow, ByVal sCol As String, ByVal oDefault As T) As T


		' Uses the same branches as FieldValueSafe, but an error whose message says the column
		' does not belong to the table becomes the default. This covers the deleted-row read of an
		' absent column. Other errors are rethrown with Throw, keeping the original stack trace.
		Try
			If oRow.RowState = DataRowState.Deleted Then
				Dim oVal = oRow(sCol, DataRowVersion.Original)
				If Convert.IsDBNull(oVal) Then
					Return oDefault
				Else
					Return oVal
				End If
			ElseIf oRow.RowState = DataRowState.Detached Then
				Return oDefault
			Else
				If (Not oRow.Table.Columns.Contains(sCol)) OrElse oRow.IsNull(sCol) Then
					Return oDefault
				Else
					Return oRow(sCol)
				End If
			End If
		Catch e As Exception
			If e.Message.Contains("does not belong to table") Then
				Return oDefault
			Else
				Throw
			End If
		End Try


	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function FieldValueSafe(Of T)(ByVal oRow As DataRow, ByVal sCol As String) As T
		' With no default given, Nothing converts to T's default, so value types get 0 or False
		' and reference types get Nothing. This overload does not check that the column exists, so
		' an absent column throws.
		If oRow.RowState = DataRowState.Deleted Then
			Return If(Convert.IsDBNull(oRow(sCol, DataRowVersion.Original)), Nothing, oRow(sCol, DataRowVersion.Original))
		ElseIf oRow.RowState = DataRowState.Detached Then
			Return Nothing
		Else
			If oRow.IsNull(sCol) Then
				Return Nothing
			Else
				Return oRow(sCol)
			End If
		End If
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function IsNormal(ByVal oUser As UserAccountRow) As Boolean
		' Only users of type 10 count, excluding the one login named here. The login is
		' upper-cased before the comparison, so any letter case matches.
		Return oUser.UserTypeID = 10 AndAlso Not oUser.UserLogin.ToUpper = "IQM2ADMIN"
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function CanReadBasedOnStatus(ByVal oAgenda As AgendaRow, ByVal iStatus As AgendaStatus) As Boolean
		' A missing agenda or a status of 0 gives False. Finalized, Published and Generated each
		' pass when the agenda's Finalized, WebUpload or Generated column is set. Draft passes for
		' any agenda, and unlisted statuses give False.
		If oAgenda Is Nothing OrElse iStatus = 0 Then
			Return False
		Else
			Select Case iStatus
				Case AgendaStatus.Finalized
					Return Not oAgenda.IsFinalizedNull
				Case AgendaStatus.Published
					Return Not oAgenda.IsWebUploadNull
				Case AgendaStatus.Generated
					Return Not oAgenda.IsGeneratedNull
				Case AgendaStatus.Draft
					Return oAgenda IsNot Nothing
			End Select
			Return False
		End If

	End Function
	''' <summary>
	''' Util is taken from the DB that GetDB returns for the row.
	''' </summary>
	<Runtime.CompilerServices.Extension()> Function Util(oRow As DataRow) As DBUtil
		Return DS(oRow).Util
	End Function
	<Runtime.CompilerServices.Extension()> Public Function DS(oRow As DataRow) As DB
		Return GetDB(oRow)
	End Function

	''' <summary>
	''' A null user returns NotFoundText. A null middle name gives "First Last"; otherwise the three
	''' names are joined by single spaces.
	''' </summary>
	<Runtime.CompilerServices.Extension()> Function GetFullName(oUser As UserAccountRow, Optional NotFoundText As String = "Unknown") As String
		If oUser Is Nothing Then
			Return NotFoundText
		Else
			If oUser.IsMiddleNameNull() Then
				Return oUser.FirstName & " " & oUser.LastName
			Else
				Return oUser.FirstName & " " & oUser.MiddleName & " " & oUser.LastName
			End If
		End If

	End Function


	<System.Runtime.CompilerServices.Extension()>
	Public Function FindTableRow(ByVal oTable As DataTable, ByVal sWhere As String, Optional ByVal sSort As String = "") As DataRow
		Return FindRow(oTable, sWhere, sSort, DataViewRowState.CurrentRows)
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function FindTableRow(Of T As DataRow)(ByVal oTable As DataTable, ByVal sWhere As String, Optional ByVal sSort As String = "", Optional ByVal oState As DataViewRowState = DataViewRowState.CurrentRows) As T
		Return FindRow(oTable, sWhere, sSort, oState)
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function FindTableRows(Of T As DataRow)(ByVal oTable As DataTable, ByVal sWhere As String, Optional ByVal sSort As String = "", Optional view As DataViewRowState = DataViewRowState.None) As IEnumerable(Of T)

		' None stands for "no state filter", so Select(filter, sort) applies its own default of
		' current rows; any other state is passed through. Cast(Of T) runs lazily, so a row that
		' isn't a T only throws during enumeration.
		If view = DataViewRowState.None Then
			Return oTable.Select(sWhere, sSort).Cast(Of T)()
		Else
			Return oTable.Select(sWhere, sSort, view).Cast(Of T)()
		End If
	End Function


	<System.Runtime.CompilerServices.Extension()>
	Public Function IsOldEncoder(ByVal oEncoder As MediaEncoderRow) As Boolean
		Try
			' Versions below 8.5 count as old: 8.4 gives True, while 8.5 and 10.0 give False. A
			' value that cannot be parsed, or any other exception, also counts as old.
			Dim oVers As New System.Version(Ne(oEncoder("Version"), "1.0.0.0"))
			Return oVers.Major < 8 Or (oVers.Major = 8 And oVers.Minor < 5)
		Catch
			Return True
		End Try
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function IsDeletedOrEmpty(ByVal oRow As DataRow) As Boolean
		' A null row is treated like a deleted one, so a lookup that returned Nothing can be
		' tested in the same call.
		Return oRow Is Nothing OrElse oRow.RowState = DataRowState.Deleted
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function ToAgendaDataFileType(ByVal iType As AgendaMinutesType) As DataFileType
		' Only agenda file types are produced here, never minutes types. Any version not listed
		' throws.
		Select Case iType
			Case AgendaMinutesType.Board
				Return DataFileType.AgendaBoard
			Case AgendaMinutesType.Full
				Return DataFileType.Agenda
			Case AgendaMinutesType.Public
				Return DataFileType.PublicAgenda
			Case AgendaMinutesType.Staff
				Return DataFileType.AgendaStaff
			Case Else
				Throw New Exception("Invalid Type: " & iType.ToString())
		End Select

	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function ToAgendaMinutesType(ByVal iType As DataFileType, Optional ByVal fThrowException As Boolean = True) As AgendaMinutesType
		' The agenda and minutes file types of one version map to the same value; for example,
		' PublicMinutes gives Public. Other types throw, or return -1 when fThrowException is
		' False, so callers must test for -1.
		Select Case iType
			Case DataFileType.Agenda, DataFileType.Minutes
				Return AgendaMinutesType.Full
			Case DataFileType.PublicAgenda, DataFileType.PublicMinutes
				Return AgendaMinutesType.Public
			Case DataFileType.AgendaBoard, DataFileType.MinutesBoard
				Return AgendaMinutesType.Board
			Case DataFileType.AgendaStaff, DataFileType.MinutesStaff
				Return AgendaMinutesType.Staff
			Case Else
				If fThrowException Then
					Throw New System.Exception("This is a not an Agenda or Minutes file type")
				Else
					Return -1
				End If
		End Select

	End Function


	<System.Runtime.CompilerServices.Extension()>
	Public Function CurrentAndDeletedRowsDebugStr(ByVal oTable As DataTable) As String
		' Produces a string such as "{ Cur: 5, Del: 2}", counting current and deleted rows
		' separately.
		Return "{ Cur: " & oTable.Select("", "", DataViewRowState.CurrentRows).Length & ", Del: " & oTable.Select("", "", DataViewRowState.Deleted).Length & "}"
	End Function

	<Runtime.CompilerServices.Extension>
	Public Sub ValidateRequiredFields(row As DataRow, ParamArray exclusions As String())
		' Throws on the first non-nullable column, in column order, that holds DBNull. Names in
		' exclusions are skipped. The array's Contains does an exact, case-sensitive match,
		' unaffected by Option Compare Text.
		For Each col As DataColumn In row.Table.Columns
			If (Not exclusions.Contains(col.ColumnName)) AndAlso
					 Not col.AllowDBNull AndAlso
				   row.IsNull(col) Then
				Throw New Exception("The field " & col.ColumnName & " cannot be empty")
			End If
		Next
	End Sub
End Module
