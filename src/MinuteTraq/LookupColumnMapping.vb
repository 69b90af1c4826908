''' <summary>
''' Maps a source column's value to a value found in another table. The constructor registers
''' DoLookup as a transformation on the single-column mapping. Each input with no matching row
''' yields Nothing and is recorded once, so that UnmappedValues can report the unmatched inputs in
''' sorted order.
''' </summary>
Friend Class LookupColumnMapping
Inherits SingleColumnMapping
  Private moLookupFromTable As DataTable
  Private msLookupColumnName As String
  Private msReturnColumnName As String
  Private moUnmappedValues As New List(Of String)

#Region "Properties"
  Public ReadOnly Property UnmappedValues() As String()
    Get
      ' The sort is done in place, so the stored list stays sorted, and ToArray hands callers a
      ' copy rather than the list itself.
      moUnmappedValues.Sort()
      Return moUnmappedValues.ToArray
    End Get
  End Property
#End Region ' Properties

#Region "Constructor"
  Public Sub New(ByVal oTableImporter As TableImporter, ByVal sSrcName As String, ByVal sDestName As String, _
                 ByVal oLookupFromTable As DataTable, ByVal sLookupColumnName As String, ByVal sReturnColumnName As String, _
                 Optional ByVal iType As ColumnType = ColumnType.Normal)
    MyBase.New(oTableImporter, sSrcName, sDestName, iType)
    moLookupFromTable = oLookupFromTable
    msLookupColumnName = sLookupColumnName
    msReturnColumnName = sReturnColumnName
    Me.AddTransformation(New ValueTransformer(AddressOf DoLookup))
  End Sub
#End Region ' Constructor

  Private Function DoLookup(ByVal oSourceRow As DataRow, ByVal oInput As Object) As Object
    Dim oResults As DataRow

    ' The match is done on the input's string form, so a numeric input is found only when its text
    ' matches the lookup column through this filter.
    oResults = M2Common.Util.FindRow(moLookupFromTable, msLookupColumnName & " =  " & M2Common.Util.Quote(oInput.ToString), Nothing, DataViewRowState.CurrentRows)

    If oResults Is Nothing Then
      ' This check keeps each unmatched input listed once, however many rows carry it.
      If moUnmappedValues.Contains(oInput.ToString) = False Then
        moUnmappedValues.Add(oInput.ToString)
      End If
      Return Nothing
    Else
      Return oResults.Item(msReturnColumnName)
    End If

  End Function

End Class
