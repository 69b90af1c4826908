' Client for meeting documents under the "MeetingDoc" route. Documents are created or updated by
' posting a model to the route root and read back by numeric id. They are listed by posting a
' filter to "List". A blank document comes from "new", with optional clone, template and type
' lookups in the query. Custom fields are a separate sub-resource, read by id and written as a
' whole model, and each has a blocking form and a callback-based Async form that use identical
' paths.
Imports M2Common.Model.Abstraction
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.PresentationModels.MeetingDocModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
    Partial Public Class MeetingDocPresentationServiceRemote : Inherits RemoteClientBase : Implements IMeetingDocPresentationService

        Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
            MyBase.New("MeetingDoc", connectionInfo, fnIsConnected)
        End Sub

        Public Function CreateOrUpdateMeetingDocGeneral(doc As MeetingDocCreateModel) As MeetingDocGeneralModel _
            Implements IMeetingDocPresentationService.CreateOrUpdateMeetingDocGeneral
            Return Post(Of MeetingDocCreateModel, MeetingDocGeneralModel)("", doc)
        End Function

        ''' <summary>
        ''' The filter is posted as the request body rather than as a query string, and the List of
        ''' headers that comes back is returned as the IEnumerable.
        ''' </summary>
        Public Function GetList(Filter As MeetingDocFilter) As IEnumerable(Of MeetingDocHeader) Implements IMeetingDocPresentationService.GetList
            Return Post(Of MeetingDocFilter, List(Of MeetingDocHeader))("List", Filter)
        End Function

        Public Function GetMeetingDocGeneralByID(id As Integer) As MeetingDocGeneralModel Implements IMeetingDocPresentationService.GetMeetingDocGeneralByID
            Return [Get](Of MeetingDocGeneralModel)(id.ToString, Nothing)
        End Function

        Public Function GetNewMeetingDoc(Clone As MinuteTraqMisc.LookupModels.Lookup, Template As MinuteTraqMisc.LookupModels.Lookup, DocType As MinuteTraqMisc.LookupModels.Lookup) As MeetingDocGeneralModel _
            Implements IMeetingDocPresentationService.GetNewMeetingDoc
            ' Each lookup that is not Nothing adds "&Name=IDorName", and the leading "&" is
            ' trimmed afterwards. For example, no clone, template 5 and type 7 give
            ' "new?Template=5&DocType=7"; with all three Nothing the path is just "new?".
            Dim stub As New System.Text.StringBuilder
            If Clone IsNot Nothing Then
                stub.Append("&Clone=").Append(Clone.IDorName)
            End If
            If Template IsNot Nothing Then
                stub.Append("&Template=").Append(Template.IDorName)
            End If
            If DocType IsNot Nothing Then
                stub.Append("&DocType=").Append(DocType.IDorName)
            End If
            Return [Get](Of MeetingDocGeneralModel)("new?" & stub.ToString.TrimStart("&"c), Nothing)
        End Function

        Function GetStatusList(Filter As MeetingDocFilter) As IEnumerable(Of Models.PresentationModels.MeetingDocModels.MeetingDocStatusView) Implements IMeetingDocPresentationService.GetStatusList
            ' Posts the same filter to the same "List" path as GetList; only the type the reply is
            ' read into differs.
            Return Post(Of MeetingDocFilter, List(Of Models.PresentationModels.MeetingDocModels.MeetingDocStatusView))("List", Filter)
        End Function

        Public Function ReformatNumbers(MeetingDocType As MinuteTraqMisc.LookupModels.Lookup, PreviewOnly As Boolean) As IEnumerable(Of MeetingDocHeader) Implements IMeetingDocPresentationService.ReformatNumbers
            ' The parameters go in the query and the body is a fixed False. MeetingDocType is
            ' dereferenced, so it must not be Nothing. PreviewOnly renders as "True" or "False".
            Return Post(Of Boolean, List(Of MeetingDocHeader))("ReformatNumbers?DocType=" & MeetingDocType.IDorName & "&PreviewOnly=" & PreviewOnly.ToString, False)
        End Function

        Public Function GetCustomFields(id As Integer) As MeetingDocCustomFieldsModel Implements IMeetingDocPresentationService.GetCustomFields
            ' Custom fields for document 12 are read from "12/CustomFields", while
            ' UpdateCustomFields posts to "CustomFields" with no id in the path.
            Return [Get](Of MeetingDocCustomFieldsModel)(id.ToString & "/CustomFields", Nothing)
        End Function

        Public Function UpdateCustomFields(customFields As MeetingDocCustomFieldsModel) As MeetingDocCustomFieldsModel Implements IMeetingDocPresentationService.UpdateCustomFields
            Return Post(Of MeetingDocCustomFieldsModel, MeetingDocCustomFieldsModel)("CustomFields", customFields)
        End Function

        Public Sub GetCustomFieldsAsync(id As Integer, fnAction As Action(Of MeetingDocCustomFieldsModel), fnError As Action(Of Exception))
            GetAsync(Of MeetingDocCustomFieldsModel)(id.ToString & "/CustomFields", fnAction, fnError)
        End Sub

        Public Sub UpdateCustomFieldsAsync(customFields As MeetingDocCustomFieldsModel, fnResponse As Action(Of MeetingDocCustomFieldsModel), fnError As Action(Of Exception))
            PostAsync(Of MeetingDocCustomFieldsModel, MeetingDocCustomFieldsModel)("CustomFields", customFields, fnResponse, fnError)
        End Sub

    End Class

End Namespace
