Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements ILookupResolver
    
    Partial Public Class AgendaItemDataTable
        Inherits Global.System.Data.TypedTableBase(Of AgendaItemRow)
        
        Private columnAgendaItemID As Global.System.Data.DataColumn
        
        Private columnAgendaID As Global.System.Data.DataColumn
        
        Private columnParentItemID As Global.System.Data.DataColumn
        
        Private columnItemNum As Global.System.Data.DataColumn
        
        Private columnSort As Global.System.Data.DataColumn
        
        Private columnDoNotNumber As Global.System.Data.DataColumn
        
        Private columnContinuousNumbering As Global.System.Data.DataColumn
        
        Private columnOutlineFormatID As Global.System.Data.DataColumn
        
        Private columnStart As Global.System.Data.DataColumn
        
        Private columnDuration As Global.System.Data.DataColumn
        
        Private columnPageNum As Global.System.Data.DataColumn
        
        Private columnPageNumAppendix As Global.System.Data.DataColumn
        
        Private columnPageNumPublic As Global.System.Data.DataColumn
        
        Private columnPageNumPublicAppendix As Global.System.Data.DataColumn
        
        Private columnPageNumBoard As Global.System.Data.DataColumn
        
        Private columnPageNumBoardAppendix As Global.System.Data.DataColumn
        
        Private columnPageNumStaff As Global.System.Data.DataColumn
        
        Private columnPageNumStaffAppendix As Global.System.Data.DataColumn
        
        Private columnMinutesItemTypeID As Global.System.Data.DataColumn
        
        Private columnResolutionID As Global.System.Data.DataColumn
        
        Private columnPublicHearingID As Global.System.Data.DataColumn
        
        Private columnCommunicationID As Global.System.Data.DataColumn
        
        Private columnAcceptMinutesID As Global.System.Data.DataColumn
        
        Private columnAttachmentID As Global.System.Data.DataColumn
        
        Private columnSpeakerSignupID As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnGUIExpanded As Global.System.Data.DataColumn
        
        Private columnFileFormat As Global.System.Data.DataColumn
        
        Private columnFileUpdated As Global.System.Data.DataColumn
        
        Private columnFileData As Global.System.Data.DataColumn
        
        Private columnTagID As Global.System.Data.DataColumn
        
        Private columnAgendaItemUID As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event AgendaItemRowChanged As AgendaItemRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event AgendaItemRowDeleting As AgendaItemRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event AgendaItemRowDeleted As AgendaItemRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddAgendaItemRow(ByVal row As AgendaItemRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddAgendaItemRow( _
                    ByVal parentAgendaRowByAgendaAgendaItem As AgendaRow,  _
                    ByVal parentAgendaItemRowByAgendaItemAgendaItem As AgendaItemRow,  _
                    ByVal ItemNum As Short,  _
                    ByVal Sort As Short,  _
                    ByVal DoNotNumber As Boolean,  _
                    ByVal ContinuousNumbering As Boolean,  _
                    ByVal parentOutlineFormatRowByOutlineFormatAgendaItem As OutlineFormatRow,  _
                    ByVal Start As Date,  _
                    ByVal Duration As Integer,  _
                    ByVal PageNum As Short,  _
                    ByVal PageNumAppendix As Short,  _
                    ByVal PageNumPublic As Short,  _
                    ByVal PageNumPublicAppendix As Short,  _
                    ByVal PageNumBoard As Short,  _
                    ByVal PageNumBoardAppendix As Short,  _
                    ByVal PageNumStaff As Short,  _
                    ByVal PageNumStaffAppendix As Short,  _
                    ByVal parentMinutesItemTypeRowByMinutesItemTypeAgendaItem As MinutesItemTypeRow,  _
                    ByVal ResolutionID As Integer,  _
                    ByVal PublicHearingID As Integer,  _
                    ByVal CommunicationID As Integer,  _
                    ByVal AcceptMinutesID As Integer,  _
                    ByVal parentAttachmentRowByAttachmentAgendaItem As AttachmentRow,  _
                    ByVal parentSpeakerSignupRowByFK_SpeakerSignup_AgendaItem As SpeakerSignupRow,  _
                    ByVal Title As String,  _
                    ByVal GUIExpanded As Boolean,  _
                    ByVal FileFormat As String,  _
                    ByVal FileUpdated As Date,  _
                    ByVal FileData() As Byte,  _
                    ByVal TagID As Short,  _
                    ByVal AgendaItemUID As String) As AgendaItemRow
            Dim rowAgendaItemRow As AgendaItemRow = CType(Me.NewRow,AgendaItemRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Nothing, ItemNum, Sort, DoNotNumber, ContinuousNumbering, Nothing, Start, Duration, PageNum, PageNumAppendix, PageNumPublic, PageNumPublicAppendix, PageNumBoard, PageNumBoardAppendix, PageNumStaff, PageNumStaffAppendix, Nothing, ResolutionID, PublicHearingID, CommunicationID, AcceptMinutesID, Nothing, Nothing, Title, GUIExpanded, FileFormat, FileUpdated, FileData, TagID, AgendaItemUID}
            If (Not (parentAgendaRowByAgendaAgendaItem) Is Nothing) Then
                columnValuesArray(1) = parentAgendaRowByAgendaAgendaItem(0)
            End If
            If (Not (parentAgendaItemRowByAgendaItemAgendaItem) Is Nothing) Then
                columnValuesArray(2) = parentAgendaItemRowByAgendaItemAgendaItem(0)
            End If
            If (Not (parentOutlineFormatRowByOutlineFormatAgendaItem) Is Nothing) Then
                columnValuesArray(7) = parentOutlineFormatRowByOutlineFormatAgendaItem(0)
            End If
            If (Not (parentMinutesItemTypeRowByMinutesItemTypeAgendaItem) Is Nothing) Then
                columnValuesArray(18) = parentMinutesItemTypeRowByMinutesItemTypeAgendaItem(0)
            End If
            If (Not (parentAttachmentRowByAttachmentAgendaItem) Is Nothing) Then
                columnValuesArray(23) = parentAttachmentRowByAttachmentAgendaItem(0)
            End If
            If (Not (parentSpeakerSignupRowByFK_SpeakerSignup_AgendaItem) Is Nothing) Then
                columnValuesArray(24) = parentSpeakerSignupRowByFK_SpeakerSignup_AgendaItem(0)
            End If
            rowAgendaItemRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAgendaItemRow)
            Return rowAgendaItemRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByAgendaItemID(ByVal AgendaItemID As Long) As AgendaItemRow
            Return CType(Me.Rows.Find(New Object() {AgendaItemID}),AgendaItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AgendaItemDataTable = CType(MyBase.Clone,AgendaItemDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AgendaItemDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAgendaItemID = MyBase.Columns("AgendaItemID")
            Me.columnAgendaID = MyBase.Columns("AgendaID")
            Me.columnParentItemID = MyBase.Columns("ParentItemID")
            Me.columnItemNum = MyBase.Columns("ItemNum")
            Me.columnSort = MyBase.Columns("Sort")
            Me.columnDoNotNumber = MyBase.Columns("DoNotNumber")
            Me.columnContinuousNumbering = MyBase.Columns("ContinuousNumbering")
            Me.columnOutlineFormatID = MyBase.Columns("OutlineFormatID")
            Me.columnStart = MyBase.Columns("Start")
            Me.columnDuration = MyBase.Columns("Duration")
            Me.columnPageNum = MyBase.Columns("PageNum")
            Me.columnPageNumAppendix = MyBase.Columns("PageNumAppendix")
            Me.columnPageNumPublic = MyBase.Columns("PageNumPublic")
            Me.columnPageNumPublicAppendix = MyBase.Columns("PageNumPublicAppendix")
            Me.columnPageNumBoard = MyBase.Columns("PageNumBoard")
            Me.columnPageNumBoardAppendix = MyBase.Columns("PageNumBoardAppendix")
            Me.columnPageNumStaff = MyBase.Columns("PageNumStaff")
            Me.columnPageNumStaffAppendix = MyBase.Columns("PageNumStaffAppendix")
            Me.columnMinutesItemTypeID = MyBase.Columns("MinutesItemTypeID")
            Me.columnResolutionID = MyBase.Columns("ResolutionID")
            Me.columnPublicHearingID = MyBase.Columns("PublicHearingID")
            Me.columnCommunicationID = MyBase.Columns("CommunicationID")
            Me.columnAcceptMinutesID = MyBase.Columns("AcceptMinutesID")
            Me.columnAttachmentID = MyBase.Columns("AttachmentID")
            Me.columnSpeakerSignupID = MyBase.Columns("SpeakerSignupID")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnGUIExpanded = MyBase.Columns("GUIExpanded")
            Me.columnFileFormat = MyBase.Columns("FileFormat")
            Me.columnFileUpdated = MyBase.Columns("FileUpdated")
            Me.columnFileData = MyBase.Columns("FileData")
            Me.columnTagID = MyBase.Columns("TagID")
            Me.columnAgendaItemUID = MyBase.Columns("AgendaItemUID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAgendaItemID = New Global.System.Data.DataColumn("AgendaItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgendaItemID)
            Me.columnAgendaID = New Global.System.Data.DataColumn("AgendaID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgendaID)
            Me.columnParentItemID = New Global.System.Data.DataColumn("ParentItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentItemID)
            Me.columnItemNum = New Global.System.Data.DataColumn("ItemNum", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNum)
            Me.columnSort = New Global.System.Data.DataColumn("Sort", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSort)
            Me.columnDoNotNumber = New Global.System.Data.DataColumn("DoNotNumber", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDoNotNumber)
            Me.columnContinuousNumbering = New Global.System.Data.DataColumn("ContinuousNumbering", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContinuousNumbering)
            Me.columnOutlineFormatID = New Global.System.Data.DataColumn("OutlineFormatID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutlineFormatID)
            Me.columnStart = New Global.System.Data.DataColumn("Start", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStart)
            Me.columnDuration = New Global.System.Data.DataColumn("Duration", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuration)
            Me.columnPageNum = New Global.System.Data.DataColumn("PageNum", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageNum)
            Me.columnPageNumAppendix = New Global.System.Data.DataColumn("PageNumAppendix", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageNumAppendix)
            Me.columnPageNumPublic = New Global.System.Data.DataColumn("PageNumPublic", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageNumPublic)
            Me.columnPageNumPublicAppendix = New Global.System.Data.DataColumn("PageNumPublicAppendix", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageNumPublicAppendix)
            Me.columnPageNumBoard = New Global.System.Data.DataColumn("PageNumBoard", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageNumBoard)
            Me.columnPageNumBoardAppendix = New Global.System.Data.DataColumn("PageNumBoardAppendix", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageNumBoardAppendix)
            Me.columnPageNumStaff = New Global.System.Data.DataColumn("PageNumStaff", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageNumStaff)
            Me.columnPageNumStaffAppendix = New Global.System.Data.DataColumn("PageNumStaffAppendix", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPageNumStaffAppendix)
            Me.columnMinutesItemTypeID = New Global.System.Data.DataColumn("MinutesItemTypeID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinutesItemTypeID)
            Me.columnResolutionID = New Global.System.Data.DataColumn("ResolutionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResolutionID)
            Me.columnPublicHearingID = New Global.System.Data.DataColumn("PublicHearingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPublicHearingID)
            Me.columnCommunicationID = New Global.System.Data.DataColumn("CommunicationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommunicationID)
            Me.columnAcceptMinutesID = New Global.System.Data.DataColumn("AcceptMinutesID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcceptMinutesID)
            Me.columnAttachmentID = New Global.System.Data.DataColumn("AttachmentID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttachmentID)
            Me.columnSpeakerSignupID = New Global.System.Data.DataColumn("SpeakerSignupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpeakerSignupID)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnGUIExpanded = New Global.System.Data.DataColumn("GUIExpanded", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGUIExpanded)
            Me.columnFileFormat = New Global.System.Data.DataColumn("FileFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileFormat)
            Me.columnFileUpdated = New Global.System.Data.DataColumn("FileUpdated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileUpdated)
            Me.columnFileData = New Global.System.Data.DataColumn("FileData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileData)
            Me.columnTagID = New Global.System.Data.DataColumn("TagID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagID)
            Me.columnAgendaItemUID = New Global.System.Data.DataColumn("AgendaItemUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgendaItemUID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_AgendaItem", New Global.System.Data.DataColumn() {Me.columnAgendaItemID}, true))
            Me.columnAgendaItemID.AutoIncrement = true
            Me.columnAgendaItemID.AutoIncrementSeed = -1
            Me.columnAgendaItemID.AutoIncrementStep = -1
            Me.columnAgendaItemID.AllowDBNull = false
            Me.columnAgendaItemID.ReadOnly = true
            Me.columnAgendaItemID.Unique = true
            Me.columnAgendaID.AllowDBNull = false
            Me.columnItemNum.AllowDBNull = false
            Me.columnSort.AllowDBNull = false
            Me.columnSort.DefaultValue = CType(0,Short)
            Me.columnDoNotNumber.DefaultValue = false
            Me.columnContinuousNumbering.DefaultValue = false
            Me.columnOutlineFormatID.DefaultValue = CType(10,Byte)
            Me.columnGUIExpanded.DefaultValue = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewAgendaItemRow() As AgendaItemRow
            Return CType(Me.NewRow,AgendaItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AgendaItemRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AgendaItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AgendaItemRowChangedEvent) Is Nothing) Then
                RaiseEvent AgendaItemRowChanged(Me, New AgendaItemRowChangeEvent(CType(e.Row,AgendaItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AgendaItemRowChangingEvent) Is Nothing) Then
                RaiseEvent AgendaItemRowChanging(Me, New AgendaItemRowChangeEvent(CType(e.Row,AgendaItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AgendaItemRowDeletedEvent) Is Nothing) Then
                RaiseEvent AgendaItemRowDeleted(Me, New AgendaItemRowChangeEvent(CType(e.Row,AgendaItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AgendaItemRowDeletingEvent) Is Nothing) Then
                RaiseEvent AgendaItemRowDeleting(Me, New AgendaItemRowChangeEvent(CType(e.Row,AgendaItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveAgendaItemRow(ByVal row As AgendaItemRow)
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
            attribute2.FixedValue = "AgendaItemDataTable"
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
    Partial Public Class PublicHearingDataTable
        Inherits Global.System.Data.TypedTableBase(Of PublicHearingRow)
        
        Private columnPublicHearingID As Global.System.Data.DataColumn
        
        Private columnOriginResolutionID As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnShortTitle As Global.System.Data.DataColumn
        
        Private columnMeetingID As Global.System.Data.DataColumn
        
        Private columnPublicHearingStatusID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PublicHearing"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PublicHearingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPublicHearingID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property OriginResolutionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOriginResolutionID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ShortTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShortTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MeetingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PublicHearingStatusIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPublicHearingStatusID
            End Get
        End Property
        
    End Class
    
End Class
