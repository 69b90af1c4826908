Imports Aspose.Words
Imports Aspose.Words.Fields
Imports M2Common

''' <summary>
''' Goes through a Word fragment or document and finds fields of the 'BARCODE' type. Replaces the placeholder zip code in them
''' with the letter's zip code, or removes the field when the letter has no zip code.
''' </summary>
''' <remarks></remarks>
Public Class BarCodeUpdater
  Inherits DocumentVisitor

  Private moLetter As DB_1_0.LetterRow
  Private moRangesToUpdate As New List(Of Range)
  Private mfProcessingField As Boolean

  Public Shared Sub UpdateBarCodes(oDocument As Aspose.Words.Document, oLetter As DB_1_0.LetterRow)
    Dim oBarCodeUpdater As New BarCodeUpdater
    oBarCodeUpdater.moLetter = oLetter
    oDocument.Accept(oBarCodeUpdater)

    ' Fields are refreshed only after Accept returns, so the tree is not changed by field updates
    ' while it is being walked.
    For Each oRange As Range In oBarCodeUpdater.moRangesToUpdate
      oRange.UpdateFields()
    Next
  End Sub

  Private Function OnVisit(oNode As Node, iType As FieldType) As Boolean
    If iType <> FieldType.FieldBarcode Then Return False

    If moLetter.IsZipNull Then
      oNode.Remove()
    Else
      ' The same parent range can be added once per field node and run, so UpdateFields may run on
      ' it repeatedly.
      moRangesToUpdate.Add(oNode.ParentNode.Range)
    End If
    Return True
  End Function

  Public Overrides Function VisitFieldStart(fieldStart As FieldStart) As VisitorAction
    If OnVisit(fieldStart, fieldStart.FieldType) Then mfProcessingField = True
    Return VisitorAction.Continue
  End Function

  Public Overrides Function VisitFieldSeparator(fieldSeparator As FieldSeparator) As VisitorAction
    OnVisit(fieldSeparator, fieldSeparator.FieldType)
    Return VisitorAction.Continue
  End Function

  Public Overrides Function VisitFieldEnd(fieldEnd As FieldEnd) As VisitorAction
    If OnVisit(fieldEnd, fieldEnd.FieldType) Then mfProcessingField = False
    Return VisitorAction.Continue
  End Function

  Public Overrides Function VisitRun(run As Run) As VisitorAction
    If mfProcessingField Then
      ' With no zip, runs inside a barcode field are removed along with its field nodes.
      OnVisit(run, FieldType.FieldBarcode)
      If moLetter.IsZipNull = False Then
        ' Only a "00000" lying wholly inside one run is replaced.
        run.Text = run.Text.Replace("00000", moLetter.Zip)
      End If
    End If
    Return VisitorAction.Continue
  End Function

End Class
