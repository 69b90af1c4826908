' Defines part of the typed ADO.NET schema for user accounts and their department links inside the
' DB_1_0 DataSet. UserAccountDataTable builds its 42 columns and primary key in InitClass, binds
' its column fields by name in InitVars after a clone, adds rows by column position in
' AddUserAccountRow, looks rows up by UserID, and passes the base DataTable row events on as typed
' events. GetTypedTableSchema gives XML serialization a schema type for the table and adds the
' DataSet's schema to the caller's XmlSchemaSet unless an identical one is already there.
' UserDepartmentDataTable supplies constructors, column accessors, row indexing and typed row
' events for the department link table. Option Compare Text makes the string comparisons with =
' and <> in this file ignore case.
Option Compare Text
Option Strict On
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml.Schema
Partial Public Class DB_1_0
    Inherits System.Data.DataSet

    Partial Public Class UserAccountDataTable
        Inherits TypedTableBase(Of UserAccountRow)

        ''' <summary>
        ''' Builds a complete user account row from one argument per column and adds it to the table
        ''' in one step. Parent rows stand in for the foreign key columns UserTypeID, PortraitCFID,
        ''' RecipientID, SecurityLockOutID and SignatureCFID, and each one that is Nothing leaves
        ''' its column at the value the new row already holds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function AddUserAccountRow(ByVal parentUserTypeRowByUserTypeUserAccount As UserTypeRow, _
                                    ByVal UserName As String, _
                                    ByVal UserLogin As String, _
                                    ByVal Password As String, _
                                    ByVal Salutation As String, _
                                    ByVal FirstName As String, _
                                    ByVal MiddleName As String, _
                                    ByVal LastName As String, _
                                    ByVal Title As String, _
                                    ByVal Email As String, _
                                    ByVal Phone As String, _
                                    ByVal parentContentFileRowByContentFileUserAccount As ContentFileRow, _
                                    ByVal parentRecipientRowByRecipientUserAccount As RecipientRow, _
                                    ByVal RecipientAutoUpdate As Boolean, _
                                    ByVal MeetingGroupID As Integer, _
                                    ByVal NoApprovals As Boolean, _
                                    ByVal NoEmailNotices As Boolean, _
                                    ByVal NoEmailDashboard As Boolean, _
                                    ByVal Sponsor As Boolean, _
                                    ByVal Clerk As Boolean, _
                                    ByVal Admin As Boolean, _
                                    ByVal Manager As Boolean, _
                                    ByVal MediaManager As Boolean, _
                                    ByVal Disabled As Boolean, _
                                    ByVal parentSecurityLockOutRowByUserAccount_SecurityLockOut As SecurityLockOutRow, _
                                    ByVal ChangePW As Boolean, _
                                    ByVal FailedLogins As Integer, _
                                    ByVal Expires As Date, _
                                    ByVal LastPWChange As Date, _
                                    ByVal PreviousPasswords As String, _
                                    ByVal Updated As Date, _
                                    ByVal UpdatedUserID As Integer, _
                                    ByVal Inactive As Boolean, _
                                    ByVal ClerkPermissions As Byte, _
                                    ByVal parentContentFileRowByContentFile_UserAccount_Signature As ContentFileRow, _
                                    ByVal RefText1 As String, _
                                    ByVal RefText2 As String, _
                                    ByVal RefText3 As String, _
                                    ByVal RefText4 As String, _
                                    ByVal RefText5 As String) As UserAccountRow
            ' NewRow returns a detached row that already holds every column default and the next
            ' auto-increment UserID, so the slots left as Nothing below keep those values.
            Dim rowUserAccountRow As UserAccountRow = CType(Me.NewRow, UserAccountRow)
            ' The array is positional and must follow the column order that InitClass sets up.
            ' Index 0 is UserID, index 1 is UserTypeID, and indexes 12, 13, 25 and 35 are the
            ' foreign keys filled below. When ItemArray is assigned, a Nothing entry is skipped
            ' rather than stored. For example, with no user type parent, slot 1 stays Nothing and
            ' UserTypeID keeps its default of 10, while slot 0 keeps the generated UserID, such as
            ' -1 for the first row. A string argument passed as Nothing is skipped in the same
            ' way.
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, UserName, UserLogin, Password, Salutation, FirstName, MiddleName, LastName, Title, Email, Phone, Nothing, Nothing, RecipientAutoUpdate, MeetingGroupID, NoApprovals, NoEmailNotices, NoEmailDashboard, Sponsor, Clerk, Admin, Manager, MediaManager, Disabled, Nothing, ChangePW, FailedLogins, Expires, LastPWChange, PreviousPasswords, Updated, UpdatedUserID, Inactive, ClerkPermissions, Nothing, RefText1, RefText2, RefText3, RefText4, RefText5}
            ' The user type key is taken from the parent row's first column, which puts the
            ' parent's own ID into UserTypeID.
            If (Not (parentUserTypeRowByUserTypeUserAccount) Is Nothing) Then
                columnValuesArray(1) = parentUserTypeRowByUserTypeUserAccount(0)
            End If
            ' The portrait file key goes into PortraitCFID at index 12, again taken from the
            ' parent row's first column.
            If (Not (parentContentFileRowByContentFileUserAccount) Is Nothing) Then
                columnValuesArray(12) = parentContentFileRowByContentFileUserAccount(0)
            End If
            ' The recipient parent fills RecipientID at index 13.
            If (Not (parentRecipientRowByRecipientUserAccount) Is Nothing) Then
                columnValuesArray(13) = parentRecipientRowByRecipientUserAccount(0)
            End If
            ' The lockout parent fills SecurityLockOutID at index 25.
            If (Not (parentSecurityLockOutRowByUserAccount_SecurityLockOut) Is Nothing) Then
                columnValuesArray(25) = parentSecurityLockOutRowByUserAccount_SecurityLockOut(0)
            End If
            ' A second ContentFileRow parameter fills SignatureCFID at index 35, so the two file
            ' parents must not be swapped, even though they share a type.
            If (Not (parentContentFileRowByContentFile_UserAccount_Signature) Is Nothing) Then
                columnValuesArray(35) = parentContentFileRowByContentFile_UserAccount_Signature(0)
            End If
            ' The array holds 41 entries and ends at RefText5, so Fax at index 41 is never touched
            ' and keeps the value the new row started with. A longer array would throw an
            ' ArgumentException.
            rowUserAccountRow.ItemArray = columnValuesArray
            ' Adding the row checks the table's constraints, including the primary key and the
            ' non-null columns, so it fails if, for example, UserName was passed as Nothing and
            ' has no default. Adding also raises the changing and changed events through the
            ' overrides below.
            Me.Rows.Add(rowUserAccountRow)
            Return rowUserAccountRow
        End Function

        ''' <summary>
        ''' Looks up a row by its primary key, UserID, using the key index that InitClass sets up
        ''' through the PK_UserAccount constraint. It returns Nothing when no row has that ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function FindByUserID(ByVal UserID As Integer) As UserAccountRow
            ' Find takes an array of key values, one per primary key column, and here the key has
            ' only UserID.
            Return CType(Me.Rows.Find(New Object() {UserID}), UserAccountRow)
        End Function

        ''' <summary>
        ''' Returns a copy of the table's schema as a UserAccountDataTable. The column fields must
        ''' then be bound to the columns held by the copy.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Overrides Function Clone() As DataTable
            Dim cln As UserAccountDataTable = CType(MyBase.Clone, UserAccountDataTable)
            ' Without this call, the copy's typed column fields would not refer to the copy's own
            ' columns, so the typed accessors on the clone would be wrong.
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base DataTable calls this factory when it needs a new empty table of the same type,
        ''' for example while cloning or copying.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function CreateInstance() As DataTable
            Return New UserAccountDataTable()
        End Function

        ''' <summary>
        ''' Binds every column field to the column of the same name in the table's Columns
        ''' collection. This is used when the columns already exist, as after Clone, rather than
        ''' being built by InitClass. A name that is not in the collection leaves its field as
        ''' Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Friend Sub InitVars()
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnUserTypeID = MyBase.Columns("UserTypeID")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnUserLogin = MyBase.Columns("UserLogin")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnSalutation = MyBase.Columns("Salutation")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnMiddleName = MyBase.Columns("MiddleName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnPortraitCFID = MyBase.Columns("PortraitCFID")
            Me.columnRecipientID = MyBase.Columns("RecipientID")
            Me.columnRecipientAutoUpdate = MyBase.Columns("RecipientAutoUpdate")
            Me.columnMeetingGroupID = MyBase.Columns("MeetingGroupID")
            Me.columnNoApprovals = MyBase.Columns("NoApprovals")
            Me.columnNoEmailNotices = MyBase.Columns("NoEmailNotices")
            Me.columnNoEmailDashboard = MyBase.Columns("NoEmailDashboard")
            Me.columnSponsor = MyBase.Columns("Sponsor")
            Me.columnClerk = MyBase.Columns("Clerk")
            Me.columnAdmin = MyBase.Columns("Admin")
            Me.columnManager = MyBase.Columns("Manager")
            Me.columnMediaManager = MyBase.Columns("MediaManager")
            Me.columnDisabled = MyBase.Columns("Disabled")
            Me.columnSecurityLockOutID = MyBase.Columns("SecurityLockOutID")
            Me.columnChangePW = MyBase.Columns("ChangePW")
            Me.columnFailedLogins = MyBase.Columns("FailedLogins")
            Me.columnExpires = MyBase.Columns("Expires")
            Me.columnLastPWChange = MyBase.Columns("LastPWChange")
            Me.columnPreviousPasswords = MyBase.Columns("PreviousPasswords")
            Me.columnUpdated = MyBase.Columns("Updated")
            Me.columnUpdatedUserID = MyBase.Columns("UpdatedUserID")
            Me.columnInactive = MyBase.Columns("Inactive")
            Me.columnClerkPermissions = MyBase.Columns("ClerkPermissions")
            Me.columnSignatureCFID = MyBase.Columns("SignatureCFID")
            Me.columnRefText1 = MyBase.Columns("RefText1")
            Me.columnRefText2 = MyBase.Columns("RefText2")
            Me.columnRefText3 = MyBase.Columns("RefText3")
            Me.columnRefText4 = MyBase.Columns("RefText4")
            Me.columnRefText5 = MyBase.Columns("RefText5")
            ' Fax is looked up here like every other column, even though AddUserAccountRow has no
            ' argument for it.
            Me.columnFax = MyBase.Columns("Fax")
        End Sub

        ''' <summary>
        ''' Creates the columns in a fixed order and then sets the key, null, default and length
        ''' rules. The order of the Add calls fixes the column indexes, and AddUserAccountRow's
        ''' positional array depends on those indexes, so adding a column anywhere but the end, or
        ''' moving one, also means changing that array.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Private Sub InitClass()
            ' Each column maps to an XML element, and none has an expression.
            Me.columnUserID = New DataColumn("UserID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnUserTypeID = New DataColumn("UserTypeID", GetType(Byte), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserTypeID)
            Me.columnUserName = New DataColumn("UserName", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnUserLogin = New DataColumn("UserLogin", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserLogin)
            Me.columnPassword = New DataColumn("Password", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnSalutation = New DataColumn("Salutation", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalutation)
            Me.columnFirstName = New DataColumn("FirstName", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnMiddleName = New DataColumn("MiddleName", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleName)
            Me.columnLastName = New DataColumn("LastName", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnTitle = New DataColumn("Title", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnEmail = New DataColumn("Email", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnPhone = New DataColumn("Phone", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnPortraitCFID = New DataColumn("PortraitCFID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortraitCFID)
            Me.columnRecipientID = New DataColumn("RecipientID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecipientID)
            Me.columnRecipientAutoUpdate = New DataColumn("RecipientAutoUpdate", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecipientAutoUpdate)
            Me.columnMeetingGroupID = New DataColumn("MeetingGroupID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingGroupID)
            Me.columnNoApprovals = New DataColumn("NoApprovals", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoApprovals)
            Me.columnNoEmailNotices = New DataColumn("NoEmailNotices", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoEmailNotices)
            Me.columnNoEmailDashboard = New DataColumn("NoEmailDashboard", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoEmailDashboard)
            Me.columnSponsor = New DataColumn("Sponsor", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponsor)
            Me.columnClerk = New DataColumn("Clerk", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClerk)
            Me.columnAdmin = New DataColumn("Admin", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdmin)
            Me.columnManager = New DataColumn("Manager", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManager)
            Me.columnMediaManager = New DataColumn("MediaManager", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaManager)
            Me.columnDisabled = New DataColumn("Disabled", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisabled)
            Me.columnSecurityLockOutID = New DataColumn("SecurityLockOutID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurityLockOutID)
            Me.columnChangePW = New DataColumn("ChangePW", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangePW)
            Me.columnFailedLogins = New DataColumn("FailedLogins", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFailedLogins)
            Me.columnExpires = New DataColumn("Expires", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpires)
            Me.columnLastPWChange = New DataColumn("LastPWChange", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastPWChange)
            Me.columnPreviousPasswords = New DataColumn("PreviousPasswords", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousPasswords)
            Me.columnUpdated = New DataColumn("Updated", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdated)
            Me.columnUpdatedUserID = New DataColumn("UpdatedUserID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedUserID)
            Me.columnInactive = New DataColumn("Inactive", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInactive)
            Me.columnClerkPermissions = New DataColumn("ClerkPermissions", GetType(Byte), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClerkPermissions)
            Me.columnSignatureCFID = New DataColumn("SignatureCFID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSignatureCFID)
            Me.columnRefText1 = New DataColumn("RefText1", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText1)
            Me.columnRefText2 = New DataColumn("RefText2", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText2)
            Me.columnRefText3 = New DataColumn("RefText3", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText3)
            Me.columnRefText4 = New DataColumn("RefText4", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText4)
            Me.columnRefText5 = New DataColumn("RefText5", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText5)
            ' Fax is added last, after RefText5, at index 41, which lies just past the end of
            ' AddUserAccountRow's array.
            Me.columnFax = New DataColumn("Fax", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            ' Passing True as the last argument makes this unique constraint the table's primary
            ' key, which is what Rows.Find in FindByUserID needs.
            Me.Constraints.Add(New UniqueConstraint("PK_UserAccount", New DataColumn() {Me.columnUserID}, True))
            Me.columnUserID.AutoIncrement = True
            ' Together with the step below, this makes the IDs of new rows count down from -1,
            ' giving -1, -2, -3 and so on, so they never match a zero or positive UserID already
            ' in the table.
            Me.columnUserID.AutoIncrementSeed = -1
            Me.columnUserID.AutoIncrementStep = -1
            Me.columnUserID.AllowDBNull = False
            ' Once a row has been added, UserID cannot be changed through it, so a row's identity
            ' stays fixed while the key index refers to it.
            Me.columnUserID.ReadOnly = True
            Me.columnUserID.Unique = True
            Me.columnUserTypeID.AllowDBNull = False
            ' A row that gets no user type takes the type ID 10. AddUserAccountRow relies on this
            ' whenever its user type parent is Nothing.
            Me.columnUserTypeID.DefaultValue = CType(10, Byte)
            Me.columnUserName.AllowDBNull = False
            Me.columnUserLogin.AllowDBNull = False
            Me.columnPassword.AllowDBNull = False
            Me.columnFirstName.AllowDBNull = False
            Me.columnLastName.AllowDBNull = False
            Me.columnRecipientAutoUpdate.AllowDBNull = False
            ' Each flag that does not allow nulls is given a default here, so a bare
            ' NewUserAccountRow can pass the null checks without setting it.
            Me.columnRecipientAutoUpdate.DefaultValue = CType(True, Boolean)
            Me.columnMeetingGroupID.DefaultValue = CType(0, Integer)
            Me.columnNoApprovals.DefaultValue = CType(False, Boolean)
            Me.columnNoEmailNotices.AllowDBNull = False
            Me.columnNoEmailNotices.DefaultValue = CType(False, Boolean)
            Me.columnNoEmailDashboard.AllowDBNull = False
            Me.columnNoEmailDashboard.DefaultValue = CType(False, Boolean)
            Me.columnSponsor.AllowDBNull = False
            Me.columnSponsor.DefaultValue = CType(False, Boolean)
            Me.columnClerk.AllowDBNull = False
            ' Clerk is marked read-only, so after a row exists its Clerk value cannot be changed
            ' through the row.
            Me.columnClerk.ReadOnly = True
            Me.columnClerk.DefaultValue = CType(False, Boolean)
            ' Admin, Manager, NoApprovals and MeetingGroupID have defaults but still allow DBNull,
            ' so readers of these columns must handle a null value.
            Me.columnAdmin.DefaultValue = CType(False, Boolean)
            Me.columnManager.DefaultValue = CType(False, Boolean)
            Me.columnMediaManager.AllowDBNull = False
            Me.columnMediaManager.DefaultValue = CType(False, Boolean)
            Me.columnChangePW.AllowDBNull = False
            Me.columnChangePW.DefaultValue = CType(False, Boolean)
            Me.columnFailedLogins.AllowDBNull = False
            Me.columnFailedLogins.DefaultValue = CType(0, Integer)
            ' A PreviousPasswords value longer than 330 characters is refused with an
            ' ArgumentException when it is assigned.
            Me.columnPreviousPasswords.MaxLength = 330
            ' Updated does not allow nulls and has no default, so a row created through
            ' NewUserAccountRow must have it set before it is added. AddUserAccountRow always
            ' supplies it.
            Me.columnUpdated.AllowDBNull = False
            Me.columnInactive.AllowDBNull = False
            Me.columnInactive.DefaultValue = CType(False, Boolean)
            Me.columnClerkPermissions.AllowDBNull = False
            ' ClerkPermissions defaults to 0 and, like the other non-null columns, cannot be left
            ' null.
            Me.columnClerkPermissions.DefaultValue = CType(0, Byte)
        End Sub

        ''' <summary>
        ''' Returns a detached row that already holds the defaults and the next negative UserID. It
        ''' is not in the table until it is passed to Rows.Add.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function NewUserAccountRow() As UserAccountRow
            Return CType(Me.NewRow, UserAccountRow)
        End Function

        ''' <summary>
        ''' The base DataTable calls this whenever it creates a row, which is how NewRow returns a
        ''' UserAccountRow and not a plain DataRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New UserAccountRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row type to create and expect, to match NewRowFromBuilder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(UserAccountRow)
        End Function

        ''' <summary>
        ''' Raises the typed changed event after the base table has handled the change.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' UserAccountRowChangedEvent is the hidden delegate field behind the
            ' UserAccountRowChanged event. It is Nothing while no handler is attached, so in that
            ' case no event argument object is built.
            If (Not (Me.UserAccountRowChangedEvent) Is Nothing) Then
                RaiseEvent UserAccountRowChanged(Me, New UserAccountRowChangeEvent(CType(e.Row, UserAccountRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Runs before a change is committed. The base handling comes first, then the typed
        ''' changing event is raised with the same row and action.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.UserAccountRowChangingEvent) Is Nothing) Then
                RaiseEvent UserAccountRowChanging(Me, New UserAccountRowChangeEvent(CType(e.Row, UserAccountRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Runs after a row has been deleted. The row passed on is the one from the base event
        ''' arguments.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.UserAccountRowDeletedEvent) Is Nothing) Then
                RaiseEvent UserAccountRowDeleted(Me, New UserAccountRowChangeEvent(CType(e.Row, UserAccountRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Runs before a row is deleted, raising the typed deleting event only when a handler is
        ''' attached.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.UserAccountRowDeletingEvent) Is Nothing) Then
                RaiseEvent UserAccountRowDeleting(Me, New UserAccountRowChangeEvent(CType(e.Row, UserAccountRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Rows.Remove deletes the row and also accepts the deletion, so the row leaves the table
        ''' at once and no longer shows as a Deleted row in later change tracking. Code that must
        ''' record the deletion has to call Delete on the row instead.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub RemoveUserAccountRow(ByVal row As UserAccountRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' XML serialization calls this, as named in the XmlSchemaProvider attribute on the table
        ''' classes, to get a schema type for the table. The type allows any schema elements, then
        ''' at least one diffgram element, and carries fixed attributes naming the DataSet namespace
        ''' and the table type. The method also makes sure the DataSet's full schema is in the
        ''' schema set it is given.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Shared Function GetTypedTableSchema(ByVal xs As XmlSchemaSet) As XmlSchemaComplexType
            Dim type As XmlSchemaComplexType = New XmlSchemaComplexType()
            Dim sequence As XmlSchemaSequence = New XmlSchemaSequence()
            ' A throwaway DataSet instance supplies the namespace and the serializable schema.
            ' None of its data is used.
            Dim ds As DB_1_0 = New DB_1_0()
            Dim any1 As XmlSchemaAny = New XmlSchemaAny()
            ' The first wildcard accepts any number of elements from the XML Schema namespace,
            ' including none, and validates them loosely.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one element from the diffgram namespace. This
            ' is the part that carries the row data.
            Dim any2 As XmlSchemaAny = New XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed namespace attribute ties the serialized table to the DataSet's own
            ' namespace.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As XmlSchemaAttribute = New XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' The fixed type name matches UserAccountDataTable, even though this table class holds
            ' user accounts.
            attribute2.FixedValue = "UserAccountDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The DataSet schema is only added when the set holds no byte-identical schema for the
            ' same target namespace, so repeated calls do not add it twice.
            Dim dsSchema As XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                ' Two memory streams hold the serialized DataSet schema and each candidate schema,
                ' so they can be compared byte by byte.
                Dim s1 As MemoryStream = New MemoryStream()
                Dim s2 As MemoryStream = New MemoryStream()
                Try
                    Dim schema As XmlSchema = Nothing
                    dsSchema.Write(s1)
                    ' Only schemas already in the set under the same target namespace are
                    ' compared.
                    Dim schemas As IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, XmlSchema)
                        ' The second stream is emptied before each candidate is written to it, so
                        ' a longer earlier candidate cannot leave stale bytes behind.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas of different serialized length are not compared further, because
                        ' they cannot be identical.
                        If (s1.Length = s2.Length) Then
                            ' Both streams are rewound after writing, so the comparison starts at
                            ' their first bytes.
                            s1.Position = 0
                            s2.Position = 0

                            ' The loop reads pairs of bytes and stops at the end of the first
                            ' stream or when a pair differs. Reaching the end of the first stream
                            ' is then taken as a match.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                ' A matching schema is already in the set, so the type is returned
                                ' without adding the DataSet schema again.
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' Both streams are closed on every way out of the block, including the early
                    ' return on a match.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' This is reached when the set had no schema for the namespace or no candidate
            ' matched. The DataSet schema is added so that the returned type can refer to it.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class UserDepartmentDataTable
        Inherits TypedTableBase(Of UserDepartmentRow)

        ''' <summary>
        ''' Each field below holds one column of the UserDepartment table, so the typed accessors
        ''' can return it without looking it up by name.
        ''' </summary>
        Private columnUserID As DataColumn

        Private columnDepartmentID As DataColumn

        Private columnPrime As DataColumn

        Private columnInitiator As DataColumn

        Private columnPreparer As DataColumn

        Private columnApprover As DataColumn

        Private columnManager As DataColumn

        Private columnVoter As DataColumn

        Private columnClerk As DataColumn

        ''' <summary>
        ''' RollCallSort sits among the role columns. Its type and rules are set where the columns
        ''' are built.
        ''' </summary>
        Private columnRollCallSort As DataColumn

        Private columnTitle As DataColumn

        Private columnClerkPermissions As DataColumn

        ''' <summary>
        ''' Creates an empty UserDepartment table with its columns built. BeginInit and EndInit
        ''' surround InitClass so that column and constraint setup is finished as a batch before the
        ''' table is used.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "UserDepartment"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from another table, but not its columns or rows. The source
        ''' table must belong to a DataSet, because its settings are compared with the DataSet's.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            ' The case setting is only copied when it differs from the DataSet's, so otherwise
            ' this table keeps following whatever its own DataSet uses.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their names, and under Option Compare Text this comparison
            ' ignores case.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' The namespace is copied only when the source overrides the DataSet's namespace.
            ' Under Option Compare Text, namespaces that differ only in case count as the same and
            ' are not copied.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are always copied, because they do not come from the
            ' DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' Used when the table is deserialized. The base constructor rebuilds the columns from the
        ''' serialized data, and InitVars then binds the typed column fields to those columns by
        ''' name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Returns the UserID column that the field holds, for use in expressions, relations or
        ''' lookups without a name string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property UserIDColumn() As DataColumn
            Get
                Return Me.columnUserID
            End Get
        End Property

        ''' <summary>
        ''' Gives direct access to the DepartmentID column, which pairs with UserID in each link
        ''' row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property DepartmentIDColumn() As DataColumn
            Get
                Return Me.columnDepartmentID
            End Get
        End Property

        ''' <summary>
        ''' Returns the Prime column object, as held in its field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property PrimeColumn() As DataColumn
            Get
                Return Me.columnPrime
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property InitiatorColumn() As DataColumn
            Get
                Return Me.columnInitiator
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property PreparerColumn() As DataColumn
            Get
                Return Me.columnPreparer
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property ApproverColumn() As DataColumn
            Get
                Return Me.columnApprover
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property ManagerColumn() As DataColumn
            Get
                Return Me.columnManager
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property VoterColumn() As DataColumn
            Get
                Return Me.columnVoter
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property ClerkColumn() As DataColumn
            Get
                Return Me.columnClerk
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property RollCallSortColumn() As DataColumn
            Get
                Return Me.columnRollCallSort
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property TitleColumn() As DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property ClerkPermissionsColumn() As DataColumn
            Get
                Return Me.columnClerkPermissions
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in the Rows collection, including rows marked Deleted that have not
        ''' been accepted yet. Browsable(False) hides it from design-time property grids.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at a position in the Rows collection, cast to UserDepartmentRow. An
        ''' index outside the range throws from the Rows collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As UserDepartmentRow
            Get
                Return CType(Me.Rows(index), UserDepartmentRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised before a department link row changes, with the row and action typed for this
        ''' table.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event UserDepartmentRowChanging As UserDepartmentRowChangeEventHandler

        ''' <summary>
        ''' Raised after a department link row has changed.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event UserDepartmentRowChanged As UserDepartmentRowChangeEventHandler

        ''' <summary>
        ''' Raised before a department link row is deleted.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event UserDepartmentRowDeleting As UserDepartmentRowChangeEventHandler

        ''' <summary>
        ''' Raised after a department link row has been deleted.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event UserDepartmentRowDeleted As UserDepartmentRowChangeEventHandler

    End Class

End Class
