Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Save Reason row (ResolutionSaveReason in the data cache): opened from File > New and from the Save Reason list
''' through Main.App.OpenResolutionSaveReason, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmResolutionSaveReason

    Private moRecord As ResolutionSaveReasonRow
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
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtResolutionSaveReasonName.Value = If(moRecord.IsResolutionSaveReasonNameNull, String.Empty, moRecord.ResolutionSaveReasonName)
        txtDefaultText.Value = If(moRecord.IsDefaultTextNull, String.Empty, moRecord.DefaultText)
        chkResetApprovals.Checked = Not moRecord.IsResetApprovalsNull AndAlso moRecord.ResetApprovals
        chkIncrementRevision.Checked = Not moRecord.IsIncrementRevisionNull AndAlso moRecord.IncrementRevision
        chkSendEmail.Checked = Not moRecord.IsSendEmailNull AndAlso moRecord.SendEmail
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

    Public Sub OpenRecord(ByVal ResolutionSaveReasonID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.ResolutionSaveReason.Clear()
        ' An ID of 0 means a new record.
        If ResolutionSaveReasonID <> 0 Then
            dsMain.Merge(Main.Data.ResolutionSaveReasonGet(ResolutionSaveReasonID))
            moRecord = dsMain.ResolutionSaveReason.FindByResolutionSaveReasonID(ResolutionSaveReasonID)
            If moRecord Is Nothing Then
                MsgBox("The Save Reason with ID " & ResolutionSaveReasonID & " could not be found." & vbNewLine & _
                    "It is possible that the Save Reason was deleted.", MsgBoxStyle.Exclamation, "Save Reason not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.ResolutionSaveReason.NewResolutionSaveReasonRow
            moRecord.ResetApprovals = False
            moRecord.IncrementRevision = False
            moRecord.SendEmail = False
            moRecord.Inactive = False
            dsMain.ResolutionSaveReason.AddResolutionSaveReasonRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtResolutionSaveReasonName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtResolutionSaveReasonName.Validate
        ' Names are unique among the ResolutionSaveReason rows.
        If moRecord Is Nothing OrElse txtResolutionSaveReasonName.IsEmpty Then Return
        Dim sFilter As String = "ResolutionSaveReasonName = " & M2Common.Util.Quote(txtResolutionSaveReasonName.Text.Trim) & " AND ResolutionSaveReasonID <> " & moRecord.ResolutionSaveReasonID
        If Main.Data.Cache.ResolutionSaveReason.Select(sFilter).Length > 0 Then
            e.SetError("A Save Reason with this name already exists.")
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtResolutionSaveReasonName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtResolutionSaveReasonName.IsEmpty Then
            moRecord.SetResolutionSaveReasonNameNull()
        Else
            moRecord.ResolutionSaveReasonName = txtResolutionSaveReasonName.Text.Trim
        End If
        If txtDefaultText.IsEmpty Then
            moRecord.SetDefaultTextNull()
        Else
            moRecord.DefaultText = txtDefaultText.Text.Trim
        End If
        moRecord.ResetApprovals = chkResetApprovals.Checked
        moRecord.IncrementRevision = chkIncrementRevision.Checked
        moRecord.SendEmail = chkSendEmail.Checked
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.ResolutionSaveReason) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Save Reason Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.ResolutionSaveReasonUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.ResolutionSaveReason.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.ResolutionSaveReason(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Save Reason")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
