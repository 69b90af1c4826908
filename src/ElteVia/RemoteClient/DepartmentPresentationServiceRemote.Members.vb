' Maps each IDepartmentPresentationService member onto one HTTP call through the base class's Get,
' Post and Delete, building the action path from IDs and query values. Most reads are deserialized
' into List(Of T) and handed back as the ICollection or IEnumerable the interface names. Writes
' send the model as the body. GetMeetingGroupReorderModels, SaveOrder and ResetMeetingGroupsOrder
' share the "Order" action and differ only by verb. Text placed in a query is escaped with
' Uri.EscapeDataString, while numbers and Booleans go in as plain text.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.ApplicationModels
Imports ElteVia.Models.PresentationModels.DepartmentModels
Imports ElteVia.Models.PresentationModels.DepartmentModels.ApiModels
Imports ElteVia.Models.PresentationModels.DepartmentModels.PublicApiModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
    ''' <summary>
    ''' The rest of the "Department" controller: each member asks the route named after it.
    ''' </summary>
    Partial Public Class DepartmentPresentationServiceRemote

        Public Function GetDepartmentFormalLookup(ID As Integer) As Lookup Implements IDepartmentPresentationService.GetDepartmentFormalLookup
            ' The ID forms the first path segment, e.g. ID 5 gives "5/FormalLookup"; concatenating
            ' with & turns the Integer into its decimal text.
            Return [Get](Of Lookup)(ID & "/FormalLookup", Nothing)
        End Function

        Public Function GetDetails(ID As Integer) As DepartmentDetailsModel Implements IDepartmentPresentationService.GetDetails
            ' The bare ID is the whole action, e.g. "12"; Delete sends a DELETE to the same path.
            Return [Get](Of DepartmentDetailsModel)(ID.ToString(), Nothing)
        End Function

        Public Function GetDepartmentDetailInternalModel(ID As Integer) As DepartmentDetailInternalModel Implements IDepartmentPresentationService.GetDepartmentDetailInternalModel
            Return [Get](Of DepartmentDetailInternalModel)(ID & "/Internal", Nothing)
        End Function

        Public Function GetDepartmentListModel() As DepartmentListModel Implements IDepartmentPresentationService.GetDepartmentListModel
            Return [Get](Of DepartmentListModel)("ListModel", Nothing)
        End Function

        Public Function GetMeetingGroupReorderModels() As ICollection(Of MeetingGroupReorderItemModel) Implements IDepartmentPresentationService.GetMeetingGroupReorderModels
            Return [Get](Of List(Of MeetingGroupReorderItemModel))("Order", Nothing)
        End Function

        Public Sub SaveOrder(Items As ICollection(Of MeetingGroupReorderItemModel)) Implements IDepartmentPresentationService.SaveOrder
            ' The reply type is Object and the result is discarded; only the POST itself matters.
            Post(Of ICollection(Of MeetingGroupReorderItemModel), Object)("Order", Items)
        End Sub

        Public Sub ResetMeetingGroupsOrder() Implements IDepartmentPresentationService.ResetMeetingGroupsOrder
            ' MyBase names the base class's string-path Delete rather than the Integer overload
            ' declared below; it uses the "Order" action with DELETE.
            MyBase.Delete("Order")
        End Sub

        Public Function GetTooltipModel(DepartmentID As Integer) As DepartmentTooltipModel Implements IDepartmentPresentationService.GetTooltipModel
            Return [Get](Of DepartmentTooltipModel)(DepartmentID & "/Tooltip", Nothing)
        End Function

        Public Function Save(Model As ICollection(Of DepartmentDetailInternalModel)) As Boolean Implements IDepartmentPresentationService.Save
            ' The two Save overloads differ by route: a collection goes to "List" and returns only
            ' a flag, while a single model posts to the controller root (empty action) and gets a
            ' model back.
            Return Post(Of ICollection(Of DepartmentDetailInternalModel), Boolean)("List", Model)
        End Function

        Public Function Save(Model As DepartmentDetailInternalModel) As DepartmentDetailInternalModel Implements IDepartmentPresentationService.Save
            Return Post(Of DepartmentDetailInternalModel, DepartmentDetailInternalModel)("", Model)
        End Function

        ''' <summary>
        ''' Params become the query, each name and value escaped, e.g. {"Text": "a b"} gives
        ''' "List?Text=a%20b".
        ''' </summary>
        Public Function GetDepartmentsList(Params As IDictionary(Of String, String)) As IEnumerable(Of DepartmentListItemModel) Implements IDepartmentPresentationService.GetDepartmentsList
            Dim sQuery As String = String.Empty
            ' Nothing or an empty dictionary sends plain "List" with no "?". A Nothing value
            ' becomes an empty string, so {"Text": Nothing} gives "List?Text=".
            If Params IsNot Nothing AndAlso Params.Count > 0 Then
                sQuery = "?" & String.Join("&", Params.Select(Function(p) Uri.EscapeDataString(p.Key) & "=" & Uri.EscapeDataString(If(p.Value, String.Empty))))
            End If
            Return [Get](Of List(Of DepartmentListItemModel))("List" & sQuery, Nothing)
        End Function

        Public Function GetLookups() As ICollection(Of Lookup) Implements IDepartmentPresentationService.GetLookups
            Return [Get](Of List(Of Lookup))("AllLookups", Nothing)
        End Function

        Public Function GetOrgGroupTypes(OnlyActive As Boolean) As IEnumerable(Of Lookup) Implements IDepartmentPresentationService.GetOrgGroupTypes
            ' Boolean.ToString writes "True" or "False", e.g. "OrgGroupTypes?OnlyActive=True".
            Return [Get](Of List(Of Lookup))("OrgGroupTypes?OnlyActive=" & OnlyActive.ToString(), Nothing)
        End Function

        Public Function GetParentDepartmentsLookup(DepartmentID As Integer?) As IEnumerable(Of Lookup) Implements IDepartmentPresentationService.GetParentDepartmentsLookup
            ' Without a DepartmentID the query is left off entirely; with 4 the action is
            ' "ParentLookups?DepartmentID=4".
            Return [Get](Of List(Of Lookup))("ParentLookups" & If(DepartmentID.HasValue, "?DepartmentID=" & DepartmentID.Value, ""), Nothing)
        End Function

        Public Function Search(SearchString As String) As IEnumerable(Of Lookup) Implements IDepartmentPresentationService.Search
            ' A Nothing search string is sent as an empty Text value rather than left out.
            Return [Get](Of List(Of Lookup))("Search?Text=" & Uri.EscapeDataString(If(SearchString, String.Empty)), Nothing)
        End Function

        Public Function Any(DepartmentName As String, DepartmentID As Integer) As Boolean Implements IDepartmentPresentationService.Any
            ' Both name and ID go in the query, e.g. "Board" and 7 give "Any?Name=Board&ID=7"; the
            ' reply is read as a Boolean.
            Return [Get](Of Boolean)("Any?Name=" & Uri.EscapeDataString(If(DepartmentName, String.Empty)) & "&ID=" & DepartmentID, Nothing)
        End Function

        Public Function GetDepartmentMembers(DepartmentID As Integer) As ICollection(Of DepartmentUserEditModel) Implements IDepartmentPresentationService.GetDepartmentMembers
            Return [Get](Of List(Of DepartmentUserEditModel))(DepartmentID & "/Users", Nothing)
        End Function

        Public Overloads Sub Delete(DepartmentId As Integer) Implements IDepartmentPresentationService.Delete
            ' Overloads keeps the base class's string Delete callable; the ID's text alone is the
            ' path.
            MyBase.Delete(DepartmentId.ToString())
        End Sub

        Public Function ApplyActionToDepartments(Model As PerformDepartmentActionModel) As BulkOperationResult Implements IDepartmentPresentationService.ApplyActionToDepartments
            ' The reply lists the departments the action failed on: {"FailedIDs": [3]}.
            Dim oReply = Post(Of PerformDepartmentActionModel, BulkActionReply)("BulkAction", Model)
            ' A reply whose FailedIDs is null becomes an empty list, so BulkOperationResult is
            ' given a list rather than Nothing.
            Return New BulkOperationResult(If(oReply.FailedIDs, New List(Of Integer)))
        End Function

        Public Function GetPublicDepartmentsList() As ICollection(Of DepartmentPublicShortModel) Implements IDepartmentPresentationService.GetPublicDepartmentsList
            Return [Get](Of List(Of DepartmentPublicShortModel))("Public", Nothing)
        End Function

        Public Function GetPublicDepartment(ID As Integer) As DepartmentPublicModel Implements IDepartmentPresentationService.GetPublicDepartment
            ' Public routes put the ID after the segment ("Public/9"), unlike the internal ones
            ' that lead with it ("9/Members").
            Return [Get](Of DepartmentPublicModel)("Public/" & ID, Nothing)
        End Function

        Public Function GetMembers(ID As Integer) As ICollection(Of MemberDetails) Implements IDepartmentPresentationService.GetMembers
            Return [Get](Of List(Of MemberDetails))(ID & "/Members", Nothing)
        End Function

        ''' <summary>
        ''' Only FailedIDs is read from the BulkAction reply; Json.NET skips any other members of
        ''' the reply by default.
        ''' </summary>
        Private Class BulkActionReply
            Public Property FailedIDs As List(Of Integer)
        End Class

    End Class
End Namespace
