Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Recipient row (Recipient in the data cache): a person or company that letters and
''' distribution lists go to. Opened from File > New and from the Recipient list through
''' Main.App.OpenRecipient, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmRecipient

    Private moRecord As RecipientRow
    Private mfQuietClose As Boolean
    Private mfAutoName As Boolean
    Private mfSettingName As Boolean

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

    Private Sub txtName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.ValueChanged, txtLastName.ValueChanged, txtCompany.ValueChanged
        ' A new recipient's display name follows the person's (or else the company's) name until it is typed in.
        If moRecord Is Nothing OrElse moRecord.RowState <> DataRowState.Added OrElse Not mfAutoName Then Return
        Dim sName As String = (txtFirstName.Text.Trim & " " & txtLastName.Text.Trim).Trim
        If sName.Length = 0 Then sName = txtCompany.Text.Trim
        mfSettingName = True
        txtRecipientName.Value = sName
        mfSettingName = False
    End Sub

    Private Sub txtRecipientName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRecipientName.ValueChanged
        If Not mfSettingName Then mfAutoName = txtRecipientName.IsEmpty
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboDepartmentID, Main.Data.Cache.Department, "DepartmentName")
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtRecipientName.Value = If(moRecord.IsRecipientNameNull, String.Empty, moRecord.RecipientName)
        txtSalutation.Value = If(moRecord.IsSalutationNull, String.Empty, moRecord.Salutation)
        txtFirstName.Value = If(moRecord.IsFirstNameNull, String.Empty, moRecord.FirstName)
        txtMiddleName.Value = If(moRecord.IsMiddleNameNull, String.Empty, moRecord.MiddleName)
        txtLastName.Value = If(moRecord.IsLastNameNull, String.Empty, moRecord.LastName)
        txtTitle.Value = If(moRecord.IsTitleNull, String.Empty, moRecord.Title)
        txtCompany.Value = If(moRecord.IsCompanyNull, String.Empty, moRecord.Company)
        cboDepartmentID.SelectedValue = If(moRecord.IsDepartmentIDNull, Nothing, CObj(moRecord.DepartmentID))
        txtEmail.Value = If(moRecord.IsEmailNull, String.Empty, moRecord.Email)
        txtPhone.Value = If(moRecord.IsPhoneNull, String.Empty, moRecord.Phone)
        txtFax.Value = If(moRecord.IsFaxNull, String.Empty, moRecord.Fax)
        txtAddress1.Value = If(moRecord.IsAddress1Null, String.Empty, moRecord.Address1)
        txtAddress2.Value = If(moRecord.IsAddress2Null, String.Empty, moRecord.Address2)
        txtCity.Value = If(moRecord.IsCityNull, String.Empty, moRecord.City)
        txtState.Value = If(moRecord.IsStateNull, String.Empty, moRecord.State)
        txtZip.Value = If(moRecord.IsZipNull, String.Empty, moRecord.Zip)
        chkSendMail.Checked = Not moRecord.IsSendMailNull AndAlso moRecord.SendMail
        chkSendEmail.Checked = Not moRecord.IsSendEmailNull AndAlso moRecord.SendEmail
        chkSignOff.Checked = Not moRecord.IsSignOffNull AndAlso moRecord.SignOff
        txtNotes.Value = If(moRecord.IsNotesNull, String.Empty, moRecord.Notes)
        chkInactive.Checked = Not moRecord.IsInactiveNull AndAlso moRecord.Inactive
        mfAutoName = moRecord.RowState = DataRowState.Added

        ' Managers, and users with a department, keep the recipients; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.IsManager() AndAlso M2Common.Main.Master.CurrentUserPrimeDepartment Is Nothing

        ' Save && New is offered only while a new record is being entered.
        cmdNext.Visible = moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal RecipientID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.Recipient.Clear()
        ' An ID of 0 means a new record.
        If RecipientID <> 0 Then
            dsMain.Merge(Main.Data.RecipientGet(RecipientID))
            moRecord = dsMain.Recipient.FindByRecipientID(RecipientID)
            If moRecord Is Nothing Then
                MsgBox("The Recipient with ID " & RecipientID & " could not be found." & vbNewLine & _
                    "It is possible that the Recipient was deleted.", MsgBoxStyle.Exclamation, "Recipient not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.Recipient.NewRecipientRow
            dsMain.Recipient.AddRecipientRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtEmail_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtEmail.Validate
        ' Letters are e-mailed to this address.
        If txtEmail.IsEmpty Then
            If chkSendEmail.Checked Then e.SetError("An e-mail address is needed to send letters by e-mail.")
        ElseIf Not txtEmail.Text.Contains("@") Then
            e.SetError("The e-mail address is not valid.")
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtRecipientName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtRecipientName.IsEmpty Then
            moRecord.SetRecipientNameNull()
        Else
            moRecord.RecipientName = txtRecipientName.Text.Trim
        End If
        If txtSalutation.IsEmpty Then
            moRecord.SetSalutationNull()
        Else
            moRecord.Salutation = txtSalutation.Text.Trim
        End If
        If txtFirstName.IsEmpty Then
            moRecord.SetFirstNameNull()
        Else
            moRecord.FirstName = txtFirstName.Text.Trim
        End If
        If txtMiddleName.IsEmpty Then
            moRecord.SetMiddleNameNull()
        Else
            moRecord.MiddleName = txtMiddleName.Text.Trim
        End If
        If txtLastName.IsEmpty Then
            moRecord.SetLastNameNull()
        Else
            moRecord.LastName = txtLastName.Text.Trim
        End If
        If txtTitle.IsEmpty Then
            moRecord.SetTitleNull()
        Else
            moRecord.Title = txtTitle.Text.Trim
        End If
        If txtCompany.IsEmpty Then
            moRecord.SetCompanyNull()
        Else
            moRecord.Company = txtCompany.Text.Trim
        End If
        If cboDepartmentID.SelectedValue Is Nothing Then
            moRecord.SetDepartmentIDNull()
        Else
            moRecord.DepartmentID = cboDepartmentID.SelectedValue
        End If
        If txtEmail.IsEmpty Then
            moRecord.SetEmailNull()
        Else
            moRecord.Email = txtEmail.Text.Trim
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
        If txtCity.IsEmpty Then
            moRecord.SetCityNull()
        Else
            moRecord.City = txtCity.Text.Trim
        End If
        If txtState.IsEmpty Then
            moRecord.SetStateNull()
        Else
            moRecord.State = txtState.Text.Trim
        End If
        If txtZip.IsEmpty Then
            moRecord.SetZipNull()
        Else
            moRecord.Zip = txtZip.Text.Trim
        End If
        moRecord.SendMail = chkSendMail.Checked
        moRecord.SendEmail = chkSendEmail.Checked
        moRecord.SignOff = chkSignOff.Checked
        If txtNotes.IsEmpty Then
            moRecord.SetNotesNull()
        Else
            moRecord.Notes = txtNotes.Text.Trim
        End If
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.Recipient) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Recipient Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.RecipientUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.Recipient.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.Recipient(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Recipient")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
