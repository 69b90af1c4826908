' Declares public events on MinuteTraqData, one per kind of record from meeting locations through
' user accounts, each typed by its own handler delegate. Other code subscribes with AddHandler or
' WithEvents. Only code inside MinuteTraqData, in any of its partial files, can fire these events
' with RaiseEvent. The base Data_1_0 and any subclasses cannot raise them directly.
Imports MinuteTraq.MinuteTraqService

Partial Public Class MinuteTraqData
    Inherits Data_1_0

    ''' <summary>
    ''' Raising an event that has no subscribers does nothing, so RaiseEvent needs no null check.
    ''' Handlers run synchronously on the raising thread, in the order they were added.
    ''' </summary>
    Public Event RefreshMeetingLocations As RefreshMeetingLocationsEventHandler
    Public Event RefreshMeetingTypes As RefreshMeetingTypesEventHandler
    Public Event RefreshMinutes As RefreshMinutesEventHandler
    Public Event RefreshMinutesItem As RefreshMinutesItemEventHandler
    Public Event RefreshOrgGroupTypes As RefreshOrgGroupTypesEventHandler
    Public Event RefreshProjects As RefreshProjectsEventHandler
    Public Event RefreshPublicHearings As RefreshPublicHearingsEventHandler
    Public Event RefreshRecipients As RefreshRecipientsEventHandler
    Public Event RefreshResolutions As RefreshResolutionsEventHandler
    Public Event RefreshResolutionApprovals As RefreshResolutionApprovalsEventHandler
    Public Event RefreshResolutionCategories As RefreshResolutionCategoriesEventHandler
    Public Event RefreshResolutionSaveReasons As RefreshResolutionSaveReasonsEventHandler
    Public Event RefreshSavedViews As RefreshSavedViewsEventHandler
    Public Event RefreshTags As RefreshTagsEventHandler
    Public Event RefreshTaidenConfigs As RefreshTaidenConfigsEventHandler
    Public Event RefreshTasks As RefreshTasksEventHandler
    Public Event RefreshTemplates As RefreshTemplatesEventHandler
    Public Event RefreshTerms As RefreshTermsEventHandler
    Public Event RefreshTemplateSets As RefreshTemplateSetsEventHandler
    Public Event RefreshTranscripts As RefreshTranscriptsEventHandler
    ''' <summary>
    ''' The handler delegate sets the argument list that every RaiseEvent RefreshUserAccounts call
    ''' and every subscriber must match.
    ''' </summary>
    Public Event RefreshUserAccounts As RefreshUserAccountsEventHandler

End Class
