Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Meeting Type row (MeetingType in the data cache): opened from File > New and from the Meeting Type list
''' through Main.App.OpenMeetingType, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmMeetingType

    Private moRecord As MeetingTypeRow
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
        InfragisticsUtil.TableToValueList(cboMeetingGroupID, Main.Data.Cache.Department, "DepartmentName", "MeetingGroup = True")
        InfragisticsUtil.TableToValueList(cboTemplateSetID, Main.Data.Cache.TemplateSet, "TemplateSetName")
        InfragisticsUtil.TableToValueList(cboVotePassBasisID, Main.Data.Cache.VotePassBasis, "Name")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtMeetingTypeName.Value = If(moRecord.IsMeetingTypeNameNull, String.Empty, moRecord.MeetingTypeName)
        cboMeetingGroupID.SelectedValue = If(moRecord.IsMeetingGroupIDNull, Nothing, CObj(moRecord.MeetingGroupID))
        cboTemplateSetID.SelectedValue = If(moRecord.IsTemplateSetIDNull, Nothing, CObj(moRecord.TemplateSetID))
        cboVotePassBasisID.SelectedValue = If(moRecord.IsVotePassBasisIDNull, Nothing, CObj(moRecord.VotePassBasisID))
        chkPublicMeeting.Checked = Not moRecord.IsPublicMeetingNull AndAlso moRecord.PublicMeeting
        chkReviewMeeting.Checked = Not moRecord.IsReviewMeetingNull AndAlso moRecord.ReviewMeeting
        chkRecordedMeeting.Checked = Not moRecord.IsRecordedMeetingNull AndAlso moRecord.RecordedMeeting
        chkInactive.Checked = Not moRecord.IsInactiveNull AndAlso moRecord.Inactive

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

    Public Sub OpenRecord(ByVal MeetingTypeID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.MeetingType.Clear()
        ' An ID of 0 means a new record.
        If MeetingTypeID <> 0 Then
            dsMain.Merge(Main.Data.MeetingTypeGet(MeetingTypeID))
            moRecord = dsMain.MeetingType.FindByMeetingTypeID(MeetingTypeID)
            If moRecord Is Nothing Then
                MsgBox("The Meeting Type with ID " & MeetingTypeID & " could not be found." & vbNewLine & _
                    "It is possible that the Meeting Type was deleted.", MsgBoxStyle.Exclamation, "Meeting Type not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.MeetingType.NewMeetingTypeRow
            moRecord.PublicMeeting = False
            moRecord.ReviewMeeting = False
            moRecord.RecordedMeeting = False
            moRecord.Inactive = False
            dsMain.MeetingType.AddMeetingTypeRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtMeetingTypeName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtMeetingTypeName.Validate
        ' Names are unique among the MeetingType rows.
        If moRecord Is Nothing OrElse txtMeetingTypeName.IsEmpty Then Return
        Dim sFilter As String = "MeetingTypeName = " & M2Common.Util.Quote(txtMeetingTypeName.Text.Trim) & " AND MeetingTypeID <> " & moRecord.MeetingTypeID
        If Main.Data.Cache.MeetingType.Select(sFilter).Length > 0 Then
            e.SetError("A Meeting Type with this name already exists.")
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtMeetingTypeName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtMeetingTypeName.IsEmpty Then
            moRecord.SetMeetingTypeNameNull()
        Else
            moRecord.MeetingTypeName = txtMeetingTypeName.Text.Trim
        End If
        If cboMeetingGroupID.SelectedValue Is Nothing Then
            moRecord.SetMeetingGroupIDNull()
        Else
            moRecord.MeetingGroupID = cboMeetingGroupID.SelectedValue
        End If
        If cboTemplateSetID.SelectedValue Is Nothing Then
            moRecord.SetTemplateSetIDNull()
        Else
            moRecord.TemplateSetID = cboTemplateSetID.SelectedValue
        End If
        If cboVotePassBasisID.SelectedValue Is Nothing Then
            moRecord.SetVotePassBasisIDNull()
        Else
            moRecord.VotePassBasisID = cboVotePassBasisID.SelectedValue
        End If
        moRecord.PublicMeeting = chkPublicMeeting.Checked
        moRecord.ReviewMeeting = chkReviewMeeting.Checked
        moRecord.RecordedMeeting = chkRecordedMeeting.Checked
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.MeetingType) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Meeting Type Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.MeetingTypeUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.MeetingType.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.MeetingType(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Meeting Type")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
