' Carries an agenda item choice, checked by ResolutionExists, plus attachments whose application
' IDs ApplicationIDs collects.
Imports System.ComponentModel.DataAnnotations

Namespace Models.PresentationModels.ApplicationModels
  Public Class ApplicationScheduleModel

    <ResolutionExists(ErrorMessageResourceName:="AgendaItemDoesntExists",
                               ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
    Public Property AgendaItemID As Integer?

    Public Property ApplicationAttachments As ICollection(Of ApplicationAttachmentModel)

    Public Function ApplicationIDs() As ICollection(Of Integer)
      If ApplicationAttachments IsNot Nothing AndAlso ApplicationAttachments.Any Then
        Return (From A In ApplicationAttachments
                Select A.ApplicationID).ToList
      End If
      ' A null collection and an empty collection both yield Nothing rather than an empty list,
      ' and duplicate IDs are kept.
      Return Nothing
    End Function
  End Class
End Namespace
