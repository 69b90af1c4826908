Imports System.Data
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Spreadsheet

''' <summary>
''' Imports the rows of one worksheet of a workbook (.xlsx) into a table of the DataSet. The
''' mappings name the destination columns and where their values come from; the key mappings
''' (PrimaryKey or Unique) find the row a worksheet row updates, and when none matches, the
''' importer's CreateNewRow makes one (Nothing: the row is left out). A row whose key has no
''' value, or whose mapping throws SkipEntireRowException, is left out.
''' </summary>
Friend MustInherit Class TableImporter

    Private moDataSet As M2Common.DB
    Private moSourceTable As DataTable
    Private moDestTable As DataTable
    Private moMappings As New List(Of ColumnMapping)

    Public Sub New(ByVal ds As M2Common.DB, ByVal srcPath As String, ByVal srcWorksheet As String, ByVal oDestTable As DataTable)
        moDataSet = ds
        moDestTable = oDestTable
        moSourceTable = ReadWorksheet(srcPath, srcWorksheet)
    End Sub

    Public ReadOnly Property SourceTable() As DataTable
        Get
            Return moSourceTable
        End Get
    End Property

    Public ReadOnly Property DestTable() As DataTable
        Get
            Return moDestTable
        End Get
    End Property

    Public Sub AddMapping(ByVal oMapping As ColumnMapping)
        moMappings.Add(oMapping)
    End Sub

    ''' <summary>
    ''' A new row of the destination table, already added to it; Nothing when this importer only
    ''' updates rows that exist.
    ''' </summary>
    Protected MustOverride Function CreateNewRow(ByVal ds As M2Common.DB) As DataRow

    ''' <summary>
    ''' Called after a row's values were set, before the next worksheet row.
    ''' </summary>
    Protected MustOverride Sub AfterRowMapped(ByVal oSrcRow As DataRow, ByVal oDestRow As DataRow)

    ''' <summary>
    ''' Imports the worksheet; returns the number of rows added or updated.
    ''' </summary>
    Public Function Import() As Integer
        Dim iCount As Integer = 0
        For Each oSrcRow As DataRow In moSourceTable.Rows
            Try
                Dim oValues As New Dictionary(Of ColumnMapping, Object)
                For Each oMapping As ColumnMapping In moMappings
                    oValues(oMapping) = oMapping.GetValue(oSrcRow)
                Next
                Dim oKeys = moMappings.Where(Function(m) m.ColumnType <> ColumnType.Normal).ToList()
                If oKeys.Any(Function(m) IsNothingValue(oValues(m))) Then Continue For

                Dim oDestRow As DataRow = FindRow(oKeys, oValues)
                If oDestRow Is Nothing Then
                    If oKeys.Count = 0 AndAlso moMappings.All(Function(m) IsNothingValue(oValues(m))) Then Continue For
                    oDestRow = CreateNewRow(moDataSet)
                    If oDestRow Is Nothing Then Continue For
                End If

                For Each oMapping As ColumnMapping In moMappings
                    Dim oValue As Object = oValues(oMapping)
                    If oValue Is Nothing Then Continue For
                    If Not Object.Equals(oDestRow(oMapping.DestColumn), oValue) Then oDestRow(oMapping.DestColumn) = oValue
                Next
                AfterRowMapped(oSrcRow, oDestRow)
                iCount += 1
            Catch ex As SkipEntireRowException
            End Try
        Next
        Return iCount
    End Function

    Private Shared Function IsNothingValue(ByVal oValue As Object) As Boolean
        Return oValue Is Nothing OrElse IsDBNull(oValue) OrElse (TypeOf oValue Is String AndAlso String.IsNullOrEmpty(CStr(oValue).Trim()))
    End Function

    ''' <summary>
    ''' The row whose key columns hold the key values (text compared without case); Nothing when
    ''' there is no key or no such row.
    ''' </summary>
    Private Function FindRow(ByVal oKeys As List(Of ColumnMapping), ByVal oValues As Dictionary(Of ColumnMapping, Object)) As DataRow
        If oKeys.Count = 0 Then Return Nothing
        For Each oRow As DataRow In moDestTable.Rows
            If oRow.RowState = DataRowState.Deleted Then Continue For
            Dim fMatch As Boolean = True
            For Each oKey As ColumnMapping In oKeys
                Dim oHave As Object = oRow(oKey.DestColumn)
                Dim oWant As Object = oValues(oKey)
                If TypeOf oHave Is String OrElse TypeOf oWant Is String Then
                    fMatch = String.Compare(Convert.ToString(oHave).Trim(), Convert.ToString(oWant).Trim(), True) = 0
                Else
                    fMatch = Object.Equals(oHave, Convert.ChangeType(oWant, oKey.DestColumn.DataType))
                End If
                If Not fMatch Then Exit For
            Next
            If fMatch Then Return oRow
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The named worksheet of a workbook as a table of text: the first row names the columns.
    ''' </summary>
    Public Shared Function ReadWorksheet(ByVal sPath As String, ByVal sWorksheet As String) As DataTable
        If Not IO.Path.GetExtension(sPath).Equals(".xlsx", StringComparison.OrdinalIgnoreCase) Then
            Throw New NotSupportedException("Only workbooks saved as .xlsx can be imported; save " & IO.Path.GetFileName(sPath) & " as an Excel Workbook (.xlsx).")
        End If
        Dim oTable As New DataTable(sWorksheet)
        Using oDoc As SpreadsheetDocument = SpreadsheetDocument.Open(sPath, False)
            Dim oWorkbook As WorkbookPart = oDoc.WorkbookPart
            Dim oSheet As Sheet = oWorkbook.Workbook.Descendants(Of Sheet)().FirstOrDefault(Function(s) String.Compare(s.Name.Value, sWorksheet, True) = 0)
            If oSheet Is Nothing Then Throw New Exception("The workbook has no worksheet named " & sWorksheet & ".")
            Dim oPart As WorksheetPart = CType(oWorkbook.GetPartById(oSheet.Id.Value), WorksheetPart)
            Dim oShared As SharedStringTablePart = oWorkbook.SharedStringTablePart
            Dim fHeader As Boolean = True
            Dim oColumnIndex As New Dictionary(Of Integer, DataColumn)
            For Each oRow As Row In oPart.Worksheet.Descendants(Of Row)()
                Dim oDataRow As DataRow = If(fHeader, Nothing, oTable.NewRow())
                For Each oCell As Cell In oRow.Elements(Of Cell)()
                    Dim iCol As Integer = ColumnIndex(oCell.CellReference.Value)
                    Dim sText As String = CellText(oCell, oShared)
                    If fHeader Then
                        If Not String.IsNullOrEmpty(sText) Then oColumnIndex(iCol) = oTable.Columns.Add(sText.Trim(), GetType(String))
                    ElseIf oColumnIndex.ContainsKey(iCol) Then
                        oDataRow(oColumnIndex(iCol)) = sText
                    End If
                Next
                If Not fHeader Then oTable.Rows.Add(oDataRow)
                fHeader = False
            Next
        End Using
        Return oTable
    End Function

    Private Shared Function ColumnIndex(ByVal sReference As String) As Integer
        Dim i As Integer = 0
        For Each c As Char In sReference
            If Not Char.IsLetter(c) Then Exit For
            i = i * 26 + (AscW(Char.ToUpperInvariant(c)) - AscW("A"c) + 1)
        Next
        Return i
    End Function

    Private Shared Function CellText(ByVal oCell As Cell, ByVal oShared As SharedStringTablePart) As String
        If oCell.DataType IsNot Nothing AndAlso oCell.DataType.Value = CellValues.InlineString Then Return oCell.InnerText
        If oCell.CellValue Is Nothing Then Return String.Empty
        Dim sValue As String = oCell.CellValue.Text
        If oCell.DataType IsNot Nothing AndAlso oCell.DataType.Value = CellValues.SharedString AndAlso oShared IsNot Nothing Then
            Return oShared.SharedStringTable.ElementAt(Integer.Parse(sValue)).InnerText
        End If
        Return sValue
    End Function
