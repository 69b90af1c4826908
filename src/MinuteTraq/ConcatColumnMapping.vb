''' <summary>
''' Joins several source columns of a row into one space-separated value for a single destination
''' column. Source columns are resolved by name once, in the constructor, and GetSourceValue reuses
''' them for every row.
''' </summary>
Friend Class ConcatColumnMapping
Inherits ColumnMapping

#Region "Member Variables"
  Private moSourceColumns() As DataColumn
#End Region ' Member Variables

#Region "Constructor"
  Public Sub New(ByVal oTableImporter As TableImporter, ByVal sSrcColumns As String, ByVal sDestColumn As String, ByVal iColType As ColumnType)
    MyBase.New(oTableImporter.DestTable.Columns(sDestColumn))
    Me.miType = iColType
    moSourceColumns = GetColumns(oTableImporter.SourceTable, sSrcColumns)
  End Sub

  Private Function GetColumns(ByVal oTable As DataTable, ByVal sNames As String) As DataColumn()
    Dim cols As New List(Of DataColumn)
    ' Names are split on commas without trimming, so each piece must match a source column name
    ' exactly.
    Dim names As String() = sNames.Split(","c)
    For Each n As String In names
      cols.Add(oTable.Columns(n))
    Next
    Return cols.ToArray
  End Function
#End Region ' Constructor

#Region "Overrides"
  Public Overrides Function GetSourceValue(ByVal oSourceRow As DataRow) As Object
    Dim sVal As String = ""
    For Each col As DataColumn In moSourceColumns
      ' Every value gets a trailing space and only the outer ends are trimmed, so "A", DBNull, "B"
      ' become "A  B" with the inner double space kept.
      sVal &= oSourceRow(col).ToString & " "
    Next
    Return sVal.Trim
  End Function

#End Region ' Overrides

End Class
