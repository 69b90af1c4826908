' Routes each toolbar click on the agenda form to the action behind the tool key. The speaker
' signup tree handler gets the key first, then the speaker signup grid handler, and either one
' stops processing once it reports the click handled. Otherwise a generic "AgendaOpen" key becomes
' the first enabled open variant, and a Select Case calls form methods, App openers and grid-row
' lookups. After that, any key starting with "AgendaAdd" also goes to HandleAddStatementMotion.
' Every exception is caught and shown in one error box.
Option Compare Text

Imports System.Drawing.Printing
Imports System.Xml
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports CSLAText = System.Xml.XmlConvert
Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.Util
Imports M2Common.ExUtil
Imports M2Common.ImportExport
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.IOutlineNodeExtensions
Imports MinutesItemType = M2Common.MinutesItemType
Imports RecordType = M2Common.RecordType
Imports TemplateSetDocType = M2Common.TemplateSetDocType


Partial Public Class frmAgenda
	Inherits GarnoDor.Controls.Form

	Implements IFormWithOutline

#Region "mSpeakerSignupTreeHandler"
#End Region


	Private Sub tbForm_ToolClick(ByVal Sender As Object, ByVal e As ToolClickEventArgs) Handles tbForm.ToolClick
		Try
            ' The tree handler sees the selected item. When it handles the click, tab item counts
            ' are refreshed because the tree contents may have changed.
            If mSpeakerSignupTreeHandler.HandleToolClick(e.Tool.Key, GetSelectedItem()) Then
                RefreshTabItemCounts()
                Return
            End If

            ' The grid handler gets only the key, and no tab counts are refreshed after it handles
            ' a click.
            If mSpeakerSignupGridHandler.HandleToolClick(e.Tool.Key) Then
                Return
            End If

			' Dispatch uses this copy, which may be changed below. The unchanged e.Tool.Key is
			' still read for auto-lock and the "AgendaAdd" check.
			Dim strToolKey As String = e.Tool.Key
			' The open variant is picked in the order Full, Public, Staff, Board. For example, if
			' Full is disabled and Public is enabled, the key becomes "AgendaOpenPublic" and
			' OpenAgenda gets AgendaPublic. If none is enabled, the key stays "AgendaOpen", which
			' matches no case.
			If strToolKey = "AgendaOpen" Then
				If tbForm.Tools("AgendaOpenFull").SharedProps.Enabled = True Then
					strToolKey &= "Full"
				ElseIf tbForm.Tools("AgendaOpenPublic").SharedProps.Enabled = True Then
					strToolKey &= "Public"
				ElseIf tbForm.Tools("AgendaOpenStaff").SharedProps.Enabled = True Then
					strToolKey &= "Staff"
				ElseIf tbForm.Tools("AgendaOpenBoard").SharedProps.Enabled = True Then
					strToolKey &= "Board"
				End If
			End If

			' Option Compare Text makes these Case matches case-insensitive.
			Select Case strToolKey
				Case "FileSave"
					SaveRecord(False)
				Case "AgendaSaveClose"
					' The form closes only when the save did not come back as Cancel.
					If SaveRecord(False) <> MsgBoxResult.Cancel Then Me.Close(True)
				Case "AgendaEditTemplateSet"
					' The template set ID is taken from the meeting row, with PublicAgenda as the
					' default set.
					App.OpenTemplateSet(Data.Cache.Util.GetTemplateSetID(moRecord.MeetingRow, DefaultTemplateSets.PublicAgenda))
				Case "AgendaSettings"
					App.OpenSettings(SettingsMode.Agenda)
				Case "AgendaAutoFill"
					AutoFill()
				Case "AgendaDelete"
					App.DeleteAgenda(moRecord.AgendaID)

				Case "AgendaTreeOpen"
					OpenSelectedItem()
				Case "AgendaTreeEdit"
					OpenEditor()
				Case "AgendaTreeNewSection"
					AddNewItem(MinutesItemType.MajorSection, True)
				Case "AgendaTreeConsentAgenda"
					' The button's checked state after the click picks the type: checked gives
					' ConsentAgenda, unchecked gives MajorSection.
					ChangeItemType(IifT(Of MinutesItemType)(CType(e.Tool, StateButtonTool).Checked, MinutesItemType.ConsentAgenda, MinutesItemType.MajorSection))
				Case "AgendaTreeRename"
					' Starts in-place label editing on the tree's active node.
					treeMain.ActiveNode.BeginEdit()
				Case "AgendaTreeDelete"
					DeleteSelectedNodes(True)
				Case "AgendaTreeSetResolutionNum"
					' The selected item is passed through AsAgendaItem before the first numbering
					' helper prompts for a number.
					NumberingHelper(0).PromptForNumber(AgendaItemWrapperUtil.AsAgendaItem(GetSelectedItem()))
				Case "AgendaTreeClearResolutionNum"
                    ' Only the first selected node is cleared, and only when at least one node is
                    ' selected.
                    If Not MTCUtil.InfragisticsUtil.IsNullOrEmpty(treeMain.SelectedNodes) Then
                        ClearResolutionNumbers(AgendaItemWrapperUtil.AsAgendaItem(GetAgendaItem(treeMain.SelectedNodes.Item(0))), False)

                    End If
				Case "AgendaAutoLockAddedItems"
					' The setting copies the checked state of the clicked tool, found by its key.
					moRecord.AutoLockAddedDocuments = MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, e.Tool.Key, False).Checked
				Case "AgendaGenerate"

					' Both generate keys run the same Generate call.
					Generate()

				Case "AgendaGenerate2"

					Generate()

				Case "AgendaRefresh"
					' The tree is reloaded before the resolution and minutes grids are
					' re-initialized.
					LoadTree()
					MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(gridResolutions)
					MTCUtil.InfragisticsUtil.Grid_ReInitializeAll(gridMinutes)
				Case "AgendaOpenFull"
                    OpenAgenda(TemplateSetDocType.Agenda)


				Case "AgendaTreeLinkAttachment"
					UpdateAttackmentLink(AttachmentIncludeOption.IncludeLink)
				Case "AgendaTreeLinkAttachmentCheck"
					UpdateAttackmentLink(AttachmentIncludeOption.CheckAllDocument)

				Case "AgendaOpenPublic"
					OpenAgenda(TemplateSetDocType.AgendaPublic)
				Case "AgendaOpenBoard"
					OpenAgenda(TemplateSetDocType.AgendaBoard)
				Case "AgendaOpenStaff"
					OpenAgenda(TemplateSetDocType.StaffAgenda)
				Case "AgendaSaveDefaultOutline"
					SaveDefaultOutline()
				Case "AgendaClearDefaultOutline"
					ClearDefaultOutline()

				Case "AgendaNumberResolutionsReplace"
					'assign
					NumberingHelper(0).AssignToAll()
				Case "AgendaNumberResolutionsNew"
					' "Replace" and "New" both call the same AssignToAll with no arguments.
					NumberingHelper(0).AssignToAll()
				Case "AgendaNumberResolutionsClear"
					' DefaultButton2 makes Cancel the default button, so pressing Enter does not
					' clear the numbers.
					If MsgBox("WARNING: This command with CLEAR all of the current Document #'s." _
							& vbCrLf & "Are you sure you want to clear the Numbers?", _
							MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, _
							"Confirm Number Clearing") = MsgBoxResult.Ok Then
						ClearResolutionNumbers()
					End If

				Case "AgendaFinalize"
					FinalizeAgenda()
				Case "AgendaUnFinalize"
					UnFinalizeAgenda()
				Case "AgendaPublish"
					PublishAgenda()


				Case "OutlineFormatList"
					' The list item value is parsed as a Byte. A value that won't parse throws and
					' ends in the catch block.
					SetOutlineFormatSelection(Byte.Parse(e.ListToolItem.Value.ToString()))
				Case "AgendaTreeDoNotNumber"
					SetDoNotNumberSelection(CType(e.Tool, StateButtonTool).Checked)
				Case "AgendaTreeContinuousNumbering"
					SetContinuousNumberingSelection(CType(e.Tool, StateButtonTool).Checked)

				Case "AgendaTreeSortCategory"
					SortSelection(SortType.CategoryTitle)
				Case "AgendaTreeSortTitle"
					SortSelection(SortType.Title)
				Case "AgendaTreeSortResNumTitle"
					SortSelection(SortType.ResNumTitle)
				Case "AgendaTreeSortResNumCategory"
					SortSelection(SortType.ResNumCategory)
				Case "AgendaTreeSortSponsorResNumTitle"
					SortSelection(SortType.SponsorResNumTitle)
				Case "AgendaTreeSortDepartmentResNumTitle"
					SortSelection(SortType.DepartmentResNumTitle)


				Case "AgendaAddConsentAgenda"
					AddNewItem(MinutesItemType.ConsentAgenda, True)
				Case "AgendaAddResolutions"
					SelectPage(pgeResolutions)
				Case "AgendaAddCommunications"
					SelectPage(pgeCommunications)
				Case "AgendaAddPublicHearings"
					SelectPage(pgePublicHearings)
				Case "AgendaAddSpeaker"
					SelectPage(pgePublicSpeakers)
				Case "AgendaAddMinutes"
					SelectPage(pgeMinutes)
				Case "AgendaAddRollCall"
					AddRollCall("Roll Call", Nothing, 0)
				Case "AgendaAddStatementBlank"
					AddNewItem(MinutesItemType.BlankStatement, True)
				Case "AgendaAddMotionBlank"
					AddNewItem(MinutesItemType.BlankMotion, True)

				' This key toggles the editor, and the time and change-indicator keys below toggle
				' their panels in the same way.
				Case "AgendaEditMode"
					If IsEditorOpen = True Then
						CloseEditor(True)
					Else
						OpenEditor()
					End If
				Case "AgendaTimeMode"
					If IsTimeDimensionsOpen = True Then
						CloseTimeDimensions()
					Else
						OpenTimeDimensions()
					End If


				Case "AgendaViewChanges"
					If IsChangeIndicatorOpen = True Then
						CloseChangeIndicator()
					Else
						OpenChangeIndicator()
					End If

				Case "ChangesRefreshList"
					' The list is refreshed only while the change indicator is open. Otherwise the
					' click does nothing.
					If IsChangeIndicatorOpen = True Then
						RefreshChangeIndicatorGrid()
					End If
				Case "ChangesOpenItem"
					ChangeIndicatorOpenItem()
				Case "ChangesExportToExcel"
					ChangeIndicatorExport()

				Case "AgendaSynchronizeAttachments"
					SynchronizeAttachments(True)
				Case "AgendaGPSync"
					SyncAgendaWithTallerioPlatform()

				Case "AgendaImport"
					ImportAgenda()


				Case "AgendaViewFullTitle"
					ViewFullTitle = MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "AgendaViewFullTitle", False).Checked
				Case "AgendaViewWrapTitle"
					ViewWrapTitle = MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "AgendaViewWrapTitle", False).Checked


				Case "Meetings"
					' The list item key holds the meeting's record ID, parsed as an Integer.
					OpenRecord(NavigateRecord.GoID, Integer.Parse(e.ListToolItem.Key))
				Case "ResolutionOpen"
					' NzI turns a null ID cell into 0. The grid's ActiveRow is read directly, so a
					' row must be active.
					App.OpenResolution(NzI(gridResolutions.ActiveRow.Cells("ResolutionID").Value, 0), 0, True, Nothing)
				Case "ResolutionRefreshList"
					RequeryResolutions(True)
				Case "ResolutionClerkLockAll"
					ClerkLockUnlockAll(True)
				Case "ResolutionClerkUnlockAll"
					ClerkLockUnlockAll(False)
				Case "ResolutionClerkLockToggle"
					' The resolution ID comes from the tree's selected item, not from the
					' resolutions grid.
					ClerkLockToggle(AgendaItemWrapperUtil.ResolutionID(GetSelectedItem()))
				Case "CommunicationOpen"
					App.OpenCommunication(NzI(gridCommunications.ActiveRow.Cells("CommunicationID").Value, 0))
				Case "CommunicationsRefreshList"
					RequeryCommunications(True)
				Case "PublicHearingOpen"
					App.OpenPublicHearing(NzI(gridPublicHearings.ActiveRow.Cells("PublicHearingID").Value, 0))
				Case "PublicHearingsRefreshList"
					' Both flags are passed as True here, while the other requery calls take a
					' single True.
					RequeryPublicHearings(True, True)
				Case "ChooseColumns"
					gridResolutions.ShowColumnChooser("Choose Columns")




				Case "MinAcceptOpen"
					App.OpenMinutes(NzI(gridMinutes.ActiveRow.Cells("MinutesID").Value, 0), 0)
				Case "MinAcceptViewFull"
					App.OpenPrintableMinutes(NzI(gridMinutes.ActiveRow.Cells("MinutesID").Value, 0))
				Case "MinAcceptRefreshList"
					RequeryMinutes(True)

				Case "TagList"
					' With no item selected, tag 0 is applied, which matches TagClear. Otherwise
					' the item key is parsed as a Short tag ID.
					Dim li As ListToolItem = CType(e.Tool, ListTool).SelectedItem
					If li Is Nothing Then
						TagSelectedItems(0)
					Else
						TagSelectedItems(Short.Parse(li.Key))
					End If
				Case "TagClear"
					TagSelectedItems(0)

				Case "PublicSpeakerDelete"
					' The signup ID comes from the active speaker grid row, with 0 if the cell is
					' null.
					DeleteSpeakerSignup(NzI(gridSpeakers.ActiveRow.Cells("SpeakerSignupID").Value, 0))
				Case "PublicSpeakersRefresh"
					RequerySpeakerSignup(True)
				Case "AgendaNewTask"
					NewTask()
				Case "AgendaViewUpdateRequests"
					' Toggles the update requests tab, closing it if it is already open.
					If IsRequestsTabOpen = True Then
						CloseAgendaUpdateRequests()
					Else
						ViewAgendaUpdateRequests()
					End If
				Case "AgendaUpdateRequestsRefresh"
					RequeryAgendaUpdateRequests(True)
				Case "UpdateRequestReviewed"
					AgendaUpdateRequestMarkCurrentAsReviewed()


				Case "ListReports"
					' The clicked list item is passed whole, so GenerateReport chooses the report
					' from it.
					GenerateReport(e.ListToolItem)

				Case "ViewAgendaHistory"
					App.OpenHistory(RecordType.AgendaRecord, moRecord.AgendaID)

			End Select


			' This runs after the Select Case on the original key. For example,
			' "AgendaAddRollCall" runs AddRollCall and then HandleAddStatementMotion. StartsWith
			' is a .NET method, so Option Compare Text does not make it case-insensitive.
			If e.Tool.Key.StartsWith("AgendaAdd") Then
				HandleAddStatementMotion(e.Tool.Key)
			End If

		Catch ex As Exception
			' Any exception from a handler ends up here and is shown with its message, so it does
			' not leave the event handler.
			ExBox(ex, "There was an error in ToolClick" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error Performing Command")
		End Try

	End Sub

End Class
