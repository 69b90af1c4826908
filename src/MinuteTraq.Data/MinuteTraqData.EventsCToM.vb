' Declares a group of public Refresh events on the partial MinuteTraqData class, one per kind of
' record, from category work items through meetings. Option Explicit and Option Infer Off make
' every variable need a declared type, with no inference.
Option Explicit On
Option Infer Off
Imports System.Xml.Serialization
Imports MinuteTraq.MinuteTraqService

Partial Public Class MinuteTraqData
    Inherits Data_1_0

#Region " Events "

    ''' <summary>
    ''' Each event takes its signature from a named delegate type rather than an inline parameter
    ''' list. Handlers must match that delegate exactly, and changing a delegate changes every
    ''' handler of its event.
    ''' </summary>
    Public Event RefreshCategoryWorkItems As RefreshCategoryWorkItemsEventHandler
    Public Event RefreshCommunications As RefreshCommunicationsEventHandler
    Public Event RefreshCommunicationTypes As RefreshCommunicationTypesEventHandler
    Public Event RefreshContentFile As RefreshContentFileEventHandler
    Public Event RefreshDepartments As RefreshDepartmentsEventHandler
    Public Event RefreshDistributionLists As RefreshDistributionListsEventHandler
    Public Event RefreshDocuments As RefreshDocumentsEventHandler
    Public Event RefreshDocumentTypes As RefreshDocumentTypesEventHandler
    Public Event RefreshDocRevisions As RefreshDocRevisionsEventHandler
    Public Event RefreshFunctionalCategories As RefreshFunctionalCategoriesEventHandler
    Public Event RefreshLegalNotices As RefreshLegalNoticesEventHandler
    Public Event RefreshLegalNoticeTypes As RefreshLegalNoticeTypesEventHandler
    Public Event RefreshLegiFileTypes As RefreshLegiFileTypesEventHandler
    Public Event RefreshLegiLookup As RefreshLegiLookupEventHandler
    Public Event RefreshLetters As RefreshLettersEventHandler
    Public Event RefreshMedias As RefreshMediasEventHandler
    Public Event RefreshMediaEncoders As RefreshMediaEncodersEventHandler
    Public Event RefreshMediaEvents As RefreshMediaEventsEventHandler
    Public Event RefreshMediaEventTypes As RefreshMediaEventTypesEventHandler
    Public Event RefreshMediaRoutings As RefreshMediaRoutingsEventHandler
    ''' <summary>
    ''' Consumers subscribe with AddHandler or WithEvents plus Handles.
    ''' </summary>
    Public Event RefreshMeetings As RefreshMeetingsEventHandler

#End Region
End Class
