Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one DistributionList row (DistributionList in the data cache) and its recipients
''' (DistributionListRecipient): opened from File > New and from the Distribution List list through
''' Main.App.OpenDistributionList, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmDistributionList

    Private moRecord As DistributionListRow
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

    ''' <summary>
    ''' The recipient picker starts from the current members; what it returns becomes the member list.
    ''' </summary>
    Private Sub cmdAddRecipients_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddRecipients.Click
        If moRecord Is Nothing Then Return
        Dim lstCurrent As New List(Of RecipientRow)
        For Each oMember As DistributionListRecipientRow In dsMain.DistributionListRecipient.Select("DistributionListID = " & moRecord.DistributionListID)
            Dim oRecipient As RecipientRow = Main.Data.Cache.Recipient.FindByRecipientID(oMember.RecipientID)
            If oRecipient IsNot Nothing Then lstCurrent.Add(oRecipient)
        Next

        Dim aoSelected() As RecipientRow = Main.App.OpenSelectRecipients(String.Empty, lstCurrent.ToArray)
        If aoSelected Is Nothing Then Return

        Dim lstIDs As New List(Of Integer)
        For Each oRecipient As RecipientRow In aoSelected
            lstIDs.Add(oRecipient.RecipientID)
        Next
        ' Members left out of the selection are removed, new ones are added.
        For Each oMember As DistributionListRecipientRow In dsMain.DistributionListRecipient.Select("DistributionListID = " & moRecord.DistributionListID)
            If Not lstIDs.Contains(oMember.RecipientID) Then
                oMember.Delete()
            Else
                lstIDs.Remove(oMember.RecipientID)
            End If
        Next
        For Each iRecipientID As Integer In lstIDs
            Dim oMember As DistributionListRecipientRow = dsMain.DistributionListRecipient.NewDistributionListRecipientRow
            oMember.DistributionListID = moRecord.DistributionListID
            oMember.RecipientID = iRecipientID
            dsMain.DistributionListRecipient.AddDistributionListRecipientRow(oMember)
        Next
    End Sub

    Private Sub cmdRemoveRecipient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemoveRecipient.Click
        Dim oRow As Infragistics.Win.UltraWinGrid.UltraGridRow = gridRecipients.ActiveRow
        If oRow Is Nothing OrElse Not oRow.IsDataRow Then Return
        CType(oRow.ListObject, DataRowView).Row.Delete()
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the drop-down lists from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(cboOwnerDepartmentID, Main.Data.Cache.Department, "DepartmentName")
        ' The members are shown by name; every recipient is fetched, as others may have been added since the start-up data came.
        Main.Data.RecipientGet()
        Dim vlRecipients As New Infragistics.Win.ValueList
        InfragisticsUtil.TableToValueList(vlRecipients, Main.Data.Cache.Recipient, "RecipientName")
        gridRecipients.DisplayLayout.Bands(0).Columns("RecipientID").ValueList = vlRecipients
    End Sub

    Private Sub LoadFields()
        LoadLists()

        txtDistributionListName.Value = If(moRecord.IsDistributionListNameNull, String.Empty, moRecord.DistributionListName)
        cboOwnerDepartmentID.SelectedValue = If(moRecord.IsOwnerDepartmentIDNull, Nothing, CObj(moRecord.OwnerDepartmentID))
        chkAllowWebSignup.Checked = Not moRecord.IsAllowWebSignupNull AndAlso moRecord.AllowWebSignup
        chkInactive.Checked = Not moRecord.IsInactiveNull AndAlso moRecord.Inactive

        ' Only managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.IsManager()
        cmdAddRecipients.Enabled = Not Me.ReadOnly
        cmdRemoveRecipient.Enabled = Not Me.ReadOnly

        ' Save && New is offered only while a new record is being entered.
        cmdNext.Visible = moRecord.RowState = DataRowState.Added
        cmdOK.Enabled = CanSave
        cmdNext.Enabled = CanSave
        tbForm.Tools("FileSave").SharedProps.Enabled = CanSave

        ' Clearing AcceptButton stops Enter from triggering OK when saving is not allowed.
        Me.AcceptButton = If(Me.ReadOnly, Nothing, cmdOK)
        lblReadOnly.Visible = Me.ReadOnly
    End Sub

    Public Sub OpenRecord(ByVal DistributionListID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.DistributionListRecipient.Clear()
        dsMain.DistributionList.Clear()
        ' An ID of 0 means a new record.
        If DistributionListID <> 0 Then
            dsMain.Merge(Main.Data.DistributionListGet(DistributionListID))
            moRecord = dsMain.DistributionList.FindByDistributionListID(DistributionListID)
            If moRecord Is Nothing Then
                MsgBox("The Distribution List with ID " & DistributionListID & " could not be found." & vbNewLine & _
                    "It is possible that the Distribution List was deleted.", MsgBoxStyle.Exclamation, "Distribution List not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.DistributionList.NewDistributionListRow
            dsMain.DistributionList.AddDistributionListRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtDistributionListName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtDistributionListName.Validate
        ' Names are unique among the Distribution List rows.
        If moRecord Is Nothing OrElse txtDistributionListName.IsEmpty Then Return
        Dim sFilter As String = "DistributionListName = " & M2Common.Util.Quote(txtDistributionListName.Text.Trim) & " AND DistributionListID <> " & moRecord.DistributionListID
        If Main.Data.Cache.DistributionList.Select(sFilter).Length > 0 Then
            e.SetError("A Distribution List with this name already exists.")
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtDistributionListName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtDistributionListName.IsEmpty Then
            moRecord.SetDistributionListNameNull()
        Else
            moRecord.DistributionListName = txtDistributionListName.Text.Trim
        End If
        If cboOwnerDepartmentID.SelectedValue Is Nothing Then
            moRecord.SetOwnerDepartmentIDNull()
        Else
            moRecord.OwnerDepartmentID = cboOwnerDepartmentID.SelectedValue
        End If
        moRecord.AllowWebSignup = chkAllowWebSignup.Checked
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.DistributionList) AndAlso Not M2Common.Util.HasChanges(dsMain.DistributionListRecipient) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Distribution List Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.DistributionListUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.DistributionListRecipient.Clear()
            dsMain.DistributionList.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.DistributionList(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Distribution List")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
