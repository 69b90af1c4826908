Option Compare Text

Imports M2Common
Imports MinuteTraq.Win
Imports MinuteTraq.WordDocument
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.Win.WinUtil
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.GarnoDor
Imports MinuteTraq.Win.IQModule
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports MinuteTraq.Model
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports Infragistics.Win.UltraWinToolbars
Imports MinuteTraq.Enums
Imports ElteVia.Models.PresentationModels
Imports ElteVia.Models.PresentationModels.CategoryWorkItemModels
Imports ElteVia.Models.PresentationModels.CustomFieldModels
Imports ElteVia.PresentationModels.MeetingDocModels
Imports Action = MinuteTraqMisc.Enums.Action
Imports OrderNumberData = MinuteTraqMisc.GetCurrentOrderNumbersResult.OrderNumberData
Imports Accela.Web.SDK.Api.Accela.Records
Imports System.Runtime.CompilerServices
Imports MinuteTraq.Win.GenericControls
Imports LM.Auth.Models
Imports M2Table = M2Common.M2Table

Partial Public Class frmResolution
	Inherits MinuteTraq.GarnoDor.Controls.Form

#Region " Class Declarations "

#Region " Constants, Enums, Types "

	Private Class MultiselectCustomFieldControl
		Inherits CustomFieldControl(Of Lookup(), MinuteTraq.GarnoDor.Controls.CSVBox)

		Public Sub New(ByVal field As MeetingDocCustomField(Of Lookup()), ByVal ctl As MinuteTraq.GarnoDor.Controls.CSVBox, ByVal lbl As MinuteTraq.GarnoDor.Controls.Label)
			MyBase.New(field, ctl, lbl)
		End Sub

		''' <summary>
		''' Returns False and leaves the value unchanged when the ID is already selected.
		''' </summary>
		Public Function AddItem(lookup As LookupWithInactive) As Boolean
			If ResField.Value.Ne.Any(Function(v) v.ID = lookup.ID) Then Return False
			ResField.Value = ResField.Value.Ne.ToList.AddItem(New Lookup(lookup.ID, lookup.Name)).ToArray
			Return True
		End Function

		Public Sub RemoveItem(lookup As LookupWithInactive)
			ResField.Value = ResField.Value.Where(Function(l) l.ID <> lookup.ID).ToArray
		End Sub

		''' <summary>
		''' Left empty, so the base cast logic never runs. The value changes only through
		''' AddItem and RemoveItem.
		''' </summary>
		Public Overrides Sub UpdateValueFromControl()

		End Sub

	End Class

	Private Class LookupCustomFieldControl
		Inherits CustomFieldControl(Of Lookup, MinuteTraq.GarnoDor.Controls.ComboTextBox)

		Public Sub New(ByVal field As MeetingDocCustomField(Of Lookup), ByVal ctl As MinuteTraq.GarnoDor.Controls.ComboTextBox, ByVal lbl As MinuteTraq.GarnoDor.Controls.Label)
			MyBase.New(field, ctl, lbl)
		End Sub

		''' <summary>
		''' A null or DBNull selection keeps the previous value, so clearing the combo does not
		''' clear the field.
		''' </summary>
		Public Overrides Sub UpdateValueFromControl()
			If (EditControl.Value Is Nothing) Or Convert.IsDBNull(EditControl.Value) Then
				Return
			End If
			ResField.Value = New Lookup(CType(EditControl.Value, Integer), EditControl.Text)
		End Sub

	End Class

	Private Class CustomFieldControl(Of TData, TControl As {Infragistics.Win.UltraWinEditors.TextEditorControlBase, FormValidator})
		Implements ICustomFieldControl

		Public Property ResField As MeetingDocCustomField(Of TData)
		Public Property EditControl As TControl
		Public Property Label As MinuteTraq.GarnoDor.Controls.Label Implements ICustomFieldControl.Label

		Public ReadOnly Property Control As Control Implements ICustomFieldControl.Control
			Get
				Return CType(EditControl, Control)
			End Get
		End Property

		Public ReadOnly Property Field As MeetingDocCustomFieldEditModel Implements ICustomFieldControl.Field
			Get
				' Callers get an empty model rather than Nothing when the field is not
				' configured.
				If MeetingDocCustomFieldModule.IsNull(ResField) Then
					Return New MeetingDocCustomFieldEditModel()
				End If

				Return ResField.Field
			End Get
		End Property

		Public Sub New(ByVal field As MeetingDocCustomField(Of TData), ByVal ctl As TControl, ByVal lbl As MinuteTraq.GarnoDor.Controls.Label)
			ResField = field
			EditControl = ctl
			Label = lbl

			' A field that is not configured is hidden and made not required, so validation
			' cannot block on a control the user cannot see.
			If MeetingDocCustomFieldModule.IsNull(field) Then
				lbl.Visible = False
				Control.Visible = False
				EditControl.RequiredField = False
			Else
				lbl.Visible = True
				Control.Visible = True
				EditControl.RequiredField = field.Field.Required
				lbl.Text = field.Field.Label & ":"
			End If
		End Sub

		Public Overridable Sub UpdateValueFromControl() Implements ICustomFieldControl.UpdateValueFromControl
			If Convert.IsDBNull(EditControl.Value) Then
				Return
			End If

			' Have to use object datatype to coerce being a generic
			If EditControl.Value Is Nothing Then
				Return
			End If

			Dim value As Object = EditControl.Value
			Try
				ResField.Value = CType(value, TData)

			Catch ex As InvalidCastException
				Dim AsDate As DateTime
				If DateTime.TryParse(value.ToString, AsDate) Then
					Dim NewValue As Object = AsDate
					ResField.Value = CType(NewValue, TData)
				End If
			End Try

		End Sub

		Public Overridable ReadOnly Property TextValue As String Implements ICustomFieldControl.TextValue
			Get
				If Convert.IsDBNull(EditControl.Value) Then
					Return String.Empty
				End If

				If EditControl.Value Is Nothing Then
					Return String.Empty
				End If
				Return EditControl.Value.ToString
			End Get
		End Property

	End Class

#End Region

#End Region

#Region "Work Item Custom Fields"

	''' <summary>
	''' True means the row came from a resolution-table origin work item, whether or not it was
	''' deleted. False means it is manual, special or its origin is not loaded.
	''' </summary>
	Private Function CheckNeedRemoveCustomFieldWorkItem(workItem As DB_1_0.resolutionApprovalRow) As Boolean
		'all custom field work items have to be originwork
		If workItem.IsOriginWorkItemIDNull Then
			Return False
		End If

		' mWorkItems must already be loaded, because Item is read directly.
		Dim originWorkItem As CategoryWorkItemModel = mWorkItems.Item.FirstOrDefault(Function(w) w.ID = workItem.OriginWorkItemID)
		'(Not specials, not manual)
		If originWorkItem Is Nothing OrElse originWorkItem.Filter.TableType <> M2Table.Resolution Then
			Return False
		End If

		Dim moduleEntity = CustomFields

		If Not originWorkItem.ShouldBeInWorkflow(moduleEntity) Then
			'originWOrkItem need to be removed, worktiem should not exist
			workItem.Delete()
		End If

		' Returned even after workItem.Delete, so the caller cannot tell removal from keeping.
		Return True


	End Function

	Private Function CreateDefaultResolution(defaultWorkItem As CategoryWorkItemModel) As DB_1_0.resolutionApprovalRow
		' The row is created but not added to the table; the caller must add it.
		Dim retWorkItem As DB_1_0.resolutionApprovalRow = dsMain.resolutionApproval.NewresolutionApprovalRow
		retWorkItem.ResolutionID = moRecord.ResolutionID
		retWorkItem.WorkItemTypeID = CByte(defaultWorkItem.WorkItemType)

		retWorkItem.Description = defaultWorkItem.Description
		' Empty instructions leave the column DBNull rather than storing an empty string.
		If Util.NotNullOrEmpty(defaultWorkItem.Instructions) Then
			retWorkItem.Instructions = defaultWorkItem.Instructions
		End If
		retWorkItem.StageNum = defaultWorkItem.StageNum
		retWorkItem.OriginWorkItemID = defaultWorkItem.ID

		Return retWorkItem
	End Function

	Private Function HasDepartmentChanged(ByRef resApprovalRow As DB_1_0.resolutionApprovalRow, ByVal workItem As CategoryWorkItemModel) As Boolean
		If workItem Is Nothing And resApprovalRow Is Nothing Then
			Return False
		ElseIf workItem Is Nothing And resApprovalRow IsNot Nothing Then
			Return True
		ElseIf workItem IsNot Nothing And resApprovalRow Is Nothing Then
			Return True
		End If

		If workItem.Department.IsNullOrEmpty And resApprovalRow.DepartmentRow Is Nothing Then
			Return False
		End If
		If Not workItem.Department.IsNullOrEmpty And resApprovalRow.DepartmentRow Is Nothing Then
			Return True
		End If
		If workItem.Department.IsNullOrEmpty And resApprovalRow.DepartmentRow IsNot Nothing Then
			Return True
		End If
		' Reached only when both sides have a department, so only the IDs are compared.
		Return resApprovalRow.DepartmentRow.DepartmentID <> workItem.Department.ID
	End Function

	Private Function HasUserChanged(ByRef resApprovalRow As DB_1_0.resolutionApprovalRow, ByVal workItem As CategoryWorkItemModel) As Boolean
		If workItem Is Nothing And resApprovalRow Is Nothing Then
			Return False
		ElseIf workItem Is Nothing And resApprovalRow IsNot Nothing Then
			Return True
		ElseIf workItem IsNot Nothing And resApprovalRow Is Nothing Then
			Return True
		End If

		' A null UserID counts as 0, so null and 0 are treated alike in every comparison
		' below.
		Dim userId As Integer = 0
		If Not resApprovalRow.IsUserIDNull Then
			userId = CInt(resApprovalRow.UserID)
		End If

		' Workitem to be assigned to a specific user
		If workItem.User Is Nothing And userId = 0 Then
			Return False
		End If
		If workItem.User IsNot Nothing And userId = 0 Then
			Return True
		End If
		If workItem.User Is Nothing And userId <> 0 Then
			Return True
		End If
		Return userId <> workItem.User.ID
	End Function

	Private Function SetCustomFieldWorkItemValue(ByRef resApprovalRow As DB_1_0.resolutionApprovalRow, ByVal workItem As CategoryWorkItemModel, ByVal meetingId As Integer, Optional ByVal CheckOnly As Boolean = False) As Boolean
		' Starts at -1 and is advanced only once per call, so the sponsor case always reads
		' index 0, the first sponsor in Sort order.
		Dim nSponsorItemPos As Integer = -1

		Dim hasChanged As Boolean = False

		Dim userID As Integer = 0
		Dim deptID As Integer = 0

		Select Case workItem.SpecialDestination
			Case WorkItemSpecialDestination.CustomFieldLookup1
				deptID = CustomFields.Dept(0).FieldValueOrDefault.IDOrDefaultInt(0)

			Case WorkItemSpecialDestination.CustomFieldLookup2
				deptID = CustomFields.Dept(1).FieldValueOrDefault.IDOrDefaultInt(0)

			Case WorkItemSpecialDestination.CustomFieldMultiselect1
				deptID = moRecord.DepartmentID

			Case WorkItemSpecialDestination.ActionInitiator
				userID = CInt(cboInitiatorUserID.SelectedValueLong)

			Case WorkItemSpecialDestination.CustomFieldLookup3
				userID = CustomFields.User(0).FieldValueOrDefault.IDOrDefaultInt(0)
			Case WorkItemSpecialDestination.CustomFieldLookup4
				userID = CustomFields.User(1).FieldValueOrDefault.IDOrDefaultInt(0)

			Case WorkItemSpecialDestination.CustomFieldMultiselect2
				nSponsorItemPos += 1
				Dim sponsors As DB_1_0.resolutionSponsorRow() = CType(dsMain.resolutionSponsor.Select("ResolutionID=" & moRecord.ResolutionID, "Sort"),
					DB_1_0.resolutionSponsorRow())
				' With no sponsors the row is left untouched and counts as unchanged.
				If sponsors.Length = 0 Then
					Return False
				End If
				If nSponsorItemPos >= sponsors.Length Then
					Return False
				End If
				Dim sponsor As DB_1_0.resolutionSponsorRow = sponsors(nSponsorItemPos)
				userID = sponsor.UserID
			Case WorkItemSpecialDestination.CustomFieldCommittee
				'meetingId is zero if there is no roll call committee
				If meetingId = 0 Then Return False
				' Set before the department is chosen, so it sticks even if the row is later
				' replaced.
				If Not CheckOnly Then resApprovalRow.OriginTargetMeeting = True
				deptID = MeetingGroupID
		End Select

		' Required:  custom field OR specific value must supply department value.   The specific value cannot be "null" if
		' custom field does not supply departmentID

		' Check if the department id changed
		' Get the value to be assigned, may come from workItem default or customfield and set
		' both dept id and userid

		Dim retDeptID As Integer = 0

		' A department fixed on the default work item wins; the custom-field value in deptID
		' is used only when the default has none. Example: default department empty and the
		' first lookup field holds ID 12, so the row gets DepartmentID 12.
		If Not workItem.Department.IsNullOrEmpty Then
			retDeptID = CInt(workItem.Department.ID)
		ElseIf deptID > 0 Then
			' This is a custom field or other lookup value
			retDeptID = deptID
		End If

		' The change test compares the row with the department value chosen above.
		If If(resApprovalRow.IsDepartmentIDNull, 0, CInt(resApprovalRow.DepartmentID)) <> retDeptID Then
			hasChanged = True
		End If

		Dim retUserID As Integer = 0
		If Not workItem.User.IsNullOrEmpty Then
			retUserID = CInt(workItem.User.ID)
		ElseIf userID > 0 Then
			retUserID = userID
		End If
		If If(resApprovalRow.IsUserIDNull, 0, CInt(resApprovalRow.UserID)) <> retUserID Then
			hasChanged = True
		End If
		' Check mode only reports whether the row would change; it leaves the row as it is.
		If CheckOnly Then Return hasChanged

		' A zero result leaves the row's existing DepartmentID as it is rather than clearing
		' it.
		If retDeptID > 0 Then
			resApprovalRow.DepartmentID = retDeptID
		End If
		If retUserID > 0 Then
			resApprovalRow.UserID = retUserID
		End If


		' This check must be last to check whether the Department/User value has changed to something else
		' as an exteme example, workflowItem may be originally for an user, if customfield selects a department
		' based on Lookup2, but the customfield has another lookup value "Lookup3" as the User field, and user has
		' selected the value for "Lookup3", then the work item must be recreated as a dept workflow item
		' Or a department worklfowitem with only Department (not user) may very well have userid of nothing,  but
		' the custom field may select a user based on one of user lookup field, and user has selected a value
		' for the lookup field, then should change worklfowitem from dept based to user based

		If Not resApprovalRow.IsUserIDNull AndAlso resApprovalRow.UserID <> 0 AndAlso retUserID = 0 _
			OrElse _
			Not resApprovalRow.IsDepartmentIDNull AndAlso resApprovalRow.DepartmentID <> 0 AndAlso retDeptID = 0 Then

			' Defaultitem to be removed
			resApprovalRow.Delete()
			' The above item has been deleted,  create a new default item and use that for subsequent processing
			resApprovalRow = CreateDefaultResolution(workItem)
			' The replacement row is built from the default work item and handed back through
			' ByRef, so the caller goes on with the new row, not the deleted one.
			dsMain.resolutionApproval.AddresolutionApprovalRow(resApprovalRow)
			' Note since the CustomFields have no CurrentValue setting,
			' We must check whether the custom fields are changed or not
		End If

		' This reflects the comparisons made before any replacement, not whether a row was
		' recreated.
		Return hasChanged
	End Function

	''' <summary>
	''' Only the sponsor multiselect destination can fail. It fails when the resolution has no
	''' current sponsor rows.
	''' </summary>
	Private Function FailsCustomFieldSponsorRequirement(workItem As WorkItemSpecialDestination) As Boolean
		If workItem <> WorkItemSpecialDestination.CustomFieldMultiselect2 Then
			Return False
		End If

		Dim sponsors As DB_1_0.resolutionSponsorRow() = CType(dsMain.resolutionSponsor.Select("ResolutionID=" & moRecord.ResolutionID),
			DB_1_0.resolutionSponsorRow())
		Return sponsors.Length = 0
	End Function


	Private Function AddMissingCustomFieldWorkItems(CheckOnly As Boolean, MeetingID As Integer) As Boolean
		'returnvalues: true can indicate item added, item changed, or item needs to be added but if CheckOnly = True,
		'returns immediately and not added
		'If HasMissingWorkflowItems is True, item has been added 
		Dim retVal As Boolean = False

		For Each defaultWorkItem As CategoryWorkItemModel In LookupAndMultiselectDefaultWorkItems
			Dim rowApproval As DB_1_0.resolutionApprovalRow = FindWorkItem(moRecord.ResolutionID,
				defaultWorkItem.ID, defaultWorkItem.Department.IDOrDefaultInt(0),
				defaultWorkItem.User.IDOrDefaultInt(0), defaultWorkItem.StageNum, DataViewRowState.CurrentRows)

			' Custom Field work item has no CurrentValue setting
			' We must check whether the custom fields are changed or not
			' Work flow item with the same resolution id, custom field workflow id, but different departid or userid must be checked/created.  These workflow items
			' usually are created for newly created custom field, whereby the dataset has empty list  and have custom fields work item with empty deptid and userid
			' And also must find workitem based on originworkitemid, since if new item added, then check again will find nothing,  findworkitem based on deptid and userid
			' alone will cause another empty item to be created erroneously
			If rowApproval Is Nothing Then
				' Fallback lookup by origin ID only. Without it, a row just created with empty
				' department and user would not be found on the next pass, and a second empty
				' row would be added. A row found here may be Deleted, which is handled below.
				rowApproval = DirectCast(dsMain.resolutionApproval.FindTableRow("OriginWorkItemID=" & defaultWorkItem.ID, ""), DB_1_0.resolutionApprovalRow)
			End If

			If rowApproval IsNot Nothing Then
				' A deleted matching row is restored rather than duplicated. When CheckOnly is
				' set, only the need is reported. In both cases the loop stops here and later
				' default items are not processed.
				If rowApproval.RowState = DataRowState.Deleted Then
					If Not CheckOnly Then
						rowApproval.RejectChanges()
					End If
					Return True
				Else
					'this workitem already exists, thus we need to verify the deptid and/or userid of it
					If Not FailsCustomFieldSponsorRequirement(defaultWorkItem.SpecialDestination) Then
						'not update when checkonly
						retVal = SetCustomFieldWorkItemValue(rowApproval, defaultWorkItem, MeetingID, CheckOnly) Or retVal
					End If
				End If
			Else
				'this workitem does not exists, thus we need to add it
				If Not FailsCustomFieldSponsorRequirement(defaultWorkItem.SpecialDestination) Then
					' In check mode the method reports on the first missing item and adds
					' nothing.
					If CheckOnly Then
						Return True
					End If
					'return true if item is added, or HasChanged
					retVal = True
					rowApproval = CreateDefaultResolution(defaultWorkItem)
					' Or, not OrElse, so the department and user values are always applied to
					' the new row before it is added.
					retVal = retVal Or SetCustomFieldWorkItemValue(rowApproval, defaultWorkItem, MeetingID)
					dsMain.resolutionApproval.AddresolutionApprovalRow(rowApproval)
				End If

			End If
		Next

		Return retVal
	End Function
#End Region

#Region "List Control "
	Private Function GetAttachmentIDFromRow(row As UltraGridRow) As Long
		' An empty grid cell gives 0.
		Return CLng(Nz(row.Cells(AttachmentGridColumns.AttachmentID.ToString).Value, 0))
	End Function
	''' <summary>
	''' There is no null fallback here, so the column must hold a value.
	''' </summary>
	Private Function GetAttachmentIDFromRow(row As DataRow) As Long
		Return CLng(row(AttachmentGridColumns.AttachmentID.ToString))
	End Function
