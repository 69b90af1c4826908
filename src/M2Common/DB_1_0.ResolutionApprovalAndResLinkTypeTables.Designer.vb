Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ResolutionApprovalDataTable
        Inherits Global.System.Data.TypedTableBase(Of ResolutionApprovalRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property StatusUpdatedConnectionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatusUpdatedConnectionID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CommentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IsConcurrentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsConcurrent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ResolutionApprovalRow
            Get
                Return CType(Me.Rows(index),ResolutionApprovalRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddResolutionApprovalRow(ByVal row As ResolutionApprovalRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddResolutionApprovalRow(ByVal parentResolutionRowByResolutionResolutionApproval As ResolutionRow, ByVal parentAttachmentRowByAttachmentResolutionApproval As AttachmentRow, ByVal StageNum As Byte, ByVal parentWorkItemTypeRowByWorkItemTypeResolutionApproval As WorkItemTypeRow, ByVal Description As String, ByVal Instructions As String, ByVal parentDepartmentRowByDepartmentResolutionApproval As DepartmentRow, ByVal parentUserAccountRowByUserAccountResolutionApproval As UserAccountRow, ByVal DueDate As Date, ByVal parentMeetingRowByMeetingResolutionApproval As MeetingRow, ByVal MeetingFixed As Boolean, ByVal parentMeetingSegmentRowByMeetingSegmentResolutionApproval As MeetingSegmentRow, ByVal OriginWorkItemID As Integer, ByVal OriginTargetMeeting As Boolean, ByVal OriginCategoryID As Integer, ByVal OriginDepartmentID As Integer, ByVal parentMinutesItemRowByFK_MinutesItem_ResolutionApproval As MinutesItemRow, ByVal ResolutionApprovalStatusID As Byte, ByVal Updated As Date, ByVal parentUserAccountRowByUserAccountResolutionApproval_Updated As UserAccountRow, ByVal StatusUpdated As Date, ByVal StatusUpdatedUserID As Integer, ByVal StatusUpdatedConnectionID As Long, ByVal Comment As String, ByVal IsConcurrent As Boolean) As ResolutionApprovalRow
            Dim rowResolutionApprovalRow As ResolutionApprovalRow = CType(Me.NewRow,ResolutionApprovalRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Nothing, StageNum, Nothing, Description, Instructions, Nothing, Nothing, DueDate, Nothing, MeetingFixed, Nothing, OriginWorkItemID, OriginTargetMeeting, OriginCategoryID, OriginDepartmentID, Nothing, ResolutionApprovalStatusID, Updated, Nothing, StatusUpdated, StatusUpdatedUserID, StatusUpdatedConnectionID, Comment, IsConcurrent}
            If (Not (parentResolutionRowByResolutionResolutionApproval) Is Nothing) Then
                columnValuesArray(1) = parentResolutionRowByResolutionResolutionApproval(0)
            End If
            If (Not (parentAttachmentRowByAttachmentResolutionApproval) Is Nothing) Then
                columnValuesArray(2) = parentAttachmentRowByAttachmentResolutionApproval(0)
            End If
            If (Not (parentWorkItemTypeRowByWorkItemTypeResolutionApproval) Is Nothing) Then
                columnValuesArray(4) = parentWorkItemTypeRowByWorkItemTypeResolutionApproval(0)
            End If
            If (Not (parentDepartmentRowByDepartmentResolutionApproval) Is Nothing) Then
                columnValuesArray(7) = parentDepartmentRowByDepartmentResolutionApproval(0)
            End If
            If (Not (parentUserAccountRowByUserAccountResolutionApproval) Is Nothing) Then
                columnValuesArray(8) = parentUserAccountRowByUserAccountResolutionApproval(0)
            End If
            If (Not (parentMeetingRowByMeetingResolutionApproval) Is Nothing) Then
                columnValuesArray(10) = parentMeetingRowByMeetingResolutionApproval(0)
            End If
            If (Not (parentMeetingSegmentRowByMeetingSegmentResolutionApproval) Is Nothing) Then
                columnValuesArray(12) = parentMeetingSegmentRowByMeetingSegmentResolutionApproval(0)
            End If
            If (Not (parentMinutesItemRowByFK_MinutesItem_ResolutionApproval) Is Nothing) Then
                columnValuesArray(17) = parentMinutesItemRowByFK_MinutesItem_ResolutionApproval(0)
            End If
            If (Not (parentUserAccountRowByUserAccountResolutionApproval_Updated) Is Nothing) Then
                columnValuesArray(20) = parentUserAccountRowByUserAccountResolutionApproval_Updated(0)
            End If
            rowResolutionApprovalRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowResolutionApprovalRow)
            Return rowResolutionApprovalRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByResolutionApprovalID(ByVal ResolutionApprovalID As Long) As ResolutionApprovalRow
            Return CType(Me.Rows.Find(New Object() {ResolutionApprovalID}),ResolutionApprovalRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ResolutionApprovalDataTable = CType(MyBase.Clone,ResolutionApprovalDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ResolutionApprovalDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnResolutionApprovalID = MyBase.Columns("ResolutionApprovalID")
            Me.columnResolutionID = MyBase.Columns("ResolutionID")
            Me.columnAttachmentID = MyBase.Columns("AttachmentID")
            Me.columnStageNum = MyBase.Columns("StageNum")
            Me.columnWorkItemTypeID = MyBase.Columns("WorkItemTypeID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnInstructions = MyBase.Columns("Instructions")
            Me.columnDepartmentID = MyBase.Columns("DepartmentID")
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnDueDate = MyBase.Columns("DueDate")
            Me.columnMeetingID = MyBase.Columns("MeetingID")
            Me.columnMeetingFixed = MyBase.Columns("MeetingFixed")
            Me.columnMeetingSegmentID = MyBase.Columns("MeetingSegmentID")
            Me.columnOriginWorkItemID = MyBase.Columns("OriginWorkItemID")
            Me.columnOriginTargetMeeting = MyBase.Columns("OriginTargetMeeting")
            Me.columnOriginCategoryID = MyBase.Columns("OriginCategoryID")
            Me.columnOriginDepartmentID = MyBase.Columns("OriginDepartmentID")
            Me.columnOriginMinutesItemID = MyBase.Columns("OriginMinutesItemID")
            Me.columnResolutionApprovalStatusID = MyBase.Columns("ResolutionApprovalStatusID")
            Me.columnUpdated = MyBase.Columns("Updated")
            Me.columnUpdatedUserID = MyBase.Columns("UpdatedUserID")
            Me.columnStatusUpdated = MyBase.Columns("StatusUpdated")
            Me.columnStatusUpdatedUserID = MyBase.Columns("StatusUpdatedUserID")
            Me.columnStatusUpdatedConnectionID = MyBase.Columns("StatusUpdatedConnectionID")
            Me.columnComment = MyBase.Columns("Comment")
            Me.columnIsConcurrent = MyBase.Columns("IsConcurrent")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnResolutionApprovalID = New Global.System.Data.DataColumn("ResolutionApprovalID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResolutionApprovalID)
            Me.columnResolutionID = New Global.System.Data.DataColumn("ResolutionID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResolutionID)
            Me.columnAttachmentID = New Global.System.Data.DataColumn("AttachmentID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttachmentID)
            Me.columnStageNum = New Global.System.Data.DataColumn("StageNum", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStageNum)
            Me.columnWorkItemTypeID = New Global.System.Data.DataColumn("WorkItemTypeID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkItemTypeID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnInstructions = New Global.System.Data.DataColumn("Instructions", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInstructions)
            Me.columnDepartmentID = New Global.System.Data.DataColumn("DepartmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentID)
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnDueDate = New Global.System.Data.DataColumn("DueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueDate)
            Me.columnMeetingID = New Global.System.Data.DataColumn("MeetingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingID)
            Me.columnMeetingFixed = New Global.System.Data.DataColumn("MeetingFixed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingFixed)
            Me.columnMeetingSegmentID = New Global.System.Data.DataColumn("MeetingSegmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingSegmentID)
            Me.columnOriginWorkItemID = New Global.System.Data.DataColumn("OriginWorkItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginWorkItemID)
            Me.columnOriginTargetMeeting = New Global.System.Data.DataColumn("OriginTargetMeeting", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginTargetMeeting)
            Me.columnOriginCategoryID = New Global.System.Data.DataColumn("OriginCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginCategoryID)
            Me.columnOriginDepartmentID = New Global.System.Data.DataColumn("OriginDepartmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginDepartmentID)
            Me.columnOriginMinutesItemID = New Global.System.Data.DataColumn("OriginMinutesItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginMinutesItemID)
            Me.columnResolutionApprovalStatusID = New Global.System.Data.DataColumn("ResolutionApprovalStatusID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResolutionApprovalStatusID)
            Me.columnUpdated = New Global.System.Data.DataColumn("Updated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdated)
            Me.columnUpdatedUserID = New Global.System.Data.DataColumn("UpdatedUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedUserID)
            Me.columnStatusUpdated = New Global.System.Data.DataColumn("StatusUpdated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusUpdated)
            Me.columnStatusUpdatedUserID = New Global.System.Data.DataColumn("StatusUpdatedUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusUpdatedUserID)
            Me.columnStatusUpdatedConnectionID = New Global.System.Data.DataColumn("StatusUpdatedConnectionID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusUpdatedConnectionID)
            Me.columnComment = New Global.System.Data.DataColumn("Comment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComment)
            Me.columnIsConcurrent = New Global.System.Data.DataColumn("IsConcurrent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsConcurrent)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_ResolutionApproval", New Global.System.Data.DataColumn() {Me.columnResolutionApprovalID}, true))
            Me.columnResolutionApprovalID.AutoIncrement = true
            Me.columnResolutionApprovalID.AutoIncrementSeed = -1
            Me.columnResolutionApprovalID.AutoIncrementStep = -1
            Me.columnResolutionApprovalID.AllowDBNull = false
            Me.columnResolutionApprovalID.ReadOnly = true
            Me.columnResolutionApprovalID.Unique = true
            Me.columnResolutionID.AllowDBNull = false
            Me.columnOriginTargetMeeting.AllowDBNull = false
            Me.columnOriginTargetMeeting.DefaultValue = CType(false,Boolean)
            Me.columnResolutionApprovalStatusID.AllowDBNull = false
            Me.columnResolutionApprovalStatusID.DefaultValue = CType(10,Byte)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewResolutionApprovalRow() As ResolutionApprovalRow
            Return CType(Me.NewRow,ResolutionApprovalRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ResolutionApprovalRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ResolutionApprovalRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ResolutionApprovalRowChanged(Me, New ResolutionApprovalRowChangeEvent(CType(e.Row,ResolutionApprovalRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ResolutionApprovalRowChanging(Me, New ResolutionApprovalRowChangeEvent(CType(e.Row,ResolutionApprovalRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ResolutionApprovalRowDeleted(Me, New ResolutionApprovalRowChangeEvent(CType(e.Row,ResolutionApprovalRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ResolutionApprovalRowDeleting(Me, New ResolutionApprovalRowChangeEvent(CType(e.Row,ResolutionApprovalRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveResolutionApprovalRow(ByVal row As ResolutionApprovalRow)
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
            attribute2.FixedValue = "ResolutionApprovalDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ResLinkTypeDataTable
        Inherits Global.System.Data.TypedTableBase(Of ResLinkTypeRow)
        
        Private columnResLinkTypeID As Global.System.Data.DataColumn
        
        Private columnResLinkTypeName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ResLinkType"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ResLinkTypeRowChanging As ResLinkTypeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ResLinkTypeRowChanged As ResLinkTypeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ResLinkTypeRowDeleting As ResLinkTypeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ResLinkTypeRowDeleted As ResLinkTypeRowChangeEventHandler
        
    End Class
    
End Class