End Class

''' <summary>
''' Where one destination column's value comes from, with the transformations applied in order
''' (each gets the value so far and returns the next one).
''' </summary>
Friend MustInherit Class ColumnMapping
    Protected miType As ColumnType = ColumnType.Normal
    Private moDestColumn As DataColumn
    Private moTransformations As New List(Of ValueTransformer)

    Protected Sub New(ByVal oDestColumn As DataColumn)
        If oDestColumn Is Nothing Then Throw New Exception("Unable to find the destination column.")
        moDestColumn = oDestColumn
    End Sub

    Public ReadOnly Property DestColumn() As DataColumn
        Get
            Return moDestColumn
        End Get
    End Property

    Public ReadOnly Property ColumnType() As ColumnType
        Get
            Return miType
        End Get
    End Property

    Public Sub AddTransformation(ByVal oTransformer As ValueTransformer)
        moTransformations.Add(oTransformer)
    End Sub

    Public MustOverride Function GetSourceValue(ByVal oSourceRow As DataRow) As Object

    Public Function GetValue(ByVal oSourceRow As DataRow) As Object
        Dim oValue As Object = GetSourceValue(oSourceRow)
        For Each oTransformer As ValueTransformer In moTransformations
            oValue = oTransformer(oSourceRow, oValue)
        Next
        Return oValue
    End Function
End Class
