' Extends the base data layer's web-portal reads and list deactivation so that their results also
' reach the local cache. Each read wrapper builds a new DB dataset, merges the base call's result
' into it, passes it to CacheMerge and returns it. Exceptions go to ExRethrow. MakeInactive first
' lets the base class deactivate the record. It then flags the matching cached row as inactive and
' raises that list's Refresh event. GetWebPortalLoginToken builds a query string from the current
' connection's encrypted credentials.
Imports M2Common
Imports MinuteTraq.MinuteTraqService

Partial Public Class MinuteTraqData
    Inherits Data_1_0

#Region " Cache Variables "
#End Region

#Region " Events "
#End Region

#Region " Cache Table Constants "
#End Region

#Region " Web Interface - Standard Overrides "

    ''' <summary>
    ''' Shadows hides the base member by name rather than overriding it, so a caller holding a
    ''' Data_1_0 reference gets the base version, which skips the cache merge. The other Shadows
    ''' wrappers below behave the same way.
    ''' </summary>
    Public Shadows Function AgencyGet(ByVal AgencyID As Integer, ByVal AgencyName As String) As DB
        Dim oDB As New DB
        Try
            ' Merging into a new DB gives the caller a dataset owned by this class, whatever the
            ' base call returned.
            oDB.Merge(MyBase.AgencyGet(AgencyID, AgencyName))
            ' Passing Nothing as the first argument and the new dataset as the second folds the
            ' returned rows into the shared cache before the caller sees them. The cache is
            ' therefore populated even if the caller discards the result.
            CacheMerge(Nothing, oDB)

        Catch ex As Exception
            ' If ExRethrow returns instead of throwing, execution falls through and returns oDB,
            ' which may be empty or only partly filled.
            ExRethrow(ex, False)
        End Try
        Return oDB
    End Function

    Public Shadows Function WebsiteDashboardGet(ByVal DateFrom As System.DateTime, ByVal DateTo As System.DateTime, ByVal MeetingStatus As String, _
                                                ByVal LegalNoticeLimit As Integer, ByVal DepartmentID As Integer) As DB
        Dim oDB As New DB
        Try
            oDB.Merge(MyBase.WebsiteDashboardGet(DateFrom, DateTo, MeetingStatus, DepartmentID))
            ' The dashboard rows merged into the cache become visible to anything else reading
            ' moDataCache.
            CacheMerge(Nothing, oDB)

        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
        Return oDB
    End Function

    Public Shadows Function WebsiteWebcastGet(ByVal MeetingID As Integer, ByVal MediaID As Integer, ByVal MinutesItemID As Integer, ByVal MediaEventID As Integer, ByVal TranscriptLineID As Long) As DB
        Dim oDB As New DB
        Try
            ' TranscriptLineID is a Long while the other IDs are Integer, so callers must pass a
            ' 64-bit value here.
            oDB.Merge(MyBase.WebsiteWebcastGet(MeetingID, MediaID, MinutesItemID, MediaEventID, TranscriptLineID))
            CacheMerge(Nothing, oDB)

        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
        Return oDB
    End Function

    Public Shadows Function WebsiteMeetingDetailGet(ByVal MeetingID As Integer) As DB
        Dim oDB As New DB
        Try
            oDB.Merge(MyBase.WebsiteMeetingDetailGet(MeetingID))
            CacheMerge(Nothing, oDB)

        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
        Return oDB
    End Function

    Public Shadows Function WebsiteMediaCenterGet(ByVal DateFrom As System.DateTime, ByVal DateTo As System.DateTime) As DB
        Dim oDB As New DB
        Try
            oDB.Merge(MyBase.WebsiteMediaCenterGet(DateFrom, DateTo))
            CacheMerge(Nothing, oDB)

        Catch ex As Exception
            ExRethrow(ex, False)
        End Try
        Return oDB
    End Function

    Public Function GetWebPortalLoginToken() As String
        ' The credentials come from the live connection, so the token reflects whichever user is
        ' currently connected through Main.Master.
        Dim sUserName = Main.Master.ConnectionInfo.ConnectUserLogin
        Dim sPassword = Main.Master.ConnectionInfo.ConnectPassword

        ' Login and password are encrypted separately with the same key. Each value therefore
        ' round-trips independently through whatever decrypts it.
        sUserName = MTSCUtil.WebEncrypt(sUserName, "WEB_ENCRYPT_KEY_PLACEHOLDER")
        sPassword = MTSCUtil.WebEncrypt(sPassword, "WEB_ENCRYPT_KEY_PLACEHOLDER")

        ' Produces a query-string fragment with no leading '?' or '&', for example
        ' "login=<enc>&pw=<enc>". The caller supplies the URL prefix.
        Return "login=" & sUserName & "&pw=" & sPassword
    End Function

    Public Shadows Sub MakeInactive(ByVal ListName As String, ByVal ID As Long)
        Try
            ' The base call runs first, so the cache is changed and listeners are notified only if
            ' it completes without an exception.
            MyBase.MakeInactive(ListName, ID)

            ' ListName is compared as a string against the class constants and the literal names.
            ' A ListName that matches no case leaves the cache unchanged and raises no event.
            Select Case ListName
                Case MinuteTraqData.ListBudgetSource
                    ' Typed FindBy lookups return Nothing when the ID is not cached. Setting
                    ' Inactive then throws a NullReferenceException, which is caught below after
                    ' the base deactivation has already run. Each case below follows the same
                    ' pattern.
                    moDataCache.BudgetSource.FindByBudgetSourceID(ID).Inactive = True
                    ' The action MakeInactive with a Nothing payload tells subscribers which kind
                    ' of change happened. They must re-read the cache for the affected row.
                    RaiseEvent RefreshBudgetSources(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListCommunicationType
                    moDataCache.CommunicationType.FindByCommunicationTypeID(ID).Inactive = True
                    RaiseEvent RefreshCommunicationTypes(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListContentFile
                    moDataCache.ContentFile.FindByContentFileID(ID).Inactive = True
                    RaiseEvent RefreshContentFile(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListDepartment
                    moDataCache.Department.FindByDepartmentID(ID).Inactive = True
                    RaiseEvent RefreshDepartments(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListDistributionList
                    moDataCache.DistributionList.FindByDistributionListID(ID).Inactive = True
                    RaiseEvent RefreshDistributionLists(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListDocumentType
                    moDataCache.DocumentType.FindByDocumentTypeID(ID).Inactive = True
                    RaiseEvent RefreshDocumentTypes(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListFunctionalCategory
                    moDataCache.FunctionalCategory.FindByFunctionalCategoryID(ID).Inactive = True
                    RaiseEvent RefreshFunctionalCategories(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListLegalNoticeType
                    moDataCache.LegalNoticeType.FindByLegalNoticeTypeID(ID).Inactive = True
                    RaiseEvent RefreshLegalNoticeTypes(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListLegiFileType
                    moDataCache.LegiFileType.FindByLegiFileTypeID(ID).Inactive = True
                    RaiseEvent RefreshLegiFileTypes(MTDataAction.MakeInactive, Nothing)

                ' Literal-string cases such as this one must match the caller's ListName exactly,
                ' because no class constant is used here.
                Case "LegiLookup"
                    moDataCache.LegiLookup.FindByLegiLookupID(ID).Inactive = True
                    RaiseEvent RefreshLegiLookup(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListMediaEncoder
                    moDataCache.MediaEncoder.FindByMediaEncoderID(ID).Inactive = True
                    RaiseEvent RefreshMediaEncoders(MTDataAction.MakeInactive, Nothing)

                Case "MediaEventType"
                    moDataCache.MediaEventType.FindByMediaEventTypeID(ID).Inactive = True
                    RaiseEvent RefreshMediaEventTypes(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListMeetingLocation
                    moDataCache.MeetingLocation.FindByMeetingLocationID(ID).Inactive = True
                    RaiseEvent RefreshMeetingLocations(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListMeetingType
                    moDataCache.MeetingType.FindByMeetingTypeID(ID).Inactive = True
                    RaiseEvent RefreshMeetingTypes(MTDataAction.MakeInactive, Nothing)

                Case "OrgGroupType"
                    moDataCache.OrgGroupType.FindByOrgGroupTypeID(ID).Inactive = True
                    RaiseEvent RefreshOrgGroupTypes(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListProject
                    moDataCache.Project.FindByProjectID(ID).Inactive = True
                    RaiseEvent RefreshProjects(MTDataAction.MakeInactive, Nothing)

                Case "Recipient"
                    moDataCache.Recipient.FindByRecipientID(ID).Inactive = True
                    RaiseEvent RefreshRecipients(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListResolutionCategory
                    moDataCache.ResolutionCategory.FindByResolutionCategoryID(ID).Inactive = True
                    RaiseEvent RefreshResolutionCategories(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListResolutionSaveReason
                    moDataCache.ResolutionSaveReason.FindByResolutionSaveReasonID(ID).Inactive = True
                    RaiseEvent RefreshResolutionSaveReasons(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListSavedView
                    moDataCache.SavedView.FindBySavedViewID(ID).Inactive = True
                    RaiseEvent RefreshSavedViews(MTDataAction.MakeInactive, Nothing)

                Case "Tag"
                    moDataCache.Tag.FindByTagID(ID).Inactive = True
                    RaiseEvent RefreshTags(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListTaidenConfig
                    moDataCache.TaidenConfig.FindByTaidenConfigID(ID).Inactive = True
                    RaiseEvent RefreshTaidenConfigs(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListTemplate
                    moDataCache.Template.FindByTemplateID(ID).Inactive = True
                    RaiseEvent RefreshTemplates(MTDataAction.MakeInactive, Nothing)

                Case MinuteTraqData.ListTemplateSet
                    moDataCache.TemplateSet.FindByTemplateSetID(ID).Inactive = True
                    RaiseEvent RefreshTemplateSets(MTDataAction.MakeInactive, Nothing)

                Case "UserAccount"
                    ' UserAccount is keyed by UserID, not UserAccountID, so the lookup name
                    ' differs from the pattern used in the other cases.
                    moDataCache.UserAccount.FindByUserID(ID).Inactive = True
                    RaiseEvent RefreshUserAccounts(MTDataAction.MakeInactive, Nothing) 'M2-164 update active user list
            End Select

        Catch ex As Exception
            ' Catches failures from both the base call and the cache lookups. A failed cache
            ' update is therefore reported through the same path as a failed deactivation.
            ExRethrow(ex, False)
        End Try
    End Sub

#End Region


End Class
