Option Strict Off
Option Explicit On

Imports M2Common.Model.Logic

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements ILookupResolver
    
    Partial Public Class MinutesItemVoteDataTable
        Inherits Global.System.Data.TypedTableBase(Of MinutesItemVoteRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MinutesItemVoteRowChanged As MinutesItemVoteRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MinutesItemVoteRowDeleting As MinutesItemVoteRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MinutesItemVoteRowDeleted As MinutesItemVoteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddMinutesItemVoteRow(ByVal row As MinutesItemVoteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddMinutesItemVoteRow(ByVal parentMinutesItemRowByMinutesItemMinutesItemVote As MinutesItemRow, ByVal parentUserAccountRowByUserAccountMinutesItemVote As UserAccountRow, ByVal parentVoteRowByVoteMinutesItemVote As VoteRow, ByVal parentVoterRoleRowByVoterRoleMinutesItemVote As VoterRoleRow) As MinutesItemVoteRow
            Dim rowMinutesItemVoteRow As MinutesItemVoteRow = CType(Me.NewRow,MinutesItemVoteRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Nothing, Nothing, Nothing}
            If (Not (parentMinutesItemRowByMinutesItemMinutesItemVote) Is Nothing) Then
                columnValuesArray(1) = parentMinutesItemRowByMinutesItemMinutesItemVote(0)
            End If
            If (Not (parentUserAccountRowByUserAccountMinutesItemVote) Is Nothing) Then
                columnValuesArray(2) = parentUserAccountRowByUserAccountMinutesItemVote(0)
            End If
            If (Not (parentVoteRowByVoteMinutesItemVote) Is Nothing) Then
                columnValuesArray(3) = parentVoteRowByVoteMinutesItemVote(0)
            End If
            If (Not (parentVoterRoleRowByVoterRoleMinutesItemVote) Is Nothing) Then
                columnValuesArray(4) = parentVoterRoleRowByVoterRoleMinutesItemVote(0)
            End If
            rowMinutesItemVoteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMinutesItemVoteRow)
            Return rowMinutesItemVoteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByMinutesItemVoteID(ByVal MinutesItemVoteID As Long) As MinutesItemVoteRow
            Return CType(Me.Rows.Find(New Object() {MinutesItemVoteID}),MinutesItemVoteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MinutesItemVoteDataTable = CType(MyBase.Clone,MinutesItemVoteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MinutesItemVoteDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMinutesItemVoteID = MyBase.Columns("MinutesItemVoteID")
            Me.columnMinutesItemID = MyBase.Columns("MinutesItemID")
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnVoteID = MyBase.Columns("VoteID")
            Me.columnVoterRoleID = MyBase.Columns("VoterRoleID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMinutesItemVoteID = New Global.System.Data.DataColumn("MinutesItemVoteID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinutesItemVoteID)
            Me.columnMinutesItemID = New Global.System.Data.DataColumn("MinutesItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinutesItemID)
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnVoteID = New Global.System.Data.DataColumn("VoteID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoteID)
            Me.columnVoterRoleID = New Global.System.Data.DataColumn("VoterRoleID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoterRoleID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_MinutesItemVote", New Global.System.Data.DataColumn() {Me.columnMinutesItemVoteID}, true))
            Me.columnMinutesItemVoteID.AutoIncrement = true
            Me.columnMinutesItemVoteID.AutoIncrementSeed = -1
            Me.columnMinutesItemVoteID.AutoIncrementStep = -1
            Me.columnMinutesItemVoteID.AllowDBNull = false
            Me.columnMinutesItemVoteID.ReadOnly = true
            Me.columnMinutesItemVoteID.Unique = true
            Me.columnMinutesItemID.AllowDBNull = false
            Me.columnUserID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewMinutesItemVoteRow() As MinutesItemVoteRow
            Return CType(Me.NewRow,MinutesItemVoteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MinutesItemVoteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MinutesItemVoteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MinutesItemVoteRowChangedEvent) Is Nothing) Then
                RaiseEvent MinutesItemVoteRowChanged(Me, New MinutesItemVoteRowChangeEvent(CType(e.Row,MinutesItemVoteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MinutesItemVoteRowChangingEvent) Is Nothing) Then
                RaiseEvent MinutesItemVoteRowChanging(Me, New MinutesItemVoteRowChangeEvent(CType(e.Row,MinutesItemVoteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MinutesItemVoteRowDeletedEvent) Is Nothing) Then
                RaiseEvent MinutesItemVoteRowDeleted(Me, New MinutesItemVoteRowChangeEvent(CType(e.Row,MinutesItemVoteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MinutesItemVoteRowDeletingEvent) Is Nothing) Then
                RaiseEvent MinutesItemVoteRowDeleting(Me, New MinutesItemVoteRowChangeEvent(CType(e.Row,MinutesItemVoteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveMinutesItemVoteRow(ByVal row As MinutesItemVoteRow)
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
            attribute2.FixedValue = "MinutesItemVoteDataTable"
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
    Partial Public Class MinutesRow
        Inherits Global.System.Data.DataRow
        Implements IWithFile
        Implements M2Common.Model.Abstraction.IAgendaOrMinutes
        Implements IDataRow
        
        Private tableMinutes As MinutesDataTable
        
        Private Property Finalized1 As DateTime? Implements M2Common.Model.Abstraction.IAgendaOrMinutes.Finalized
            Get
                If IsFinalizedNull() Then
                    Return Nothing
                Else
                    Return Finalized
                End If
            End Get
            Set(value As DateTime?)
                If value.HasValue Then
                    Finalized = value.Value
                Else
                    SetFinalizedNull()
                End If
            End Set
        End Property
        
        Public Property Published As DateTime? Implements M2Common.Model.Abstraction.IAgendaOrMinutes.Published
            Get
                If IsWebUploadNull() Then
                    Return Nothing
                Else
                    Return WebUpload
                End If
            End Get
            Set(value As DateTime?)
                If value.HasValue Then
                    WebUpload = value.Value
                Else
                    SetWebUploadNull()
                End If
            End Set
        End Property
        
        Private Property Generated1 As DateTime? Implements M2Common.Model.Abstraction.IAgendaOrMinutes.Generated
            Get
                If IsGeneratedNull() Then
                    Return Nothing
                Else
                    Return Generated
                End If
            End Get
            Set(value As DateTime?)
                If value.HasValue Then
                    Generated = value.Value
                Else
                    SetGeneratedNull()
                End If
            End Set
        End Property
        
        Public Function GetFileFormat(iDataFileType As DataFileType) As String Implements IWithFile.GetFileFormat
            Select Case iDataFileType
                Case DataFileType.Minutes
                    Return If(IsFileFormatNull(), Nothing, FileFormat)
                Case DataFileType.MinutesBoard
                    Return If(IsFileFormatBoardNull(), Nothing, FileFormatBoard)
                Case DataFileType.MinutesStaff
                    Return If(IsFileFormatStaffNull(), Nothing, FileFormatStaff)
                Case DataFileType.PublicMinutes
                    Return If(IsFileFormatPublicNull(), Nothing, FileFormatPublic)
                Case Else
                    Throw New Exception("Invalid Minutes File Type: " & iDataFileType.ToString())
            End Select
        End Function
        
        Public Function GetFileUpdated(iDataFileType As DataFileType) As DateTime Implements IWithFile.GetFileUpdated
            Select Case iDataFileType
                Case DataFileType.Minutes
                    Return Me.FieldValueSafe(Of DateTime)("FileUpdated")
                Case DataFileType.MinutesBoard
                    Return Me.FieldValueSafe(Of DateTime)("FileUpdatedBoard")
                Case DataFileType.MinutesStaff
                    Return Me.FieldValueSafe(Of DateTime)("FileUpdatedStaff")
                Case DataFileType.PublicMinutes
                    Return Me.FieldValueSafe(Of DateTime)("FileUpdatedPublic")
                Case Else
                    Throw New Exception("Invalid Minutes File Type: " & iDataFileType.ToString())
            End Select
        End Function
        
        Public Sub SetFileData(FileType As DataFileType, data As Byte()) Implements IWithFile.SetFileData
            Select Case FileType
                Case DataFileType.Minutes
                    FileData = data
                Case DataFileType.MinutesBoard
                    FileDataBoard = data
                Case DataFileType.MinutesStaff
                    FileDataStaff = data
                Case DataFileType.PublicMinutes
                    FileDataPublic = data
            End Select
        End Sub
        
        Public Function SupportedDataFileTypes() As DataFileType() Implements IWithFile.SupportedDataFileTypes
            Return M2Common.Logic.DataFileTypeUtil.GetSupportedDataFileTypes(M2Common.Enums.EntityTypes.Minutes)
        End Function
        
        Public ReadOnly Property ID As Long Implements IDataRow.ID
            Get
                Return MinutesID
            End Get
        End Property
                
        Public Function GetTopLevelItems() As System.Collections.Generic.IEnumerable(Of AgendaOrMinutesItem) Implements Model.Abstraction.IAgendaOrMinutes.GetTopLevelItems
            Dim results as New List(Of AgendaOrMinutesItem)
            For Each item As DB_1_0.MinutesItemRow In From oRow as DB_1_0.MinutesItemRow In
                        GetMinutesItemRows Where oRow.IsParentItemIDNull() Order By oRow.Sort
                results.Add(new AgendaOrMinutesItem(item, Me.DS))
            Next
            Return results
        End Function

        Public Function GetAnnotationGroup(iVersion As AgendaMinutesType) As Model.Abstraction.IAnnotationGroup Implements Model.Abstraction.IAgendaOrMinutes.GetAnnotationGroup
            Return Nothing
        End Function

        Private Readonly Property MeetingInfo1 As Model.Abstraction.MeetingSummaryView Implements Model.Abstraction.IAgendaOrMinutes.MeetingInfo
            Get
                Return MeetingRowByMeetingMinutes.ToSummaryView
            End Get
        End Property

        Public ReadOnly Property TableType As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.Minutes
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMinutes = CType(Me.Table,MinutesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MinutesID() As Integer
            Get
                Return CType(Me(Me.tableMinutes.MinutesIDColumn),Integer)
            End Get
            Set
                Me(Me.tableMinutes.MinutesIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MeetingID() As Integer
            Get
                Return CType(Me(Me.tableMinutes.MeetingIDColumn),Integer)
            End Get
            Set
                Me(Me.tableMinutes.MeetingIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AutoLockAddedDocuments() As Boolean
            Get
                Return CType(Me(Me.tableMinutes.AutoLockAddedDocumentsColumn),Boolean)
            End Get
            Set
                Me(Me.tableMinutes.AutoLockAddedDocumentsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OutlineFormatID() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableMinutes.OutlineFormatIDColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OutlineFormatID' in table 'Minutes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMinutes.OutlineFormatIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OpenedUserID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMinutes.OpenedUserIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OpenedUserID' in table 'Minutes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMinutes.OpenedUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Opened() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMinutes.OpenedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Opened' in table 'Minutes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMinutes.OpenedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MinutesStatusID() As Byte
            Get
                Return CType(Me(Me.tableMinutes.MinutesStatusIDColumn),Byte)
            End Get
            Set
                Me(Me.tableMinutes.MinutesStatusIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Closed() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMinutes.ClosedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Closed' in table 'Minutes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMinutes.ClosedColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
