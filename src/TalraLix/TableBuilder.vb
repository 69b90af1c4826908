' Builds a table with a fixed number of columns at the paragraph of a given node, using one
' DocumentBuilder held for the life of the object. The constructor starts the table. Each
' InsertRow moves the builder back to the paragraph remembered after the previous row, so rows
' stay in order even if the builder was used elsewhere. FinishTable applies the stored width and
' closes the table, so it must come after the last row. WriteText and DrawCheckbox each use a new
' builder on the same document, which leaves the table builder's position alone.
Option Strict On

Imports System.Drawing
Imports Aspose.Words
Imports Aspose.Words.Tables

Public Class TableBuilder

  Public ReadOnly Property Table() As Aspose.Words.Tables.Table
    Get
      Return moTable
    End Get
  End Property

  Public Sub New(ByVal oNode As Node, ByVal iColumns As Integer, ByVal dWidth As Double, Optional ByVal iWidthType As PreferredWidthType = PreferredWidthType.Percent)
    miColumns = iColumns
    moDocBuilder = New DocumentBuilder(CType(oNode.Document, Document))
    AsposeHelper.DocumentBuilderMoveToParagraph(moDocBuilder, oNode)
    moTable = moDocBuilder.StartTable

    ' Any width type other than Percent is taken as points, so dWidth 50 means half the page width
    ' with Percent but 50 points otherwise.
    If iWidthType = PreferredWidthType.Percent Then
      moWidth = PreferredWidth.FromPercent(dWidth)
    Else
      moWidth = PreferredWidth.FromPoints(dWidth)
    End If

    moRowInsertionPoint = moDocBuilder.CurrentParagraph
  End Sub

  ''' <summary>
  ''' The single-colour call colours every border, inside lines included, and the four side calls
  ''' that follow then recolour only the outer edges; calling them in the opposite order would paint
  ''' the outside with the inside colour.
  ''' </summary>
  Public Sub SetBorders(ByVal oOutsideColor As Color, ByVal oInsideColor As Color)
    Table.SetBorders(LineStyle.Single, 1, oInsideColor)
    Table.SetBorder(BorderType.Left, LineStyle.Single, 1, oOutsideColor, False)
    Table.SetBorder(BorderType.Top, LineStyle.Single, 1, oOutsideColor, False)
    Table.SetBorder(BorderType.Right, LineStyle.Single, 1, oOutsideColor, False)
    Table.SetBorder(BorderType.Bottom, LineStyle.Single, 1, oOutsideColor, False)
  End Sub

  Public Sub InsertRows(ByVal iRows As Integer)
    While iRows > 0
      iRows -= 1 : InsertRow()
    End While
  End Sub

  ''' <summary>
  ''' When fMergeCells is set, column 0 is marked First and every later column Previous, which joins
  ''' the whole row into one cell. Otherwise None is set on each column, so a merge setting kept in
  ''' the builder's CellFormat from an earlier merged row does not leak into plain rows.
  ''' </summary>
  Public Function InsertRow(Optional ByVal fMergeCells As Boolean = False) As Row
    Dim oRow As Row

    AsposeHelper.DocumentBuilderMoveToParagraph(moDocBuilder, moRowInsertionPoint)

    For X As Integer = 0 To miColumns - 1
      moDocBuilder.InsertCell()

      If fMergeCells And X = 0 Then
        moDocBuilder.CellFormat.HorizontalMerge = Aspose.Words.Tables.CellMerge.First
      ElseIf fMergeCells Then
        moDocBuilder.CellFormat.HorizontalMerge = Aspose.Words.Tables.CellMerge.Previous
      Else
        moDocBuilder.CellFormat.HorizontalMerge = Aspose.Words.Tables.CellMerge.None
      End If
    Next

    oRow = moDocBuilder.EndRow()
    ' After EndRow the builder sits just past the new row; keeping this paragraph is what lets the
    ' next InsertRow append below it.
    moRowInsertionPoint = moDocBuilder.CurrentParagraph
    Return oRow
  End Function

  Public Function FinishTable() As Aspose.Words.Tables.Table
    ' The width is set before EndTable so that it is in place when the table is closed.
    moTable.PreferredWidth = moWidth
    Return moDocBuilder.EndTable()
  End Function

  Public Sub WriteText(ByVal oRow As Row, ByVal iCol As Integer, ByVal sText As String, Optional ByVal sFontName As String = "", Optional ByVal dFontSize As Double = 0, Optional ByVal fBold As Boolean = False)
    AsposeHelper.DocumentWriteTextFormatted(New DocumentBuilder(moDocBuilder.Document), oRow.Cells(iCol), sText, sFontName, CSng(dFontSize), fBold)
  End Sub

  Public Sub DrawCheckbox(ByVal oRow As Row, ByVal iCol As Integer, ByVal fChecked As Boolean, ByVal dSize As Single)
    AsposeHelper.DocumentDrawCheckbox(New DocumentBuilder(moDocBuilder.Document), oRow.Cells(iCol), fChecked, dSize)
  End Sub

  Public Function GetCells(fIncludeHeader As Boolean) As IEnumerable(Of Aspose.Words.Tables.Cell)
    If fIncludeHeader Then
      Return AsposeHelper.TableGetCells(Table, -1, -1, -1, -1)
    Else
      Return AsposeHelper.TableGetCells(Table, 1, -1, -1, -1)
    End If
  End Function

#Region " Private Class Variables "
  Private moDocBuilder As DocumentBuilder
  Private moTable As Aspose.Words.Tables.Table
  Private miColumns As Integer
  Private moWidth As PreferredWidth
  Private moRowInsertionPoint As Paragraph
#End Region
End Class
