' Two service classes keep what the import creates in plain lists, and a settings class keeps
' agency settings in a dictionary. Create calls add to the lists, and the same lists answer the
' GetList searches, so a later search sees what an earlier create added. Both GetList methods
' compare external keys through the shared Matches rule. IDs come from list counts: meeting
' documents from 100 upward, attachments from 501 upward. Every other interface member throws
' NotSupportedException.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.MeetingDocModels
Imports ElteVia.Models.PresentationModels.AttachmentModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

''' <summary>
''' The MinuteTraq server's meeting documents, kept in memory: what the import creates, and the
''' look-ups by resolution id and by external key that the import makes.
''' </summary>
Public Class FakeMeetingDocService
    Implements IMeetingDocPresentationService

    ''' <summary>
    ''' Created holds each create model in call order. Docs holds the headers that GetList searches,
    ''' and a test may add headers to Docs directly to stand for documents that were imported
    ''' earlier.
    ''' </summary>
    Public ReadOnly Created As New List(Of MeetingDocCreateModel)
    Public ReadOnly Docs As New List(Of MeetingDocHeader)

    Public Function CreateOrUpdateMeetingDocGeneral(doc As MeetingDocCreateModel) As MeetingDocGeneralModel Implements IMeetingDocPresentationService.CreateOrUpdateMeetingDocGeneral
        Created.Add(doc)
        ' The ID is 100 plus the number of headers already held, so the first create gets 100 and
        ' the second 101; a header added straight to Docs moves later IDs up by one. ShortTitle
        ' reads doc.ExternalKey.Title, so a create model without an ExternalKey throws
        ' NullReferenceException here.
        Dim oModel As New MeetingDocGeneralModel With {.ID = 100 + Docs.Count, .ExternalKey = doc.ExternalKey, .ShortTitle = doc.ExternalKey.Title}
        Docs.Add(New MeetingDocHeader(oModel))
        Return oModel
    End Function

    Public Function GetList(Filter As MeetingDocFilter) As IEnumerable(Of MeetingDocHeader) Implements IMeetingDocPresentationService.GetList
        ' Each filter part is optional. A Nothing ResolutionIDs or ExternalFilter lets every
        ' header through, and when both are set a header must pass both. ToList copies the result,
        ' so later creates do not change a list that was already returned.
        Return Docs.Where(Function(d) (Filter.ResolutionIDs Is Nothing OrElse Filter.ResolutionIDs.Contains(d.ID)) AndAlso
                              (Filter.ExternalFilter Is Nothing OrElse Matches(Filter.ExternalFilter, d.ExternalKey))).ToList()
    End Function

    ''' <summary>
    ''' A header with no external key never matches. Otherwise its source, record type and ID must
    ''' all equal the filter's. The method is Shared so that FakeAttachmentService applies the same
    ''' rule.
    ''' </summary>
    Friend Shared Function Matches(oFilter As ExternalFilter, oKey As ExternalKeyView) As Boolean
        Return oKey IsNot Nothing AndAlso oKey.Source = oFilter.SourceSystem AndAlso oKey.RecordType = oFilter.RecordType AndAlso oFilter.ExternalKeys.Contains(oKey.ExternalID)
    End Function

    ''' <summary>
    ''' Members that the fake does not implement throw at once, so a call to one fails the test
    ''' loudly instead of returning empty data.
    ''' </summary>
    Public Function GetMeetingDocGeneralByID(id As Integer) As MeetingDocGeneralModel Implements IMeetingDocPresentationService.GetMeetingDocGeneralByID
        Throw New NotSupportedException()
    End Function

    Public Function GetMeetingDocGeneralByFilter(filter As MeetingDocFilter) As MeetingDocGeneralModel Implements IMeetingDocPresentationService.GetMeetingDocGeneralByFilter
        Throw New NotSupportedException()
    End Function

    Public Function GetNewMeetingDoc(Clone As Lookup, Template As Lookup, DocType As Lookup) As MeetingDocGeneralModel Implements IMeetingDocPresentationService.GetNewMeetingDoc
        Throw New NotSupportedException()
    End Function

    Public Function GetStatusList(Filter As MeetingDocFilter) As IEnumerable(Of ElteVia.Models.PresentationModels.MeetingDocModels.MeetingDocStatusView) Implements IMeetingDocPresentationService.GetStatusList
        Throw New NotSupportedException()
    End Function

    Public Function ReformatNumbers(MeetingDocType As Lookup, PreviewOnly As Boolean) As IEnumerable(Of MeetingDocHeader) Implements IMeetingDocPresentationService.ReformatNumbers
        Throw New NotSupportedException()
    End Function

    Public Function GetCustomFields(id As Integer) As MeetingDocCustomFieldsModel Implements IMeetingDocPresentationService.GetCustomFields
        Throw New NotSupportedException()
    End Function

    Public Function UpdateCustomFields(customFields As MeetingDocCustomFieldsModel) As MeetingDocCustomFieldsModel Implements IMeetingDocPresentationService.UpdateCustomFields
        Throw New NotSupportedException()
    End Function

    Public Function GetMeetingDocHistory(filter As MeetingDocFilter) As MeetingDocHistoryModel Implements IMeetingDocPresentationService.GetMeetingDocHistory
        Throw New NotSupportedException()
    End Function

    Public Function GetExternalLinks(id As Long) As ExternalLinksView Implements IMeetingDocPresentationService.GetExternalLinks
        Throw New NotSupportedException()
    End Function
