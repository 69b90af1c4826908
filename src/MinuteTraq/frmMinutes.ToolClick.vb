' Routes each click on the form's toolbars and menus to the method behind it, in a fixed order.
' The speaker sign-up tree handler and then the grid handler see the key first, and either one can
' consume it. Template keys go to HandleAddStatementMotion, and a bare "MinutesOpen" is turned
' into the key of a specific version. The time grid helper then sees every key that is left, and
' because its result is not checked, the Select Case still runs for that same key. Option Compare
' Text makes the = and Select Case comparisons here ignore case, but it does not affect .NET
' methods such as StartsWith and Contains.
Option Compare Text

Imports Infragistics.Win.UltraWinToolbars
Imports M2Common
Imports MinuteTraq.MTCUtil

' The Minutes Maker's toolbar and menus (tbForm), in the manner of frmAgenda's: the speaker sign-up
' handlers first, then each tool key the designer declares to the form's own method.
Partial Public Class frmMinutes

    Private Sub tbForm_ToolClick(ByVal Sender As Object, ByVal e As ToolClickEventArgs) Handles tbForm.ToolClick
        Try
            ' The tree handler also gets the selected outline item. If it returns True the click
            ' is finished and nothing below runs; the same holds for the grid handler on the next
            ' line.
            If mSpeakerSignupTreeHandler.HandleToolClick(e.Tool.Key, GetSelectedItem()) Then Return
            If mSpeakerSignupGridHandler.HandleToolClick(e.Tool.Key) Then Return

            ' Statement and motion templates come as "AddStatement_<TemplateID>" / "AddMotion_<TemplateID>".
            If e.Tool.Key.Contains("_") AndAlso (e.Tool.Key.StartsWith("AddStatement") OrElse e.Tool.Key.StartsWith("AddMotion")) Then
                ' A key must both contain "_" and start with one of the two prefixes, so
                ' "AddMotion_12" comes here. Keys like "MinutesAddMotionBlank" start with
                ' "Minutes" and fall through to the Select Case.
                HandleAddStatementMotion(e.Tool.Key)
                Return
            End If

            ' "MinutesOpen" opens the first version that is offered.
            Dim sKey As String = e.Tool.Key
            ' The versions are tried in the order Full, Public, Staff, Board. If Full is disabled
            ' and Public is enabled, for example, sKey becomes "MinutesOpenPublic". If none is
            ' enabled, sKey stays "MinutesOpen", which no Case matches, so the click does nothing.
            If sKey = "MinutesOpen" Then
                For Each sVersion As String In New String() {"Full", "Public", "Staff", "Board"}
                    If tbForm.Tools("MinutesOpen" & sVersion).SharedProps.Enabled Then
                        sKey &= sVersion
                        Exit For
                    End If
                Next
            End If

            ' The time grid's own tools (its TimeDimensions menu, Show Dates, Live Meeting Mode's check).
            mTimeGridHelper.HandleToolClick(sKey)

            Select Case sKey
                Case "FileSave"
                    SaveRecord(False)
                Case "MinutesSaveClose"
                    ' Close(True) sets mfQuietClose, so OnClosing does not prompt to save a second
                    ' time. A Cancel from the save keeps the form open.
                    If SaveRecord(False) <> MsgBoxResult.Cancel Then Me.Close(True)
                Case "FilePrint", "FilePrintPreview", "MinutesOpenFull"
                    ' Print and Print Preview take the same path as opening the Full version.
                    OpenMinutes(TemplateSetDocType.Full)
                Case "MinutesOpenPublic"
                    OpenMinutes(TemplateSetDocType.Public)
                Case "MinutesOpenBoard"
                    OpenMinutes(TemplateSetDocType.Board)
                Case "MinutesOpenStaff"
                    OpenMinutes(TemplateSetDocType.Staff)
                Case "MinutesRefresh"
                    LoadTree()
                Case "MinutesSettings"
                    App.OpenSettings(SettingsMode.Minutes)
                Case "MinutesEditTemplateSet"
                    App.OpenTemplateSet(Data.Cache.Util.GetTemplateSetID(moRecord.MeetingRow, DefaultTemplateSets.Minutes))
                Case "MinutesAutoFill"
                    AutoFill()
                Case "MinutesAutoFillAgenda", "MinutesImportAgenda"
                    ' Both keys share this Case and are told apart again by text comparison.
                    If sKey = "MinutesImportAgenda" Then ImportAgenda() Else AutoFillFromAgenda()
                Case "MinutesFinalize", "MinutesStatusFinal"
                    ' The status menu's Final entry and the Finalize command do the same thing, as
                    ' do Draft and Un-Finalize below.
                    FinalizeMinutes()
                Case "MinutesUnFinalize", "MinutesStatusDraft"
                    UnFinalizeMinutes()
                Case "MinutesPublish"
                    PublishMinutes()
                Case "MinutesDelete"
                    App.DeleteMinutes(moRecord.MinutesID)
                Case "MinutesCancelMeeting"
                    frmMeetingCancel.ShowForm(moRecord.MeetingRowByMeetingMinutes, Me, "Back to Minutes")
                Case "ViewMinutesHistory"
                    App.OpenHistory(RecordType.Minutes, moRecord.MinutesID)
                Case "MinutesNumberResolutionsNew"
                    NumberingHelper(0).AssignToAll()
                Case "MinutesAutoLockAddedItems"
                    ' The tool is cast to StateButtonTool, and its Checked state after the click
                    ' is written straight into the record.
                    moRecord.AutoLockAddedDocuments = CType(e.Tool, StateButtonTool).Checked
                Case "ListReports"
                    GenerateReport(e.ListToolItem)
                Case "MinutesGenerate", "MinutesGenerate2"
                    Generate()
                Case "MinutesGenerateWord", "MinutesGeneratePDF"
                    ' One step alone, with the parameters the Generate dialog starts from (as the supplemental reports take them).
                    FillGenerationParameters(False).Item2.Dispose()
                    FillCaches()
                    ' Only Item2 of the parameter result is used, and it is disposed before the
                    ' caches are filled. The key then chooses between Word and PDF output.
                    If sKey = "MinutesGenerateWord" Then GenerateWordMinutes() Else GeneratePDFMinutes()
                Case "MinutesSynchronizeAttachments"
                    SynchronizeAttachments()
                Case "MinutesGPSync"
                    SyncMinutesWithTallerioPlatform()
                Case "MinutesSaveBackup"
                    SaveBackup()
                Case "MinutesOpenBackup"
                    OpenBackup()
                Case "MinutesOpenExtraBackup"
                    OpenNetworkBackup()
                Case "MinutesSaveDefaultOutline"
                    SaveDefaultOutline()
                Case "MinutesClearDefaultOutline"
                    ClearDefaultOutline()
                Case "MinutesNewTask"
                    NewTask()
                Case "MinutesTranscribing", "MinutesTranscriptionMode"
                    ' Both transcription keys follow the tool's new Checked state: checked starts
                    ' transcription and unchecked stops it.
                    If CType(e.Tool, StateButtonTool).Checked Then StartTranscription() Else StopTranscription()
                Case "MinutesEBStart", "MinutesEBStart2"
                    ' The toolbar's segmented Start button and the state button: checked starts the boardroom, unchecked stops it.
                    If CBool(CObj(e.Tool).Checked) Then StartEBoardroom() Else StopEBoardroom(True)
                    ' The button is refreshed after either start or stop, so it shows the state
                    ' that resulted.
                    RefreshEBToolbarButton()
                Case "EBSetasCurrentItem"
                    EBUpdateAgendaSelection()
                Case "EBRefreshUserCredentials"
                    ' The accounts fetched anew reach the boardroom's credentials (RefreshUserAccounts).
                    Data.UserAccountGet(0)
                Case "EBVoteRealTime"
                    ' Without a boardroom server the click changes nothing in the vote settings.
                    If moEBServer IsNot Nothing Then moEBServer.SetRealTimeVoteResults(CType(e.Tool, StateButtonTool).Checked)
                Case "EBLimitStartVote"
                    ' The statements after the colon belong to the single-line If. So
                    ' EBUserDataNeedsSync is set only when mEBSettings exists.
                    If mEBSettings IsNot Nothing Then mEBSettings.OnlyClerksAndChairpersonCanStartVote = CType(e.Tool, StateButtonTool).Checked : EBUserDataNeedsSync = True
                Case "EBTimerAutostop"
                    If moEBServer IsNot Nothing Then moEBServer.Timer.AutoStop = CType(e.Tool, StateButtonTool).Checked
                ' As a worked example, a Set Speaker Time item of 3 gives 3 * 60 = 180 seconds. A
                ' custom entry of "2:30" is parsed as "0:2:30", which is 150 seconds. An entry
                ' that TimeSpan.Parse rejects throws, and the Catch below reports it.
                Case "EBSetTime", "EBSetTimeCustom"
                    ' The length of the speaker timers started next: Set Speaker Time's minutes, or Custom Time's mm:ss.
                    If moEBServer IsNot Nothing Then moEBServer.Timer.Seconds = If(sKey = "EBSetTime", CInt(e.ListToolItem.Value) * 60, CInt(TimeSpan.Parse("0:" & CType(e.Tool, TextBoxTool).Text.Trim).TotalSeconds))
                Case "MinutesTimeMode"
                    ' The one tool opens the time dimensions when they are closed and closes them
                    ' when they are open.
                    If IsTimeDimensionsOpen Then CloseTimeDimensions() Else OpenTimeDimensions()

                    ' Media
                Case "MediaLink"
                    ' The helper is told whether the time dimensions are open, along with the
                    ' selected outline item.
                    mTimeGridHelper.LinkMedia(IsTimeDimensionsOpen, GetSelectedItem())
                ' Only Go To reads the selected item's MediaPosition, and it uses 0 when the item
                ' has no position. View and Download start at 0, and only Download sets the last
                ' argument.
                Case "MediaView", "MediaDownload", "MediaGoTo"
                    ' As Live Meeting Mode opens it; Go To Media at the selected item's media point, Download from a copy on this machine.
                    App.MainForm.OpenMediaViewerForLiveOrDVRMeeting(MeetingMedia, If(sKey = "MediaGoTo", GetSelectedItem().MediaPosition.GetValueOrDefault(), 0), MediaViewerMode.SideBar, sKey = "MediaDownload")
                Case "MediaEncoderTool"
                    ' As the main window's View > Media Encoder Panel; on the platform with the meeting's event, which its Start offers.
                    If CType(e.Tool, StateButtonTool).Checked AndAlso App.TallerioPlatformIntegrationEnabled Then
                        ' The ?. chain passes Nothing when there is no synced event or it has no
                        ' sync details.
                        App.MainForm.ShowMediaControlPanelMeMa(moSyncedEvent?.EventSyncDetails?.GUID)
                    Else
                        ' This branch runs when the tool is unchecked, or when the platform
                        ' integration is off, and it toggles the controls to match Checked.
                        App.MainForm.ToggleMediaTraqControls(CType(e.Tool, StateButtonTool).Checked)
                    End If

                    ' Navigation
                Case "MinutesNextItem"
                    ' Next and Previous pass a step of +1 or -1 to the same method.
                    NavigateItem(1)
                Case "MinutesPreviousItem"
                    NavigateItem(-1)
                Case "MinutesHome"
                    NavigateHome()
                Case "MinutesRollCall"
                    NavigateRollCall()
                Case "Meetings"
                    ' The chosen list item's Key must parse as an Integer; a non-numeric key
                    ' throws to the Catch.
                    OpenRecord(0, Integer.Parse(e.ListToolItem.Key))
                Case "MinutesViewFullTitle", "MinutesViewWrapTitle"
                    ' Each setter also re-ticks its tool and redraws the tree when a record is
                    ' loaded.
                    If sKey = "MinutesViewFullTitle" Then ViewFullTitle = CType(e.Tool, StateButtonTool).Checked Else ViewWrapTitle = CType(e.Tool, StateButtonTool).Checked
                Case "MinutesViewChanges"
                    ' Checked shows the changes grid, and unchecked returns to the editor.
                    If CType(e.Tool, StateButtonTool).Checked Then SetupTabChangesGrid() Else OpenEditor()

                    ' Adding items
                Case "MinutesTreeNewSection"
                    AddNewItem(MinutesItemType.Section)
                Case "MinutesAddConsentAgenda"
                    AddNewItem(MinutesItemType.Consent)
                Case "MinutesAddMotion", "MinutesAddMotionBlank"
                    ' The Blank variants add the same item type as the plain commands.
                    AddNewItem(MinutesItemType.Motion)
                Case "MinutesAddStatement", "MinutesAddStatementBlank"
                    AddNewItem(MinutesItemType.Statement)
                Case "MinutesAddRollCall"
                    AddRollCall("Roll Call", Nothing, -1)
                    ' A roll call is always added, so the tree is always saved after it.
                    SaveTree()
                Case "MinutesAddResolution"
                    Dim oResolution As DB_1_0.ResolutionRow = GetSelectedResolutionFromGrid()
                    ' With nothing picked in the grid the click does nothing. Otherwise both the
                    ' add and SaveTree run, because the colon keeps SaveTree inside the If; the
                    ' three adds below follow the same rule.
                    If oResolution IsNot Nothing Then AddResolution(oResolution, Nothing, -1) : SaveTree()
                Case "MinutesAddCommunication"
                    Dim oCommunication As DB_1_0.CommunicationRow = GetSelectedCommunicationFromGrid()
                    If oCommunication IsNot Nothing Then AddCommunication(oCommunication, Nothing, -1) : SaveTree()
                Case "MinutesAddPublicHearing"
                    Dim oHearing As DB_1_0.PublicHearingRow = GetSelectedPublicHearingFromGrid()
                    If oHearing IsNot Nothing Then AddPublicHearing(oHearing, Nothing, -1) : SaveTree()
                Case "MinutesAddMinutes"
                    Dim oMinutes As DB_1_0.MinutesRow = GetSelectedMinutesFromGrid()
                    If oMinutes IsNot Nothing Then AddMinutes(oMinutes, Nothing, -1) : SaveTree()
                Case "MinutesAddSpeaker"
                    ' Add Speaker adds nothing by itself; it only opens the Speakers tab, where
                    ' the speakers are then chosen.
                    SetupTab("Speakers", "Speakers.png", "Add Public Speakers", "Double-click or Right click on the Speakers that you want to add.")

                    ' The outline
                Case "MinutesTreeOpen", "ResolutionOpen"
                    ' The toolbar's Open and the legislative file's Open both open the item
                    ' selected in the outline.
                    OpenSelectedItem()
                Case "MinutesTreeRename"
                    Dim oItem As DB_1_0.MinutesItemRow = AgendaItemWrapperUtil.AsMinutesItem(GetSelectedItem())
                    ' Renaming starts only when the selection resolves to a minutes item row.
                    If oItem IsNot Nothing Then BeginEditNode(oItem)
                Case "MinutesTreeDelete"
                    DeleteSelectedNodes(True)
                Case "MinutesTreeDuplicate"
                    DuplicateSelectedItem()
                Case "MinutesTreeMove"
                    MoveSelectedNodes()
                Case "MinutesTreeConsentAgenda"
                    ' Checked makes the item a consent agenda, and unchecked turns it back into a
                    ' major section.
                    ChangeItemType(If(CType(e.Tool, StateButtonTool).Checked, MinutesItemType.ConsentAgenda, MinutesItemType.MajorSection))
                Case "MinutesTreeLinkAttachment"
                    UpdateIncludeAgendaID(AttachmentIncludeOption.IncludeLink)
                Case "MinutesTreeLinkAttachmentCheck"
                    UpdateIncludeAgendaID(AttachmentIncludeOption.CheckAllDocument)
                Case "MinutesTreeDoNotNumber"
                    SetDoNotNumberSelection(CType(e.Tool, StateButtonTool).Checked)
                Case "MinutesTreeContinuousNumbering"
                    SetContinuousNumberingSelection(CType(e.Tool, StateButtonTool).Checked)
                Case "OutlineFormatList"
                    ' The list item's value is parsed as a Byte, so a value outside 0 to 255 or a
                    ' non-numeric one throws.
                    SetOutlineFormatSelection(Byte.Parse(e.ListToolItem.Value.ToString()))
                Case "MinutesNumberResolutionsClear", "MinutesTreeClearResolutionNum"
                    ClearResolutionNumbers()
                Case "MinutesTreeAllPresent"
                    AllPresent()
                Case "MinutesTreeMarkRemainingAbsent"
                    MarkRemainingAbsent()
                Case "MinutesFillAttendance"
                    AttendanceFill()

                    ' Legislative files and the side lists
                Case "ResolutionRefreshList"
                    RequeryResolutions(True)
                Case "ResolutionClerkLockAll"
                    ClerkLockUnlockAll(True)
                Case "ResolutionClerkUnlockAll"
                    ClerkLockUnlockAll(False)
                Case "ResolutionClerkLockToggle"
                    ' The ID of the legislative file behind the selected outline item is passed
                    ' on.
                    ClerkLockToggle(AgendaItemWrapperUtil.ResolutionID(GetSelectedItem()))
                Case "CommunicationsRefreshList"
                    RequeryCommunications(True)
                Case "CommunicationOpen"
                    Dim oCommunication As DB_1_0.CommunicationRow = GetSelectedCommunicationFromGrid()
                    If oCommunication IsNot Nothing Then App.OpenCommunication(oCommunication.CommunicationID)
                Case "PublicHearingsRefreshList"
                    RequeryPublicHearings(True)
                Case "PublicHearingOpen"
                    Dim oHearing As DB_1_0.PublicHearingRow = GetSelectedPublicHearingFromGrid()
                    If oHearing IsNot Nothing Then App.OpenPublicHearing(oHearing.PublicHearingID)
                Case "MinAcceptRefreshList"
                    RequeryMinutes(True)
                Case "MinAcceptOpen"
                    Dim oMinutes As DB_1_0.MinutesRow = GetSelectedMinutesFromGrid()
                    If oMinutes IsNot Nothing Then App.OpenMinutes(oMinutes.MinutesID)
                Case "MinAcceptViewFull"
                    Dim oMinutes As DB_1_0.MinutesRow = GetSelectedMinutesFromGrid()
                    If oMinutes IsNot Nothing Then App.OpenPrintableMinutes(oMinutes.MinutesID)
                Case "ChooseColumns"
                    ' Choose Columns always acts on the resolutions grid, whichever side list is
                    ' showing.
                    gridResolutions.ShowColumnChooser("Choose Columns")
                Case "PublicSpeakersRefreshList"
                    RequerySpeakers(True)
                Case "ChangeIndicatorRefresh"
                    RefreshChangeIndicatorGrid()
                Case "ChangesOpenItem"
                    ChangeIndicatorOpenItem()
                Case "ChangesExportToExcel"
                    ChangeIndicatorExport()
                Case "WorkItemAddNew"
                    WorkItemAdd()

                    ' Flags and tags
                Case "FlagRed"
                    SetFlag(FlagStatus.Red)
                Case "FlagBlue"
                    SetFlag(FlagStatus.Blue)
                Case "FlagGreen"
                    SetFlag(FlagStatus.Green)
                Case "FlagWhite"
                    SetFlag(FlagStatus.White)
                Case "FlagYellow"
                    SetFlag(FlagStatus.Yellow)
                Case "FlagComplete"
                    SetFlag(FlagStatus.Complete)
                Case "FlagClear"
                    ' Passing 0 is how a flag is cleared.
                    SetFlag(0)
                Case "TagList"
                    Dim li As ListToolItem = CType(e.Tool, ListTool).SelectedItem
                    ' With no list item selected, 0 is passed, exactly as TagClear does; otherwise
                    ' the item's Key is parsed as a Short.
                    TagSelectedItems(If(li Is Nothing, 0S, Short.Parse(li.Key)))
                Case "TagClear"
                    TagSelectedItems(0)
            End Select
        Catch ex As Exception
            ' Any exception from the branches above ends up here and is shown in a message box; it
            ' is not rethrown.
            ExBox(ex, "There was an error in ToolClick" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error Performing Command")
        End Try
    End Sub

    ' Custom Time's "Set Time (mm:ss)" box takes its time with Enter, as the main window's Quick Find box its text.
    Private Sub tbForm_ToolKeyDown(ByVal sender As Object, ByVal e As ToolKeyEventArgs) Handles tbForm.ToolKeyDown
        ' The replayed click carries no list item. That is harmless, because the EBSetTimeCustom
        ' branch reads only the text box.
        If e.Tool.Key = "EBSetTimeCustom" AndAlso e.KeyCode = Keys.Enter Then tbForm_ToolClick(sender, New ToolClickEventArgs(e.Tool, Nothing))
    End Sub

End Class
