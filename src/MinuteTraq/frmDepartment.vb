Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Department row (Department in the data cache): opened from File > New and from the Department list
''' through Main.App.OpenDepartment, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmDepartment

    Private moRecord As DepartmentRow
    Private mfQuietClose As Boolean
    Private mfOnTheFly As Boolean

#Region "Form Level"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Starts a new record with the given name. A list box whose entry is not on the list opens
    ''' this as a dialog (StandardUtil.SetupNew); Cancel leaves the entry unset.
    ''' </summary>
    Public Sub New(ByVal Name As String)
        Me.New()
        mfOnTheFly = True
        OpenRecord(0)
        txtDepartmentName.Text = Name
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
            ' Saved: shown as a dialog, it ends with OK (the button carries none, so a refusal keeps it open).
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Close(True)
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
        Dim sFilterParentDepartmentID As String = Nothing
        If moRecord IsNot Nothing Then sFilterParentDepartmentID = "DepartmentID <> " & moRecord.DepartmentID
        InfragisticsUtil.TableToValueList(cboParentDepartmentID, Main.Data.Cache.Department, "DepartmentName", sFilterParentDepartmentID)
        InfragisticsUtil.TableToValueList(cboOrgGroupTypeID, Main.Data.Cache.OrgGroupType, "OrgGroupTypeName")
        InfragisticsUtil.TableToValueList(cboVotePassBasisID, Main.Data.Cache.VotePassBasis, "Name")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtDepartmentName.Value = If(moRecord.IsDepartmentNameNull, String.Empty, moRecord.DepartmentName)
        txtDepartmentFormalName.Value = If(moRecord.IsDepartmentFormalNameNull, String.Empty, moRecord.DepartmentFormalName)
        txtInitials.Value = If(moRecord.IsInitialsNull, String.Empty, moRecord.Initials)
        cboParentDepartmentID.SelectedValue = If(moRecord.IsParentDepartmentIDNull, Nothing, CObj(moRecord.ParentDepartmentID))
        cboOrgGroupTypeID.SelectedValue = If(moRecord.IsOrgGroupTypeIDNull, Nothing, CObj(moRecord.OrgGroupTypeID))
        cboVotePassBasisID.SelectedValue = If(moRecord.IsVotePassBasisIDNull, Nothing, CObj(moRecord.VotePassBasisID))
        txtPhone.Value = If(moRecord.IsPhoneNull, String.Empty, moRecord.Phone)
        txtFax.Value = If(moRecord.IsFaxNull, String.Empty, moRecord.Fax)
        txtAddress1.Value = If(moRecord.IsAddress1Null, String.Empty, moRecord.Address1)
        txtAddress2.Value = If(moRecord.IsAddress2Null, String.Empty, moRecord.Address2)
        txtAddressCity.Value = If(moRecord.IsAddressCityNull, String.Empty, moRecord.AddressCity)
        txtAddressState.Value = If(moRecord.IsAddressStateNull, String.Empty, moRecord.AddressState)
        txtAddressPostal.Value = If(moRecord.IsAddressPostalNull, String.Empty, moRecord.AddressPostal)
        chkMeetingGroup.Checked = Not moRecord.IsMeetingGroupNull AndAlso moRecord.MeetingGroup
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

    Public Sub OpenRecord(ByVal DepartmentID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.Department.Clear()
        ' An ID of 0 means a new record.
        If DepartmentID <> 0 Then
            dsMain.Merge(Main.Data.DepartmentGet(DepartmentID))
            moRecord = dsMain.Department.FindByDepartmentID(DepartmentID)
            If moRecord Is Nothing Then
                MsgBox("The Department with ID " & DepartmentID & " could not be found." & vbNewLine & _
                    "It is possible that the Department was deleted.", MsgBoxStyle.Exclamation, "Department not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.Department.NewDepartmentRow
            moRecord.MeetingGroup = False
            moRecord.Inactive = False
            moRecord.DepartmentName = String.Empty
            moRecord.DepartmentFormalName = String.Empty
            dsMain.Department.AddDepartmentRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtDepartmentName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtDepartmentName.Validate
        ' Names are unique among the Department rows.
        If moRecord Is Nothing OrElse txtDepartmentName.IsEmpty Then Return
        Dim sFilter As String = "DepartmentName = " & M2Common.Util.Quote(txtDepartmentName.Text.Trim) & " AND DepartmentID <> " & moRecord.DepartmentID
        If Main.Data.Cache.Department.Select(sFilter).Length > 0 Then
            e.SetError("A Department with this name already exists.")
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtDepartmentName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        moRecord.DepartmentName = txtDepartmentName.Text.Trim
        moRecord.DepartmentFormalName = txtDepartmentFormalName.Text.Trim
        If txtInitials.IsEmpty Then
            moRecord.SetInitialsNull()
        Else
            moRecord.Initials = txtInitials.Text.Trim
        End If
        If cboParentDepartmentID.SelectedValue Is Nothing Then
            moRecord.SetParentDepartmentIDNull()
        Else
            moRecord.ParentDepartmentID = cboParentDepartmentID.SelectedValue
        End If
        If cboOrgGroupTypeID.SelectedValue Is Nothing Then
            moRecord.SetOrgGroupTypeIDNull()
        Else
            moRecord.OrgGroupTypeID = cboOrgGroupTypeID.SelectedValue
        End If
        If cboVotePassBasisID.SelectedValue Is Nothing Then
            moRecord.SetVotePassBasisIDNull()
        Else
            moRecord.VotePassBasisID = cboVotePassBasisID.SelectedValue
        End If
        If txtPhone.IsEmpty Then
            moRecord.SetPhoneNull()
        Else
            moRecord.Phone = txtPhone.Text.Trim
        End If
        If txtFax.IsEmpty Then
            moRecord.SetFaxNull()
        Else
            moRecord.Fax = txtFax.Text.Trim
        End If
        If txtAddress1.IsEmpty Then
            moRecord.SetAddress1Null()
        Else
            moRecord.Address1 = txtAddress1.Text.Trim
        End If
        If txtAddress2.IsEmpty Then
            moRecord.SetAddress2Null()
        Else
            moRecord.Address2 = txtAddress2.Text.Trim
        End If
        If txtAddressCity.IsEmpty Then
            moRecord.SetAddressCityNull()
        Else
            moRecord.AddressCity = txtAddressCity.Text.Trim
        End If
        If txtAddressState.IsEmpty Then
            moRecord.SetAddressStateNull()
        Else
            moRecord.AddressState = txtAddressState.Text.Trim
        End If
        If txtAddressPostal.IsEmpty Then
            moRecord.SetAddressPostalNull()
        Else
            moRecord.AddressPostal = txtAddressPostal.Text.Trim
        End If
        moRecord.MeetingGroup = chkMeetingGroup.Checked
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.Department) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Department Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.DepartmentUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.Department.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.Department(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Department")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
