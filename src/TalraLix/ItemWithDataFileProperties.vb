' Presents all files of a file-token owner as one merge document. Each token is loaded through the
' generator on first use and cached. Save and replace calls run over every file in order, and
' their results are folded into one.
Imports MinuteTraqMisc

Public Class ItemWithDataFileProperties
  Implements IWithMergeFields

  Private mGenerator As IGenerator
  Private mMergeDocuments As New Dictionary(Of String, IWithMergeFields)
  Private mObject As IWithFileTokens

  Public Sub New(data As IWithFileTokens, generator As IGenerator)
    mObject = data
    mGenerator = generator
  End Sub

  ''' <summary>
  ''' Documents are cached by token value, so tokens with the same value share one document, and
  ''' later calls reuse it whatever helper they pass.
  ''' </summary>
  Private Function GetMergeDocument(token As FileToken, LocalFileHelper As ILocalFileHelperService) As IWithMergeFields
    If token Is Nothing Then
      Return Nothing
    ElseIf mMergeDocuments.ContainsKey(token.Value) Then
      Return mMergeDocuments.Item(token.Value)
    Else
      Dim doc = mGenerator.LoadDocument(token, LocalFileHelper)
      mMergeDocuments.Add(token.Value, doc)
      Return doc
    End If
  End Function

  Public Function SaveChanges(LocalFileHelper As ILocalFileHelperService) As Enums.MergeDocumentSaveResult Implements IWithMergeFields.SaveChanges
    Dim hasUnsaved = False
    ' Every file is saved even after one fails. Any non-Success result makes the whole call
    ' InternalFailure, and an owner with no files gives Success.
    For Each file In mObject.GetFiles
      Dim saveresult = GetMergeDocument(file, LocalFileHelper).SaveChanges(LocalFileHelper)
      If saveresult <> Enums.MergeDocumentSaveResult.Success Then hasUnsaved = True
    Next

    If hasUnsaved Then
      Return Enums.MergeDocumentSaveResult.InternalFailure
    Else
      Return Enums.MergeDocumentSaveResult.Success
    End If


  End Function

  Public Function ReplaceMergeFields(LocalFileHelper As ILocalFileHelperService, Replacer As MinuteTraqMisc.MergeFieldReplacer) As Enums.MergeFieldReplaceResult Implements IWithMergeFields.ReplaceMergeFields
    Dim result As Enums.MergeFieldReplaceResult = Nothing
    For Each file In mObject.GetFiles
      Dim fileresult = GetMergeDocument(file, LocalFileHelper).ReplaceMergeFields(LocalFileHelper, Replacer)
      ' Keeps the first file result that is not the enum's zero value; with no files, the zero
      ' value is returned.
      If result = CType(Nothing, Enums.MergeFieldReplaceResult) Then result = fileresult
    Next
    Return result
  End Function
End Class