#End Region

#Region "UI Node (ActionItem) Selection"
	Private Sub SyncCustomLookupComboBoxes(control As ComboTextBox)
		' Text that is only whitespace is cleared first, so it counts as empty below.
		If control.Text.IsNullOrEmptyOrWhitespace Then control.Clear()
		Dim asDept As MeetingDocCustomField(Of Lookup) = If(control IsNot Nothing, GetLookupControl(control).ResField, Nothing)
		If asDept IsNot Nothing Then
			If control.IsEmpty Then
				asDept.Value = Nothing
			Else
				' Only the ID is stored; the display name is not carried over.
				asDept.Value = New Lookup(CType(control.SelectedValue, Integer))
			End If
		End If
		' Routing is re-synced after every lookup change so the workflow steps follow the new
		' value.
		Me.SynchRoutingAuto(False)
	End Sub


#End Region

#Region " Security related to Record(File Behavior, and Sections)"

	''' <summary>
	''' Want to show and can read gives Visible. Not wanting to show, able to read and not in
	''' simple mode gives Insertable. Every other case, including want without read permission,
	''' gives Hidden.
	''' </summary>
	Private Function CalcVisibility(wantToShow As Boolean, canRead As Boolean) As FragEditorVisibility
		Dim useSimpleMode As Boolean = Main.Data.AgencySettings.ResolutionSimpleMode

		Dim editPolicy As FragEditorVisibility = FragEditorVisibility.Hidden
		If wantToShow AndAlso canRead Then
			'Option is ON and the USER HAS revisehistory permissions  
			editPolicy = FragEditorVisibility.Visible
		ElseIf Not wantToShow Then
			'Option is OFF
			If canRead AndAlso Not useSimpleMode Then
				editPolicy = FragEditorVisibility.Insertable
			End If
		End If

		Return editPolicy
	End Function

	Private Sub SetBodyVisibility(wantToShow As Boolean)
		' When record not loaded, don't bother
		If moRecord Is Nothing OrElse LegiFieldSecurity Is Nothing Then
			Return
		End If

		' A record missing from the permission map reads as no permission, so the editor is
		' hidden.
		Dim editPolicy As FragEditorVisibility = CalcVisibility(wantToShow, LegiFieldSecurity.UserCanReadBody.TryGet(moRecord.ResolutionID, False))

		Me.SetFragEditorVisibility(editPolicy, fragBody, Nothing, Nothing, Main.App.Terminology.LegislativeFileBody)
	End Sub

	Private Sub SetCommentsVisibility(wantToShow As Boolean)
		' When record not loaded, don't bother
		If moRecord Is Nothing OrElse LegiFieldSecurity Is Nothing Then
			Return
		End If

		Dim editPolicy As FragEditorVisibility = CalcVisibility(wantToShow, LegiFieldSecurity.UserCanReadComments.TryGet(moRecord.ResolutionID, False))

		Me.SetFragEditorVisibility(editPolicy, fragComments, lblCommentsInsert, "ResolutionComments", Main.App.Terminology.LegislativeFileComments)
	End Sub


	Private Sub SetDiscussionVisibility(wantToShow As Boolean)
		' When record not loaded, don't bother
		If moRecord Is Nothing OrElse LegiFieldSecurity Is Nothing Then
			Return
		End If

		Dim editPolicy As FragEditorVisibility = CalcVisibility(wantToShow, LegiFieldSecurity.UserCanReadDiscussion.TryGet(moRecord.ResolutionID, False))

		Me.SetFragEditorVisibility(editPolicy, fragDiscussion, lblDiscussionInsert, "ResolutionDiscussion", Main.App.Terminology.LegislativeFileDiscussion)
	End Sub

	Private Sub SetFragEditorVisibility(visibility As FragEditorVisibility, fragEditor As FragmentEditor, insertLabel As Infragistics.Win.Misc.UltraLabel,
		MenuKey As String, terminology As String)
		Dim FragParent As Control = Nothing
		If insertLabel IsNot Nothing Then
			FragParent = insertLabel.Parent
		End If
		' The editor's grandparent container is what is shown or hidden, not the editor
		' itself.
		Dim FragEditorParent As Control = fragEditor.Parent.Parent
		Select Case visibility
			Case frmResolution.FragEditorVisibility.Hidden
				If FragParent Is Nothing = False Then
					FragParent.Visible = False
				End If
				FragEditorParent.Visible = False

			Case frmResolution.FragEditorVisibility.Insertable
				If FragParent Is Nothing = False Then
					FragParent.Visible = True
					' Says "insert" while the editor is empty and "view" once it has content.
					insertLabel.Text = String.Format("Click here to {0} the {1}", IIf(fragEditor.IsEmpty, "insert", "view"), terminology)
				End If

				FragEditorParent.Visible = False
				If MenuKey IsNot Nothing Then
					' The menu check tool is kept in step with the editor's visibility. The
					' body passes no menu key, so it has no check tool to update.
					InfragisticsUtil.GetCheckTool(tbForm, MenuKey, False).Checked = False
				End If

			Case frmResolution.FragEditorVisibility.Visible
				If FragParent Is Nothing = False Then
					FragParent.Visible = False
				End If
				FragEditorParent.Visible = True

				If MenuKey IsNot Nothing Then
					InfragisticsUtil.GetCheckTool(tbForm, MenuKey, False).Checked = True
				End If
		End Select
	End Sub

	Private Sub SetFileFieldUI()
		Dim FileVisibility As LegiFieldSecurityResult = LegiFieldSecurity
	End Sub

#End Region

End Class
