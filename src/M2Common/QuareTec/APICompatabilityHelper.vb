' Converts rows between ADO.NET DataSets and LiteRow objects in both directions. DataRowToLiteRow
' finds a LiteRow type named after the row's table plus "Row", then uses ReflectionHelper to call
' the generic DataRowToLiteRowTyped on the shared Instance, which copies each column by name.
' DBToDataPool and TableToLiteRows send rows through that path. FillDataRowFromLiteRow and
' FillExistingDataRowsFromLiteRows copy property values back into columns with matching names.
Imports M2Common
Namespace Global.M2Common
Public Class APICompatabilityHelper
    Private Shared soInstance As APICompatabilityHelper

    ''' <summary>
    ''' Created on first access with no locking. It exists because the late-bound call needs an
    ''' object to invoke the instance method DataRowToLiteRowTyped on.
    ''' </summary>
    Public Shared ReadOnly Property Instance As APICompatabilityHelper
        Get
            If soInstance Is Nothing Then
                soInstance = New APICompatabilityHelper
            End If

            Return soInstance
        End Get
    End Property

    ' Canned functions for converting existing DB API stuff to LiteRows

    Public Shared Function DBToDataPool(ds As DataSet) As DataPool
        ' Works on a copy, so the caller's DataSet and its row states are left untouched.
        Dim dsDB As DataSet = ds.Copy
        Dim oDataPool As New DataPool

        For Each oTable As DataTable In dsDB.Tables

            For Each oRow As DataRow In oTable.Rows
                ' Deleted rows are skipped because ADO.NET throws when their current values are
                ' read.
                If oRow.RowState <> DataRowState.Deleted Then
                    Dim oLiteRow = APICompatabilityHelper.DataRowToLiteRow(oRow)
                    ' A row with no matching LiteRow type, or one that fails to convert, comes
                    ' back as Nothing and is passed to Add as it is.
                    oDataPool.Add(oLiteRow)
                End If
            Next

        Next

        Return oDataPool
    End Function

    Public Shared Function TableToLiteRows(Of T As LiteRow)(oTable As DataTable) As IEnumerable(Of T)
        Dim oResult As New List(Of T)

        For Each oRow As DataRow In oTable.Rows
            Dim oLiteRow = APICompatabilityHelper.DataRowToLiteRow(oRow)
            oResult.Add(oLiteRow)
        Next

        Return oResult
    End Function

    Public Shared Function DataRowToLiteRow(oRow As DataRow) As LiteRow
        Try
            ' For a table named "Agency", the type looked up is "AgencyRow". Any exception here,
            ' including one from the reflected call, returns Nothing instead of propagating.
            Dim oType = LiteRow.GetTypeByName(oRow.Table.TableName & "Row")
            If oType Is Nothing Then Return Nothing
            Return ReflectionHelper.InvokeLateBoundGeneric(Instance, "DataRowToLiteRowTyped", oType, {oRow})
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function DataRowToLiteRowTyped(Of T As {LiteRow, New})(oRow As DataRow) As T
        Dim oLiteRow As New T

        For Each oColumn As DataColumn In oRow.Table.Columns
            ' Each cell goes in exactly as stored, so a null cell arrives as DBNull.
            ' SetFieldByName decides how to handle it.
            oLiteRow.SetFieldByName(oColumn.ColumnName, oRow(oColumn))
        Next

        Return oLiteRow
    End Function

    Public Shared Sub FillDataRowFromLiteRow(oRow As DataRow, oLiteRow As LiteRow)

        ' A property is copied only if it can be both read and written and has a column of the
        ' same name that is not read-only. All other properties are ignored.
        For Each oProp As Reflection.PropertyInfo In oLiteRow.GetType.GetProperties
            If oProp.CanRead AndAlso oProp.CanWrite Then
                If oRow.Table.Columns.Contains(oProp.Name) Then
                    If Not oRow.Table.Columns(oProp.Name).ReadOnly Then
                        Dim oValue = oProp.GetValue(oLiteRow, Nothing)
                        Try
                            ' Nothing becomes DBNull only when the column allows nulls. Otherwise
                            ' Nothing is assigned directly, and the resulting error is handled
                            ' below.
                            If oValue Is Nothing AndAlso oRow.Table.Columns(oProp.Name).AllowDBNull Then
                                oRow(oProp.Name) = Convert.DBNull
                            Else
                                oRow(oProp.Name) = oValue
                            End If
                        Catch ex As Exception
                            ' Errors are sorted by their message text. Read-only errors are
                            ' dropped, "use DBNull instead" errors are retried with DBNull, and
                            ' anything else is rethrown.
                            If Not ex.Message.Contains("read only") Then
                                If ex.Message.Contains("use DBNull instead") Then
                                    oRow(oProp.Name) = Convert.DBNull
                                Else
                                    Throw ex
                                End If
                            End If
                        End Try
                    End If
                End If
            End If
        Next

    End Sub

    Public Shared Sub FillExistingDataRowsFromLiteRows(Of T As {LiteRow})(oPool As DataPool, oTable As DataTable)
        For Each oLiteRow In oPool.GetRows(Of T)(Nothing)
            ' Rows are matched on the first primary-key column against the LiteRow's IDNumber, for
            ' example "AgencyID=42", so the table must have a primary key. A row that is not found
            ' or is deleted is left alone.
            Dim oRow = oTable.Select(oTable.PrimaryKey.First.ColumnName & "=" & oLiteRow.IDNumber).FirstOrDefault
            If oRow IsNot Nothing AndAlso oRow.RowState <> DataRowState.Deleted Then FillDataRowFromLiteRow(oRow, oLiteRow)
        Next
    End Sub

End Class
End Namespace
