Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Designs the default workflow of each category (Lists > Workflow Designer): the work items, stage by
''' stage, that a new legislative item of the category is routed through.
''' </summary>
Public Class frmWorkflowDesigner

    Private mfQuietClose As Boolean
    Private mfLoading As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Form Level"

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        mfLoading = True
        Try
            LoadLists()
        Finally
            mfLoading = False
        End Try
        ShowList()

        ' Only clerks or managers may edit; everyone else gets the read-only view.
        Me.ReadOnly = Not M2Common.Main.Master.CurrentUser.Clerk AndAlso Not M2Common.Main.Master.CurrentUser.Manager
        lblReadOnly.Visible = Me.ReadOnly
        For Each sKey As String In New String() {"FileSave", "WorkItemAdd", "WorkItemDelete"}
            tbForm.Tools(sKey).SharedProps.Enabled = CanSave
        Next
        If Me.ReadOnly Then
            For Each oColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn In gridMain.DisplayLayout.Bands(0).Columns
                oColumn.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            Next
        End If
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mfQuietClose Then
            ' Cancel on the save prompt, or a failed save, keeps the form open.
            e.Cancel = (SaveRecord(True) = MsgBoxResult.Cancel)
        End If
        MyBase.OnClosing(e)
    End Sub

    Public Overloads Sub Close(ByVal QuietClose As Boolean)
        mfQuietClose = QuietClose
        MyBase.Close()
    End Sub

    Private Sub tbForm_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles tbForm.ToolClick
        Select Case e.Tool.Key
            Case "FileSave"
                SaveRecord(False)
            Case "WorkItemAdd"
                WorkItemAdd()
            Case "WorkItemDelete"
                WorkItemDelete()
            Case "WorkItemRefresh"
                WorkItemRefresh()
        End Select
    End Sub

#End Region

#Region "Fetch"

    ''' <summary>
    ''' Fills the grid's drop-down lists and the filters from the data cache.
    ''' </summary>
    Private Sub LoadLists()
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("WorkItemType"), Main.Data.Cache.WorkItemType, "WorkItemTypeName")
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("Department"), Main.Data.Cache.Department, "DepartmentName")
        InfragisticsUtil.TableToValueList(gridMain.DisplayLayout.ValueLists("UserAccount"), Main.Data.Cache.UserAccount, "UserName")
        InfragisticsUtil.TableToValueList(cboResolutionCategoryID, Main.Data.Cache.ResolutionCategory, "ResolutionCategoryName")
        ' The work items are read once when the cache has none.
        If Main.Data.Cache.CategoryWorkItem.Count = 0 Then
            Try
                Main.Data.CategoryWorkItemGet()
            Catch ex As Exception
                ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Workflow Designer")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the cached rows into the grid's data set.
    ''' </summary>
    Private Sub ShowList()
        dsMain.CategoryWorkItem.Clear()
        dsMain.Merge(Main.Data.Cache.CategoryWorkItem)
        dsMain.CategoryWorkItem.AcceptChanges()
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' Shows only the rows of the chosen category.
    ''' </summary>
    Private Sub ApplyFilter()
        dsMain.CategoryWorkItem.DefaultView.RowFilter = RowFilter()
    End Sub

    Private Function RowFilter() As String
        Dim sResolutionCategoryID As String = "ResolutionCategoryID = " & cboResolutionCategoryID.SelectedValueLong
        Return sResolutionCategoryID
    End Function

    Private Sub cboResolutionCategoryID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResolutionCategoryID.ValueChanged
        If Not mfLoading Then ApplyFilter()
    End Sub

    Private Sub WorkItemRefresh()
        ' Unsaved changes are offered for saving before the rows are read again.
        If SaveRecord(True) = MsgBoxResult.Cancel Then Return
        Try
            Me.Cursor = Cursors.WaitCursor
            Main.Data.CategoryWorkItemGet()
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Workflow Designer")
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ShowList()
    End Sub

#End Region

#Region "Rows"

    Private Sub WorkItemAdd()
        If cboResolutionCategoryID.SelectedValue Is Nothing Then
            MsgBox("Choose the category first.", MsgBoxStyle.Information, "Workflow Designer")
            Return
        End If
        Dim oRow As CategoryWorkItemRow = dsMain.CategoryWorkItem.NewCategoryWorkItemRow
        oRow.ResolutionCategoryID = CInt(cboResolutionCategoryID.SelectedValueLong)
        ' A new item starts the stage after the last one.
        oRow.StageNum = CByte(Math.Min(255, M2Common.Util.Nz(dsMain.CategoryWorkItem.Compute("MAX(StageNum)", RowFilter()), 0) + 1))
        oRow.WorkItemTypeID = CByte(M2Common.WorkItemType.Review)
        dsMain.CategoryWorkItem.AddCategoryWorkItemRow(oRow)
        Dim oGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow = InfragisticsUtil.Grid_FindRow(gridMain, "CategoryWorkItemID", CStr(oRow.CategoryWorkItemID))
        If oGridRow IsNot Nothing Then gridMain.ActiveRow = oGridRow
    End Sub

    Private Sub WorkItemDelete()
        Dim oGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow = gridMain.ActiveRow
        If oGridRow Is Nothing OrElse Not oGridRow.IsDataRow Then Return
        Dim oRow As CategoryWorkItemRow = dsMain.CategoryWorkItem.FindByCategoryWorkItemID(CInt(oGridRow.Cells("CategoryWorkItemID").Value))
        If oRow Is Nothing Then Return
        If StandardUtil.PromptDelete("Work Item") <> MsgBoxResult.Ok Then Return
        If oRow.RowState = DataRowState.Added Then
            oRow.Delete()
            Return
        End If
        Try
            Main.Data.CategoryWorkItemDelete(oRow.CategoryWorkItemID)
            ' The server no longer holds the row, so it leaves without being sent again.
            oRow.Delete()
            oRow.AcceptChanges()
            StandardUtil.PlaySound(ApplicationSound.Delete)
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Deleting Work Item")
        End Try
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' The first broken rule among the rows, or Nothing when all are valid.
    ''' </summary>
    Private Function RowsError() As String
        For Each oRow As CategoryWorkItemRow In dsMain.CategoryWorkItem.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
            If oRow.IsWorkItemTypeIDNull Then Return "Every work item needs a type."
            If oRow.IsStageNumNull OrElse oRow.StageNum = 0 Then Return "Every work item needs a stage from 1 up."
            If oRow.IsDepartmentIDNull AndAlso oRow.IsUserIDNull Then Return "Every work item goes to a department or a user."
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Saves the changed rows through the data layer, which updates the data cache.
    ''' </summary>
    Public Function SaveRecord(ByVal Prompt As Boolean) As MsgBoxResult
        gridMain.UpdateData()
        If Me.ReadOnly Then Return MsgBoxResult.No
        If Not M2Common.Util.HasChanges(dsMain.CategoryWorkItem) Then Return MsgBoxResult.Yes

        Dim Answer As MsgBoxResult = StandardUtil.PromptSave("Workflow", Prompt)
        If Answer <> MsgBoxResult.Yes Then Return Answer

        Dim sError As String = RowsError()
        If sError IsNot Nothing Then
            MsgBox(sError, MsgBoxStyle.Exclamation, "Workflow Designer")
            Return MsgBoxResult.Cancel
        End If

        Try
            Main.Data.CategoryWorkItemUpdate(CType(dsMain.GetChanges, M2Common.DB))
            ShowList()
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return MsgBoxResult.Yes
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Saving Workflow Designer")
            Return MsgBoxResult.Cancel
        End Try
    End Function

#End Region

End Class
