Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Meeting row (Meeting in the data cache): opened from File > New and from the Meeting list
''' through Main.App.OpenMeeting, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmMeeting

    Private moRecord As MeetingRow
    Private mfQuietClose As Boolean
    Private mfOnTheFly As Boolean

#Region "Form Level"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then
            ' Cancel on the save prompt, or a failed save, keeps the form open.
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If

        MyBase.OnClosing(e)
    End Sub

    ''' <summary>
    ''' OK and Cancel pass True so OnClosing does not prompt a second time.
    ''' </summary>
    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If SaveRecord(False) <> MsgBoxResult.Cancel Then
            Close(True)
        Else
            ' The button sets DialogResult OK, which would end a modal form.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close(True)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If SaveRecord(False) = MsgBoxResult.Yes Then
            OpenRecord(0)
        End If
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                SaveRecord(False)
        End Select
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboDepartmentID, Main.Data.Cache.Department, "DepartmentName", "MeetingGroup = True")
        InfragisticsUtil.TableToValueList(cboMeetingTypeID, Main.Data.Cache.MeetingType, "MeetingTypeName")
        InfragisticsUtil.TableToValueList(cboMeetingLocationID, Main.Data.Cache.MeetingLocation, "MeetingLocationName")
        InfragisticsUtil.TableToValueList(cboMeetingStatusID, Main.Data.Cache.MeetingStatus, "MeetingStatusName", Nothing, "Sort")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        cboDepartmentID.SelectedValue = If(moRecord.IsDepartmentIDNull, Nothing, CObj(moRecord.DepartmentID))
        cboMeetingTypeID.SelectedValue = If(moRecord.IsMeetingTypeIDNull, Nothing, CObj(moRecord.MeetingTypeID))
        If moRecord.IsMeetingDateNull Then
            txtMeetingDate.Value = String.Empty
        Else
            txtMeetingDate.ValueDateTime = moRecord.MeetingDate
        End If
        If moRecord.IsResolutionDueDateNull Then
            txtResolutionDueDate.Value = String.Empty
        Else
            txtResolutionDueDate.ValueDateTime = moRecord.ResolutionDueDate
        End If
        cboMeetingLocationID.SelectedValue = If(moRecord.IsMeetingLocationIDNull, Nothing, CObj(moRecord.MeetingLocationID))
        cboMeetingStatusID.SelectedValue = If(moRecord.IsMeetingStatusIDNull, Nothing, CObj(moRecord.MeetingStatusID))

        ' Only clerks or managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.Clerk AndAlso Not M2Common.Main.Master.CurrentUser.Manager

        ' Save && New is offered only while a new record is being entered, and not in the
        ' dialog a list box opens.
        cmdNext.Visible = Not mfOnTheFly AndAlso moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal MeetingID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.Meeting.Clear()
        ' An ID of 0 means a new record.
        If MeetingID <> 0 Then
            dsMain.Merge(Main.Data.MeetingGet(MeetingID, Nothing, Nothing, Nothing, 0))
            moRecord = dsMain.Meeting.FindByMeetingID(MeetingID)
            If moRecord Is Nothing Then
                MsgBox("The Meeting with ID " & MeetingID & " could not be found." & vbNewLine & _
                    "It is possible that the Meeting was deleted.", MsgBoxStyle.Exclamation, "Meeting not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.Meeting.NewMeetingRow
            If M2Common.Main.Master.CurrentMeetingGroupID > 0 Then moRecord.DepartmentID = M2Common.Main.Master.CurrentMeetingGroupID
            dsMain.Meeting.AddMeetingRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtResolutionDueDate_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtResolutionDueDate.Validate
        ' Items are due before the meeting they go to.
        If txtResolutionDueDate.IsEmpty OrElse txtMeetingDate.IsEmpty Then Return
        If txtResolutionDueDate.GetDateTime() > txtMeetingDate.GetDateTime() Then
            e.SetError("The items due date must not be after the meeting date.")
        End If
    End Sub


#End Region

#Region "Save"

    ''' <summary>
    ''' Saves the record through the data layer, which updates the data cache and tells the lists.
    ''' Yes when saved or unchanged, No when there is nothing to save, Cancel when the user
    ''' cancels or the record is not valid.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        If moRecord Is Nothing OrElse Me.ReadOnly Then Return MsgBoxResult.No
        ' A new record left blank is not offered for saving when the form closes.
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtMeetingDate.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If cboDepartmentID.SelectedValue Is Nothing Then
            moRecord.SetDepartmentIDNull()
        Else
            moRecord.DepartmentID = cboDepartmentID.SelectedValue
        End If
        If cboMeetingTypeID.SelectedValue IsNot Nothing Then moRecord.MeetingTypeID = cboMeetingTypeID.SelectedValue
        If Not txtMeetingDate.IsEmpty Then moRecord.MeetingDate = txtMeetingDate.GetDateTime()
        If Not txtResolutionDueDate.IsEmpty Then moRecord.ResolutionDueDate = txtResolutionDueDate.GetDateTime()
        If cboMeetingLocationID.SelectedValue IsNot Nothing Then moRecord.MeetingLocationID = cboMeetingLocationID.SelectedValue
        If cboMeetingStatusID.SelectedValue IsNot Nothing Then moRecord.MeetingStatusID = cboMeetingStatusID.SelectedValue

        If Not M2Common.Util.HasChanges(dsMain.Meeting) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Meeting Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.MeetingUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.Meeting.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.Meeting(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Meeting")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
