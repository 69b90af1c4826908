Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one work item (a ResolutionApproval row: a step of a legislative item's workflow) in a
''' dialog. The legislative item window hands over its own data and saves the item with itself;
''' the work planner names a legislative item and a meeting, and the item is saved from here.
''' </summary>
Public Class frmWorkItem

    Private moDS As M2Common.DB
    Private moRecord As ResolutionApprovalRow
    Private mfStandalone As Boolean

#Region "Form Level"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Edits a work item of the legislative item held in ds (the legislative item window's data).
    ''' An ID of 0 adds a new item in the given stage. OK writes into ds; that window saves it.
    ''' Kind names the work item rows edited: the legislative item window passes ResolutionApproval.
    ''' </summary>
    Public Sub New(ByVal ds As M2Common.DB, ByVal ResolutionApprovalID As Long, ByVal StageNum As Integer, ByVal Kind As M2Common.WorkItemType)
        Me.New()
        moDS = ds
        If ResolutionApprovalID <> 0 Then
            moRecord = ds.ResolutionApproval.FindByResolutionApprovalID(ResolutionApprovalID)
            If moRecord Is Nothing Then Throw New Exception("The work item with ID " & ResolutionApprovalID & " could not be found.")
        Else
            moRecord = NewWorkItem(ds.Resolution(0).ResolutionID, StageNum)
        End If
        LoadFields()
    End Sub

    ''' <summary>
    ''' Edits the work item that takes a legislative item to a meeting (the work planner's cell),
    ''' or starts one when there is none. OK saves the legislative item's work items through the
    ''' data layer.
    ''' </summary>
    Public Sub New(ByVal ResolutionID As Integer, ByVal MeetingID As Integer)
        Me.New()
        mfStandalone = True
        moDS = New M2Common.DB
        moDS.Merge(Main.Data.ResolutionGet(ResolutionID))
        moRecord = moDS.Util.GetResolutionApproval(ResolutionID, MeetingID)
        If moRecord Is Nothing Then
            ' The new item follows the last stage.
            Dim iStage As Integer = CInt(M2Common.Util.Nz(moDS.ResolutionApproval.Compute("MAX(StageNum)", "ResolutionID=" & ResolutionID), 0)) + 1
            moRecord = NewWorkItem(ResolutionID, iStage)
            moRecord.WorkItemTypeID = CByte(M2Common.WorkItemType.Meeting)
            If MeetingID <> 0 Then
                moRecord.MeetingID = MeetingID
                Dim oMeeting As MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(MeetingID)
                If oMeeting IsNot Nothing AndAlso Not oMeeting.IsDepartmentIDNull Then moRecord.DepartmentID = oMeeting.DepartmentID
            End If
        End If
        LoadFields()
    End Sub

    Private Function NewWorkItem(ByVal ResolutionID As Long, ByVal StageNum As Integer) As ResolutionApprovalRow
        Dim oRow As ResolutionApprovalRow = moDS.ResolutionApproval.NewResolutionApprovalRow
        oRow.ResolutionID = ResolutionID
        oRow.StageNum = CByte(Math.Max(1, Math.Min(255, StageNum)))
        oRow.WorkItemTypeID = CByte(M2Common.WorkItemType.Review)
        oRow.OriginTargetMeeting = False
        oRow.ResolutionApprovalStatusID = CByte(M2Common.ResolutionApprovalStatus.Pending)
        ' The new item joins the work items on OK (SaveRecord): until then the window's grid does not show a half-made item.
        Return oRow
    End Function

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The button's own DialogResult stays None: setting it ends a modal dialog at once, refused or not.
        If SaveRecord() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                cmdOK_Click(cmdOK, EventArgs.Empty)
        End Select
    End Sub

#End Region

#Region "Fetch"

    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboWorkItemTypeID, Main.Data.Cache.WorkItemType, "WorkItemTypeName")
        InfragisticsUtil.TableToValueList(cboDepartmentID, Main.Data.Cache.Department, "DepartmentName")
        InfragisticsUtil.TableToValueList(cboUserID, Main.Data.Cache.UserAccount, "UserName")
        InfragisticsUtil.TableToValueList(cboMeetingID, Main.Data.Cache.Meeting, "{MeetingDate:M/d/yyyy h:mm tt}", Nothing, "MeetingDate DESC")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        cboWorkItemTypeID.SelectedValue = If(moRecord.IsWorkItemTypeIDNull, Nothing, CObj(moRecord.WorkItemTypeID))
        If moRecord.IsStageNumNull Then
            txtStageNum.Value = String.Empty
        Else
            txtStageNum.ValueByte = moRecord.StageNum
        End If
        cboDepartmentID.SelectedValue = If(moRecord.IsDepartmentIDNull, Nothing, CObj(moRecord.DepartmentID))
        cboUserID.SelectedValue = If(moRecord.IsUserIDNull, Nothing, CObj(moRecord.UserID))
        cboMeetingID.SelectedValue = If(moRecord.IsMeetingIDNull, Nothing, CObj(moRecord.MeetingID))
        If moRecord.IsDueDateNull Then
            txtDueDate.Value = String.Empty
        Else
            txtDueDate.ValueDateTime = moRecord.DueDate
        End If
        txtDescription.Value = If(moRecord.IsDescriptionNull, String.Empty, moRecord.Description)
        txtInstructions.Value = If(moRecord.IsInstructionsNull, String.Empty, moRecord.Instructions)

        ' A finished work item is history: it is shown, not changed.
        Me.ReadOnly = moRecord.ResolutionApprovalStatusID <> M2Common.ResolutionApprovalStatus.Pending
        cmdNext.Visible = False
        cmdOK.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Text = "This work item is finished and can no longer be changed."
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

#End Region

#Region "Validation"

    Private Sub cboDepartmentID_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles cboDepartmentID.Validate
        ' A meeting item goes to its meeting; any other item goes to a department or a user.
        If CLng(cboWorkItemTypeID.SelectedValueLong) = M2Common.WorkItemType.Meeting Then Return
        If cboDepartmentID.SelectedValue Is Nothing AndAlso cboUserID.SelectedValue Is Nothing Then
            e.SetError("A work item goes to a department or a user.")
        End If
    End Sub

    Private Sub cboMeetingID_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles cboMeetingID.Validate
        If CLng(cboWorkItemTypeID.SelectedValueLong) = M2Common.WorkItemType.Meeting AndAlso cboMeetingID.SelectedValue Is Nothing Then
            e.SetError("A meeting work item needs its meeting.")
        End If
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Writes the fields into the work item. From the work planner the legislative item's work
    ''' items are then saved through the data layer. False when a rule fails or the save fails.
    ''' </summary>
    Public Function SaveRecord() As Boolean
        If moRecord Is Nothing OrElse Me.ReadOnly Then Return True
        If Not ValidateAll(True) Then Return False

        moRecord.WorkItemTypeID = CByte(cboWorkItemTypeID.SelectedValueLong)
        moRecord.StageNum = txtStageNum.ValueByte
        If cboDepartmentID.SelectedValue Is Nothing Then
            moRecord.SetDepartmentIDNull()
        Else
            moRecord.DepartmentID = cboDepartmentID.SelectedValue
        End If
        If cboUserID.SelectedValue Is Nothing Then
            moRecord.SetUserIDNull()
        Else
            moRecord.UserID = cboUserID.SelectedValue
        End If
        If cboMeetingID.SelectedValue Is Nothing Then
            moRecord.SetMeetingIDNull()
        Else
            moRecord.MeetingID = cboMeetingID.SelectedValue
            Dim oMeeting As MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(moRecord.MeetingID)
            If moRecord.WorkItemTypeID = M2Common.WorkItemType.Meeting AndAlso moRecord.IsDepartmentIDNull AndAlso oMeeting IsNot Nothing AndAlso Not oMeeting.IsDepartmentIDNull Then moRecord.DepartmentID = oMeeting.DepartmentID
        End If
        If txtDueDate.IsEmpty Then
            moRecord.SetDueDateNull()
        Else
            moRecord.DueDate = txtDueDate.ValueDateTime
        End If
        If txtDescription.IsEmpty Then
            moRecord.SetDescriptionNull()
        Else
            moRecord.Description = txtDescription.Text.Trim
        End If
        If txtInstructions.IsEmpty Then
            moRecord.SetInstructionsNull()
        Else
            moRecord.Instructions = txtInstructions.Text.Trim
        End If

        If moRecord.RowState = DataRowState.Detached Then moDS.ResolutionApproval.AddResolutionApprovalRow(moRecord)
        If Not mfStandalone OrElse Not M2Common.Util.HasChanges(moDS.ResolutionApproval) Then Return True

        Try
            Main.Data.ResolutionUpdate(CType(moDS.GetChanges, M2Common.DB))
            moDS.AcceptChanges()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return True
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Work Item")
            Return False
        End Try
    End Function

#End Region

End Class
