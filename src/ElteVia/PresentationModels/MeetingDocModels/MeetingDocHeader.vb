' Holds the identifying fields of a meeting document; the second constructor copies ID, external
' key and short title from a general model.
Imports MinuteTraqMisc
Namespace PresentationModels.MeetingDocModels
Public Class MeetingDocHeader
    Public Property ID As Long
    Public Property ExternalKey As ExternalKeyView
    Public Property ShortTitle As String

    Public Sub New()
    End Sub

    Public Sub New(generalModel As MeetingDocGeneralModel)
        ID = generalModel.ID
        ExternalKey = generalModel.ExternalKey
        ShortTitle = generalModel.ShortTitle
    End Sub

End Class
End Namespace
