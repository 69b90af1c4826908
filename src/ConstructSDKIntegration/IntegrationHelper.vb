''' <summary>
''' Imports Accela records and their documents as legislative files and attachments. It works
''' through IConstructAPIManager on the Accela side and through the meeting-doc and attachment
''' services locally. Records and documents are matched to existing items by Accela external keys of
''' kind "record" (custom ID) or "document" (document ID). A typical flow finds records, calls
''' ImportRecord, lists documents with GetAttachmentsForImport, then calls ImportDocument for each
''' one. ImportDocument needs the record's AM_LegiFile to be set first.
''' </summary>
Public Class IntegrationHelper
    Private mConstructAPIManager As IConstructAPIManager
    Private mMeetingDocService As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IMeetingDocPresentationService
    Private mAttachmentService As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IAttachmentPresentationService
    Private mConfig As IntegrationConfig
    Private mTokenManager As TokenManager
    Public Sub New(config As IntegrationConfig, tokenManager As TokenManager, apiManager As IConstructAPIManager, meetingDocService As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IMeetingDocPresentationService, attachmentService As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IAttachmentPresentationService)
        Me.New(apiManager, meetingDocService, attachmentService, config, tokenManager)
    End Sub
    Friend Sub New(constructManager As IConstructAPIManager, meetingDocService As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IMeetingDocPresentationService, attachmentService As ElteVia.Services.Interfaces.PresentationServiceInterfaces.IAttachmentPresentationService, config As IntegrationConfig, tokenManager As TokenManager)
        mConfig = config
        mConstructAPIManager = constructManager
        mMeetingDocService = meetingDocService
        mAttachmentService = attachmentService
        mTokenManager = tokenManager
    End Sub

    ''' <summary>
    ''' Credentials count as present when the configured user name is not blank; the password is not
    ''' checked.
    ''' </summary>
    Public ReadOnly Property HasCredentials As Boolean
        Get
            Return Not M2Common.Util.IsNullOrEmptyOrWhitespace(mConfig.UserName)
        End Get
    End Property

    ''' <summary>
    ''' Looks only at the first meeting doc linked to the resolution. It returns Nothing unless that
    ''' doc carries an Accela external key and the API still finds the record by that custom ID.
    ''' </summary>
    Public Function GetImportedRecord(resolutionID As Long) As RecordToLegiFile
        Dim meetingDocFilter = New MinuteTraqMisc.FilterModel.MeetingDocFilter
        meetingDocFilter.ResolutionIDs = New Long() {resolutionID}
        Dim meetingDoc = mMeetingDocService.GetList(meetingDocFilter).FirstOrDefault
        If meetingDoc Is Nothing OrElse meetingDoc.ExternalKey Is Nothing OrElse meetingDoc.ExternalKey.Source <> MinuteTraqMisc.Enums.ImportSystem.Accela Then
            Return Nothing
        End If
        Dim constructRecord = mConstructAPIManager.GetRecordByCustomID(meetingDoc.ExternalKey.ExternalID)
        If constructRecord Is Nothing Then
            Return Nothing
        End If
        Return New RecordToLegiFile With
            {
                .AM_LegiFile = meetingDoc,
                .C_Record = constructRecord
            }
    End Function


    ''' <summary>
    ''' Runs one Accela search and one local list query filtered by all returned custom IDs. It then
    ''' pairs each record with the first local file whose external ID equals the record's custom ID;
    ''' records with no match get Nothing in AM_LegiFile.
    ''' </summary>
    Public Function GetRecordsForImport(startDate As DateTime, endDate As DateTime, searchTerms As String, filterByCondition As Boolean, Optional recordLimit As Integer = -1) As RecordToLegiFile()
        Dim validRecords = mConstructAPIManager.SearchRecords(startDate, endDate, searchTerms, filterByCondition, recordLimit)
        Dim validRecordIDs = New MinuteTraqMisc.ExternalFilter(MinuteTraqMisc.Enums.ImportSystem.Accela, "record", validRecords.Select(Function(r) r.customId))
        Dim existingLegiFiles = mMeetingDocService.GetList(New MinuteTraqMisc.FilterModel.MeetingDocFilter With
        {.ExternalFilter = validRecordIDs}).ToArray
        Return M2Common.Util.SelectArray(validRecords, Function(r) New RecordToLegiFile With
                                                               {
                                                                   .C_Record = r,
                                                                   .AM_LegiFile = existingLegiFiles.FirstOrDefault(Function(m) MinuteTraqMisc.ExternalKeyUtil.ExternalIDOrDefault(m.ExternalKey) = r.customId)
                                                               }
       )
    End Function

    ''' <summary>
    ''' Uses one attachment query for all document IDs. Each document then gets the first attachment
    ''' whose external ID equals its ID as text, or Nothing, which overwrites any earlier value. For
    ''' example, document 57 matches an attachment with external ID "57".
    ''' </summary>
    Public Sub FillAlreadyImported(documents As DocumentToAttachment())
        Dim validDocumentIDs = New MinuteTraqMisc.ExternalFilter(MinuteTraqMisc.Enums.ImportSystem.Accela, "document", documents.Select(Function(r) r.C_Document.id.ToString))
        Dim existingAttachments = mAttachmentService.GetList(New MinuteTraqMisc.FilterModel.AttachmentFilter With
                                                                 {
                                                                     .ExternalFilter = validDocumentIDs
                                                                 }).ToArray
        For Each document In documents
            document.AM_Attachment = existingAttachments.FirstOrDefault(Function(a) MinuteTraqMisc.ExternalKeyUtil.ExternalIDOrDefault(a.ExternalKey) = document.C_Document.id.ToString)
        Next
    End Sub


    Public Function GetAttachmentsForImport(record As RecordToLegiFile, checkIfAlreadyImported As Boolean) As DocumentToAttachment()
        If record Is Nothing Then Return {}
        ' Documents are fetched by RecordNumber, which is the record's id rather than its custom
        ' ID, and each wrapper keeps a link back to its record.
        Dim documents = M2Common.Util.SelectArray(M2Common.Util.Ne(mConstructAPIManager.GetRecordDocuments(record.RecordNumber)).ToArray, Function(d) New DocumentToAttachment With {.Record = record, .C_Document = d})
        If checkIfAlreadyImported Then
            FillAlreadyImported(documents)
        End If
        Return documents
    End Function

    Public Function ImportRecord(record As RecordToLegiFile) As ElteVia.PresentationModels.MeetingDocModels.MeetingDocHeader
        ' A record that is already imported is left alone and its existing header is returned, so
        ' calling this twice creates only one file.
        If Not record.AlreadyImported Then
            Dim createModel = New ElteVia.PresentationModels.MeetingDocModels.MeetingDocCreateModel
            createModel.CreateParams.Template = mConfig.DefaultTemplate
            ' The external key ties the new file to the record's custom ID, the same value
            ' GetRecordsForImport and GetImportedRecord match on later.
            createModel.ExternalKey = New MinuteTraqMisc.ExternalKeyView(MinuteTraqMisc.Enums.ImportSystem.Accela, "record", record.C_Record.customId, record.ApplicationName)
            createModel.DocType = mConfig.DefaultFileType
            createModel.ExtraData = RecordExtraFieldsToDictionary.Convert(record.C_Record)
            createModel.Department = mConfig.DefaultDepartment
            createModel.Preparer = mConfig.Preparer
            Dim meetingDoc = mMeetingDocService.CreateOrUpdateMeetingDocGeneral(createModel)
            ' The header is stored on the record before the condition update, so if that Accela
            ' call fails the record still reads as imported.
            record.AM_LegiFile = New ElteVia.PresentationModels.MeetingDocModels.MeetingDocHeader(meetingDoc)

            ' Only the first condition whose group value equals FilterGroupValue is set to
            ' "Condition Met"; a record without such a condition is imported without any update
            ' being sent back.
            Dim meetsCondition = M2Common.Util.Ne(record.C_Record.conditions).FirstOrDefault(
                Function(c) c.group IsNot Nothing AndAlso c.group.value = mConfig.FilterGroupValue)
            If Not meetsCondition Is Nothing Then
                meetsCondition.status = New Accela.Web.SDK.Models.Status With {.value = "Condition Met"}
                mConstructAPIManager.UpdateRecordCondition(record.C_Record.id, meetsCondition)
            End If
        End If
        Return record.AM_LegiFile
    End Function

    Public Function ImportDocument(document As DocumentToAttachment, progressCallback As Action(Of MinuteTraqMisc.FileTransferProgress)) As ElteVia.Models.PresentationModels.AttachmentModels.AttachmentHeader
        ' Progress is reported twice here: an empty progress before the download and
        ' DownloadedFile = True after it. The upload step hands the callback on to the attachment
        ' service.
        If Not document.AlreadyImported Then
            If progressCallback IsNot Nothing Then
                progressCallback(New MinuteTraqMisc.FileTransferProgress)
            End If
            ' A stream or token that is already set is reused, so a retry after a failed
            ' CreateOrUpdate does not download or upload again.
            If document.DownloadedFileStream Is Nothing Then
                DownloadDocumentStream(document, progressCallback)
            End If
            If progressCallback IsNot Nothing Then
                progressCallback(New MinuteTraqMisc.FileTransferProgress With {.DownloadedFile = True})
            End If
            If document.UploadedFileToken Is Nothing Then
                UploadDocumentTemporaryFile(document, progressCallback)
            End If
            Dim editModel = New ElteVia.Models.PresentationModels.AttachmentModels.AttachmentEditModel
            editModel.Title = document.C_Document.fileName
            ' Links the attachment to the record's legislative file by ID and short title, so the
            ' record's AM_LegiFile must already be set.
            editModel.MeetingDocument = New MinuteTraqMisc.LookupModels.Lookup(document.Record.AM_LegiFile.ID, document.Record.AM_LegiFile.ShortTitle)
            editModel.Token = document.UploadedFileToken
            ' The external ID is the document ID as text, which is what FillAlreadyImported
            ' searches for.
            editModel.ExternalKey = New MinuteTraqMisc.ExternalKeyView(MinuteTraqMisc.Enums.ImportSystem.Accela, "document", document.C_Document.id.ToString, Nothing)
            editModel.Department = mConfig.DefaultDepartment
            document.AM_Attachment = mAttachmentService.CreateOrUpdate(editModel)
        End If
        Return document.AM_Attachment
    End Function

    Public Sub DownloadDocumentStream(document As DocumentToAttachment, progressCallback As Action(Of MinuteTraqMisc.FileTransferProgress))
        ' The stream is stored on the document, where UploadDocumentTemporaryFile reads it.
        Dim stream = mConstructAPIManager.DownloadDocument(document.C_Document.id)
        document.DownloadedFileStream = stream
    End Sub

    Public Sub UploadDocumentTemporaryFile(document As DocumentToAttachment, progressCallback As Action(Of MinuteTraqMisc.FileTransferProgress))
        ' The file format is taken from the document's file name, and the returned token is cached
        ' on the document for ImportDocument.
        Dim uploadedFileToken = mAttachmentService.UploadTemporaryFile(document.DownloadedFileStream, M2Common.Util.GetFileFormat(document.C_Document.fileName), progressCallback)
        document.UploadedFileToken = uploadedFileToken
    End Sub

    Public Function GetConstructAPIManager() As IConstructAPIManager
        Return mConstructAPIManager
    End Function

    Public Sub DoTest()
        Dim editModel = New ElteVia.Models.PresentationModels.AttachmentModels.AttachmentEditModel With {.ID = 2068}
        Using threadLogStream = IO.File.OpenRead("C:\projects\threadlog.txt")
            Dim fileToken = mAttachmentService.UploadTemporaryFile(threadLogStream, "txt", Nothing)
            editModel.Token = fileToken
            mAttachmentService.CreateOrUpdate(editModel)
            Using testDocStream = IO.File.OpenRead("C:\projects\test.doc")
                fileToken = mAttachmentService.UploadTemporaryFile(testDocStream, "doc", Nothing)
                editModel.Token = fileToken
                mAttachmentService.CreateOrUpdate(editModel)
            End Using
        End Using
    End Sub

End Class
