Option Strict Off
Option Explicit On

Imports M2Common.Model.Abstraction

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AttachmentDataTable
        Inherits Global.System.Data.TypedTableBase(Of AttachmentRow)
        
        Private columnAttachmentID As Global.System.Data.DataColumn
        
        Private columnResolutionID As Global.System.Data.DataColumn
        
        Private columnSort As Global.System.Data.DataColumn
        
        Private columnAttachmentTypeID As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnFormalNumber As Global.System.Data.DataColumn
        
        Private columnAttachmentVisibilityID As Global.System.Data.DataColumn
        
        Private columnIncludeAgendaID As Global.System.Data.DataColumn
        
        Private columnIncludeLetterID As Global.System.Data.DataColumn
        
        Private columnIncludeRange As Global.System.Data.DataColumn
        
        Private columnPath As Global.System.Data.DataColumn
        
        Private columnFileFormat As Global.System.Data.DataColumn
        
        Private columnFileUpdated As Global.System.Data.DataColumn
        
        Private columnFileSize As Global.System.Data.DataColumn
        
        Private columnFileData As Global.System.Data.DataColumn
        
        Private columnLocked As Global.System.Data.DataColumn
        
        Private columnLockedUserID As Global.System.Data.DataColumn
        
        Private columnDepartmentID As Global.System.Data.DataColumn
        
        Private columnRevisionNum As Global.System.Data.DataColumn
        
        Private columnAttachmentCategoryID As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnCreatedUserID As Global.System.Data.DataColumn
        
        Private columnUpdated As Global.System.Data.DataColumn
        
        Private columnUpdatedUserID As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event AttachmentRowDeleted As AttachmentRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddAttachmentRow(ByVal row As AttachmentRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddAttachmentRow( _
                    ByVal parentResolutionRowByResolutionAttachment As ResolutionRow,  _
                    ByVal Sort As Short,  _
                    ByVal parentAttachmentTypeRowByAttachmentTypeAttachment As AttachmentTypeRow,  _
                    ByVal Title As String,  _
                    ByVal FormalNumber As String,  _
                    ByVal parentAttachmentVisibilityRowByAttachmentVisibilityAttachment As AttachmentVisibilityRow,  _
                    ByVal parentAttachmentIncludeOptionRowByAttachmentIncludeOptionAttachment_Agenda As AttachmentIncludeOptionRow,  _
                    ByVal parentAttachmentIncludeOptionRowByAttachmentIncludeOptionAttachment_Letter As AttachmentIncludeOptionRow,  _
                    ByVal IncludeRange As String,  _
                    ByVal Path As String,  _
                    ByVal parentFileFormatRowByFileFormatAttachment As FileFormatRow,  _
                    ByVal FileUpdated As Date,  _
                    ByVal FileSize As Long,  _
                    ByVal FileData() As Byte,  _
                    ByVal Locked As Date,  _
                    ByVal LockedUserID As Integer,  _
                    ByVal parentDepartmentRowByDepartmentAttachment As DepartmentRow,  _
                    ByVal RevisionNum As Short,  _
                    ByVal parentAttachmentCategoryRowByFK_AttachmentCategory_Attachment As AttachmentCategoryRow,  _
                    ByVal Created As Date,  _
                    ByVal parentUserAccountRowByUserAccountAttachment_Created As UserAccountRow,  _
                    ByVal Updated As Date,  _
                    ByVal parentUserAccountRowByUserAccountAttachment_Updated As UserAccountRow) As AttachmentRow
            Dim rowAttachmentRow As AttachmentRow = CType(Me.NewRow,AttachmentRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Sort, Nothing, Title, FormalNumber, Nothing, Nothing, Nothing, IncludeRange, Path, Nothing, FileUpdated, FileSize, FileData, Locked, LockedUserID, Nothing, RevisionNum, Nothing, Created, Nothing, Updated, Nothing}
            If (Not (parentResolutionRowByResolutionAttachment) Is Nothing) Then
                columnValuesArray(1) = parentResolutionRowByResolutionAttachment(0)
            End If
            If (Not (parentAttachmentTypeRowByAttachmentTypeAttachment) Is Nothing) Then
                columnValuesArray(3) = parentAttachmentTypeRowByAttachmentTypeAttachment(0)
            End If
            If (Not (parentAttachmentVisibilityRowByAttachmentVisibilityAttachment) Is Nothing) Then
                columnValuesArray(6) = parentAttachmentVisibilityRowByAttachmentVisibilityAttachment(0)
            End If
            If (Not (parentAttachmentIncludeOptionRowByAttachmentIncludeOptionAttachment_Agenda) Is Nothing) Then
                columnValuesArray(7) = parentAttachmentIncludeOptionRowByAttachmentIncludeOptionAttachment_Agenda(0)
            End If
            If (Not (parentAttachmentIncludeOptionRowByAttachmentIncludeOptionAttachment_Letter) Is Nothing) Then
                columnValuesArray(8) = parentAttachmentIncludeOptionRowByAttachmentIncludeOptionAttachment_Letter(0)
            End If
            If (Not (parentFileFormatRowByFileFormatAttachment) Is Nothing) Then
                columnValuesArray(11) = parentFileFormatRowByFileFormatAttachment(0)
            End If
            If (Not (parentDepartmentRowByDepartmentAttachment) Is Nothing) Then
                columnValuesArray(17) = parentDepartmentRowByDepartmentAttachment(0)
            End If
            If (Not (parentAttachmentCategoryRowByFK_AttachmentCategory_Attachment) Is Nothing) Then
                columnValuesArray(19) = parentAttachmentCategoryRowByFK_AttachmentCategory_Attachment(0)
            End If
            If (Not (parentUserAccountRowByUserAccountAttachment_Created) Is Nothing) Then
                columnValuesArray(21) = parentUserAccountRowByUserAccountAttachment_Created(0)
            End If
            If (Not (parentUserAccountRowByUserAccountAttachment_Updated) Is Nothing) Then
                columnValuesArray(23) = parentUserAccountRowByUserAccountAttachment_Updated(0)
            End If
            rowAttachmentRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAttachmentRow)
            Return rowAttachmentRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByAttachmentID(ByVal AttachmentID As Long) As AttachmentRow
            Return CType(Me.Rows.Find(New Object() {AttachmentID}),AttachmentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AttachmentDataTable = CType(MyBase.Clone,AttachmentDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AttachmentDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAttachmentID = MyBase.Columns("AttachmentID")
            Me.columnResolutionID = MyBase.Columns("ResolutionID")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnAttachmentTypeID = MyBase.Columns("AttachmentTypeID")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnFormalNumber = MyBase.Columns("FormalNumber")
            Me.columnAttachmentVisibilityID = MyBase.Columns("AttachmentVisibilityID")
            Me.columnIncludeAgendaID = MyBase.Columns("IncludeAgendaID")
            Me.columnIncludeLetterID = MyBase.Columns("IncludeLetterID")
            Me.columnIncludeRange = MyBase.Columns("IncludeRange")
            Me.columnPath = MyBase.Columns("Path")
            Me.columnFileFormat = MyBase.Columns("FileFormat")
            Me.columnFileUpdated = MyBase.Columns("FileUpdated")
            Me.columnFileSize = MyBase.Columns("FileSize")
            Me.columnFileData = MyBase.Columns("FileData")
            Me.columnLocked = MyBase.Columns("Locked")
            Me.columnLockedUserID = MyBase.Columns("LockedUserID")
            Me.columnDepartmentID = MyBase.Columns("DepartmentID")
            Me.columnRevisionNum = MyBase.Columns("RevisionNum")
            Me.columnAttachmentCategoryID = MyBase.Columns("AttachmentCategoryID")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnCreatedUserID = MyBase.Columns("CreatedUserID")
            Me.columnUpdated = MyBase.Columns("Updated")
            Me.columnUpdatedUserID = MyBase.Columns("UpdatedUserID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAttachmentID = New Global.System.Data.DataColumn("AttachmentID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttachmentID)
            Me.columnResolutionID = New Global.System.Data.DataColumn("ResolutionID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResolutionID)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnAttachmentTypeID = New Global.System.Data.DataColumn("AttachmentTypeID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttachmentTypeID)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnFormalNumber = New Global.System.Data.DataColumn("FormalNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormalNumber)
            Me.columnAttachmentVisibilityID = New Global.System.Data.DataColumn("AttachmentVisibilityID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttachmentVisibilityID)
            Me.columnIncludeAgendaID = New Global.System.Data.DataColumn("IncludeAgendaID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncludeAgendaID)
            Me.columnIncludeLetterID = New Global.System.Data.DataColumn("IncludeLetterID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncludeLetterID)
            Me.columnIncludeRange = New Global.System.Data.DataColumn("IncludeRange", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncludeRange)
            Me.columnPath = New Global.System.Data.DataColumn("Path", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPath)
            Me.columnFileFormat = New Global.System.Data.DataColumn("FileFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileFormat)
            Me.columnFileUpdated = New Global.System.Data.DataColumn("FileUpdated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileUpdated)
            Me.columnFileSize = New Global.System.Data.DataColumn("FileSize", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileSize)
            Me.columnFileData = New Global.System.Data.DataColumn("FileData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileData)
            Me.columnLocked = New Global.System.Data.DataColumn("Locked", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocked)
            Me.columnLockedUserID = New Global.System.Data.DataColumn("LockedUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLockedUserID)
            Me.columnDepartmentID = New Global.System.Data.DataColumn("DepartmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentID)
            Me.columnRevisionNum = New Global.System.Data.DataColumn("RevisionNum", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevisionNum)
            Me.columnAttachmentCategoryID = New Global.System.Data.DataColumn("AttachmentCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttachmentCategoryID)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnCreatedUserID = New Global.System.Data.DataColumn("CreatedUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedUserID)
            Me.columnUpdated = New Global.System.Data.DataColumn("Updated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdated)
            Me.columnUpdatedUserID = New Global.System.Data.DataColumn("UpdatedUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedUserID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_Attachment", New Global.System.Data.DataColumn() {Me.columnAttachmentID}, true))
            Me.columnAttachmentID.AutoIncrement = true
            Me.columnAttachmentID.AutoIncrementSeed = -1
            Me.columnAttachmentID.AutoIncrementStep = -1
            Me.columnAttachmentID.AllowDBNull = false
            Me.columnAttachmentID.ReadOnly = true
            Me.columnAttachmentID.Unique = true
            Me.columnResolutionID.AllowDBNull = false
            Me.columnSort.AllowDBNull = false
            Me.columnSort.DefaultValue = CType(1,Short)
            Me.columnAttachmentTypeID.AllowDBNull = false
            Me.columnAttachmentVisibilityID.DefaultValue = CType(60,Byte)
            Me.columnIncludeAgendaID.DefaultValue = CType(10,Byte)
            Me.columnIncludeLetterID.DefaultValue = CType(10,Byte)
            Me.columnDepartmentID.AllowDBNull = false
            Me.columnRevisionNum.AllowDBNull = false
            Me.columnRevisionNum.DefaultValue = CType(0,Short)
            Me.columnCreated.AllowDBNull = false
            Me.columnCreatedUserID.AllowDBNull = false
            Me.columnUpdated.AllowDBNull = false
            Me.columnUpdatedUserID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewAttachmentRow() As AttachmentRow
            Return CType(Me.NewRow,AttachmentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AttachmentRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AttachmentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AttachmentRowChangedEvent) Is Nothing) Then
                RaiseEvent AttachmentRowChanged(Me, New AttachmentRowChangeEvent(CType(e.Row,AttachmentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AttachmentRowChangingEvent) Is Nothing) Then
                RaiseEvent AttachmentRowChanging(Me, New AttachmentRowChangeEvent(CType(e.Row,AttachmentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AttachmentRowDeletedEvent) Is Nothing) Then
                RaiseEvent AttachmentRowDeleted(Me, New AttachmentRowChangeEvent(CType(e.Row,AttachmentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AttachmentRowDeletingEvent) Is Nothing) Then
                RaiseEvent AttachmentRowDeleting(Me, New AttachmentRowChangeEvent(CType(e.Row,AttachmentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveAttachmentRow(ByVal row As AttachmentRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DB_1_0 = New DB_1_0()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AttachmentDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class AttachmentRow
        Inherits Global.System.Data.DataRow
        Implements ITitledItem, IWithFile, IWithAnnotations, INamedDataRow
        
        Private tableAttachment As AttachmentDataTable

#Region "File data"
        Public ReadOnly Property ID() As Long Implements INamedDataRow.ID
            Get
                Return AttachmentID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements INamedDataRow.TableType
            Get
                Return M2Table.Attachment
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                Return Title
            End Get
        End Property

        Public Function GetFileFormat(ByVal iFileType As DataFileType) As String Implements IWithFile.GetFileFormat
            Return M2Common.Util.GetNullableField(Of String)(Me, "FileFormat", "")
        End Function

        Public Function GetTitle(ByVal iDataFileType As DataFileType, Optional ByVal fFullTitle As Boolean = False) As String Implements ITitledItem.GetTitle
            Return Title
        End Function

        Public Function GetAnnotationGroup() As Model.Abstraction.IAnnotationGroup Implements IWithAnnotations.GetAnnotationGroup
            Return DBExtensions.FindTableRow(Of AnnotationGroupRow)(Me.DS.AnnotationGroup, "AttachmentID= " & ID, "", DataViewRowState.CurrentRows)
        End Function

        Public Function GetFileUpdated(ByVal iDataFileType As DataFileType) As Date Implements IWithFile.GetFileUpdated
            Return FileUpdated
        End Function

        Public Function SupportedDataFileTypes() As DataFileType() Implements IWithFile.SupportedDataFileTypes
            Return New DataFileType() {DataFileType.Attachment}
        End Function

        Public Sub SetFileData(ByVal FileType As DataFileType, ByVal data() As Byte) Implements IWithFile.SetFileData
            FileData = data
        End Sub
#End Region
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAttachment = CType(Me.Table,AttachmentDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AttachmentID() As Long
            Get
                Return CType(Me(Me.tableAttachment.AttachmentIDColumn),Long)
            End Get
            Set
                Me(Me.tableAttachment.AttachmentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ResolutionID() As Long
            Get
                Return CType(Me(Me.tableAttachment.ResolutionIDColumn),Long)
            End Get
            Set
                Me(Me.tableAttachment.ResolutionIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Sort() As Short
            Get
                Return CType(Me(Me.tableAttachment.SortColumn),Short)
            End Get
            Set
                Me(Me.tableAttachment.SortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AttachmentTypeID() As Byte
            Get
                Return CType(Me(Me.tableAttachment.AttachmentTypeIDColumn),Byte)
            End Get
            Set
                Me(Me.tableAttachment.AttachmentTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Title() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttachment.TitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title' in table 'Attachment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttachment.TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FormalNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttachment.FormalNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormalNumber' in table 'Attachment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttachment.FormalNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AttachmentVisibilityID() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAttachment.AttachmentVisibilityIDColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AttachmentVisibilityID' in table 'Attachment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttachment.AttachmentVisibilityIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IncludeAgendaID() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAttachment.IncludeAgendaIDColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IncludeAgendaID' in table 'Attachment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttachment.IncludeAgendaIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IncludeLetterID() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableAttachment.IncludeLetterIDColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IncludeLetterID' in table 'Attachment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttachment.IncludeLetterIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IncludeRange() As String
            Get
                Try 
                    Return CType(Me(Me.tableAttachment.IncludeRangeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IncludeRange' in table 'Attachment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAttachment.IncludeRangeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
