''' <summary>
''' Copies one source column's value unchanged into one destination column. The source column is
''' resolved once, in the constructor, and a name that can't be found throws there instead of
''' failing later on a row.
''' </summary>
Friend Class SingleColumnMapping
Inherits ColumnMapping
  Dim moSourceColumn As DataColumn

#Region "Properties"
  Public ReadOnly Property SourceColumnName() As String
    Get
      Return moSourceColumn.ColumnName
    End Get
  End Property

#End Region ' Properties

#Region "Constructor"
  Public Sub New(ByVal oTableImporter As TableImporter, ByVal sSrcName As String, ByVal sDest As String, Optional ByVal iType As ColumnType = ColumnType.Normal)
    MyBase.New(oTableImporter.DestTable.Columns(sDest))
    moSourceColumn = oTableImporter.SourceTable.Columns(sSrcName)

    If moSourceColumn Is Nothing Then
      Throw New Exception("Unable to find source column: " & sSrcName)
    End If

    Me.miType = iType
  End Sub
#End Region ' Constructor

  Public Overrides Function GetSourceValue(ByVal oSourceRow As DataRow) As Object
    ' The raw cell is returned with no conversion, so a DBNull value is passed on as DBNull.
    Return oSourceRow(moSourceColumn)
  End Function

End Class
