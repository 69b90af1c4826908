Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MinutesItemDataTable
        Inherits Global.System.Data.TypedTableBase(Of MinutesItemRow)
        
        Private columnMinutesItemID As Global.System.Data.DataColumn
        
        Private columnMinutesID As Global.System.Data.DataColumn
        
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
        
        Private columnAcceptMinutesID As Global.System.Data.DataColumn
        
        Private columnCommunicationID As Global.System.Data.DataColumn
        
        Private columnAttachmentID As Global.System.Data.DataColumn
        
        Private columnSpeakerSignupID As Global.System.Data.DataColumn
        
        Private columnVoteResultID As Global.System.Data.DataColumn
        
        Private columnNextMeetingID As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnGUIExpanded As Global.System.Data.DataColumn
        
        Private columnFileFormat As Global.System.Data.DataColumn
        
        Private columnFileUpdated As Global.System.Data.DataColumn
        
        Private columnFileData As Global.System.Data.DataColumn
        
        Private columnMediaPosition As Global.System.Data.DataColumn
        
        Private columnFlagStatusID As Global.System.Data.DataColumn
        
        Private columnTagID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddMinutesItemRow(ByVal parentMinutesRowByMinutesMinutesItem As MinutesRow, ByVal parentMinutesItemRowByMinutesItemMinutesItem As MinutesItemRow, ByVal ItemNum As Short, ByVal Sort As Short, ByVal DoNotNumber As Boolean, ByVal ContinuousNumbering As Boolean, ByVal parentOutlineFormatRowByOutlineFormatMinutesItem As OutlineFormatRow, ByVal Start As Date, ByVal Duration As Integer, ByVal PageNum As Short, ByVal PageNumAppendix As Short, ByVal PageNumPublic As Short, ByVal PageNumPublicAppendix As Short, ByVal PageNumBoard As Short, ByVal PageNumBoardAppendix As Short, ByVal PageNumStaff As Short, ByVal PageNumStaffAppendix As Short, ByVal parentMinutesItemTypeRowByMinutesItemTypeMinutesItem As MinutesItemTypeRow, ByVal parentResolutionRowByResolutionMinutesItem As ResolutionRow, ByVal PublicHearingID As Integer, ByVal AcceptMinutesID As Integer, ByVal CommunicationID As Integer, ByVal parentAttachmentRowByAttachmentMinutesItem As AttachmentRow, ByVal parentSpeakerSignupRowByFK_SpeakerSignup_MinutesItem As SpeakerSignupRow, ByVal parentVoteResultRowByVoteResultMinutesItem As VoteResultRow, ByVal NextMeetingID As Integer, ByVal Title As String, ByVal GUIExpanded As Boolean, ByVal FileFormat As String, ByVal FileUpdated As Date, ByVal FileData() As Byte, ByVal MediaPosition As Decimal, ByVal parentFlagStatusRowByFlagStatusMinutesItem As FlagStatusRow, ByVal TagID As Short) As MinutesItemRow
            Dim rowMinutesItemRow As MinutesItemRow = CType(Me.NewRow,MinutesItemRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Nothing, ItemNum, Sort, DoNotNumber, ContinuousNumbering, Nothing, Start, Duration, PageNum, PageNumAppendix, PageNumPublic, PageNumPublicAppendix, PageNumBoard, PageNumBoardAppendix, PageNumStaff, PageNumStaffAppendix, Nothing, Nothing, PublicHearingID, AcceptMinutesID, CommunicationID, Nothing, Nothing, Nothing, NextMeetingID, Title, GUIExpanded, FileFormat, FileUpdated, FileData, MediaPosition, Nothing, TagID}
            If (Not (parentMinutesRowByMinutesMinutesItem) Is Nothing) Then
                columnValuesArray(1) = parentMinutesRowByMinutesMinutesItem(0)
            End If
            If (Not (parentMinutesItemRowByMinutesItemMinutesItem) Is Nothing) Then
                columnValuesArray(2) = parentMinutesItemRowByMinutesItemMinutesItem(0)
            End If
            If (Not (parentOutlineFormatRowByOutlineFormatMinutesItem) Is Nothing) Then
                columnValuesArray(7) = parentOutlineFormatRowByOutlineFormatMinutesItem(0)
            End If
            If (Not (parentMinutesItemTypeRowByMinutesItemTypeMinutesItem) Is Nothing) Then
                columnValuesArray(18) = parentMinutesItemTypeRowByMinutesItemTypeMinutesItem(0)
            End If
            If (Not (parentResolutionRowByResolutionMinutesItem) Is Nothing) Then
                columnValuesArray(19) = parentResolutionRowByResolutionMinutesItem(0)
            End If
            If (Not (parentAttachmentRowByAttachmentMinutesItem) Is Nothing) Then
                columnValuesArray(23) = parentAttachmentRowByAttachmentMinutesItem(0)
            End If
            If (Not (parentSpeakerSignupRowByFK_SpeakerSignup_MinutesItem) Is Nothing) Then
                columnValuesArray(24) = parentSpeakerSignupRowByFK_SpeakerSignup_MinutesItem(0)
            End If
            If (Not (parentVoteResultRowByVoteResultMinutesItem) Is Nothing) Then
                columnValuesArray(25) = parentVoteResultRowByVoteResultMinutesItem(0)
            End If
            If (Not (parentFlagStatusRowByFlagStatusMinutesItem) Is Nothing) Then
                columnValuesArray(33) = parentFlagStatusRowByFlagStatusMinutesItem(0)
            End If
            rowMinutesItemRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMinutesItemRow)
            Return rowMinutesItemRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByMinutesItemID(ByVal MinutesItemID As Long) As MinutesItemRow
            Return CType(Me.Rows.Find(New Object() {MinutesItemID}),MinutesItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MinutesItemDataTable = CType(MyBase.Clone,MinutesItemDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MinutesItemDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMinutesItemID = MyBase.Columns("MinutesItemID")
            Me.columnMinutesID = MyBase.Columns("MinutesID")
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
            Me.columnAcceptMinutesID = MyBase.Columns("AcceptMinutesID")
            Me.columnCommunicationID = MyBase.Columns("CommunicationID")
            Me.columnAttachmentID = MyBase.Columns("AttachmentID")
            Me.columnSpeakerSignupID = MyBase.Columns("SpeakerSignupID")
            Me.columnVoteResultID = MyBase.Columns("VoteResultID")
            Me.columnNextMeetingID = MyBase.Columns("NextMeetingID")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnGUIExpanded = MyBase.Columns("GUIExpanded")
            Me.columnFileFormat = MyBase.Columns("FileFormat")
            Me.columnFileUpdated = MyBase.Columns("FileUpdated")
            Me.columnFileData = MyBase.Columns("FileData")
            Me.columnMediaPosition = MyBase.Columns("MediaPosition")
            Me.columnFlagStatusID = MyBase.Columns("FlagStatusID")
            Me.columnTagID = MyBase.Columns("TagID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMinutesItemID = New Global.System.Data.DataColumn("MinutesItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinutesItemID)
            Me.columnMinutesID = New Global.System.Data.DataColumn("MinutesID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinutesID)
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
            Me.columnResolutionID = New Global.System.Data.DataColumn("ResolutionID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResolutionID)
            Me.columnPublicHearingID = New Global.System.Data.DataColumn("PublicHearingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPublicHearingID)
            Me.columnAcceptMinutesID = New Global.System.Data.DataColumn("AcceptMinutesID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcceptMinutesID)
            Me.columnCommunicationID = New Global.System.Data.DataColumn("CommunicationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommunicationID)
            Me.columnAttachmentID = New Global.System.Data.DataColumn("AttachmentID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAttachmentID)
            Me.columnSpeakerSignupID = New Global.System.Data.DataColumn("SpeakerSignupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpeakerSignupID)
            Me.columnVoteResultID = New Global.System.Data.DataColumn("VoteResultID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoteResultID)
            Me.columnNextMeetingID = New Global.System.Data.DataColumn("NextMeetingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNextMeetingID)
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
            Me.columnMediaPosition = New Global.System.Data.DataColumn("MediaPosition", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaPosition)
            Me.columnFlagStatusID = New Global.System.Data.DataColumn("FlagStatusID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlagStatusID)
            Me.columnTagID = New Global.System.Data.DataColumn("TagID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTagID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_MinutesItem", New Global.System.Data.DataColumn() {Me.columnMinutesItemID}, true))
            Me.columnMinutesItemID.AutoIncrement = true
            Me.columnMinutesItemID.AutoIncrementSeed = -1
            Me.columnMinutesItemID.AutoIncrementStep = -1
            Me.columnMinutesItemID.AllowDBNull = false
            Me.columnMinutesItemID.ReadOnly = true
            Me.columnMinutesItemID.Unique = true
            Me.columnMinutesID.AllowDBNull = false
            Me.columnItemNum.AllowDBNull = false
            Me.columnSort.AllowDBNull = false
            Me.columnSort.DefaultValue = CType(0,Short)
            Me.columnDoNotNumber.DefaultValue = false
            Me.columnContinuousNumbering.AllowDBNull = false
            Me.columnContinuousNumbering.DefaultValue = false
            Me.columnOutlineFormatID.DefaultValue = CType(10,Byte)
            Me.columnMinutesItemTypeID.AllowDBNull = false
            Me.columnGUIExpanded.AllowDBNull = false
            Me.columnGUIExpanded.DefaultValue = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewMinutesItemRow() As MinutesItemRow
            Return CType(Me.NewRow,MinutesItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MinutesItemRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MinutesItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MinutesItemRowChangedEvent) Is Nothing) Then
                RaiseEvent MinutesItemRowChanged(Me, New MinutesItemRowChangeEvent(CType(e.Row,MinutesItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MinutesItemRowChangingEvent) Is Nothing) Then
                RaiseEvent MinutesItemRowChanging(Me, New MinutesItemRowChangeEvent(CType(e.Row,MinutesItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MinutesItemRowDeletedEvent) Is Nothing) Then
                RaiseEvent MinutesItemRowDeleted(Me, New MinutesItemRowChangeEvent(CType(e.Row,MinutesItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MinutesItemRowDeletingEvent) Is Nothing) Then
                RaiseEvent MinutesItemRowDeleting(Me, New MinutesItemRowChangeEvent(CType(e.Row,MinutesItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveMinutesItemRow(ByVal row As MinutesItemRow)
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
            attribute2.FixedValue = "MinutesItemDataTable"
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
    Partial Public Class MinutesItemVoteDataTable
        Inherits Global.System.Data.TypedTableBase(Of MinutesItemVoteRow)
        
        Private columnMinutesItemVoteID As Global.System.Data.DataColumn
        
        Private columnMinutesItemID As Global.System.Data.DataColumn
        
        Private columnUserID As Global.System.Data.DataColumn
        
        Private columnVoteID As Global.System.Data.DataColumn
        
        Private columnVoterRoleID As Global.System.Data.DataColumn
        
        Public Function [SelectT](ByVal [where] As String, Optional ByVal sort As String = "", Optional ByVal view As DataViewRowState = DataViewRowState.None) As MinutesItemVoteRow()
            Return DBExtensions.FindTableRows(Of MinutesItemVoteRow)(Me, [where], sort, view).ToArray()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MinutesItemVote"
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
        Public ReadOnly Property MinutesItemVoteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMinutesItemVoteID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MinutesItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMinutesItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VoteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoteID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VoterRoleIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoterRoleID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As MinutesItemVoteRow
            Get
                Return CType(Me.Rows(index),MinutesItemVoteRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MinutesItemVoteRowChanging As MinutesItemVoteRowChangeEventHandler
        
    End Class
    
End Class
