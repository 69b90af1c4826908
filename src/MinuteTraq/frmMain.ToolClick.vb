' Handles every click on the main toolbar by matching the clicked tool's key to a menu action and
' running it. Most actions open a form, list or tool through Main.App; a few change shared flags
' such as text casing, debug mode, the current meeting group or media playback speed. Because of
' Option Compare Text, the string Select Case matches both the tool type name and the tool key
' without regard to case. The tool is first cast to its button type so that toggle cases can read
' its checked state. Any exception that escapes a case is shown to the user in one shared error
' box.
Option Compare Text

Imports System.IO
Imports M2Common
Imports MetaData3_5
Imports MinuteTraq.MTCUtil
Imports TalraLix
Imports MinuteTraq.GarnoDor.Controls
Imports Infragistics.Win.UltraWinToolbars
Imports MinuteTraqMisc
Imports MinuteTraqGPTransferUtility
Imports MinuteTraqGPTransferUtility.Classes
Imports MinuteTraqGPTransferUtility.Classes.Data
Imports MinuteTraq.Standard
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Actions that depend on a chosen item read e.ListToolItem.Key and parse it with CInt, so a
    ''' non-numeric key raises an exception that the outer Catch reports.
    ''' </summary>
    Private Sub tbMain_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbMain.ToolClick
        ' Stays Nothing unless the clicked tool is a StateButtonTool, so only keys that belong to
        ' state buttons may read its Checked value; any other key that reads it throws and reaches
        ' the outer Catch.
        Dim tmpCheckTool As Infragistics.Win.UltraWinToolbars.StateButtonTool
        Dim tmpButtonTool As Infragistics.Win.UltraWinToolbars.ButtonTool
        Try
            'First, cast the tool to its control type (will reference later)
            Select Case e.Tool.GetType().Name
                ' The match is on the exact runtime type name, so a tool of a derived type leaves
                ' both variables Nothing.
                Case "StateButtonTool"
                    tmpCheckTool = CType(e.Tool, StateButtonTool)
                Case "ButtonTool"
                    tmpButtonTool = CType(e.Tool, ButtonTool)
            End Select

            Select Case e.Tool.Key
                ' Copies the button's checked state straight into the generator's EmbedComments
                ' flag on each click.
                Case "TemplateInspector"
                    Generator.EmbedComments = tmpCheckTool.Checked

                    'FILE MENU

                Case "FileConnect"
                    ' The False argument is passed through unchanged; its meaning lies inside
                    ' Connect.
                    Main.App.Connect(False)
                Case "FileDisconnect"
                    Main.App.Disconnect()
                Case "FileSave"
                    'Pass the event on to the active MDI child
                    CObj(Me.ActiveMdiChild).SaveRecord(False)
                Case "FilePrint", "FilePrintPreview"
                Case "FileExit"
                    ' The app disconnects before the form closes, so the session ends even if
                    ' closing is cancelled later.
                    Main.App.Disconnect()
                    Me.Close()
                Case "FileNew"
                    ' Without the agendas-and-minutes license this does nothing and shows no
                    ' message; the preparer check only runs once the license check has passed.
                    If License.Current().HasAgendasAndMinutes Then
                        If M2Common.Main.Master.CurrentUserIsPreparer = True Then
                            Main.App.OpenResolution(0, 0, True, Nothing)
                        Else
                            MsgBox("You must be a preparer in at least one or more departments to create a new resolution." & vbCrLf & "Have your administrator give you Preparer permissions for a department to use this.", MsgBoxStyle.Exclamation, "New Resolution")
                        End If
                    End If
                Case "FileNewAgenda"
                    Main.App.OpenAgenda(0, 0)
                Case "FileNewBudgetSource"
                    Main.App.OpenBudgetSource(0)
                Case "FileNewCommunication"
                    Main.App.OpenCommunication(0)
                Case "FileNewCommunicationType"
                    Main.App.OpenCommunicationType(0)
                Case "FileNewDepartment"
                    Main.App.OpenDepartment(0)
                Case "FileNewDistributionList"
                    Main.App.OpenDistributionList(0)
                Case "FileNewDocument"
                    ' The second argument comes from the chosen list entry's key; for example, a
                    ' key of "3" passes 3.
                    Main.App.OpenDocument(0, CInt(e.ListToolItem.Key))
                Case "FileNewDocumentType"
                    Main.App.OpenDocumentType(0)
                Case "FileNewFunctionalCategory"
                    Main.App.OpenFunctionalCategory(0)
                Case "FileNewTag"
                    Main.App.OpenTag(0)
                Case "FileNewLegalNotice"
                    Main.App.OpenLegalNotice(0)
                Case "FileNewLegalNoticeType"
                    Main.App.OpenLegalNoticeType(0)
                Case "FileNewLegiFileType"
                    Main.App.OpenLegiFileType(0)
                Case "FileNewMedia"
                    Main.App.OpenMedia(0)
                Case "FileNewMeeting"
                    Main.App.OpenMeeting(0)
                Case "FileNewMinutes"
                    Main.App.OpenMinutes(0, 0)
                Case "FileNewProject"
                    Main.App.OpenProject(0)
                Case "FileNewPublicHearing"
                    Main.App.OpenPublicHearing(0)
                Case "FileNewRecipient"
                    Main.App.OpenRecipient(0)
                Case "FileNewLegiFile"
                    ' Unlike FileNewResolution, the second argument here comes from the selected
                    ' list item's key rather than 0.
                    Main.App.OpenResolution(0, CInt(e.ListToolItem.Key), True, Nothing)
                Case "FileNewResolution"
                    ' This makes the same call as FileNewBlankResolution, and neither applies the
                    ' license or preparer checks that FileNew applies.
                    Main.App.OpenResolution(0, 0, True, Nothing)
                Case "FileNewBlankResolution"
                    Main.App.OpenResolution(0, 0, True, Nothing)
                Case "FileNewResolutionCategory"
                    Main.App.OpenResolutionCategory(0)
                Case "FileNewResolutionSaveReason"
                    Main.App.OpenResolutionSaveReason(0)
                Case "FileNewMeetingLocation"
                    Main.App.OpenMeetingLocation(0)
                Case "FileNewMeetingType"
                    Main.App.OpenMeetingType(0)
                Case "FileNewTask"
                    Main.App.OpenTask(0, 0)
                Case "FileNewGeneratingTemplate"
                    ' The three template cases differ only in the TemplateKind they pass.
                    Main.App.OpenTemplate(TemplateKind.GeneratingTemplate, 0, False)
                Case "FileNewItemTemplate"
                    Main.App.OpenTemplate(TemplateKind.ItemTemplate, 0, False)
                Case "FileNewLanguageGuideTemplate"
                    Main.App.OpenTemplate(TemplateKind.LanguageGuideTemplate, 0, False)
                Case "FileNewUserAccount"
                    Main.App.OpenUserAccount(0)

                    'FILE OPTIONS MENU
                Case "FilePrintPreviewResolution"
                    ' Only acts when the active child is a form named "frmResolution"; with no
                    ' active child or any other form, nothing happens.
                    If Not ActiveMdiChild Is Nothing AndAlso ActiveMdiChild.Name = "frmResolution" Then
                        Try
                            CType(ActiveMdiChild, frmResolution).tbForm_FilePrintPreviewResolutionClick()
                        Catch ex As Exception
                            ' The inner handler reports a print-preview error right here, so it
                            ' never reaches the outer handler.
                            ExUtil.ExBox(ex)
                        End Try
                    End If

                    'EDIT MENU
                Case "EditCut"
                    ' Late-bound on whatever control has focus; the empty Catch silently ignores a
                    ' missing form, a missing control or a control with no Cut method. Copy and
                    ' Paste below work the same way.
                    Try
                        CObj(ActiveMdiChild.ActiveControl).Cut()
                    Catch
                    End Try
                Case "EditCopy"
                    Try
                        CObj(ActiveMdiChild.ActiveControl).Copy()
                    Catch
                    End Try
                Case "EditPaste"
                    Try
                        CObj(ActiveMdiChild.ActiveControl).Paste()
                    Catch
                    End Try
                Case "EditDisableProperCasing"
                    ' When proper casing is disabled globally, the toggle is ignored and the
                    ' shared TextBox setting is left alone.
                    If Not Main.App.DisableProperCasingGlobal Then
                        ' This is set through the class name, so it affects every GarnoDor TextBox
                        ' at once, not only the active form.
                        GarnoDor.Controls.TextBox.DisableProperCase = tmpCheckTool.Checked
                    End If
                Case "EditDisableAllCapsFix"
                    If Not Main.App.DisableProperCasingGlobal Then
                        ' Like the case above, this sets a shared flag on the TextBox class, so
                        ' every such text box is affected at once.
                        GarnoDor.Controls.TextBox.DisableAllCapsFix = tmpCheckTool.Checked
                    End If

                    'VIEW MENU
                Case "ViewUseWindowDocking"
                    ' Checking the button enables tabMain and unchecking it disables it.
                    Me.tabMain.Enabled = tmpCheckTool.Checked
                Case "ViewTaskPane"
                    ' The splitter and the left panel are shown or hidden together, so the task
                    ' pane never appears half laid out.
                    Me.splitTaskPane.Visible = tmpCheckTool.Checked
                    Me.pnlLeft.Visible = tmpCheckTool.Checked
                Case "ViewMyShortcuts"
                    ' Closed is the inverse of Checked: a checked button opens the pane and an
                    ' unchecked one closes it.
                    dockMain.PaneFromKey("Shortcuts").Closed = Not tmpCheckTool.Checked
                Case "ViewResolutionExplorer"
                    dockMain.PaneFromKey("Explorer").Closed = Not tmpCheckTool.Checked

                Case "ViewMediaClose"
                    CloseMediaViewer()
                Case "ViewMediaSpeedFaster"
                    ' The speed cases set Rate as a multiplier of normal playback, where 1 is
                    ' normal; the five presets run from 0.5 up to 2.
                    Me.moMediaViewer.Rate = 2
                Case "ViewMediaSpeedFast"
                    Me.moMediaViewer.Rate = 1.5
                Case "ViewMediaSpeedNormal"
                    Me.moMediaViewer.Rate = 1
                Case "ViewMediaSpeedSlow"
                    Me.moMediaViewer.Rate = 0.7
                Case "ViewMediaSpeedSlower"
                    Me.moMediaViewer.Rate = 0.5
                Case "ViewMediatraqControl"
                    'User toggled the media control
                    If InfragisticsUtil.GetCheckTool(tbMain, "ViewMediatraqControl", False).Checked Then
                        'Toggle it on
                        Me.ToggleMediaTraqControls(True)
                    Else
                        'Toggle it off
                        Me.ToggleMediaTraqControls(False)
                    End If

                ' The Lists cases take no arguments and simply open the matching list or designer
                ' form.
                Case "ListsBudgetSources"
                    Main.App.OpenBudgetSourceList()
                Case "ListsCommunicationTypes"
                    Main.App.OpenCommunicationTypeList()
                Case "ListsContentFiles"
                    Main.App.OpenContentFileList()
                Case "ListsDepartments"
                    Main.App.OpenDepartmentList()
                Case "ListsTerms"
                    Main.App.OpenTerminologyList()
                Case "ListsFunctionalCategories"
                    Main.App.OpenFunctionalCategoryList()
                Case "ListsTags"
                    Main.App.OpenTagList()
                Case "ListsLegalNoticeTypes"
                    Main.App.OpenLegalNoticeTypeList()
                Case "ListsDefineVoteResults"
                    Main.App.OpenVoteResult()
                Case "ListsDefineVoteTerms"
                    Main.App.OpenVoteTerms()
                Case "ListsVotePassBasis"
                    Main.App.OpenVotePassBasisList()
                Case "ListsWorkflowDesigner"
                    Main.App.OpenWorkflowDesigner()

                Case "ListsLegiFileTypes"
                    Main.App.OpenLegiFileTypeList()
                Case "ListsDocumentTypes"
                    Main.App.OpenDocumentTypeList()
                Case "ListsOrgGroupTypes"
                    Main.App.OpenOrgGroupTypeList()
                Case "ListsProjects"
                    Main.App.OpenProjectList()

                Case "ListsResolutionCategories"
                    Main.App.OpenResolutionCategoryList()
                Case "ListsResolutionSaveReasons"
                    Main.App.OpenResolutionSaveReasonList()

                Case "ListsRecipients"
                    Main.App.OpenRecipientList()
                Case "ListsDistributionLists"
                    Main.App.OpenDistributionListList()

                Case "ListsMedia"
                    Main.App.OpenMediaList()
                Case "ListsMediaRouting"
                    Main.App.OpenMediaVaultRouting()
                Case "ListsMediaEncoders"
                    Main.App.OpenMediaEncoderList()
                Case "ListsMediaEvents"
                    Main.App.OpenMediaEventList()
                Case "ListsMediaEventTypes"
                    Main.App.OpenMediaEventTypeList()
                Case "ListsTaidenConfigs"
                    Main.App.OpenTaidenConfigList()
                Case "ListsMeetings"
                    Main.App.OpenMeetingList()
                Case "ListsMeetingLocations"
                    Main.App.OpenMeetingLocationList()
                Case "ListsMeetingTypes"
                    Main.App.OpenMeetingTypeList()
                Case "ListsTemplates"
                    Main.App.OpenTemplateList()
                Case "ListsTemplateSets"
                    Main.App.OpenTemplateSetList()
                Case "ListsRefreshStartup"
                    ' Startup data is reloaded first and then the encoder remote control's startup
                    ' data is cleared, in that order.
                    Main.Data.StartupDataGet()
                    Main.App.EncoderRemoteControl.ClearStartupData()

                    'TOOLS MENU
                Case "ToolsAgendaWizard"
                    Main.App.OpenAgenda(0, 0)
                Case "ToolsMinutesMaker"
                    Main.App.OpenMinutes(0, 0)
                Case "ToolsLetterFactory"
                    Main.App.OpenLetters(0, 0)
                Case "ToolsWorkPlanner"
                    Main.App.OpenPlanner(0)
                Case "ToolsMinutesIndex"
                    Main.App.OpenMinutesIndex()
                Case "ToolsArchiveCD"
                    Main.App.OpenArchiveCD()
                Case "ToolsDocumentImport"
                    Main.App.OpenDocumentImport()
                Case "ToolsBidTraqImport"
                    Main.App.OpenBidTraqImport()
                Case "ToolsDashboard"
                    Main.App.OpenDashboard()
                Case "ToolsTaskList"
                    Main.App.OpenTaskList()
                Case "ToolsMediaUpload"
                    Main.App.OpenMediaUpload()
                Case "ToolsUserManager"
                    Main.App.OpenUserAccountList()
                Case "ToolsChangePassword"
                    Main.App.OpenChangePassword(False)
                Case "ToolsSettings"
                    Main.App.OpenSettings()
                Case "ToolsUserSettings"
                    Main.App.OpenUserSettings()
                Case "ToolsBulkImport"
                    Main.App.OpenBulkImporter()
                Case "ToolsEditUserInfo"
                    ' Opens the account form for the signed-in user's own UserID instead of a new
                    ' account.
                    Main.App.OpenUserAccount(M2Common.Main.Master.CurrentUser.UserID)
                Case "ToolsAutomationImport"
                    Main.App.OpenAccelaAutomationImporter()
                Case "ToolsPDFPrintInbox", "PDFPrintInbox"
                    ' Two keys, one from the Tools menu and one from the PDF menu, lead to the
                    ' same inbox action.
                    OpenPDFInbox()
                Case "PDFPrintInstall"
                    InstallPDFPrinter()
                Case "PDFPrintRemove"
                    RemovePDFPrinter()
                Case "PDFPrintEnabled"
                    EnableDisablePDFPrint()
                Case "PDFPrintPromptOnReceive"

                Case "MeetingGroupList"
                    ' The list item's key is parsed as the meeting group ID and becomes the
                    ' current group for the session only; it is not saved.
                    M2Common.Main.Master.CurrentMeetingGroupID = CInt(e.ListToolItem.Key)
                Case "MeetingGroupSetAsDefault"
                    ' Saves whatever group is current at that moment as the user's default, so
                    ' choosing a group from MeetingGroupList first decides what gets saved.
                    Main.Data.UserAccountSetMeetingGroup(M2Common.Main.Master.CurrentMeetingGroupID)
                    MsgBox("Your default meeting group has been updated", MsgBoxStyle.Information, "Meeting Group")

                Case "ReportsSave"
                    ' SaveReport(False) saves the report, and the SaveAs case passes True to the
                    ' same method.
                    Main.App.SaveReport(False)
                Case "ReportsSaveAs"
                    Main.App.SaveReport(True)
                Case "ReportsSavedViews"
                    Main.App.OpenSavedViewList()
                Case "ReportsList"
                    ' The first 12 characters of the key are dropped and the rest is parsed as the
                    ' view ID; a key of twelve prefix characters followed by "37" runs view 37,
                    ' and a shorter key throws.
                    Main.App.RunSavedView(CInt(e.ListToolItem.Key.Substring(12)))

                    'SEARCH MENU
                Case "Search"
                    ' The toolbar's general Search button and SearchResolutions make the same
                    ' call.
                    Main.App.OpenResolutionList(0)
                Case "SearchResolutions"
                    Main.App.OpenResolutionList(0)
                Case "SearchMinutes"
                    Main.App.OpenMinutesList()
                Case "SearchCommunications"
                    Main.App.OpenCommunicationList()
                Case "SearchPublicHearings"
                    Main.App.OpenPublicHearingList()
                Case "SearchLegalNotices"
                    Main.App.OpenLegalNoticeList()
                Case "SearchDocuments"
                    ' As with FileNewDocument, the selected list item's key chooses the argument.
                    Main.App.OpenDocumentList(CInt(e.ListToolItem.Key))

                    'HELP MENU
                Case "HelpContents"
                    Help.ShowHelp(Me, "http://help.vendor.example")
                Case "HelpIndex"
                    ' The help file path is relative, so it is resolved against the process's
                    ' current working directory.
                    Help.ShowHelp(Me, ".\MinuteTraq Help.chm", HelpNavigator.Index)
                Case "HelpSearchOnline"
                    StandardUtil.LaunchURL("https://support.vendor.example/")
                Case "HelpCustomLink"
                    ' The address comes from the agency settings rather than being fixed in code.
                    StandardUtil.LaunchURL(M2Common.Main.Master.AgencySettings.CustomHelpURL)
                Case "HelpRemoteAssistance"
                    Main.App.OpenRemoteAssistance()
                Case "HelpSubmitCase"
                    StandardUtil.LaunchURL("https://support.vendor.example/")
                Case "HelpTestForm"
                    Main.App.OpenTestForm(0)
                Case "HelpDebugMode"
                    Main.App.DebugMode = tmpCheckTool.Checked
                    ' Turning debug mode on also opens the diagnostic console, while turning it
                    ' off only clears the flag.
                    If tmpCheckTool.Checked Then Main.App.OpenDiagnosticConsole()
                Case "HelpUpdatesOnWeb"
                    Main.App.CheckForUpdates(False, False)
                Case "HelpAboutMinuteTraq"
                    Main.App.OpenAbout()

                Case "AgencyReports"
                    ' The web home page address is built with a fresh portal login token, so the
                    ' browser opens already signed in through that token.
                    StandardUtil.LaunchURL(M2Common.Main.Master.GetWebURL(WebPages.Home, Main.Data.GetWebPortalLoginToken()))
                Case "OpenMediaViewer"
                    ' With platform integration on, an existing StreamURL is used at once;
                    ' otherwise GetLiveEvent runs first and StreamURL is read again afterwards.
                    ' Without integration, the viewer opens on the encoder remote control's
                    ' current media instead.
                    If Main.App.TallerioPlatformIntegrationEnabled Then
                        If StreamURL IsNot Nothing Then
                            OpenMediaViewerForLocalFile(StreamURL, 0, MediaViewerMode.SideBar)
                        Else
                            ' The cast throws if mEncoderUI is not a GPEncoderRemoteControlUI, and
                            ' the outer Catch reports it.
                            CType(mEncoderUI, GPEncoderRemoteControlUI).GetLiveEvent()
                            OpenMediaViewerForLocalFile(StreamURL, 0, MediaViewerMode.SideBar)
                        End If

                    Else
                        OpenMediaViewerForLiveOrDVRMeeting(Main.App.EncoderRemoteControl.Media, 0, MediaViewerMode.SideBar, False)
                    End If


                Case "EncoderPauseList"
                    Dim pauseList As Infragistics.Win.UltraWinToolbars.ListTool = InfragisticsUtil.GetListTool(Me.tbMain, "EncoderPauseList", False)
                    ' The value defaults to Unknown, so when nothing is selected, or the selection
                    ' has no value, Unknown is what gets passed to the encoder.
                    Dim userSelectedPauseType As MinuteTraqMisc.Enums.PauseType = MinuteTraqMisc.Enums.PauseType.Unknown
                    If pauseList.SelectedItem IsNot Nothing AndAlso pauseList.SelectedItem.Value IsNot Nothing Then
                        userSelectedPauseType = CType(pauseList.SelectedItem.Value, MinuteTraqMisc.Enums.PauseType)
                    End If
                    ' The pause type must be set before the state change so that the change uses
                    ' the type chosen here.
                    Main.App.EncoderRemoteControl.SetPauseType(userSelectedPauseType)
                    Main.App.EncoderRemoteControl.ChangeEncoderState()

                Case "ClockDiagnostic"
                    ' Each click creates and shows a new modeless time-sync window, so repeated
                    ' clicks open several copies.
                    Dim frmDiag As New frmTimeSync
                    frmDiag.Show()

            End Select

        Catch ex As Exception
            ' Any exception that escapes a case is shown here as a critical box titled "Error
            ' Running Command" and then swallowed, so the toolbar stays usable.
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Running Command")
        End Try
    End Sub
End Class
