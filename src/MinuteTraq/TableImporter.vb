Imports M2Common
Imports M2Common.DB_1_0

Friend Class SkipEntireRowException
Inherits Exception
End Class


Friend Class DepartmentTableImporter
Inherits TableImporter

#Region "Constructor"
  Public Sub New(ByVal ds As M2Common.DB, ByVal srcPath As String, ByVal srcWorksheet As String, ByVal oDept As DB_1_0.DepartmentDataTable)
    MyBase.New(ds, srcPath, srcWorksheet, oDept)
  End Sub

#End Region ' Constructor

#Region "Overrides"

  Protected Overrides Function CreateNewRow(ByVal ds As M2Common.DB) As System.Data.DataRow
    Return Nothing
  End Function

  Protected Overrides Sub AfterRowMapped(ByVal oSrcRow As System.Data.DataRow, ByVal oDestRow As System.Data.DataRow)
    'underlying record has had values modified and is ready for save.  Add any additional logic for adjusting values prior to save here
  End Sub
#End Region  'Overrides
End Class

Friend Class UserTableImporter
Inherits TableImporter

#Region "Constructor"
  Public Sub New(ByVal ds As M2Common.DB, ByVal srcPath As String, ByVal srcWorksheet As String, ByVal oUser As DB_1_0.UserAccountDataTable)
    MyBase.New(ds, srcPath, srcWorksheet, oUser)
  End Sub

#End Region ' Constructor

#Region "Overrides"

  Protected Overrides Function CreateNewRow(ByVal ds As M2Common.DB) As System.Data.DataRow
    Dim oRow As DB_1_0.UserAccountRow

    oRow = CType(ds, DB_1_0).UserAccount.NewUserAccountRow
    CType(ds, DB_1_0).UserAccount.AddUserAccountRow(oRow)
    oRow.Password = "12345"
    oRow.Disabled = False
    oRow.Inactive = False
    oRow.LastPWChange = DateTime.Now
    oRow.NoEmailDashboard = True
    oRow.NoApprovals = False
    oRow.Salutation = " "

    Return oRow
  End Function
#End Region  'Overrides

  Protected Overrides Sub AfterRowMapped(ByVal oSrcRow As System.Data.DataRow, ByVal oDestRow As System.Data.DataRow)
    'underlying record has had values modified and is ready for save.  Add any additional logic for adjusting values prior to save here

    Dim oUserRow As DB_1_0.UserAccountRow
    oUserRow = TryCast(oDestRow, DB_1_0.UserAccountRow)

    If oUserRow.RowState = DataRowState.Added Then
      oUserRow.Password = M2Common.Util.HashMD5BinHex("12345")
    End If

  End Sub

End Class

Friend Class UserDepartmentTableImporter
Inherits TableImporter

#Region "Constructor"
  Public Sub New(ByVal ds As M2Common.DB, ByVal srcPath As String, ByVal srcWorksheet As String, ByVal oUserDep As UserDepartmentDataTable)
    MyBase.New(ds, srcPath, srcWorksheet, oUserDep)
  End Sub
#End Region ' Constructor

#Region "Overrides"
  Protected Overrides Function CreateNewRow(ByVal ds As M2Common.DB) As DataRow
    Dim oRow As UserDepartmentRow
    oRow = CType(ds, DB_1_0).UserDepartment.NewUserDepartmentRow
    CType(ds, DB_1_0).UserDepartment.AddUserDepartmentRow(oRow)
    Return oRow
  End Function

  Protected Overrides Sub AfterRowMapped(ByVal oSrcRow As DataRow, ByVal oDestRow As DataRow)
    'underlying record has had values modified and is ready for save.  Add any additional logic for adjusting values prior to save here
  End Sub

#End Region 'Overrides

End Class
