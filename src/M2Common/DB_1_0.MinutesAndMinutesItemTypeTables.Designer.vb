Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements Global.M2Common.ILookupResolver
    
    Partial Public Class MinutesDataTable
        Inherits Global.System.Data.TypedTableBase(Of MinutesRow)
        
        Private columnMinutesID As Global.System.Data.DataColumn
        
        Private columnMeetingID As Global.System.Data.DataColumn
        
        Private columnAutoLockAddedDocuments As Global.System.Data.DataColumn
        
        Private columnOutlineFormatID As Global.System.Data.DataColumn
        
        Private columnOpenedUserID As Global.System.Data.DataColumn
        
        Private columnOpened As Global.System.Data.DataColumn
        
        Private columnMinutesStatusID As Global.System.Data.DataColumn
        
        Private columnClosed As Global.System.Data.DataColumn
        
        Private columnFileFormat As Global.System.Data.DataColumn
        
        Private columnGenerated As Global.System.Data.DataColumn
        
        Private columnFileFormatPublic As Global.System.Data.DataColumn
        
        Private columnFileFormatStaff As Global.System.Data.DataColumn
        
        Private columnFileFormatBoard As Global.System.Data.DataColumn
        
        Private columnFinalized As Global.System.Data.DataColumn
        
        Private columnWebUpload As Global.System.Data.DataColumn
        
        Private columnWebUploadVersions As Global.System.Data.DataColumn
        
        Private columnLetters As Global.System.Data.DataColumn
        
        Private columnAcceptMeetingID As Global.System.Data.DataColumn
        
        Private columnUpdated As Global.System.Data.DataColumn
        
        Private columnUpdatedUserID As Global.System.Data.DataColumn
        
        Private columnFileUpdated As Global.System.Data.DataColumn
        
        Private columnFileData As Global.System.Data.DataColumn
        
        Private columnFileUpdatedPublic As Global.System.Data.DataColumn
        
        Private columnFileDataPublic As Global.System.Data.DataColumn
        
        Private columnFileUpdatedBoard As Global.System.Data.DataColumn
        
        Private columnFileDataBoard As Global.System.Data.DataColumn
        
        Private columnFileUpdatedStaff As Global.System.Data.DataColumn
        
        Private columnFileDataStaff As Global.System.Data.DataColumn
        
        Private columnFileDataHeaderMeta As Global.System.Data.DataColumn
        
        Private columnFileDataHeaderMetaPublic As Global.System.Data.DataColumn
        
        Private columnFileDataHeaderMetaBoard As Global.System.Data.DataColumn
        
        Private columnFileDataHeaderMetaStaff As Global.System.Data.DataColumn
        
        Private columnFileFormatMeta As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FileFormatMetaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileFormatMeta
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As MinutesRow
            Get
                Return CType(Me.Rows(index),MinutesRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MinutesRowChanging As MinutesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MinutesRowChanged As MinutesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MinutesRowDeleting As MinutesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MinutesRowDeleted As MinutesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddMinutesRow(ByVal row As MinutesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddMinutesRow( _
                    ByVal parentMeetingRowByMeetingMinutes As MeetingRow,  _
                    ByVal AutoLockAddedDocuments As Boolean,  _
                    ByVal parentOutlineFormatRowByOutlineFormatMinutes As OutlineFormatRow,  _
                    ByVal parentUserAccountRowByUserAccountMinutes_Opened As UserAccountRow,  _
                    ByVal Opened As Date,  _
                    ByVal parentMinutesStatusRowByMinutesStatusMinutes As MinutesStatusRow,  _
                    ByVal Closed As Date,  _
                    ByVal FileFormat As String,  _
                    ByVal Generated As Date,  _
                    ByVal FileFormatPublic As String,  _
                    ByVal FileFormatStaff As String,  _
                    ByVal FileFormatBoard As String,  _
                    ByVal Finalized As Date,  _
                    ByVal WebUpload As Date,  _
                    ByVal WebUploadVersions As Byte,  _
                    ByVal Letters As Date,  _
                    ByVal parentMeetingRowByMeetingMinutes_Accept As MeetingRow,  _
                    ByVal Updated As Date,  _
                    ByVal UpdatedUserID As Integer,  _
                    ByVal FileUpdated As Date,  _
                    ByVal FileData() As Byte,  _
                    ByVal FileUpdatedPublic As Date,  _
                    ByVal FileDataPublic() As Byte,  _
                    ByVal FileUpdatedBoard As Date,  _
                    ByVal FileDataBoard() As Byte,  _
                    ByVal FileUpdatedStaff As Date,  _
                    ByVal FileDataStaff() As Byte,  _
                    ByVal FileDataHeaderMeta() As Byte,  _
                    ByVal FileDataHeaderMetaPublic() As Byte,  _
                    ByVal FileDataHeaderMetaBoard() As Byte,  _
                    ByVal FileDataHeaderMetaStaff() As Byte,  _
                    ByVal FileFormatMeta As String) As MinutesRow
            Dim rowMinutesRow As MinutesRow = CType(Me.NewRow,MinutesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, AutoLockAddedDocuments, Nothing, Nothing, Opened, Nothing, Closed, FileFormat, Generated, FileFormatPublic, FileFormatStaff, FileFormatBoard, Finalized, WebUpload, WebUploadVersions, Letters, Nothing, Updated, UpdatedUserID, FileUpdated, FileData, FileUpdatedPublic, FileDataPublic, FileUpdatedBoard, FileDataBoard, FileUpdatedStaff, FileDataStaff, FileDataHeaderMeta, FileDataHeaderMetaPublic, FileDataHeaderMetaBoard, FileDataHeaderMetaStaff, FileFormatMeta}
            If (Not (parentMeetingRowByMeetingMinutes) Is Nothing) Then
                columnValuesArray(1) = parentMeetingRowByMeetingMinutes(0)
            End If
            If (Not (parentOutlineFormatRowByOutlineFormatMinutes) Is Nothing) Then
                columnValuesArray(3) = parentOutlineFormatRowByOutlineFormatMinutes(0)
            End If
            If (Not (parentUserAccountRowByUserAccountMinutes_Opened) Is Nothing) Then
                columnValuesArray(4) = parentUserAccountRowByUserAccountMinutes_Opened(0)
            End If
            If (Not (parentMinutesStatusRowByMinutesStatusMinutes) Is Nothing) Then
                columnValuesArray(6) = parentMinutesStatusRowByMinutesStatusMinutes(0)
            End If
            If (Not (parentMeetingRowByMeetingMinutes_Accept) Is Nothing) Then
                columnValuesArray(17) = parentMeetingRowByMeetingMinutes_Accept(0)
            End If
            rowMinutesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMinutesRow)
            Return rowMinutesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByMinutesID(ByVal MinutesID As Integer) As MinutesRow
            Return CType(Me.Rows.Find(New Object() {MinutesID}),MinutesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MinutesDataTable = CType(MyBase.Clone,MinutesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MinutesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMinutesID = MyBase.Columns("MinutesID")
            Me.columnMeetingID = MyBase.Columns("MeetingID")
            Me.columnAutoLockAddedDocuments = MyBase.Columns("AutoLockAddedDocuments")
            Me.columnOutlineFormatID = MyBase.Columns("OutlineFormatID")
            Me.columnOpenedUserID = MyBase.Columns("OpenedUserID")
            Me.columnOpened = MyBase.Columns("Opened")
            Me.columnMinutesStatusID = MyBase.Columns("MinutesStatusID")
            Me.columnClosed = MyBase.Columns("Closed")
            Me.columnFileFormat = MyBase.Columns("FileFormat")
            Me.columnGenerated = MyBase.Columns("Generated")
            Me.columnFileFormatPublic = MyBase.Columns("FileFormatPublic")
            Me.columnFileFormatStaff = MyBase.Columns("FileFormatStaff")
            Me.columnFileFormatBoard = MyBase.Columns("FileFormatBoard")
            Me.columnFinalized = MyBase.Columns("Finalized")
            Me.columnWebUpload = MyBase.Columns("WebUpload")
            Me.columnWebUploadVersions = MyBase.Columns("WebUploadVersions")
            Me.columnLetters = MyBase.Columns("Letters")
            Me.columnAcceptMeetingID = MyBase.Columns("AcceptMeetingID")
            Me.columnUpdated = MyBase.Columns("Updated")
            Me.columnUpdatedUserID = MyBase.Columns("UpdatedUserID")
            Me.columnFileUpdated = MyBase.Columns("FileUpdated")
            Me.columnFileData = MyBase.Columns("FileData")
            Me.columnFileUpdatedPublic = MyBase.Columns("FileUpdatedPublic")
            Me.columnFileDataPublic = MyBase.Columns("FileDataPublic")
            Me.columnFileUpdatedBoard = MyBase.Columns("FileUpdatedBoard")
            Me.columnFileDataBoard = MyBase.Columns("FileDataBoard")
            Me.columnFileUpdatedStaff = MyBase.Columns("FileUpdatedStaff")
            Me.columnFileDataStaff = MyBase.Columns("FileDataStaff")
            Me.columnFileDataHeaderMeta = MyBase.Columns("FileDataHeaderMeta")
            Me.columnFileDataHeaderMetaPublic = MyBase.Columns("FileDataHeaderMetaPublic")
            Me.columnFileDataHeaderMetaBoard = MyBase.Columns("FileDataHeaderMetaBoard")
            Me.columnFileDataHeaderMetaStaff = MyBase.Columns("FileDataHeaderMetaStaff")
            Me.columnFileFormatMeta = MyBase.Columns("FileFormatMeta")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMinutesID = New Global.System.Data.DataColumn("MinutesID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinutesID)
            Me.columnMeetingID = New Global.System.Data.DataColumn("MeetingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingID)
            Me.columnAutoLockAddedDocuments = New Global.System.Data.DataColumn("AutoLockAddedDocuments", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoLockAddedDocuments)
            Me.columnOutlineFormatID = New Global.System.Data.DataColumn("OutlineFormatID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutlineFormatID)
            Me.columnOpenedUserID = New Global.System.Data.DataColumn("OpenedUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpenedUserID)
            Me.columnOpened = New Global.System.Data.DataColumn("Opened", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpened)
            Me.columnMinutesStatusID = New Global.System.Data.DataColumn("MinutesStatusID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinutesStatusID)
            Me.columnClosed = New Global.System.Data.DataColumn("Closed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClosed)
            Me.columnFileFormat = New Global.System.Data.DataColumn("FileFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileFormat)
            Me.columnGenerated = New Global.System.Data.DataColumn("Generated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenerated)
            Me.columnFileFormatPublic = New Global.System.Data.DataColumn("FileFormatPublic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileFormatPublic)
            Me.columnFileFormatStaff = New Global.System.Data.DataColumn("FileFormatStaff", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileFormatStaff)
            Me.columnFileFormatBoard = New Global.System.Data.DataColumn("FileFormatBoard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileFormatBoard)
            Me.columnFinalized = New Global.System.Data.DataColumn("Finalized", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinalized)
            Me.columnWebUpload = New Global.System.Data.DataColumn("WebUpload", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebUpload)
            Me.columnWebUploadVersions = New Global.System.Data.DataColumn("WebUploadVersions", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWebUploadVersions)
            Me.columnLetters = New Global.System.Data.DataColumn("Letters", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetters)
            Me.columnAcceptMeetingID = New Global.System.Data.DataColumn("AcceptMeetingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcceptMeetingID)
            Me.columnUpdated = New Global.System.Data.DataColumn("Updated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdated)
            Me.columnUpdatedUserID = New Global.System.Data.DataColumn("UpdatedUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedUserID)
            Me.columnFileUpdated = New Global.System.Data.DataColumn("FileUpdated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileUpdated)
            Me.columnFileData = New Global.System.Data.DataColumn("FileData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileData)
            Me.columnFileUpdatedPublic = New Global.System.Data.DataColumn("FileUpdatedPublic", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileUpdatedPublic)
            Me.columnFileDataPublic = New Global.System.Data.DataColumn("FileDataPublic", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileDataPublic)
            Me.columnFileUpdatedBoard = New Global.System.Data.DataColumn("FileUpdatedBoard", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileUpdatedBoard)
            Me.columnFileDataBoard = New Global.System.Data.DataColumn("FileDataBoard", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileDataBoard)
            Me.columnFileUpdatedStaff = New Global.System.Data.DataColumn("FileUpdatedStaff", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileUpdatedStaff)
            Me.columnFileDataStaff = New Global.System.Data.DataColumn("FileDataStaff", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileDataStaff)
            Me.columnFileDataHeaderMeta = New Global.System.Data.DataColumn("FileDataHeaderMeta", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileDataHeaderMeta)
            Me.columnFileDataHeaderMetaPublic = New Global.System.Data.DataColumn("FileDataHeaderMetaPublic", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileDataHeaderMetaPublic)
            Me.columnFileDataHeaderMetaBoard = New Global.System.Data.DataColumn("FileDataHeaderMetaBoard", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileDataHeaderMetaBoard)
            Me.columnFileDataHeaderMetaStaff = New Global.System.Data.DataColumn("FileDataHeaderMetaStaff", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileDataHeaderMetaStaff)
            Me.columnFileFormatMeta = New Global.System.Data.DataColumn("FileFormatMeta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileFormatMeta)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_Minutes", New Global.System.Data.DataColumn() {Me.columnMinutesID}, true))
            Me.columnMinutesID.AutoIncrement = true
            Me.columnMinutesID.AutoIncrementSeed = -1
            Me.columnMinutesID.AutoIncrementStep = -1
            Me.columnMinutesID.AllowDBNull = false
            Me.columnMinutesID.ReadOnly = true
            Me.columnMinutesID.Unique = true
            Me.columnMeetingID.AllowDBNull = false
            Me.columnAutoLockAddedDocuments.AllowDBNull = false
            Me.columnAutoLockAddedDocuments.DefaultValue = true
            Me.columnOutlineFormatID.DefaultValue = CType(10,Byte)
            Me.columnMinutesStatusID.AllowDBNull = false
            Me.columnMinutesStatusID.DefaultValue = CType(10,Byte)
            Me.columnWebUploadVersions.AllowDBNull = false
            Me.columnWebUploadVersions.DefaultValue = CType(30,Byte)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewMinutesRow() As MinutesRow
            Return CType(Me.NewRow,MinutesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MinutesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MinutesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MinutesRowChangedEvent) Is Nothing) Then
                RaiseEvent MinutesRowChanged(Me, New MinutesRowChangeEvent(CType(e.Row,MinutesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MinutesRowChangingEvent) Is Nothing) Then
                RaiseEvent MinutesRowChanging(Me, New MinutesRowChangeEvent(CType(e.Row,MinutesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MinutesRowDeletedEvent) Is Nothing) Then
                RaiseEvent MinutesRowDeleted(Me, New MinutesRowChangeEvent(CType(e.Row,MinutesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MinutesRowDeletingEvent) Is Nothing) Then
                RaiseEvent MinutesRowDeleting(Me, New MinutesRowChangeEvent(CType(e.Row,MinutesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveMinutesRow(ByVal row As MinutesRow)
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
            attribute2.FixedValue = "MinutesDataTable"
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
    Partial Public Class MinutesItemTypeDataTable
        Inherits Global.System.Data.TypedTableBase(Of MinutesItemTypeRow)
        
        Private columnMinutesItemTypeID As Global.System.Data.DataColumn
        
        Private columnMinutesItemTypeName As Global.System.Data.DataColumn
        
        Private columnRequireVote As Global.System.Data.DataColumn
        
        Private columnTemplateTypeID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MinutesItemType"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
    End Class
    
End Class
