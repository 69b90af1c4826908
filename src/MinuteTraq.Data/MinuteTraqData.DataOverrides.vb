' Extends the base data service's MakeActive, VerifyMissing and QuickFind so the base call does
' the database work first, after which the local cache held in moDataCache is brought in line and
' a list-specific Refresh event tells clients what changed. Each event carries an MTDataAction
' naming the operation, plus either Nothing (for reactivation) or a typed M2Common.DB holding the
' affected rows. The order matters: the cache is changed only after the base call returns, and the
' event is raised only after the cache is changed. Every method sends errors through
' M2Common.ExUtil.ExRethrow.
Option Explicit On

Partial Public Class MinuteTraqData
    Inherits MinuteTraqService.Data_1_0

#Region "Base Overrides"

#Region "Data Manipulation Overrides"

    ''' <summary>
    ''' Reactivates one record in the list named by ListName, and then mirrors that in the cache by
    ''' clearing the cached row's Inactive flag. The cache must already hold a row with this ID. If
    ''' it does not, setting Inactive fails after the database change is done, so control goes to
    ''' the Catch and no event is raised. A ListName that matches no Case leaves the cache alone and
    ''' raises nothing.
    ''' </summary>
    Public Overloads Sub MakeActive( _
                            ByVal ListName As String, _
                            ByVal ID As Int64)
        Try
            ' The base call runs first, so if the database update throws, neither the cache nor
            ' any client is touched.
            MyBase.MakeActive(ListName, ID)
            ' ----- Base function does all of the database manipulation.
            '       Handle the client broadcast.
            Select Case ListName
                ' ListName is matched against the class's List constants and, for a few lists,
                ' literal strings. Those literals must match exactly the names the base service
                ' and callers use.
                Case ListBudgetSource
                    ' The event carries Nothing instead of rows, because clearing the Inactive
                    ' flag is the whole change and the cache already reflects it.
                    CType(moDataCache, M2Common.DB_1_0).BudgetSource.FindByBudgetSourceID(ID).Inactive = False
                    RaiseEvent RefreshBudgetSources(MTDataAction.MakeActive, Nothing)
                Case ListCommunicationType
                    CType(moDataCache, M2Common.DB_1_0).CommunicationType.FindByCommunicationTypeID(ID).Inactive = False
                    RaiseEvent RefreshCommunicationTypes(MTDataAction.MakeActive, Nothing)
                Case ListContentFile
                    CType(moDataCache, M2Common.DB_1_0).ContentFile.FindByContentFileID(ID).Inactive = False
                    RaiseEvent RefreshContentFile(MTDataAction.MakeActive, Nothing)
                Case ListDepartment
                    ' Only departments flagged as MeetingGroup go through
                    ' DepartmentLimitValidation, and it runs before the cached flag is cleared. If
                    ' it throws, the database record is already active, but the cached row stays
                    ' inactive and no event is raised.
                    If (CType(moDataCache, M2Common.DB_1_0).Department.FindByDepartmentID(ID).MeetingGroup) = True Then
                        DepartmentLimitValidation()
                    End If
                    CType(moDataCache, M2Common.DB_1_0).Department.FindByDepartmentID(ID).Inactive = False
                    RaiseEvent RefreshDepartments(MTDataAction.MakeActive, Nothing)
                Case ListDistributionList
                    CType(moDataCache, M2Common.DB_1_0).DistributionList.FindByDistributionListID(ID).Inactive = False
                    RaiseEvent RefreshDistributionLists(MTDataAction.MakeActive, Nothing)
                Case ListDocumentType
                    CType(moDataCache, M2Common.DB_1_0).DocumentType.FindByDocumentTypeID(ID).Inactive = False
                    RaiseEvent RefreshDocumentTypes(MTDataAction.MakeActive, Nothing)
                Case ListFunctionalCategory
                    CType(moDataCache, M2Common.DB_1_0).FunctionalCategory.FindByFunctionalCategoryID(ID).Inactive = False
                    RaiseEvent RefreshFunctionalCategories(MTDataAction.MakeActive, Nothing)
                Case ListLegalNoticeType
                    CType(moDataCache, M2Common.DB_1_0).LegalNoticeType.FindByLegalNoticeTypeID(ID).Inactive = False
                    RaiseEvent RefreshLegalNoticeTypes(MTDataAction.MakeActive, Nothing)
                Case ListLegiFileType
                    CType(moDataCache, M2Common.DB_1_0).LegiFileType.FindByLegiFileTypeID(ID).Inactive = False
                    RaiseEvent RefreshLegiFileTypes(MTDataAction.MakeActive, Nothing)
                ' This list is matched by literal name, so a different spelling from callers falls
                ' through with no cache update or event.
                Case "LegiLookup"    ' "LegiLookup"
                    CType(moDataCache, M2Common.DB_1_0).LegiLookup.FindByLegiLookupID(ID).Inactive = False
                    RaiseEvent RefreshLegiLookup(MTDataAction.MakeActive, Nothing)
                Case ListMediaEncoder
                    CType(moDataCache, M2Common.DB_1_0).MediaEncoder.FindByMediaEncoderID(ID).Inactive = False
                    RaiseEvent RefreshMediaEncoders(MTDataAction.MakeActive, Nothing)
                Case "MediaEventType"    ' "MediaEventType"
                    CType(moDataCache, M2Common.DB_1_0).MediaEventType.FindByMediaEventTypeID(ID).Inactive = False
                    RaiseEvent RefreshMediaEventTypes(MTDataAction.MakeActive, Nothing)
                Case ListMeetingLocation
                    CType(moDataCache, M2Common.DB_1_0).MeetingLocation.FindByMeetingLocationID(ID).Inactive = False
                    RaiseEvent RefreshMeetingLocations(MTDataAction.MakeActive, Nothing)
                Case ListMeetingType
                    CType(moDataCache, M2Common.DB_1_0).MeetingType.FindByMeetingTypeID(ID).Inactive = False
                    RaiseEvent RefreshMeetingTypes(MTDataAction.MakeActive, Nothing)
                Case "OrgGroupType"
                    CType(moDataCache, M2Common.DB_1_0).OrgGroupType.FindByOrgGroupTypeID(ID).Inactive = False
                    RaiseEvent RefreshOrgGroupTypes(MTDataAction.MakeActive, Nothing)
                Case ListProject
                    CType(moDataCache, M2Common.DB_1_0).Project.FindByProjectID(ID).Inactive = False
                    RaiseEvent RefreshProjects(MTDataAction.MakeActive, Nothing)
                Case "Recipient"
                    CType(moDataCache, M2Common.DB_1_0).Recipient.FindByRecipientID(ID).Inactive = False
                    RaiseEvent RefreshRecipients(MTDataAction.MakeActive, Nothing)
                Case ListResolutionCategory
                    CType(moDataCache, M2Common.DB_1_0).ResolutionCategory.FindByResolutionCategoryID(ID).Inactive = False
                    RaiseEvent RefreshResolutionCategories(MTDataAction.MakeActive, Nothing)
                Case ListResolutionSaveReason
                    CType(moDataCache, M2Common.DB_1_0).ResolutionSaveReason.FindByResolutionSaveReasonID(ID).Inactive = False
                    RaiseEvent RefreshResolutionSaveReasons(MTDataAction.MakeActive, Nothing)
                Case ListSavedView
                    CType(moDataCache, M2Common.DB_1_0).SavedView.FindBySavedViewID(ID).Inactive = False
                    RaiseEvent RefreshSavedViews(MTDataAction.MakeActive, Nothing)
                Case "Tag"
                    CType(moDataCache, M2Common.DB_1_0).Tag.FindByTagID(ID).Inactive = False
                    RaiseEvent RefreshTags(MTDataAction.MakeActive, Nothing)
                Case ListTaidenConfig
                    CType(moDataCache, M2Common.DB_1_0).TaidenConfig.FindByTaidenConfigID(ID).Inactive = False
                    RaiseEvent RefreshTaidenConfigs(MTDataAction.MakeActive, Nothing)
                Case ListTemplate
                    CType(moDataCache, M2Common.DB_1_0).Template.FindByTemplateID(ID).Inactive = False
                    RaiseEvent RefreshTemplates(MTDataAction.MakeActive, Nothing)
                Case ListTemplateSet
                    CType(moDataCache, M2Common.DB_1_0).TemplateSet.FindByTemplateSetID(ID).Inactive = False
                    RaiseEvent RefreshTemplateSets(MTDataAction.MakeActive, Nothing)
                Case "UserAccount"
                    ' User accounts are keyed by UserID, so the lookup uses FindByUserID and not a
                    ' name built from the list name.
                    CType(moDataCache, M2Common.DB_1_0).UserAccount.FindByUserID(ID).Inactive = False
                    RaiseEvent RefreshUserAccounts(MTDataAction.MakeActive, Nothing)
            End Select

        Catch ex As Exception
            M2Common.ExUtil.ExRethrow(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the base service to create a record named Name in list ListName when none exists.
    ''' Callers get Nothing when nothing was created, and otherwise a typed dataset with the new
    ''' rows, which also goes into the cache and out in the list's Refresh event.
    ''' </summary>
    Public Overloads Function VerifyMissing( _
                        ByVal ListName As String, _
                        ByVal Name As String) As M2Common.DB
        Dim oDS As New M2Common.DB
        Dim oTempDS As System.Data.DataSet

        Try
            ' ----- Base function does all of the database manipulation.
            oTempDS = MyBase.VerifyMissing(ListName, Name)
            ' A Nothing result means no record was created, so the cache, the events and the
            ' returned dataset are all skipped. Callers must therefore handle Nothing, which is
            ' separate from an empty M2Common.DB.
            If oTempDS Is Nothing Then
                ' ----- No new record was created.
                Return Nothing
            End If
            ' ----- Add the result of the operation.
            CacheMerge(Nothing, oTempDS)
            ' Copying the untyped base result into a new M2Common.DB gives the event and the
            ' caller a typed dataset, separate from the instance merged into the cache.
            oDS.Merge(oTempDS)

            ' ----- Handle the client broadcast.
            Select Case ListName
                Case ListBudgetSource
                    RaiseEvent RefreshBudgetSources(MTDataAction.VerifyMissing, oDS)
                Case ListCommunicationType
                    RaiseEvent RefreshCommunicationTypes(MTDataAction.VerifyMissing, oDS)
                Case ListDepartment
                    RaiseEvent RefreshDepartments(MTDataAction.VerifyMissing, oDS)
                Case ListDistributionList
                    RaiseEvent RefreshDistributionLists(MTDataAction.VerifyMissing, oDS)
                Case ListDocumentType
                    RaiseEvent RefreshDocumentTypes(MTDataAction.VerifyMissing, oDS)
                Case ListFunctionalCategory
                    RaiseEvent RefreshFunctionalCategories(MTDataAction.VerifyMissing, oDS)
                Case ListLegalNoticeType
                    RaiseEvent RefreshLegalNoticeTypes(MTDataAction.VerifyMissing, oDS)
                Case ListLegiFileType
                    RaiseEvent RefreshLegiFileTypes(MTDataAction.VerifyMissing, oDS)
                Case ListMediaEncoder
                    RaiseEvent RefreshMediaEncoders(MTDataAction.VerifyMissing, oDS)
                Case "MediaEventType"    ' "MediaEventType"
                    RaiseEvent RefreshMediaEventTypes(MTDataAction.VerifyMissing, oDS)
                ' Media and Resolution get a broadcast here but have no MakeActive case, so only
                ' creating their records notifies clients.
                Case ListMedia
                    RaiseEvent RefreshMedias(MTDataAction.VerifyMissing, oDS)
                Case ListMeetingLocation
                    RaiseEvent RefreshMeetingLocations(MTDataAction.VerifyMissing, oDS)
                Case ListMeetingType
                    RaiseEvent RefreshMeetingTypes(MTDataAction.VerifyMissing, oDS)
                Case ListProject
                    RaiseEvent RefreshProjects(MTDataAction.VerifyMissing, oDS)
                Case "Recipient"
                    RaiseEvent RefreshRecipients(MTDataAction.VerifyMissing, oDS)
                Case "Resolution"
                    RaiseEvent RefreshResolutions(MTDataAction.VerifyMissing, oDS)
                Case ListResolutionCategory
                    RaiseEvent RefreshResolutionCategories(MTDataAction.VerifyMissing, oDS)
                Case ListResolutionSaveReason
                    RaiseEvent RefreshResolutionSaveReasons(MTDataAction.VerifyMissing, oDS)
                Case ListSavedView
                    RaiseEvent RefreshSavedViews(MTDataAction.VerifyMissing, oDS)
                Case ListTaidenConfig
                    RaiseEvent RefreshTaidenConfigs(MTDataAction.VerifyMissing, oDS)
                Case ListTemplate
                    RaiseEvent RefreshTemplates(MTDataAction.VerifyMissing, oDS)
                Case ListTemplateSet
                    RaiseEvent RefreshTemplateSets(MTDataAction.VerifyMissing, oDS)
                Case "UserAccount"
                    RaiseEvent RefreshUserAccounts(MTDataAction.VerifyMissing, oDS)
            End Select

        Catch ex As Exception
            ' If ExRethrow returns without throwing, control falls through to return oDS, which
            ' may be empty or only partly filled.
            M2Common.ExUtil.ExRethrow(ex, False)
        End Try

        Return oDS
    End Function

    ''' <summary>
    ''' Runs the base quick search for Find in list ListName, puts the matching rows into the cache
    ''' and returns a typed copy. Every list name gets the cache update and the return value, but
    ''' only Resolution searches raise an event.
    ''' </summary>
    Public Function QuickFind(ByVal ListName As String, ByVal Find As String) As M2Common.DB
        Dim oDS As New M2Common.DB
        Dim oTempDS As New M2Common.DB

        Try
            ' The base result is merged into a freshly constructed M2Common.DB, so the rest of the
            ' method works with the typed dataset.
            oDS.Merge(MyBase.QuickFind(ListName, Find))

            If oDS Is Nothing = True Then Return Nothing

            ' ----- Add to the cache
            CacheMerge(Nothing, oDS)
            ' oTempDS receives a second copy of the results, and that copy is what is broadcast
            ' and returned, apart from the oDS instance handed to CacheMerge.
            oTempDS.Merge(oDS)

            ' ----- Handle the client broadcast.
            Select Case ListName
                ' Only Resolution searches notify clients, so search results for other lists reach
                ' only the caller and the cache.
                Case "Resolution"
                    RaiseEvent RefreshResolutions(MTDataAction.QuickFind, oTempDS)
            End Select
        Catch ex As Exception
            M2Common.ExUtil.ExRethrow(ex, False)
        End Try

        ' When an exception is passed to ExRethrow and it does not throw, this returns the empty
        ' or partly merged oTempDS instead of Nothing.
        Return oTempDS
    End Function

#End Region

#End Region

End Class
