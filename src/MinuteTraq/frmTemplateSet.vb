Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one TemplateSet row (TemplateSet in the data cache) and its items (TemplateSetItem): which
''' template each generated document of a meeting group uses. Opened from the Template Set list
''' through Main.App.OpenTemplateSet, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmTemplateSet

    Private moRecord As TemplateSetRow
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
        InfragisticsUtil.TableToValueList(cboMeetingGroupID, Main.Data.Cache.Department, "DepartmentName", "MeetingGroup = True")
        ' The item columns pick from the document types, template types and templates by name.
        Dim vlDocType As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlDocType, Main.Data.Cache.TemplateSetDocType, "TemplateSetDocTypeName")
        gridItems.DisplayLayout.Bands(0).Columns("TemplateSetDocTypeID").ValueList = vlDocType
        Dim vlType As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlType, Main.Data.Cache.TemplateType, "TemplateTypeName")
        gridItems.DisplayLayout.Bands(0).Columns("TemplateTypeID").ValueList = vlType
        Dim vlTemplate As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlTemplate, Main.Data.Cache.Template, "TemplateName", "Inactive = False OR Inactive IS NULL")
        gridItems.DisplayLayout.Bands(0).Columns("TemplateID").ValueList = vlTemplate
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtTemplateSetName.Value = If(moRecord.IsTemplateSetNameNull, String.Empty, moRecord.TemplateSetName)
        cboMeetingGroupID.SelectedValue = If(moRecord.IsMeetingGroupIDNull, Nothing, CObj(moRecord.MeetingGroupID))
        chkInactive.Checked = Not moRecord.IsInactiveNull AndAlso moRecord.Inactive

        ' Only managers may edit, and predefined sets stay as they are.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.IsManager() OrElse (Not moRecord.IsPredefinedNull AndAlso moRecord.Predefined)
        gridItems.DisplayLayout.Override.AllowUpdate = If(Me.ReadOnly, Infragistics.Win.DefaultableBoolean.False, Infragistics.Win.DefaultableBoolean.True)

        ' Save && New is offered only while a new record is being entered.
        cmdNext.Visible = moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal TemplateSetID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.TemplateSetItem.Clear()
        dsMain.TemplateSet.Clear()
        ' An ID of 0 means a new record.
        If TemplateSetID <> 0 Then
            dsMain.Merge(Main.Data.TemplateSetGet(TemplateSetID, False))
            moRecord = dsMain.TemplateSet.FindByTemplateSetID(TemplateSetID)
            If moRecord Is Nothing Then
                MsgBox("The Template Set with ID " & TemplateSetID & " could not be found." & vbNewLine & _
                    "It is possible that the Template Set was deleted.", MsgBoxStyle.Exclamation, "Template Set not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.TemplateSet.NewTemplateSetRow
            dsMain.TemplateSet.AddTemplateSetRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtTemplateSetName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtTemplateSetName.Validate
        ' Names are unique among the Template Set rows.
        If moRecord Is Nothing OrElse txtTemplateSetName.IsEmpty Then Return
        Dim sFilter As String = "TemplateSetName = " & M2Common.Util.Quote(txtTemplateSetName.Text.Trim) & " AND TemplateSetID <> " & moRecord.TemplateSetID
        If Main.Data.Cache.TemplateSet.Select(sFilter).Length > 0 Then
            e.SetError("A Template Set with this name already exists.")
        End If
    End Sub
    ''' <summary>
    ''' Each item names its document and template.
    ''' </summary>
    Private Function ItemsValid() As Boolean
        For Each oItem As TemplateSetItemRow In dsMain.TemplateSetItem.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
            If oItem.IsTemplateSetDocTypeIDNull OrElse oItem.IsTemplateIDNull Then
                MsgBox("Every template in the set needs its document and its template.", MsgBoxStyle.Exclamation, "Template Set")
                Return False
            End If
        Next
        Return True
    End Function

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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtTemplateSetName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtTemplateSetName.IsEmpty Then
            moRecord.SetTemplateSetNameNull()
        Else
            moRecord.TemplateSetName = txtTemplateSetName.Text.Trim
        End If
        If cboMeetingGroupID.SelectedValue Is Nothing Then
            moRecord.SetMeetingGroupIDNull()
        Else
            moRecord.MeetingGroupID = cboMeetingGroupID.SelectedValue
        End If
        moRecord.Inactive = chkInactive.Checked
        gridItems.UpdateData()
        ' Rows added in the grid belong to this set.
        For Each oItem As TemplateSetItemRow In dsMain.TemplateSetItem.Select(Nothing, Nothing, DataViewRowState.Added)
            If oItem.IsTemplateSetIDNull OrElse oItem.TemplateSetID <> moRecord.TemplateSetID Then oItem.TemplateSetID = moRecord.TemplateSetID
        Next
        If Not ItemsValid() Then Return MsgBoxResult.Cancel

        If Not (M2Common.Util.HasChanges(dsMain.TemplateSet) OrElse M2Common.Util.HasChanges(dsMain.TemplateSetItem)) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Template Set Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.TemplateSetUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.TemplateSetItem.Clear()
            dsMain.TemplateSet.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.TemplateSet(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Template Set")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
