Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.GarnoDor.Controls
Imports MinuteTraq.MTCUtil

''' <summary>
''' Edits one Functional Category row (FunctionalCategory in the data cache): opened from File > New and from the Functional Category list
''' through Main.App.OpenFunctionalCategory, which calls OpenRecord with the ID (0 for a new record).
''' </summary>
Public Class frmFunctionalCategory

    Private moRecord As FunctionalCategoryRow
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

        txtFunctionalCategoryName.Value = If(moRecord.IsFunctionalCategoryNameNull, String.Empty, moRecord.FunctionalCategoryName)
        txtDescription.Value = If(moRecord.IsDescriptionNull, String.Empty, moRecord.Description)
        chkVisibleAllDepartments.Checked = Not moRecord.IsVisibleAllDepartmentsNull AndAlso moRecord.VisibleAllDepartments
        chkVisibleAllCategories.Checked = Not moRecord.IsVisibleAllCategoriesNull AndAlso moRecord.VisibleAllCategories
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

    Public Sub OpenRecord(ByVal FunctionalCategoryID As Integer)
        ' Pending changes on the current record are offered for saving first; Cancel keeps it.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return

        dsMain.FunctionalCategory.Clear()
        ' An ID of 0 means a new record.
        If FunctionalCategoryID <> 0 Then
            dsMain.Merge(Main.Data.FunctionalCategoryGet(FunctionalCategoryID))
            moRecord = dsMain.FunctionalCategory.FindByFunctionalCategoryID(FunctionalCategoryID)
            If moRecord Is Nothing Then
                MsgBox("The Functional Category with ID " & FunctionalCategoryID & " could not be found." & vbNewLine & _
                    "It is possible that the Functional Category was deleted.", MsgBoxStyle.Exclamation, "Functional Category not Found")
                Close(True)
                Return
            End If
        Else
            moRecord = dsMain.FunctionalCategory.NewFunctionalCategoryRow
            moRecord.VisibleAllDepartments = False
            moRecord.VisibleAllCategories = False
            moRecord.Inactive = False
            dsMain.FunctionalCategory.AddFunctionalCategoryRow(moRecord)
        End If

        LoadFields()
    End Sub

#End Region

#Region "Validation"

    Private Sub txtFunctionalCategoryName_Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs) Handles txtFunctionalCategoryName.Validate
        ' Names are unique among the FunctionalCategory rows.
        If moRecord Is Nothing OrElse txtFunctionalCategoryName.IsEmpty Then Return
        Dim sFilter As String = "FunctionalCategoryName = " & M2Common.Util.Quote(txtFunctionalCategoryName.Text.Trim) & " AND FunctionalCategoryID <> " & moRecord.FunctionalCategoryID
        If Main.Data.Cache.FunctionalCategory.Select(sFilter).Length > 0 Then
            e.SetError("A Functional Category with this name already exists.")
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
        If Prompt AndAlso moRecord.RowState = DataRowState.Added AndAlso txtFunctionalCategoryName.IsEmpty Then Return MsgBoxResult.No

        ' The edits are copied into the row before the change check, because HasChanges looks at
        ' the row, not the controls.
        If txtFunctionalCategoryName.IsEmpty Then
            moRecord.SetFunctionalCategoryNameNull()
        Else
            moRecord.FunctionalCategoryName = txtFunctionalCategoryName.Text.Trim
        End If
        If txtDescription.IsEmpty Then
            moRecord.SetDescriptionNull()
        Else
            moRecord.Description = txtDescription.Text.Trim
        End If
        moRecord.VisibleAllDepartments = chkVisibleAllDepartments.Checked
        moRecord.VisibleAllCategories = chkVisibleAllCategories.Checked
        moRecord.Inactive = chkInactive.Checked

        If Not M2Common.Util.HasChanges(dsMain.FunctionalCategory) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Functional Category Record", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer
        If Not ValidateAll(True) Then Return MsgBoxResult.Cancel

        Try
            Dim dsResult As M2Common.DB = Main.Data.FunctionalCategoryUpdate(CType(dsMain.GetChanges, M2Common.DB))
            dsMain.FunctionalCategory.Clear()
            dsMain.Merge(dsResult)

            ' Clear discards the old row, so moRecord is pointed at the saved row.
            moRecord = dsMain.FunctionalCategory(0)
            dsMain.AcceptChanges()

            LoadFields()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes

        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Functional Category")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
