' Records differences between original and new page numbers of agenda or minutes items. It keeps a
' readable log and a flag that stays true once any difference is seen.
Imports System.Text
Imports M2Common

Public Class PageNumDiagnostic
  Public PageNumbersChanged As Boolean

#Region "Member Variables"
  Private mLog As New StringBuilder
#End Region

#Region "Methods"
  Public ReadOnly Property Log As String
    Get
      Return mLog.ToString
    End Get
  End Property

  Public Sub Compare(Item As AgendaOrMinutesItem, Version As TemplateSetDocType, ColummName As String, originalPage As Integer, newPage As Integer)
    Try
      If originalPage <> newPage Then
        ' DS is taken from the first item that differs and is never replaced afterwards.
        If DS Is Nothing Then DS = Item.DataRow.DS
        PageNumbersChanged = True
        mLog.AppendLine(ColummName & " of " & Version.ToString & " is different for Item " & Item.IDValue & ". Was " & originalPage & ", now " & newPage)
      End If
    Catch ex As Exception
      ' Errors while comparing, such as a missing item, are written to the log instead of being
      ' thrown.
      mLog.AppendLine(ex.Message & vbNewLine & ex.StackTrace)
    End Try
  End Sub

  Public DS As DB
#End Region

End Class
