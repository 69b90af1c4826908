' Contract for listing category work items and their lookup filters, and for saving edited items.
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.CategoryWorkItemModels
Imports ElteVia.Models.PresentationModels.DepartmentModels.ApiModels

Namespace PresentationServiceInterfaces
Public Interface ICategoryWorkItemPresentationService

#Region "List"

    ''' <summary>
    ''' Gets category work items
    ''' </summary>
    Function GetCategoryWorkItems() As CategoryWorkItemModel()

    ''' <summary>
    ''' Gets category work item filters
    ''' </summary>
    Function GetCategoryWorkItemFilters() As CategoryWorkItemLookupFilter()

#End Region

#Region "Edit"

    ''' <summary>
    ''' Accepts an array of items and returns an array of the same model type rather than a status
    ''' flag.
    ''' </summary>
    Function UpdateCategoryWorkItems(items As CategoryWorkItemModel()) As CategoryWorkItemModel()

#End Region

End Interface
End Namespace
