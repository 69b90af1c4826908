' Reads one worksheet into a copy of one list's data and saves what changed. cmdImport_Click
' merges the list's cached table into a fresh data set and accepts it, and then lets an importer
' add or update rows from the worksheet. Users and departments take their columns by name through
' MapSameNamedColumns. The departments of users go through two lookup mappings instead. The status
' label reports the rows imported and any lookup values not found.
Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil

''' <summary>
''' Imports users, departments, or the departments of users from a worksheet of a workbook
''' (Tools > Bulk Import), through the table importers (UserTableImporter, DepartmentTableImporter,
''' UserDepartmentTableImporter). Worksheet columns named like the list's fields are imported; a
''' row whose key (login, department name, or login and department) matches an entry updates it.
''' The changes are saved through the data layer.
''' </summary>
Public Class frmBulkImport

    ''' <summary>
    ''' These are the item values of the import type combo. Any value other than the last two is
    ''' imported as users.
    ''' </summary>
    Private Const CUsers As String = "Users"
    Private Const CDepartments As String = "Departments"
    Private Const CUserDepartments As String = "UserDepartments"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        cboImportType.Items.Add(CUsers, "Users")
        cboImportType.Items.Add(CDepartments, "Departments")
        cboImportType.Items.Add(CUserDepartments, "Departments of Users")
        cboImportType.SelectedValue = CUsers
        txtWorksheet.Text = "Sheet1"
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Using dlg As New OpenFileDialog
            dlg.Title = "Workbook to Import"
            dlg.Filter = "Workbooks (*.xls;*.xlsx)|*.xls;*.xlsx|All Files (*.*)|*.*"
            dlg.CheckFileExists = True
            If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then txtPath.Text = dlg.FileName
        End Using
    End Sub

    ''' <summary>
    ''' Maps each worksheet column that has a field of the same name, the key column by its kind.
    ''' </summary>
    Private Sub MapSameNamedColumns(ByVal oImporter As TableImporter, ByVal sKeyColumn As String)
        ' The loop walks the worksheet's columns, so a column with no field of that name is
        ' skipped without error.
        For Each oColumn As DataColumn In oImporter.SourceTable.Columns
            If Not oImporter.DestTable.Columns.Contains(oColumn.ColumnName) Then Continue For
            ' The list's primary key columns are never filled from the worksheet, even when a
            ' column of that name exists.
            If oImporter.DestTable.PrimaryKey.Any(Function(c) c.ColumnName = oColumn.ColumnName) Then Continue For
            ' The key column is matched without regard to case, so a heading of userlogin still
            ' becomes the Unique mapping.
            Dim iType As ColumnType = If(String.Compare(oColumn.ColumnName, sKeyColumn, True) = 0, ColumnType.Unique, ColumnType.Normal)
            oImporter.AddMapping(New SingleColumnMapping(oImporter, oColumn.ColumnName, oColumn.ColumnName, iType))
        Next
    End Sub

    Private Sub cmdImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        If Not ValidateAll(True) Then Return
        ' The path is checked trimmed, as it is used below, but the message shows it as typed.
        If Not IO.File.Exists(txtPath.Text.Trim) Then
            MsgBox("The workbook " & txtPath.Text & " was not found.", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If

        Dim sPath As String = txtPath.Text.Trim
        Dim sSheet As String = txtWorksheet.Text.Trim
        Dim sType As String = M2Common.Util.Ne(cboImportType.SelectedValue, CUsers)
        Dim ds As New M2Common.DB
        Dim oUnmapped As New List(Of String)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim iRows As Integer
            Select Case sType
                Case CDepartments
                    ds.Merge(Main.Data.Cache.Department)
                    ' Accepting the merged rows leaves HasChanges and GetChanges below with only
                    ' what the importer added or altered.
                    ds.AcceptChanges()
                    Dim oImporter As New DepartmentTableImporter(ds, sPath, sSheet, ds.Department)
                    MapSameNamedColumns(oImporter, "DepartmentName")
                    iRows = oImporter.Import()
                    ' When nothing changed, the update is skipped, but the row count is still
                    ' reported.
                    If Not M2Common.Util.HasChanges(ds.Department) Then Exit Select
                    Main.Data.DepartmentUpdate(CType(ds.GetChanges, M2Common.DB))

                Case CUserDepartments
                    ds.Merge(Main.Data.Cache.UserDepartment)
                    ds.AcceptChanges()
                    Dim oImporter As New UserDepartmentTableImporter(ds, sPath, sSheet, ds.UserDepartment)
                    ' Here the login and the department name are looked up in the cached users and
                    ' departments and replaced by their IDs. Both mappings are PrimaryKey columns.
                    Dim oUser As New LookupColumnMapping(oImporter, "UserLogin", "UserID", Main.Data.Cache.UserAccount, "UserLogin", "UserID", ColumnType.PrimaryKey)
                    Dim oDepartment As New LookupColumnMapping(oImporter, "DepartmentName", "DepartmentID", Main.Data.Cache.Department, "DepartmentName", "DepartmentID", ColumnType.PrimaryKey)
                    oImporter.AddMapping(oUser)
                    oImporter.AddMapping(oDepartment)
                    iRows = oImporter.Import()
                    ' Each value that was not found is prefixed with its kind, so a missing login
                    ' shows as "User " followed by the login.
                    oUnmapped.AddRange(oUser.UnmappedValues.Select(Function(s) "User " & s))
                    oUnmapped.AddRange(oDepartment.UnmappedValues.Select(Function(s) "Department " & s))
                    If Not M2Common.Util.HasChanges(ds.UserDepartment) Then Exit Select
                    ' User-department rows are sent through UserAccountUpdate, the same call the
                    ' users import uses.
                    Main.Data.UserAccountUpdate(CType(ds.GetChanges, M2Common.DB))

                Case Else
                    ds.Merge(Main.Data.Cache.UserAccount)
                    ds.AcceptChanges()
                    Dim oImporter As New UserTableImporter(ds, sPath, sSheet, ds.UserAccount)
                    MapSameNamedColumns(oImporter, "UserLogin")
                    iRows = oImporter.Import()
                    If Not M2Common.Util.HasChanges(ds.UserAccount) Then Exit Select
                    Main.Data.UserAccountUpdate(CType(ds.GetChanges, M2Common.DB))
            End Select

            lblStatus.Text = "Imported " & iRows & " row(s) of " & IO.Path.GetFileName(sPath) & "."
            If oUnmapped.Count > 0 Then
                lblStatus.Text &= vbNewLine & "Not found (rows left out): " & String.Join(", ", oUnmapped.ToArray)
            End If
            StandardUtil.PlaySound(ApplicationSound.Save)
        Catch ex As Exception
            ' Clearing the status on failure keeps an earlier import's result from staying on
            ' screen.
            lblStatus.Text = String.Empty
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Importing")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

End Class
