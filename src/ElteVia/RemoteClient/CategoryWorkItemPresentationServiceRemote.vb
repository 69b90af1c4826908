' Client-side implementation of the category work item service that sends every call to the server
' through the Get, Post and GetAsync helpers of RemoteClientBase instead of doing any work
' locally. The empty path addresses the service root and "LookupFilters" addresses a sub-path. The
' interface requires arrays, so where the base is asked for a List, the result is converted with
' ToArray.
Imports LM.Auth.Models
Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia.Models.PresentationModels.CategoryWorkItemModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
''' <summary>
''' Remote implementation of the ICategoryWorkItemPresentationService
''' </summary>
Public Class CategoryWorkItemPresentationServiceRemote
    Inherits RemoteClientBase
    Implements ICategoryWorkItemPresentationService

    Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
        ' The string given to the base constructor identifies this service to RemoteClientBase, so
        ' each method below passes only a relative path.
        MyBase.New("CategoryWorkItem", connectionInfo, fnIsConnected)
    End Sub

    Public Function GetCategoryWorkItems() As CategoryWorkItemModel() Implements ICategoryWorkItemPresentationService.GetCategoryWorkItems
        Return Me.Get(Of CategoryWorkItemModel())("", Nothing)
    End Function

    Public Function UpdateCategoryWorkItems(items() As CategoryWorkItemModel) As CategoryWorkItemModel() Implements ICategoryWorkItemPresentationService.UpdateCategoryWorkItems
        ' ToArray runs directly on the response, so a Nothing response raises an exception here
        ' instead of giving an empty array.
        Return Me.Post(Of CategoryWorkItemModel(), List(Of CategoryWorkItemModel))("", items).ToArray()
    End Function

    Public Function GetCategoryWorkItemFilters() As CategoryWorkItemLookupFilter() Implements ICategoryWorkItemPresentationService.GetCategoryWorkItemFilters
        ' Unlike GetCategoryWorkItems, this deserializes into a List and then copies it into the
        ' array the interface returns.
        Return Me.Get(Of List(Of CategoryWorkItemLookupFilter))("LookupFilters", Nothing).ToArray()
    End Function

    ''' <summary>
    ''' This is the non-blocking form of GetCategoryWorkItems and uses the same root path. It is not
    ''' an interface member, so callers need the concrete type, and the result arrives through the
    ''' callbacks instead of a return value.
    ''' </summary>
    Public Sub GetCategoryWorkItemsAsync(fnAction As Action(Of CategoryWorkItemModel()), fnError As Action(Of Exception))
        Me.GetAsync(Of CategoryWorkItemModel())("", fnAction, fnError)
    End Sub
End Class
End Namespace
