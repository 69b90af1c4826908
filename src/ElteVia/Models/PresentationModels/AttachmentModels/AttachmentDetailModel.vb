' Plain data classes for attachments. AttachmentDetailModel carries file metadata, lock state and
' audit lookups for display. AttachmentHeader pairs a numeric ID with an external key.
' AttachmentEditModel holds the editable fields plus one file token, and it is the only class here
' with behavior: it hands that token to code working through IWithFileTokens.
Imports M2Common
Imports MinuteTraqMisc

Namespace Models.PresentationModels.AttachmentModels
    Public Class AttachmentDetailModel
        Public Property ID As Long
        Public Property Resolution As LookupModels.Lookup
        Public Property Sort As Short
        Public Property AttachmentType As Enums.AttachmentType
        Public Property AttachmentCategoryID As Integer
        Public Property Title As String
        Public Property AttachmentVisibility As Enums.AttachmentVisibility
        Public Property AgendaInclude As Enums.AttachmentIncludeOption
        Public Property LetterInclude As Enums.AttachmentIncludeOption
        Public Property IncludeRange As String
        Public Property Path As String
        Public Property FileFormat As String
        Public Property FileUpdated As Date
        Public Property FileSize As Long
        ''' <summary>
        ''' Nullable, unlike the other dates here, so a row can carry no lock time at all.
        ''' </summary>
        Public Property Locked As Date?
        Public Property LockedUser As LookupModels.Lookup
        Public Property Department As LookupModels.Lookup
        Public Property RevisionNum As Short
        Public Property Created As Date
        Public Property CreatedUser As LookupModels.Lookup
        Public Property Updated As Date
        Public Property UpdateUser As LookupModels.Lookup
    End Class

    ''' <summary>
    ''' Uses public fields rather than properties, as does AttachmentEditModel below.
    ''' </summary>
    Public Class AttachmentHeader
        Public ID As Long
        Public ExternalKey As ExternalKeyView
    End Class
    Public Class AttachmentEditModel
        Implements IWithFileTokens

        Public ID As Long
        Public ExternalKey As ExternalKeyView
        Public Title As String
        Public MeetingDocument As LookupModels.Lookup
        Public Department As LookupModels.Lookup
        Public Token As FileToken
        Public Path As String

        ''' <summary>
        ''' Wraps the single Token in a one-element array and passes it to Util.CreateList, so
        ''' callers that enumerate file tokens see exactly this model's one token slot.
        ''' </summary>
        Public Function GetFiles() As IEnumerable(Of FileToken) Implements IWithFileTokens.GetFiles
            Return Util.CreateList(New FileToken() {Token})
        End Function
    End Class
End Namespace
