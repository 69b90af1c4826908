Option Strict Off
Option Explicit On

Imports M2Common.Enums
Imports M2Common.Logic
Imports M2Common.Model.Logic

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements ILookupResolver
    
    Partial Public Class MeetingDataTable
        Inherits Global.System.Data.TypedTableBase(Of MeetingRow)
        
        Private columnMeetingID As Global.System.Data.DataColumn
        
        Private columnMeetingDate As Global.System.Data.DataColumn
        
        Private columnResolutionDueDate As Global.System.Data.DataColumn
        
        Private columnMeetingTypeID As Global.System.Data.DataColumn
        
        Private columnMeetingLocationID As Global.System.Data.DataColumn
        
        Private columnMeetingStatusID As Global.System.Data.DataColumn
        
        Private columnDepartmentID As Global.System.Data.DataColumn
        
        Private columnTimestampStart As Global.System.Data.DataColumn
        
        Private columnTimestampStartDelta As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TimestampStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTimestampStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TimestampStartDeltaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTimestampStartDelta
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As MeetingRow
            Get
                Return CType(Me.Rows(index),MeetingRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MeetingRowChanging As MeetingRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MeetingRowChanged As MeetingRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MeetingRowDeleting As MeetingRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MeetingRowDeleted As MeetingRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddMeetingRow(ByVal row As MeetingRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddMeetingRow(ByVal MeetingDate As Date, ByVal ResolutionDueDate As Date, ByVal parentMeetingTypeRowByMeetingTypeMeeting As MeetingTypeRow, ByVal parentMeetingLocationRowByMeetingLocationMeeting As MeetingLocationRow, ByVal parentMeetingStatusRowByMeetingStatusMeeting As MeetingStatusRow, ByVal parentDepartmentRowByDepartmentMeeting As DepartmentRow, ByVal TimestampStart As Date, ByVal TimestampStartDelta As Integer) As MeetingRow
            Dim rowMeetingRow As MeetingRow = CType(Me.NewRow,MeetingRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, MeetingDate, ResolutionDueDate, Nothing, Nothing, Nothing, Nothing, TimestampStart, TimestampStartDelta}
            If (Not (parentMeetingTypeRowByMeetingTypeMeeting) Is Nothing) Then
                columnValuesArray(3) = parentMeetingTypeRowByMeetingTypeMeeting(0)
            End If
            If (Not (parentMeetingLocationRowByMeetingLocationMeeting) Is Nothing) Then
                columnValuesArray(4) = parentMeetingLocationRowByMeetingLocationMeeting(0)
            End If
            If (Not (parentMeetingStatusRowByMeetingStatusMeeting) Is Nothing) Then
                columnValuesArray(5) = parentMeetingStatusRowByMeetingStatusMeeting(0)
            End If
            If (Not (parentDepartmentRowByDepartmentMeeting) Is Nothing) Then
                columnValuesArray(6) = parentDepartmentRowByDepartmentMeeting(0)
            End If
            rowMeetingRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMeetingRow)
            Return rowMeetingRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByMeetingID(ByVal MeetingID As Integer) As MeetingRow
            Return CType(Me.Rows.Find(New Object() {MeetingID}),MeetingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MeetingDataTable = CType(MyBase.Clone,MeetingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MeetingDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMeetingID = MyBase.Columns("MeetingID")
            Me.columnMeetingDate = MyBase.Columns("MeetingDate")
            Me.columnResolutionDueDate = MyBase.Columns("ResolutionDueDate")
            Me.columnMeetingTypeID = MyBase.Columns("MeetingTypeID")
            Me.columnMeetingLocationID = MyBase.Columns("MeetingLocationID")
            Me.columnMeetingStatusID = MyBase.Columns("MeetingStatusID")
            Me.columnDepartmentID = MyBase.Columns("DepartmentID")
            Me.columnTimestampStart = MyBase.Columns("TimestampStart")
            Me.columnTimestampStartDelta = MyBase.Columns("TimestampStartDelta")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMeetingID = New Global.System.Data.DataColumn("MeetingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingID)
            Me.columnMeetingDate = New Global.System.Data.DataColumn("MeetingDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingDate)
            Me.columnResolutionDueDate = New Global.System.Data.DataColumn("ResolutionDueDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResolutionDueDate)
            Me.columnMeetingTypeID = New Global.System.Data.DataColumn("MeetingTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingTypeID)
            Me.columnMeetingLocationID = New Global.System.Data.DataColumn("MeetingLocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingLocationID)
            Me.columnMeetingStatusID = New Global.System.Data.DataColumn("MeetingStatusID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingStatusID)
            Me.columnDepartmentID = New Global.System.Data.DataColumn("DepartmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentID)
            Me.columnTimestampStart = New Global.System.Data.DataColumn("TimestampStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimestampStart)
            Me.columnTimestampStartDelta = New Global.System.Data.DataColumn("TimestampStartDelta", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimestampStartDelta)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_Meeting", New Global.System.Data.DataColumn() {Me.columnMeetingID}, true))
            Me.columnMeetingID.AutoIncrement = true
            Me.columnMeetingID.AutoIncrementSeed = -1
            Me.columnMeetingID.AutoIncrementStep = -1
            Me.columnMeetingID.AllowDBNull = false
            Me.columnMeetingID.ReadOnly = true
            Me.columnMeetingID.Unique = true
            Me.columnMeetingDate.AllowDBNull = false
            Me.columnResolutionDueDate.AllowDBNull = false
            Me.columnMeetingTypeID.AllowDBNull = false
            Me.columnMeetingLocationID.AllowDBNull = false
            Me.columnMeetingStatusID.AllowDBNull = false
            Me.columnMeetingStatusID.DefaultValue = CType(10,Byte)
            Me.columnTimestampStartDelta.DefaultValue = CType(0,Integer)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewMeetingRow() As MeetingRow
            Return CType(Me.NewRow,MeetingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MeetingRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MeetingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MeetingRowChangedEvent) Is Nothing) Then
                RaiseEvent MeetingRowChanged(Me, New MeetingRowChangeEvent(CType(e.Row,MeetingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MeetingRowChangingEvent) Is Nothing) Then
                RaiseEvent MeetingRowChanging(Me, New MeetingRowChangeEvent(CType(e.Row,MeetingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MeetingRowDeletedEvent) Is Nothing) Then
                RaiseEvent MeetingRowDeleted(Me, New MeetingRowChangeEvent(CType(e.Row,MeetingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MeetingRowDeletingEvent) Is Nothing) Then
                RaiseEvent MeetingRowDeleting(Me, New MeetingRowChangeEvent(CType(e.Row,MeetingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveMeetingRow(ByVal row As MeetingRow)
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
            attribute2.FixedValue = "MeetingDataTable"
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
    Partial Public Class MeetingRow
        Inherits Global.System.Data.DataRow
        Implements INamedDataRow, IWithFile, IAgendaReviseHelper
        
        Private tableMeeting As MeetingDataTable
        
        Public ReadOnly Property ID As Long Implements INamedDataRow.ID
            Get
                Return Me.MeetingID
            End Get
        End Property
        
        Public ReadOnly Property Name As String Implements INamedDataRow.Name
            Get
                Return Me.GetMeetingDescription("{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMM d, yyyy h:mm tt}", Nothing)
            End Get
        End Property
        
        Public ReadOnly Property TableType As M2Table Implements IWithFile.TableType
            Get
                Return M2Table.Meeting
            End Get
        End Property
        
        Public Function GetFileFormat(ByVal iDataFileType As DataFileType) As String Implements IWithFile.GetFileFormat
            If iDataFileType.ToString.ToLower.Contains("agenda") Then
                Dim r = Me.DS.Agenda.FindTableRow(Of AgendaRow)("MeetingID=" & Me.MeetingID, "", Global.System.Data.DataViewRowState.CurrentRows)
                If r Is Nothing Then
                    Return String.Empty
                Else
                    Return r.GetFileFormat(iDataFileType)
                End If
            ElseIf iDataFileType.ToString.ToLower.Contains("minutes") Then
                Dim r = Me.DS.Minutes.FindTableRow(Of MinutesRow)("MeetingID=" & Me.MeetingID, "", Global.System.Data.DataViewRowState.CurrentRows)
                If r Is Nothing Then
                    Return String.Empty
                Else
                    Return r.GetFileFormat(iDataFileType)
                End If
            Else
                Return String.Empty
            End If
        End Function
        
        Public Function GetFileUpdated(ByVal iDataFileType As DataFileType) As Date Implements IWithFile.GetFileUpdated
            If iDataFileType.ToString.ToLower.Contains("agenda") Then
                Dim r = Me.DS.Agenda.FindTableRow(Of AgendaRow)("MeetingID=" & Me.MeetingID, "", Global.System.Data.DataViewRowState.CurrentRows)
                If r Is Nothing Then
                    Return #1/2/0001#
                Else
                    Return r.GetFileUpdated(iDataFileType)
                End If
            ElseIf iDataFileType.ToString.ToLower.Contains("minutes") Then
                Dim r = Me.DS.Minutes.FindTableRow(Of MinutesRow)("MeetingID=" & Me.MeetingID, "", Global.System.Data.DataViewRowState.CurrentRows)
                If r Is Nothing Then
                    Return #1/2/0001#
                Else
                    Return r.GetFileUpdated(iDataFileType)
                End If
            Else
                Return #1/2/0001#
            End If
        End Function
        
        Public Function SupportedDataFileTypes() As DataFileType() Implements IWithFile.SupportedDataFileTypes
            Return DataFileTypeUtil.GetSupportedDataFileTypes(EntityTypes.Meeting)
        End Function
        
        Private ReadOnly Property AgendaGenerated As Date? Implements IAgendaReviseHelper.AgendaGenerated
            Get
                Dim iAgendaReviseHelper As IAgendaReviseHelper = Me.GetAgendaRows.FirstOrDefault
                Return If(iAgendaReviseHelper Is Nothing, Nothing, iAgendaReviseHelper.AgendaGenerated)
            End Get
        End Property
        
        Private ReadOnly Property AgendaPublished As Date? Implements IAgendaReviseHelper.AgendaPublished
            Get
                Dim iAgendaReviseHelper As IAgendaReviseHelper = Me.GetAgendaRows.FirstOrDefault
                Return If(iAgendaReviseHelper Is Nothing, Nothing, iAgendaReviseHelper.AgendaPublished)
            End Get
        End Property
        
        Private ReadOnly Property MeetingDate1 As Date Implements IAgendaReviseHelper.MeetingDate
            Get
                Return Me.MeetingDate
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMeeting = CType(Me.Table,MeetingDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeetingID() As Integer
            Get
                Return CType(Me(Me.tableMeeting.MeetingIDColumn),Integer)
            End Get
            Set
                Me(Me.tableMeeting.MeetingIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeetingDate() As Date
            Get
                Return CType(Me(Me.tableMeeting.MeetingDateColumn),Date)
            End Get
            Set
                Me(Me.tableMeeting.MeetingDateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ResolutionDueDate() As Date
            Get
                Return CType(Me(Me.tableMeeting.ResolutionDueDateColumn),Date)
            End Get
            Set
                Me(Me.tableMeeting.ResolutionDueDateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeetingTypeID() As Integer
            Get
                Return CType(Me(Me.tableMeeting.MeetingTypeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableMeeting.MeetingTypeIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeetingLocationID() As Integer
            Get
                Return CType(Me(Me.tableMeeting.MeetingLocationIDColumn),Integer)
            End Get
            Set
                Me(Me.tableMeeting.MeetingLocationIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeetingStatusID() As Byte
            Get
                Return CType(Me(Me.tableMeeting.MeetingStatusIDColumn),Byte)
            End Get
            Set
                Me(Me.tableMeeting.MeetingStatusIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DepartmentID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMeeting.DepartmentIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DepartmentID' in table 'Meeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeeting.DepartmentIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TimestampStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMeeting.TimestampStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimestampStart' in table 'Meeting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeeting.TimestampStartColumn) = value
            End Set
        End Property
    End Class
    
End Class
