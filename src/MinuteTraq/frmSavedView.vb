Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one SavedView row (SavedView in the data cache): the name, visibility and quick-link flag of
''' a view saved from a list (Reports > Save). Its filters and layout come from the list that saved it.
''' Opened from the Saved View list through Main.App.OpenSavedView, which calls OpenRecord with the ID.
''' </summary>
Public Class frmSavedView

    Private moRecord As SavedViewRow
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

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboViewTypeID, Main.Data.Cache.ViewType, "ViewTypeName")
        InfragisticsUtil.TableToValueList(cboVisibilityID, Main.Data.Cache.Visibility, "VisibilityName")
        InfragisticsUtil.TableToValueList(cboDepartmentID, Main.Data.Cache.Department, "DepartmentName")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtSavedViewName.Value = If(moRecord.IsSavedViewNameNull, String.Empty, moRecord.SavedViewName)
        cboViewTypeID.SelectedValue = If(moRecord.IsViewTypeIDNull, Nothing, CObj(moRecord.ViewTypeID))
        cboVisibilityID.SelectedValue = If(moRecord.IsVisibilityIDNull, Nothing, CObj(moRecord.VisibilityID))
        cboDepartmentID.SelectedValue = If(moRecord.IsDepartmentIDNull, Nothing, CObj(moRecord.DepartmentID))
        chkQuickLink.Checked = Not moRecord.IsQuickLinkNull AndAlso moRecord.QuickLink
        chkInactive.Checked = Not moRecord.IsInactiveNull AndAlso moRecord.Inactive

        ' Managers edit every view, other users the views they made.
        Me.ReadOnly = moRecord.RowState <> DataRowState.Added AndAlso Not M2Common.Main.Master.CurrentUser.IsManager() AndAlso _
            (moRecord.IsCreatedUserIDNull OrElse moRecord.CreatedUserID <> M2Common.Main.Master.CurrentUser.UserID)
        ' The kind of list a view runs in is fixed by the list that saved it.
        cboViewTypeID.Enabled = False

        ' Save && New is offered only while a new record is being entered.
        cmdNext.Visible = moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal SavedViewID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.SavedView.Clear()
        ' An ID of 0 means a new record.
        If SavedViewID <> 0 Then
            dsMain.Merge(Main.Data.SavedViewGet(SavedViewID))
            moRecord = dsMain.SavedView.FindBySavedViewID(SavedViewID)
            If moRecord Is Nothing Then
                MsgBox("The Saved View with ID " & SavedViewID & " could not be found." & vbNewLine & _
                    "It is possible that the Saved View was deleted.", MsgBoxStyle.Exclamation, "Saved View not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.SavedView.NewSavedViewRow
            dsMain.SavedView.AddSavedViewRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"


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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtSavedViewName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtSavedViewName.IsEmpty Then
            moRecord.SetSavedViewNameNull()
        Else
            moRecord.SavedViewName = txtSavedViewName.Text.Trim
        End If
        If cboViewTypeID.SelectedValue Is Nothing Then
            moRecord.SetViewTypeIDNull()
        Else
            moRecord.ViewTypeID = cboViewTypeID.SelectedValue
        End If
        If cboVisibilityID.SelectedValue Is Nothing Then
            moRecord.SetVisibilityIDNull()
        Else
            moRecord.VisibilityID = cboVisibilityID.SelectedValue
        End If
        If cboDepartmentID.SelectedValue Is Nothing Then
            moRecord.SetDepartmentIDNull()
        Else
            moRecord.DepartmentID = cboDepartmentID.SelectedValue
        End If
        moRecord.QuickLink = chkQuickLink.Checked
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.SavedView) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Saved View Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.SavedViewUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.SavedView.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.SavedView(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Saved View")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
