Imports System.Runtime.CompilerServices

Public Module LegacyStorageHelper

    ' Used to store eventlog data in new M2 version
    <Extension>
    Public Sub StorePresentationModel(Of T)(ByVal ds As M2Common.DB, ByVal data As T, ByVal key As String)
        ' Each key has at most one row in BlobStorage, with Data holding the value serialized as
        ' JSON.
        Dim table As DataTable = GetBlobTable(ds)
        ' Get row with the given key
        ' N.b. assuming no quote chars in value (e.g., URLs)!
        Dim row As DataRow = table.Select("Key=" & M2Common.Util.Quote(key)).FirstOrDefault
        ' A new row is added only if the key is not found; otherwise the existing row's Data is
        ' overwritten.
        If row Is Nothing Then
            row = table.NewRow
            table.Rows.Add(row)
        End If
        row("Key") = key
        row("Data") = JSONHelper.ToJson(data)
    End Sub

    <Extension>
    Public Function RetrievePresentationModel(Of T)(ByVal ds As M2Common.DB, ByVal key As String) As T
        Dim table As DataTable = GetBlobTable(ds)
        Dim row As DataRow = table.Select("Key=" & M2Common.Util.Quote(key)).FirstOrDefault
        ' A missing key returns Nothing, which is the default value when T is a value type.
        If row Is Nothing Then Return Nothing
        Return JSONHelper.FromJSON(Of T)(CStr(row("Data")))
    End Function

    Private Function GetBlobTable(ByVal ds As M2Common.DB) As DataTable
        Dim table As DataTable = ds.Tables.Item("BlobStorage")
        ' If not there yet, add it in memory
        If table Is Nothing Then
            table = New DataTable("BlobStorage")
            ' The table is only added to this DataSet in memory; both columns are strings.
            ds.Tables.Add(table)
            table.Columns.Add("Key", GetType(String))
            table.Columns.Add("Data", GetType(String))
        End If
        Return table
    End Function

End Module
