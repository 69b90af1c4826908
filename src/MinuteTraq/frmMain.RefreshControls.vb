' Recomputes the main window's menus, toolbar and task pane from the connection state, the current
' user's permissions, the license and the active MDI child. RefreshControls derives a set of
' Boolean flags, rebuilds the document-type lists and enables or disables each toolbar tool. It
' then calls RefreshMRU and RefreshChildDependantControls, so the child-dependent values replace
' some it has just set. RefreshChildDependantControls also runs on every MDI child activation.
' Each refresh method checks the calling thread first, and mFunctionalCategoriesCaption keeps the
' designer caption across calls.
Option Compare Text
Option Explicit On
Option Infer Off

Imports M2Common
Imports MTCDA = MinuteTraq.GarnoDor.Controls.DockingManager.DockAreas
Imports MTCDC = MinuteTraq.GarnoDor.Controls.DockingManager.DockableControls

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each refresh method calls VerifySameThread on this checker before touching any control, so
    ''' UI updates stay on one thread.
    ''' </summary>
    Private mThreadChecker As New ThreadChecker("Main Window")
    ''' <summary>
    ''' Checked for Nothing before use, so RefreshControls works whether or not an encoder UI is
    ''' set; when set, it is redrawn last.
    ''' </summary>
    Private mEncoderUI As IEncoderRemoteControlUI
    ''' <summary>
    ''' Holds the untouched designer caption, captured on the first RefreshControls. Later calls
    ''' substitute the current terminology into this copy rather than into an already replaced
    ''' caption, so a changed term still takes effect.
    ''' </summary>
    Private mFunctionalCategoriesCaption As String

    ''' <summary>
    ''' Hidden while disconnected, together with pnlLeft.
    ''' </summary>
    Friend WithEvents dockMain As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents pnlTaskPane As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    ''' <summary>
    ''' RefreshMRU does nothing unless this list exists and holds images, because it picks
    ''' recent-document icons from it by index.
    ''' </summary>
    Friend WithEvents imlSmall As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Shown filling the form only while disconnected, in place of the docked panes.
    ''' </summary>
    Friend WithEvents lblWorkspaceComment As Infragistics.Win.Misc.UltraLabel

#Region " RefreshControls "

    ''' <summary>
    ''' Builds every permission flag first, then applies them inside one BeginUpdate/EndUpdate
    ''' block. Tool keys must exist in tbMain, since each is looked up by string.
    ''' </summary>
    Public Sub RefreshControls()
        ' Set to True and never changed here, so FileNewOther depends only on the Agendas and
        ' Minutes license.
        Dim blnCan As Boolean = True

        ' Don't try continue if the controls aren't on the same threads.
        mThreadChecker.VerifySameThread()

        ' AndAlso stops evaluation early, so CurrentAgency is read only in expert mode with a live
        ' connection.
        If MinuteTraqApp.ExpertMode AndAlso Main.Data.Connected AndAlso M2Common.Main.Master.CurrentAgency IsNot Nothing Then
            Text = Main.ProgramName & " - " & M2Common.Main.Master.CurrentAgency.AgencyName
        Else
            Text = Main.ProgramName
        End If

        Dim blnConnected As Boolean
        Dim blnHasAdminSecurity As Boolean          ' Connected and user has Admin level security (onfunction tools).
        Dim blnCanEditMeetings As Boolean           ' Connected and user has can maintain meeting schedule.
        Dim blnCanCreateRez As Boolean              ' Connected and user can create resolutions.
        Dim blnCanEditSponsors As Boolean           ' Connected and user is a sponsor.
        Dim blnCanEditClerks As Boolean             ' Connected and user can maintain the schedule.
        Dim blnCanCreateClerksForPrimeMtgGrp As Boolean ' Connected and user can create clerks for prime meeting group.
        Dim blnCanCreateMinutes As Boolean          ' Connected and user is a clerk.
        Dim blnCanCreateDepartment As Boolean       ' Connected and user is a department preparer.
        Dim blnCanCreateAdministrative As Boolean   ' Connected and user can create any kind of resolution.
        Dim blnHasPrimeDepartment As Boolean        ' Connected and user has a prime department associated.
        Dim blnHasMediaPermissions As Boolean       ' Connected and User has media permission.
        Dim blnCanCreateDocuments As Boolean        ' Connected.
        Dim blnLicensedForAgendasAndMinutes As Boolean  ' Connected and licensed for Agendas and Minutes.
        Dim blnLicensedForCivicStreaming As Boolean     ' Connected and licensed for CivicStreaming.
        Dim blnLicensedForDigitalBoardroom As Boolean   ' Connected and licensed for DigitalBoardroom.

        ' Every later flag starts with blnConnected AndAlso, so the user, account and license
        ' objects are never read while disconnected and all flags come out False.
        blnConnected = Main.Data.Connected
        blnHasAdminSecurity = (blnConnected AndAlso M2Common.Main.Master.CurrentUser.Admin <> 0)
        blnCanEditMeetings = (blnConnected AndAlso M2Common.Main.Master.CurrentUser.IsManager())
        blnCanCreateRez = (blnConnected AndAlso M2Common.Main.Master.CurrentUserIsPreparer())
        blnCanEditSponsors = (blnConnected AndAlso M2Common.Main.Master.CurrentUserAccount.Sponsor)
        blnCanEditClerks = (blnConnected AndAlso M2Common.Main.Master.CurrentUserIsClerk())
        ' Unlike the line above, which checks clerk status in any group, this checks only the
        ' current meeting group.
        blnCanCreateClerksForPrimeMtgGrp = (blnConnected AndAlso M2Common.Main.Master.CurrentUserIsClerk(M2Common.Main.Master.CurrentMeetingGroupID))
        blnCanCreateMinutes = (blnConnected AndAlso M2Common.Main.Master.CurrentUserHasClerkPermissionsForAny(ClerkPermissions.EditMinutes))
        blnCanCreateAdministrative = (blnConnected AndAlso M2Common.Main.Master.CurrentUserHasClerkPermissionsForAny(ClerkPermissions.CanTakeAgenda))
        ' Departmental permission is tested against the current meeting group alone, while the two
        ' lines above accept a permission in any group.
        blnCanCreateDepartment = (blnConnected AndAlso M2Common.Main.Master.CurrentUserHasClerkPermissions(ClerkPermissions.CanCreateDepartmental, M2Common.Main.Master.CurrentMeetingGroupID))
        blnHasPrimeDepartment = (blnConnected AndAlso M2Common.Main.Master.CurrentUserPrimeDepartment IsNot Nothing)
        blnHasMediaPermissions = (blnConnected AndAlso M2Common.Main.Master.CurrentUserAccount.MediaManager)
        blnCanCreateDocuments = (blnConnected)
        blnLicensedForAgendasAndMinutes = (blnConnected AndAlso License.Current().HasAgendasAndMinutes)
        ' Equivalent to the AndAlso form used on the lines around it: False when disconnected,
        ' otherwise the license value.
        blnLicensedForCivicStreaming = (If(blnConnected, License.Current().HasCivicStreaming, False))
        blnLicensedForDigitalBoardroom = (blnConnected AndAlso License.Current().HasDigitalBoardroom)

        ' MainForm menu
        lblWorkspaceComment.Visible = Not blnConnected
        ' IIf returns Object, so CType converts back to DockStyle. The label fills the form when
        ' disconnected and has no docking otherwise.
        lblWorkspaceComment.Dock = CType(IIf(blnConnected, System.Windows.Forms.DockStyle.None, System.Windows.Forms.DockStyle.Fill), System.Windows.Forms.DockStyle)
        pnlLeft.Visible = blnConnected
        dockMain.Visible = blnConnected

        RefreshPrintManager()
        RefreshMeetingGroupMenu()

        ' Task Pane
        pnlTaskPane.Groups("QuickLinks").Items("ImSponsoring").Visible = blnCanEditSponsors

        Dim lstTool As Infragistics.Win.UltraWinToolbars.ListTool
        Dim rows() As DataRow
        Dim i As Integer
        Dim DocumentType As DB_1_0.DocumentTypeRow

        ' Toolbar
        Try
            ' EndUpdate sits in Finally, so the toolbar resumes drawing even if a missing tool key
            ' throws partway through.
            tbMain.BeginUpdate()

            lstTool = MinuteTraq.MTCUtil.InfragisticsUtil.GetListTool(tbMain, "FileNewDocument", False)
            ' Cleared and refilled on every call, so the list matches the current cache. Items are
            ' keyed by DocumentTypeID, captioned by name and sorted by DocumentTypeName.
            lstTool.ListToolItems.Clear()
            ' With a prime department the filter is "Inactive=False AND ReadOnly=False"; without
            ' one it is just "Inactive=False".
            rows = Main.Data.Cache.DocumentType.Select("Inactive=False" & If(blnHasPrimeDepartment, " AND ReadOnly=False", String.Empty), "DocumentTypeName")
            For i = 0 To rows.Length - 1
                DocumentType = rows(i)
                lstTool.ListToolItems.Add(DocumentType.DocumentTypeID, DocumentType.DocumentTypeName)
            Next

            lstTool = MinuteTraq.MTCUtil.InfragisticsUtil.GetListTool(tbMain, "SearchDocuments", False)
            lstTool.ListToolItems.Clear()
            ' With a prime department only non-private types are listed. Otherwise the empty
            ' filter makes DataTable.Select return every row, inactive types included.
            rows = Main.Data.Cache.DocumentType.Select(If(blnHasPrimeDepartment, "Private=False", String.Empty), "DocumentTypeName")
            For i = 0 To rows.Length - 1
                DocumentType = rows(i)
                lstTool.ListToolItems.Add(DocumentType.DocumentTypeID, DocumentType.DocumentTypeName)
            Next

            ' File toolbar
            tbMain.Tools("FileConnect").SharedProps.Enabled = Not blnConnected
            tbMain.Tools("FileDisconnect").SharedProps.Enabled = blnConnected
            ' File>New toolbar
            tbMain.Tools("FileNew").SharedProps.Enabled = blnCanCreateDocuments
            ' Non-short-circuit And is harmless here because both operands are already-computed
            ' Booleans.
            tbMain.Tools("FileNewOther").SharedProps.Enabled = blnCan And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewAgenda").SharedProps.Enabled = blnCanCreateAdministrative And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewMinutes").SharedProps.Enabled = blnCanCreateMinutes
            tbMain.Tools("FileNewBudgetSource").SharedProps.Enabled = blnCanEditMeetings And blnLicensedForAgendasAndMinutes
            ' AndAlso is required here because CurrentUser is read directly rather than through a
            ' precomputed flag.
            tbMain.Tools("FileNewCommunication").SharedProps.Enabled = blnConnected AndAlso M2Common.Main.Master.CurrentUser.CanSubmitCommunications
            tbMain.Tools("FileNewCommunicationType").SharedProps.Enabled = blnCanCreateClerksForPrimeMtgGrp
            tbMain.Tools("FileNewPublicHearing").SharedProps.Enabled = blnCanEditClerks
            tbMain.Tools("FileNewLegalNotice").SharedProps.Enabled = blnCanEditClerks
            tbMain.Tools("FileNewDocumentList").SharedProps.Enabled = blnHasPrimeDepartment And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewDocument").SharedProps.Enabled = blnHasPrimeDepartment And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewFunctionalCategory").SharedProps.Enabled = blnCanEditMeetings And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewTag").SharedProps.Enabled = blnCanEditMeetings And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewRecipient").SharedProps.Enabled = (blnCanEditMeetings Or blnHasPrimeDepartment) And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewDistributionList").SharedProps.Enabled = blnCanEditMeetings And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewResolution").SharedProps.Enabled = blnCanCreateRez And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewLegiFile").SharedProps.Enabled = blnCanCreateRez And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewBlankResolution").SharedProps.Enabled = blnCanCreateRez And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewMeeting").SharedProps.Enabled = blnCanEditMeetings Or blnCanEditClerks
            tbMain.Tools("FileNewMedia").SharedProps.Enabled = blnHasMediaPermissions
            tbMain.Tools("FileNewDepartment").SharedProps.Enabled = blnCanEditMeetings
            tbMain.Tools("FileNewProject").SharedProps.Enabled = (blnCanEditMeetings Or blnHasPrimeDepartment) And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewLegalNoticeType").SharedProps.Enabled = blnCanEditClerks
            tbMain.Tools("FileNewMeetingLocation").SharedProps.Enabled = blnCanEditMeetings
            tbMain.Tools("FileNewMeetingType").SharedProps.Enabled = blnCanEditMeetings
            tbMain.Tools("FileNewDocumentType").SharedProps.Enabled = blnCanEditMeetings And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewResolutionCategory").SharedProps.Enabled = blnCanEditMeetings And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewLegiFileType").SharedProps.Enabled = blnCanEditMeetings And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewResolutionSaveReason").SharedProps.Enabled = blnCanEditMeetings And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewTask").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("FileNewTemplate").SharedProps.Enabled = blnCanEditMeetings Or blnHasPrimeDepartment
            tbMain.Tools("FileNewUserAccount").SharedProps.Enabled = blnHasAdminSecurity
            ' Runs only after every File>New tool's Enabled has been assigned above, so the check
            ' sees this refresh's values. The two submenus are checked before FileNew itself.
            MTCUtil.InfragisticsUtil.DisableIfNoUsableTools(DirectCast(tbMain.Tools("FileNewDocumentList"), Infragistics.Win.UltraWinToolbars.PopupMenuTool))
            MTCUtil.InfragisticsUtil.DisableIfNoUsableTools(DirectCast(tbMain.Tools("FileNewOther"), Infragistics.Win.UltraWinToolbars.PopupMenuTool))
            MTCUtil.InfragisticsUtil.DisableIfNoUsableTools(DirectCast(tbMain.Tools("FileNew"), Infragistics.Win.UltraWinToolbars.PopupMenuTool))
            ' View toolbar
            tbMain.Tools("ViewTaskPane").SharedProps.Enabled = blnConnected
            tbMain.Tools("ViewMyShortcuts").SharedProps.Enabled = blnConnected
            tbMain.Tools("ViewResolutionExplorer").SharedProps.Enabled = blnConnected
            ' The inner If is MediaManager OrElse blnCanCreateMinutes; the outer AndAlso keeps
            ' CurrentUserAccount unread while disconnected.
            tbMain.Tools("ViewMediatraqControl").SharedProps.Enabled = blnConnected AndAlso (If(M2Common.Main.Master.CurrentUserAccount.MediaManager, True, blnCanCreateMinutes))
            ' Maintenance toolbar
            tbMain.Tools("Lists").SharedProps.Enabled = Not blnConnected Or blnCanCreateDocuments
            tbMain.Tools("ListsBudgetSources").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsCommunicationTypes").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsContentFiles").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsFunctionalCategories").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsTags").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsDepartments").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsTerms").SharedProps.Enabled = blnConnected And (blnCanEditMeetings Or blnHasAdminSecurity)
            tbMain.Tools("ListsLegalNoticeTypes").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsOrgGroupTypes").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsResolutionCategories").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsDefineVoteResults").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsDefineVoteTerms").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsVotePassBasis").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsWorkflowDesigner").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsLegiFileTypes").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsResolutionSaveReasons").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsMeetings").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsMeetingLocations").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsMeetingTypes").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsProjects").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsDocumentTypes").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsTemplates").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsTemplateSets").SharedProps.Enabled = blnConnected
            tbMain.Tools("ListsRefreshStartup").SharedProps.Enabled = blnConnected

            tbMain.Tools("ListsRecipients").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsDistributionLists").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ListsMedia").SharedProps.Enabled = blnConnected
            ' Same as blnHasAdminSecurity Or blnHasMediaPermissions; both are already False when
            ' disconnected.
            tbMain.Tools("ListsMediaRouting").SharedProps.Enabled = If(blnHasAdminSecurity, True, blnHasMediaPermissions)
            tbMain.Tools("ListsMediaEncoders").SharedProps.Enabled = blnHasMediaPermissions
            tbMain.Tools("ListsMediaEvents").SharedProps.Enabled = blnHasMediaPermissions
            tbMain.Tools("ListsMediaEventTypes").SharedProps.Enabled = blnHasMediaPermissions
            ' Needs no separate connection test, because the license flag is False whenever
            ' disconnected.
            tbMain.Tools("ListsTaidenConfigs").SharedProps.Enabled = blnLicensedForDigitalBoardroom
            ' Tools toolbar
            tbMain.Tools("Tools").SharedProps.Enabled = Not blnConnected Or blnCanCreateDocuments
            tbMain.Tools("ToolsAgendaWizard").SharedProps.Enabled = blnCanCreateAdministrative And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ToolsMinutesMaker").SharedProps.Enabled = blnCanCreateMinutes
            tbMain.Tools("ToolsLetterFactory").SharedProps.Enabled = blnCanCreateDepartment And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ToolsWorkPlanner").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ToolsMinutesIndex").SharedProps.Enabled = blnCanEditClerks And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ToolsDocumentImport").SharedProps.Enabled = blnCanEditMeetings And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ToolsBulkImport").SharedProps.Enabled = blnCanEditMeetings Or blnCanCreateAdministrative Or blnCanCreateMinutes
            tbMain.Tools("ToolsBidTraqImport").SharedProps.Enabled = blnCanEditClerks And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ToolsArchiveCD").SharedProps.Enabled = blnCanEditClerks
            tbMain.Tools("QuickFind").SharedProps.Enabled = blnConnected
            tbMain.Tools("ToolsDashboard").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ToolsTaskList").SharedProps.Enabled = blnConnected And blnLicensedForAgendasAndMinutes
            tbMain.Tools("ToolsMediaUpload").SharedProps.Enabled = (blnConnected) AndAlso M2Common.Main.Master.CurrentUserAccount.MediaManager
            tbMain.Tools("ToolsUserManager").SharedProps.Enabled = blnHasAdminSecurity
            tbMain.Tools("ToolsChangePassword").SharedProps.Enabled = blnConnected
            tbMain.Tools("ToolsUserSettings").SharedProps.Enabled = blnConnected
            ' Equal to blnHasAdminSecurity, which already includes the connection test.
            tbMain.Tools("ToolsSettings").SharedProps.Enabled = If(blnConnected, blnHasAdminSecurity, False)
            ' Reports toolbar
            tbMain.Tools("ReportsSavedViews").SharedProps.Enabled = blnConnected
            ' RefreshChildDependantControls runs later in this method and overwrites this value
            ' with its own form-based rule.
            tbMain.Tools("ReportsSave").SharedProps.Enabled = blnConnected    ' Enabled has to be handled with RefreshTaskPaneAdvancedSearch.
            tbMain.Tools("ReportsSaveAs").SharedProps.Enabled = blnConnected
            ' Search toolbar
            tbMain.Tools("Search").SharedProps.Enabled = blnConnected
            tbMain.Tools("SearchResolutions").SharedProps.Enabled = blnConnected
            tbMain.Tools("SearchMinutes").SharedProps.Enabled = blnConnected
            tbMain.Tools("SearchCommunications").SharedProps.Enabled = blnConnected
            tbMain.Tools("SearchPublicHearings").SharedProps.Enabled = blnConnected
            tbMain.Tools("SearchLegalNotices").SharedProps.Enabled = blnConnected
            tbMain.Tools("SearchDocuments").SharedProps.Enabled = blnConnected
            tbMain.Tools("ToolsDocumentSearch").SharedProps.Enabled = blnConnected

            ' Help toolbar
            If blnConnected AndAlso M2Common.Main.Master.AgencySettings.CustomHelpTitle.Length > 0 Then
                tbMain.Tools("HelpCustomLink").SharedProps.Visible = True
                tbMain.Tools("HelpCustomLink").SharedProps.Caption = M2Common.Main.Master.AgencySettings.CustomHelpTitle
            Else
                tbMain.Tools("HelpCustomLink").SharedProps.Visible = False
                tbMain.Tools("HelpCustomLink").SharedProps.Caption = "Custom Help Link..."
            End If
            tbMain.Tools("HelpUpdatesOnWeb").SharedProps.Enabled = blnConnected

            ' Change as per user-defined terminology.
            If mFunctionalCategoriesCaption Is Nothing Then
                ' Captured only once, before any replacement has been applied.
                mFunctionalCategoriesCaption = tbMain.Tools("ListsFunctionalCategories").SharedProps.Caption
            End If
            ' String.Replace is case-sensitive, and Option Compare Text does not change that, so
            ' only "Function" with a capital F is replaced.
            tbMain.Tools("ListsFunctionalCategories").SharedProps.Caption = mFunctionalCategoriesCaption.Replace("Function", Main.App.Terminology.Function)
            ' This tool's caption becomes the terminology word itself, not a substitution into its
            ' old text.
            tbMain.Tools("FileNewFunctionalCategory").SharedProps.Caption = Main.App.Terminology.Function

        Finally
            tbMain.EndUpdate()
        End Try

        ' The order matters: recent documents are rebuilt first, then child-dependent settings
        ' override ReportsSave and ReportsSaveAs, then the encoder display is refreshed.
        RefreshMRU()
        RefreshChildDependantControls()
        If Not mEncoderUI Is Nothing Then
            mEncoderUI.RefreshDisplay()
        End If
    End Sub

#End Region

#Region " RefreshMRU "

    ''' <summary>
    ''' Ignores both arguments and simply rebuilds the list. The signature suits callers that pass a
    ''' data action and its result.
    ''' </summary>
    Public Sub RefreshMRU(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB)
        RefreshMRU()
    End Sub

    ''' <summary>
    ''' Rebuilds the RecentDocuments task-pane group from the cached UserMRU rows, newest first,
    ''' then adds a trailing "Find More..." item.
    ''' </summary>
    Public Sub RefreshMRU()

        ' Don't try continue if the controls aren't on the same threads.
        mThreadChecker.VerifySameThread()

        Try
            pnlTaskPane.BeginUpdate()

            ' Returning inside Try still runs Finally, so EndUpdate balances BeginUpdate. In this
            ' case the existing items are left in place, not cleared.
            If imlSmall Is Nothing OrElse imlSmall.Images.Count = 0 Then Return

            Dim grp As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = pnlTaskPane.Groups("RecentDocuments")

            grp.Items.Clear()

            Dim tool As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
            Dim mru As M2Common.DB_1_0.UserMRURow
            ' An empty filter with CurrentRows returns every non-deleted row, sorted by MRUDate
            ' descending.
            Dim users() As M2Common.DB_1_0.UserMRURow = CType(Main.Data.WorkCache.UserMRU.Select("", "MRUDate DESC", DataViewRowState.CurrentRows), M2Common.DB_1_0.UserMRURow())

            For Each mru In users
                tool = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
                ' Key combines type and ID; for example, type "R" with ID 42 gives "R-42".
                tool.Key = mru.MRUType & "-" & CStr(mru.ID)
                tool.Text = mru.Title
                If Not mru.IsExtraNull Then
                    ' When Extra does not already contain Title, the tooltip shows Title on its
                    ' own line above Extra; otherwise Extra alone avoids repeating it. With a null
                    ' Extra, no tooltip is set.
                    If mru.Extra.IndexOf(mru.Title) < 0 Then
                        tool.ToolTipText = mru.Title & vbNewLine & mru.Extra
                    Else
                        tool.ToolTipText = mru.Extra
                    End If
                End If
                ' Option Compare Text makes these Case matches case-insensitive. Types not listed
                ' keep the default image.
                Select Case mru.MRUType
                    Case "R"
                        tool.Settings.AppearancesSmall.Appearance.Image = imlSmall.Images(15)
                    Case "A"
                        tool.Settings.AppearancesSmall.Appearance.Image = imlSmall.Images(55)
                    Case "M"
                        tool.Settings.AppearancesSmall.Appearance.Image = imlSmall.Images(58)
                    Case "D"
                        tool.Settings.AppearancesSmall.Appearance.Image = imlSmall.Images(64)
                    Case "L"
                        tool.Settings.AppearancesSmall.Appearance.Image = imlSmall.Images(65)
                    Case "T"
                        tool.Settings.AppearancesSmall.Appearance.Image = imlSmall.Images(66)
                    Case "K"
                        tool.Settings.AppearancesSmall.Appearance.Image = imlSmall.Images(67)
                End Select
                grp.Items.Add(tool)
                ' Index is zero-based and checked after Add, so MRUMaxCount + 1 items are kept.
                ' For example, with a maximum of 10, the loop exits after the item at index 10,
                ' the eleventh.
                If tool.Index >= Main.App.MRUMaxCount Then
                    Exit For
                End If
            Next

            ' Always appended, so the group holds at least one item.
            tool = grp.Items.Add("FindMore", "Find More...")
            tool.Settings.UseDefaultImage = Infragistics.Win.DefaultableBoolean.False
            tool.ToolTipText = "Click to open the Advanced Search"

            ' A count of 1 means only "Find More..." exists, so the group is hidden. Nothing here
            ' shows it again; RefreshChildDependantControls sets its visibility afresh.
            If grp.Items.Count <= 1 Then
                grp.Visible = False
            End If

        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so a failed refresh leaves the window
            ' usable.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Refreshing Recent Documents")
        Finally
            pnlTaskPane.EndUpdate()
        End Try
    End Sub

#End Region

#Region " MDIChildActivate "

    ''' <summary>
    ''' Calls the base first so the activation event is raised before the toolbar and task pane
    ''' adjust to the new child.
    ''' </summary>
    Protected Overrides Sub OnMdiChildActivate(ByVal e As System.EventArgs)
        MyBase.OnMdiChildActivate(e)
        RefreshChildDependantControls()
    End Sub

#End Region

#Region " RefreshChildDependantControls "

    ''' <summary>
    ''' Adjusts contextual toolbars, menu items and task-pane groups by the active MDI child's Name,
    ''' then refreshes the task pane's filters, details and tasks.
    ''' </summary>
    Public Sub RefreshChildDependantControls()

        ' Don't try continue if the controls aren't on the same threads.
        mThreadChecker.VerifySameThread()

        Dim blnConnected As Boolean
        Dim strActiveMDIChildName As String

        blnConnected = Main.Data.Connected
        ' With no active child the name stays empty. The Formatting toolbar is then hidden,
        ' FilePrintPreview shown, and ReportsSave and ReportsSaveAs disabled.
        strActiveMDIChildName = String.Empty

        If Not ActiveMdiChild Is Nothing Then
            strActiveMDIChildName = ActiveMdiChild.Name
        End If

        ' Toolbar
        Try
            tbMain.BeginUpdate()

            ' Contextual toolbar dockable
            tbMain.Toolbars("Formatting").Visible = M2Common.Util.EqualsAny(strActiveMDIChildName, "frmTemplate", "frmTemplateSet", "frmResolution", "frmMinutes", "frmTest", "frmLegalNotice", "frmAgenda", "frmAttachment", "frmTask")
            ' Contextual toolbar dockable
            tbMain.Toolbars("ResolutionTools").Visible = (strActiveMDIChildName = "frmResolution")
            ' Contextual menu items
            tbMain.Tools("FilePrintPreviewResolution").SharedProps.Visible = (strActiveMDIChildName = "frmResolution")
            ' The opposite of the line above, so exactly one of the two print-preview tools is
            ' visible.
            tbMain.Tools("FilePrintPreview").SharedProps.Visible = (strActiveMDIChildName <> "frmResolution")
            ' Enabled only for these 2 forms as RefreshTaskPaneAdvancedSearch is not called for accurate detection. frmResolution handles it separately.
            tbMain.Tools("ReportsSave").SharedProps.Enabled = M2Common.Util.EqualsAny(strActiveMDIChildName, "frmResolutionList", "frmPlanner")
            tbMain.Tools("ReportsSaveAs").SharedProps.Enabled = M2Common.Util.EqualsAny(strActiveMDIChildName, "frmResolutionList", "frmPlanner")
        Finally
            tbMain.EndUpdate()
        End Try

        ' Task Pane
        Try
            pnlTaskPane.BeginUpdate()

            ' QuickLinks, RecentDocuments and its expansion are set independently. For example,
            ' with frmMinutes active, QuickLinks is hidden and RecentDocuments stays visible but
            ' collapsed.
            pnlTaskPane.Groups("QuickLinks").Visible = Not M2Common.Util.EqualsAny(strActiveMDIChildName, "frmAgenda", "frmMinutes", "frmLetters")
            pnlTaskPane.Groups("RecentDocuments").Visible = Not M2Common.Util.EqualsAny(strActiveMDIChildName, "frmAgenda")
            pnlTaskPane.Groups("RecentDocuments").Expanded = Not M2Common.Util.EqualsAny(strActiveMDIChildName, "frmMinutes")

        Finally
            pnlTaskPane.EndUpdate()
        End Try

        ' Run after the task-pane update block closes, so each of these follow-up refreshes
        ' handles its own updating.
        RefreshTaskPaneFilters()
        RefreshTaskPaneDetails()
        RefreshTaskPaneTasks()
    End Sub

#End Region

End Class
