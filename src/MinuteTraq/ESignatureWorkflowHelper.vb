' Locks the department choice of a grid row whose work item is an e-signature item, forcing it to
' the originating department, and unlocks the cell for any other type. The public dataset overload
' finds the work item row, applies the rule through the model overload and writes the model back
' with FillInto. When no row is found, it falls back to a private overload that reads the type and
' writes the destination straight into the grid cells.
Imports Infragistics.Win.UltraWinGrid
Imports MinuteTraqMisc
Imports ElteVia.Models.PresentationModels

Friend Class ESignatureWorkflowHelper

    ''' <summary>
    ''' Besides locking the cell, this clears Department and User on the model so only the special
    ''' destination remains. A null work item just unlocks the cell.
    ''' </summary>
    Public Shared Sub ForceOriginatingDepartmentForESigItem(ByVal Row As UltraGridRow, ByVal WorkItem As CategoryWorkItemModels.CategoryWorkItemModel)
        Dim departmentCell = Row.Cells("DepartmentUser")
        If WorkItem IsNot Nothing AndAlso WorkItem.WorkItemType = Enums.WorkItemType.ESignature Then
            WorkItem.SpecialDestination = Enums.WorkItemSpecialDestination.OriginatingDepartment
            departmentCell.Activation = Activation.NoEdit
            WorkItem.Department = Nothing
            WorkItem.User = Nothing
        Else
            departmentCell.Activation = Activation.AllowEdit
        End If
    End Sub

    Public Shared Sub ForceOriginatingDepartmentForESigItem(ByVal Row As UltraGridRow, ByVal ds As M2Common.DB)
        Dim WorkItem As M2Common.DB_1_0.CategoryWorkItemRow = ds.CategoryWorkItem.FindByCategoryWorkItemID(CInt(Row.Cells("CategoryWorkItemID").Value))
        If WorkItem Is Nothing Then
            ForceOriginatingDepartmentForESigItem(Row)
            Return
        End If

        Dim workItemToBind As New CategoryWorkItemModels.CategoryWorkItemModel(WorkItem)

        ForceOriginatingDepartmentForESigItem(Row, workItemToBind)

        ' Copies the changes made to workItemToBind back into the data row; without this they
        ' would exist only on the model.
        workItemToBind.FillInto(WorkItem, True)
    End Sub

    Private Shared Sub ForceOriginatingDepartmentForESigItem(ByVal row As UltraGridRow)
        Dim workItemTypeCell = row.Cells("WorkItemTypeID")
        Dim departmentCell = row.Cells("DepartmentUser")
        ' DBNull is checked first because CInt on DBNull would throw. The cell is given the
        ' "S"-prefixed string form of the originating-department destination.
        If Not Convert.IsDBNull(workItemTypeCell.Value) AndAlso CInt(workItemTypeCell.Value) = Enums.WorkItemType.ESignature Then
            departmentCell.Activation = Activation.NoEdit
            departmentCell.Value = "S" & Enums.LegacyStuff.SpecialDestinationToString(Enums.WorkItemSpecialDestination.OriginatingDepartment)
        Else
            departmentCell.Activation = Activation.AllowEdit
        End If
    End Sub

End Class
