''' <summary>
''' Pairs one Accela document with the attachment it was or will be imported as, and carries the
''' transfer state between steps. IntegrationHelper fills AM_Attachment when it checks for earlier
''' imports. ImportDocument reuses DownloadedFileStream and UploadedFileToken when they are already
''' set, so a retried import skips steps that already finished.
''' </summary>
Public Class DocumentToAttachment
    Public C_Document As Accela.Web.SDK.Models.Document
    Public Record As RecordToLegiFile

    Public AM_Attachment As ElteVia.Models.PresentationModels.AttachmentModels.AttachmentHeader
    Public ShouldBeImported As Boolean

    Public DownloadedFileStream As IO.Stream
    Public UploadedFileToken As MinuteTraqMisc.FileToken

    Public ReadOnly Property ID As Integer
        Get
            Return C_Document.id
        End Get
    End Property

    Public ReadOnly Property AlreadyImported As Boolean
        Get
            ' A document counts as imported only when a matching attachment exists and has a
            ' positive ID; a header with ID 0 counts as not imported.
            Return AM_Attachment IsNot Nothing AndAlso AM_Attachment.ID > 0
        End Get
    End Property

    Public ReadOnly Property Title As String
        Get
            Return C_Document.fileName
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Title
    End Function
    Public ReadOnly Property RecordNumber As String
        Get
            Return Record.RecordNumber
        End Get
    End Property

    Public ReadOnly Property DocumentUploadedDate As DateTime
        Get
            ' Falls back to modifiedDate when uploadedDate is blank, and to a fixed tick-count
            ' date when both are blank; a non-blank string that cannot be parsed makes
            ' DateTime.Parse throw.
            Dim dateString As String = C_Document.uploadedDate
            If M2Common.Util.IsNullOrEmptyOrWhitespace(dateString) Then
                dateString = C_Document.modifiedDate
            End If
            If M2Common.Util.IsNullOrEmptyOrWhitespace(dateString) Then
                Return New DateTime(864000000000L)
            Else
                Return DateTime.Parse(dateString)
            End If
        End Get
    End Property

End Class
