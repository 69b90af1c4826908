Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one TaidenConfig row (TaidenConfig in the data cache): the Taiden conference system
''' a meeting group uses, with its speaker timer. Opened from the Taiden Configuration list
''' through Main.App.OpenTaidenConfig, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmTaidenConfig

    Private moRecord As TaidenConfigRow
    Private mfQuietClose As Boolean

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

    Private Sub chkUseTimer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseTimer.CheckedChanged
        EnableTimerFields()
    End Sub

    ''' <summary>
    ''' The timer settings apply only while the timer is used.
    ''' </summary>
    Private Sub EnableTimerFields()
        txtTimerLength.Enabled = chkUseTimer.Checked
        txtTimerPrompt.Enabled = chkUseTimer.Checked
        chkTimerShowAudience.Enabled = chkUseTimer.Checked
        chkTimerCloseMic.Enabled = chkUseTimer.Checked
        txtTimerLength.RequiredField = chkUseTimer.Checked
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboMeetingGroupID, Main.Data.Cache.Department, "DepartmentName", "MeetingGroup = True")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtTaidenConfigName.Value = If(moRecord.IsTaidenConfigNameNull, String.Empty, moRecord.TaidenConfigName)
        cboMeetingGroupID.SelectedValue = If(moRecord.IsMeetingGroupIDNull, Nothing, CObj(moRecord.MeetingGroupID))
        txtHostName.Value = If(moRecord.IsHostNameNull, String.Empty, moRecord.HostName)
        chkUseTimer.Checked = Not moRecord.IsUseTimerNull AndAlso moRecord.UseTimer
        If moRecord.IsTimerLengthNull Then
            txtTimerLength.Value = String.Empty
        Else
            txtTimerLength.ValueInt16 = moRecord.TimerLength
        End If
        If moRecord.IsTimerPromptNull Then
            txtTimerPrompt.Value = String.Empty
        Else
            txtTimerPrompt.ValueInt16 = moRecord.TimerPrompt
        End If
        chkTimerShowAudience.Checked = Not moRecord.IsTimerShowAudienceNull AndAlso moRecord.TimerShowAudience
        chkTimerCloseMic.Checked = Not moRecord.IsTimerCloseMicNull AndAlso moRecord.TimerCloseMic
        chkInactive.Checked = Not moRecord.IsInactiveNull AndAlso moRecord.Inactive
        EnableTimerFields()

        ' Only clerks or managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.Clerk AndAlso Not M2Common.Main.Master.CurrentUser.Manager

        ' Save && New is offered only while a new record is being entered.
        cmdNext.Visible = moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal TaidenConfigID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.TaidenConfig.Clear()
        ' An ID of 0 means a new record.
        If TaidenConfigID <> 0 Then
            dsMain.Merge(Main.Data.TaidenConfigGet(TaidenConfigID))
            moRecord = dsMain.TaidenConfig.FindByTaidenConfigID(TaidenConfigID)
            If moRecord Is Nothing Then
                MsgBox("The Taiden Configuration with ID " & TaidenConfigID & " could not be found." & vbNewLine & _
                    "It is possible that the Taiden Configuration was deleted.", MsgBoxStyle.Exclamation, "Taiden Configuration not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.TaidenConfig.NewTaidenConfigRow
            dsMain.TaidenConfig.AddTaidenConfigRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtTaidenConfigName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtTaidenConfigName.Validate
        ' Names are unique among the Taiden Configuration rows.
        If moRecord Is Nothing OrElse txtTaidenConfigName.IsEmpty Then Return
        Dim sFilter As String = "TaidenConfigName = " & M2Common.Util.Quote(txtTaidenConfigName.Text.Trim) & " AND TaidenConfigID <> " & moRecord.TaidenConfigID
        If Main.Data.Cache.TaidenConfig.Select(sFilter).Length > 0 Then
            e.SetError("A Taiden Configuration with this name already exists.")
        End If
    End Sub
    Private Sub txtTimerPrompt_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtTimerPrompt.Validate
        ' The prompt comes while time is left, so it must be shorter than the timer.
        If Not chkUseTimer.Checked OrElse txtTimerPrompt.IsEmpty OrElse txtTimerLength.IsEmpty Then Return
        If txtTimerPrompt.ValueInt16 >= txtTimerLength.ValueInt16 Then
            e.SetError("The prompt must come before the timer runs out.")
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtTaidenConfigName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtTaidenConfigName.IsEmpty Then
            moRecord.SetTaidenConfigNameNull()
        Else
            moRecord.TaidenConfigName = txtTaidenConfigName.Text.Trim
        End If
        If cboMeetingGroupID.SelectedValue Is Nothing Then
            moRecord.SetMeetingGroupIDNull()
        Else
            moRecord.MeetingGroupID = cboMeetingGroupID.SelectedValue
        End If
        If txtHostName.IsEmpty Then
            moRecord.SetHostNameNull()
        Else
            moRecord.HostName = txtHostName.Text.Trim
        End If
        moRecord.UseTimer = chkUseTimer.Checked
        If txtTimerLength.IsEmpty Then
            moRecord.SetTimerLengthNull()
        Else
            moRecord.TimerLength = txtTimerLength.ValueInt16
        End If
        If txtTimerPrompt.IsEmpty Then
            moRecord.SetTimerPromptNull()
        Else
            moRecord.TimerPrompt = txtTimerPrompt.ValueInt16
        End If
        moRecord.TimerShowAudience = chkTimerShowAudience.Checked
        moRecord.TimerCloseMic = chkTimerCloseMic.Checked
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.TaidenConfig) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Taiden Configuration Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.TaidenConfigUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.TaidenConfig.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.TaidenConfig(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Taiden Configuration")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