End Class

''' <summary>
''' The MinuteTraq server's attachments, kept in memory: uploaded files by token, and the
''' attachments made from them.
''' </summary>
Public Class FakeAttachmentService
    Implements IAttachmentPresentationService

    ''' <summary>
    ''' Uploaded maps each token value to the bytes that were uploaded under it; Created holds the
    ''' attachment models in call order.
    ''' </summary>
    Public ReadOnly Uploaded As New Dictionary(Of String, Byte())
    Public ReadOnly Created As New List(Of AttachmentEditModel)

    Public Function UploadTemporaryFile(stream As IO.Stream, fileFormat As String, progressCallback As Action(Of FileTransferProgress)) As FileToken Implements IAttachmentPresentationService.UploadTemporaryFile
        ' The token value is a new GUID written as 32 hex digits with no hyphens, so no two
        ' uploads share a key and Dictionary.Add below never meets a duplicate.
        Dim oToken As New FileToken With {.Value = Guid.NewGuid().ToString("N"), .Format = fileFormat}
        Using oCopy As New IO.MemoryStream
            ' The stream is read from its current position to its end and copied at once, so the
            ' caller may dispose it afterwards. The caller's stream is not closed here.
            stream.CopyTo(oCopy)
            Uploaded.Add(oToken.Value, oCopy.ToArray())
        End Using
        Return oToken
    End Function

    Public Function CreateOrUpdate(attachment As AttachmentEditModel) As AttachmentHeader Implements IAttachmentPresentationService.CreateOrUpdate
        Created.Add(attachment)
        ' The count is taken after the add, so the first attachment gets 501 and the second 502.
        ' These are the same IDs that GetList rebuilds.
        Return New AttachmentHeader With {.ID = 500 + Created.Count, .ExternalKey = attachment.ExternalKey}
    End Function

    Public Function GetList(Filter As AttachmentFilter) As AttachmentHeader() Implements IAttachmentPresentationService.GetList
        ' GetList rebuilds the headers from Created by index, using 501 + i, which repeats the IDs
        ' that CreateOrUpdate returned. Of the filter, only ExternalFilter is applied, and a
        ' Nothing filter returns every attachment.
        Return Created.Select(Function(a, i) New AttachmentHeader With {.ID = 501 + i, .ExternalKey = a.ExternalKey}).
            Where(Function(h) Filter.ExternalFilter Is Nothing OrElse FakeMeetingDocService.Matches(Filter.ExternalFilter, h.ExternalKey)).ToArray()
    End Function

    Public Function GetByID(ID As Long) As AttachmentDetailModel Implements IAttachmentPresentationService.GetByID
        Throw New NotSupportedException()
    End Function

    Public Function UpdateSignatureStep(ID As Long, newStatus As Enums.ResolutionApprovalStatus) As ElteVia.Models.PresentationModels.WorkflowModels.ResolutionWorkStep Implements IAttachmentPresentationService.UpdateSignatureStep
        Throw New NotSupportedException()
    End Function

    Public Function CreateSignatureStep(ID As Long) As ElteVia.Models.PresentationModels.WorkflowModels.ESignatureWorkItemUpdateModel Implements IAttachmentPresentationService.CreateSignatureStep
        Throw New NotSupportedException()
    End Function
End Class

''' <summary>
''' Agency settings kept in memory, as the server's agency setting rows would hold them.
''' </summary>
Public Class MemoryAgencySettings
    Inherits M2Common.AgencySettingsHelperBase

    ''' <summary>
    ''' Keys use the default comparer, which is case-sensitive, so two setting names that differ
    ''' only in case are separate settings.
    ''' </summary>
    Private ReadOnly mValues As New Dictionary(Of String, Object)

    Public Sub New()
        MyBase.New(Nothing)
    End Sub

    Protected Overrides Function GetAgencySetting(SettingName As String, Optional DefaultValue As Object = Nothing) As Object
        Dim oValue As Object = Nothing
        ' A name that has never been set returns DefaultValue, or Nothing when none is given. A
        ' name that was set to Nothing returns Nothing, not the default, because TryGetValue still
        ' succeeds.
        Return If(mValues.TryGetValue(SettingName, oValue), oValue, DefaultValue)
    End Function

    Protected Overrides Sub SetAgencySetting(SettingName As String, Value As Object)
        ' The indexer adds a new name or overwrites an existing one, so setting a value twice
        ' keeps the last value.
        mValues(SettingName) = Value
    End Sub
End Class
