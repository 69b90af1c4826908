' Holds the local-copy index as an ADO.NET DataSet with two typed tables: MeetingInfo, keyed on
' MeetingID, and File, which has no key and points back to its meeting through its own MeetingID
' column. The constructor builds both tables, adds them and then links them by the relation
' MeetingInfo_File, which FileRow.MeetingInfoRow looks up by name. A MeetingInfo row is added in
' one call from its four values. A File row is taken from NewFileRow, filled property by property
' and then attached with AddFileRow. Reading any File column that was never set throws
' StrongTypingException.
Imports System.ComponentModel

''' <summary>
''' The index of an EDMS local copy (CopyLocal of the agenda and minutes windows): the meeting
''' (MeetingInfo) and each file copied to the meeting's folder (File), written out as the XML, CSV
''' and LaserFiche index files beside the copies.
''' </summary>
<DesignerCategory("code"), Serializable()>
Partial Public Class DMSLocalCopy
    Inherits DataSet

    ''' <summary>
    ''' Assigned in the constructor, where the relation is built on this instance's columns; a
    ''' different table put here would not take part in MeetingInfo_File.
    ''' </summary>
    Private mtableFile As FileDataTable
    Private mtableMeetingInfo As MeetingInfoDataTable

    Public Sub New()
        ' The DataSet name becomes the root element of any WriteXml output, so changing it changes
        ' that XML.
        MyBase.New("DMSLocalCopy")
        mtableMeetingInfo = New MeetingInfoDataTable()
        mtableFile = New FileDataTable()
        ' Both tables must belong to this DataSet before the relation is added, because a
        ' DataRelation can only join tables of the same DataSet.
        Tables.Add(mtableMeetingInfo)
        Tables.Add(mtableFile)
        ' False creates no foreign-key or unique constraint, so rows can be added in either order.
        ' A File row may also carry a MeetingID with no MeetingInfo row, in which case its
        ' MeetingInfoRow is Nothing.
        Relations.Add(New DataRelation("MeetingInfo_File", mtableMeetingInfo.MeetingIDColumn, mtableFile.MeetingIDColumn, False))
    End Sub

    Public ReadOnly Property File() As FileDataTable
        Get
            Return mtableFile
        End Get
    End Property

    Public ReadOnly Property MeetingInfo() As MeetingInfoDataTable
        Get
            Return mtableMeetingInfo
        End Get
    End Property

    Public Class MeetingInfoDataTable
        Inherits TypedTableBase(Of MeetingInfoRow)

        Public Sub New()
            MyBase.New()
            ' The table name is the key for Tables("MeetingInfo") and the element name of each row
            ' in the DataSet's XML.
            TableName = "MeetingInfo"
            Columns.Add("MeetingID", GetType(Integer))
            Columns.Add("MeetingDate", GetType(Date))
            Columns.Add("MeetingGroupName", GetType(String))
            Columns.Add("MeetingTypeName", GetType(String))
            ' The primary key makes MeetingID unique and non-null, so a second row for the same
            ' meeting throws ConstraintException.
            PrimaryKey = New DataColumn() {Columns("MeetingID")}
        End Sub

        Public ReadOnly Property MeetingIDColumn() As DataColumn
            Get
                Return Columns("MeetingID")
            End Get
        End Property

        ''' <summary>
        ''' Builds and attaches a meeting row in one step. For example, AddMeetingInfoRow(42, d,
        ''' "Council", "Regular") sets MeetingID 42, MeetingDate d, MeetingGroupName "Council" and
        ''' MeetingTypeName "Regular".
        ''' </summary>
        Public Function AddMeetingInfoRow(ByVal MeetingID As Integer, ByVal MeetingDate As Date, ByVal MeetingGroupName As String, ByVal MeetingTypeName As String) As MeetingInfoRow
            Dim oRow As MeetingInfoRow = CType(NewRow(), MeetingInfoRow)
            ' ItemArray assigns by position, so this array must keep the constructor's column
            ' order; swapping the two string arguments would silently swap the names.
            oRow.ItemArray = New Object() {MeetingID, MeetingDate, MeetingGroupName, MeetingTypeName}
            ' The primary key is checked here, so a duplicate MeetingID fails on this call and the
            ' row is not kept.
            Rows.Add(oRow)
            Return oRow
        End Function

        ''' <summary>
        ''' The DataTable creates its rows through this method, so every row in the table is a
        ''' MeetingInfoRow and the CType in AddMeetingInfoRow succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New MeetingInfoRow(builder)
        End Function

        ''' <summary>
        ''' Must name the same type that NewRowFromBuilder creates, because the DataTable uses it
        ''' for the typed row arrays it builds.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(MeetingInfoRow)
        End Function
    End Class

    Public Class MeetingInfoRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property MeetingID() As Integer
            Get
                ' The primary key keeps MeetingID non-null once the row is attached, so this
                ' conversion holds for attached rows.
                Return CInt(Me("MeetingID"))
            End Get
            Set(ByVal value As Integer)
                Me("MeetingID") = value
            End Set
        End Property

        Public Property MeetingDate() As Date
            Get
                ' CDate throws InvalidCastException if MeetingDate holds DBNull. Unlike FileRow,
                ' this row has no Is...Null tests, so all four values should be supplied, as
                ' AddMeetingInfoRow requires.
                Return CDate(Me("MeetingDate"))
            End Get
            Set(ByVal value As Date)
                Me("MeetingDate") = value
            End Set
        End Property

        Public Property MeetingGroupName() As String
            Get
                Return CStr(Me("MeetingGroupName"))
            End Get
            Set(ByVal value As String)
                Me("MeetingGroupName") = value
            End Set
        End Property

        Public Property MeetingTypeName() As String
            Get
                Return CStr(Me("MeetingTypeName"))
            End Get
            Set(ByVal value As String)
                Me("MeetingTypeName") = value
            End Set
        End Property
    End Class

    Public Class FileDataTable
        Inherits TypedTableBase(Of FileRow)

        ''' <summary>
        ''' Defines seventeen columns and no primary key, so nothing stops the same file from being
        ''' listed twice, and every column accepts DBNull.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            ' The table name is the key for Tables("File") and the element name of its rows in XML
            ' output.
            TableName = "File"
            Columns.Add("FileType", GetType(String))
            Columns.Add("FileID", GetType(Long))
            Columns.Add("DataFileType", GetType(Integer))
            Columns.Add("ItemID", GetType(Long))
            Columns.Add("ItemSort", GetType(Integer))
            Columns.Add("ItemNumDecimal", GetType(String))
            Columns.Add("ItemNumFormatted", GetType(String))
            Columns.Add("FullTitle", GetType(String))
            Columns.Add("ShortTitle", GetType(String))
            Columns.Add("ParentItemID", GetType(Long))
            Columns.Add("UniqueFileID", GetType(String))
            Columns.Add("UniqueInstanceID", GetType(String))
            ' This column is the child side of MeetingInfo_File. It must hold the ID of a
            ' MeetingInfo row for MeetingInfoRow to find that row.
            Columns.Add("MeetingID", GetType(Integer))
            Columns.Add("DepartmentID", GetType(Integer))
            Columns.Add("DepartmentName", GetType(String))
            Columns.Add("FileName", GetType(String))
            Columns.Add("FullPath", GetType(String))
        End Sub

        Public ReadOnly Property MeetingIDColumn() As DataColumn
            Get
                Return Columns("MeetingID")
            End Get
        End Property

        Public ReadOnly Property DataFileTypeColumn() As DataColumn
            Get
                Return Columns("DataFileType")
            End Get
        End Property

        ''' <summary>
        ''' Returns a detached row with every column DBNull. The row joins the table only through
        ''' AddFileRow, and any column left unset throws when its getter is read.
        ''' </summary>
        Public Function NewFileRow() As FileRow
            Return CType(NewRow(), FileRow)
        End Function

        ''' <summary>
        ''' Rows.Add throws if the row is already in a table or was created by another table's
        ''' NewRow.
        ''' </summary>
        Public Sub AddFileRow(ByVal oRow As FileRow)
            Rows.Add(oRow)
        End Sub

        ''' <summary>
        ''' Makes NewRow return a FileRow, which the CType in NewFileRow depends on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New FileRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(FileRow)
        End Function
    End Class

    Public Class FileRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Every FileRow getter reads through here. A DBNull becomes StrongTypingException naming
        ''' the column, the error that typed DataSets raise, instead of a bare cast failure.
        ''' </summary>
        Private Function GetValue(Of T)(ByVal sColumn As String) As T
            If IsNull(sColumn) Then Throw New StrongTypingException("The value for column '" & sColumn & "' in table 'File' is DBNull.", Nothing)
            ' Each column's type matches its getter's T (Long for FileID, Integer for
            ' DataFileType, String for the names and paths), so the cast only unboxes the stored
            ' value.
            Return CType(Me(sColumn), T)
        End Function

        Public Property FileType() As String
            Get
                Return GetValue(Of String)("FileType")
            End Get
            Set(ByVal value As String)
                Me("FileType") = value
            End Set
        End Property

        Public Property FileID() As Long
            Get
                Return GetValue(Of Long)("FileID")
            End Get
            Set(ByVal value As Long)
                Me("FileID") = value
            End Set
        End Property

        Public Property DataFileType() As Integer
            Get
                Return GetValue(Of Integer)("DataFileType")
            End Get
            Set(ByVal value As Integer)
                Me("DataFileType") = value
            End Set
        End Property

        Public Property ItemID() As Long
            Get
                Return GetValue(Of Long)("ItemID")
            End Get
            Set(ByVal value As Long)
                Me("ItemID") = value
            End Set
        End Property

        Public Property ItemSort() As Integer
            Get
                Return GetValue(Of Integer)("ItemSort")
            End Get
            Set(ByVal value As Integer)
                Me("ItemSort") = value
            End Set
        End Property

        Public Property ItemNumDecimal() As String
            Get
                Return GetValue(Of String)("ItemNumDecimal")
            End Get
            Set(ByVal value As String)
                Me("ItemNumDecimal") = value
            End Set
        End Property

        Public Property ItemNumFormatted() As String
            Get
                Return GetValue(Of String)("ItemNumFormatted")
            End Get
            Set(ByVal value As String)
                Me("ItemNumFormatted") = value
            End Set
        End Property

        Public Property FullTitle() As String
            Get
                Return GetValue(Of String)("FullTitle")
            End Get
            Set(ByVal value As String)
                Me("FullTitle") = value
            End Set
        End Property

        Public Property ShortTitle() As String
            Get
                Return GetValue(Of String)("ShortTitle")
            End Get
            Set(ByVal value As String)
                Me("ShortTitle") = value
            End Set
        End Property

        Public Property ParentItemID() As Long
            Get
                Return GetValue(Of Long)("ParentItemID")
            End Get
            Set(ByVal value As Long)
                Me("ParentItemID") = value
            End Set
        End Property

        Public Property UniqueFileID() As String
            Get
                Return GetValue(Of String)("UniqueFileID")
            End Get
            Set(ByVal value As String)
                Me("UniqueFileID") = value
            End Set
        End Property

        Public Property UniqueInstanceID() As String
            Get
                Return GetValue(Of String)("UniqueInstanceID")
            End Get
            Set(ByVal value As String)
                Me("UniqueInstanceID") = value
            End Set
        End Property

        Public Property MeetingID() As Integer
            Get
                Return GetValue(Of Integer)("MeetingID")
            End Get
            Set(ByVal value As Integer)
                Me("MeetingID") = value
            End Set
        End Property

        Public Property DepartmentID() As Integer
            Get
                Return GetValue(Of Integer)("DepartmentID")
            End Get
            Set(ByVal value As Integer)
                Me("DepartmentID") = value
            End Set
        End Property

        Public Property DepartmentName() As String
            Get
                Return GetValue(Of String)("DepartmentName")
            End Get
            Set(ByVal value As String)
                Me("DepartmentName") = value
            End Set
        End Property

        Public Property FileName() As String
            Get
                Return GetValue(Of String)("FileName")
            End Get
            Set(ByVal value As String)
                Me("FileName") = value
            End Set
        End Property

        Public Property FullPath() As String
            Get
                Return GetValue(Of String)("FullPath")
            End Get
            Set(ByVal value As String)
                Me("FullPath") = value
            End Set
        End Property

        ''' <summary>
        ''' Only ItemID, ItemNumDecimal and ShortTitle have null tests. Call them before reading
        ''' those columns on rows where they may be unset, since GetValue throws on DBNull.
        ''' </summary>
        Public Function IsItemIDNull() As Boolean
            Return IsNull("ItemID")
        End Function

        Public Function IsItemNumDecimalNull() As Boolean
            Return IsNull("ItemNumDecimal")
        End Function

        Public Function IsShortTitleNull() As Boolean
            Return IsNull("ShortTitle")
        End Function

        ''' <summary>
        ''' The meeting the file belongs to.
        ''' </summary>
        Public ReadOnly Property MeetingInfoRow() As MeetingInfoRow
            Get
                ' Looks the relation up by name on each access, so the row's table must belong to
                ' a DataSet that holds MeetingInfo_File. Returns Nothing when no MeetingInfo row
                ' has this row's MeetingID.
                Return CType(GetParentRow(Table.DataSet.Relations("MeetingInfo_File")), MeetingInfoRow)
            End Get
        End Property
    End Class
End Class
