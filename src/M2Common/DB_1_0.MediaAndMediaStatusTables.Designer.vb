Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements ILookupResolver
    
    Partial Public Class MediaDataTable
        Inherits Global.System.Data.TypedTableBase(Of MediaRow)
        
        Private columnMediaID As Global.System.Data.DataColumn
        
        Private columnMeetingID As Global.System.Data.DataColumn
        
        Private columnMediaEventID As Global.System.Data.DataColumn
        
        Private columnMediaStatusID As Global.System.Data.DataColumn
        
        Private columnMediaStatusMessage As Global.System.Data.DataColumn
        
        Private columnMediaEncoderID As Global.System.Data.DataColumn
        
        Private columnFileFormat As Global.System.Data.DataColumn
        
        Private columnFileUpdated As Global.System.Data.DataColumn
        
        Private columnFileSize As Global.System.Data.DataColumn
        
        Private columnFileData As Global.System.Data.DataColumn
        
        Private columnFileSizeMP4 As Global.System.Data.DataColumn
        
        Private columnMediaURL As Global.System.Data.DataColumn
        
        Private columnMediaURLMP4 As Global.System.Data.DataColumn
        
        Private columnStarted As Global.System.Data.DataColumn
        
        Private columnDuration As Global.System.Data.DataColumn
        
        Private columnPublished As Global.System.Data.DataColumn
        
        Private columnTranscodeStatusID As Global.System.Data.DataColumn
        
        Private columnTranscodeID As Global.System.Data.DataColumn
        
        Private columnTranscodeFormats As Global.System.Data.DataColumn
        
        Private columnTranscodeTimeLeft As Global.System.Data.DataColumn
        
        Private columnTranscodeProgress As Global.System.Data.DataColumn
        
        Private columnTranscodeInfo As Global.System.Data.DataColumn
        
        Private columnTranscodeStarted As Global.System.Data.DataColumn
        
        Private columnTranscodeUpdated As Global.System.Data.DataColumn
        
        Private columnMediaEncoderPresetID As Global.System.Data.DataColumn
        
        Private columnLocalVaultStatusID As Global.System.Data.DataColumn
        
        Private columnCreated As Global.System.Data.DataColumn
        
        Private columnCreatedUserID As Global.System.Data.DataColumn
        
        Private columnUpdated As Global.System.Data.DataColumn
        
        Private columnMediaEncoderStartDelta As Global.System.Data.DataColumn
        
        Private columnUpdatedUserID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddMediaRow(ByVal parentMeetingRowByMeetingMedia As MeetingRow, ByVal parentMediaEventRowByMediaEventMedia As MediaEventRow, ByVal parentMediaStatusRowByMediaStatusMedia As MediaStatusRow, ByVal MediaStatusMessage As String, ByVal parentMediaEncoderRowByMediaEncoderMedia As MediaEncoderRow, ByVal FileFormat As String, ByVal FileUpdated As Date, ByVal FileSize As Long, ByVal FileData() As Byte, ByVal FileSizeMP4 As Long, ByVal MediaURL As String, ByVal MediaURLMP4 As String, ByVal Started As Date, ByVal Duration As Integer, ByVal Published As Date, ByVal TranscodeStatusID As Byte, ByVal TranscodeID As Long, ByVal TranscodeFormats As String, ByVal TranscodeTimeLeft As Long, ByVal TranscodeProgress As Byte, ByVal TranscodeInfo As String, ByVal TranscodeStarted As Date, ByVal TranscodeUpdated As Date, ByVal MediaEncoderPresetID As Integer, ByVal parentMediaVaultStatusRowByFK_MediaVaultStatus_Media As MediaVaultStatusRow, ByVal Created As Date, ByVal parentUserAccountRowByUserAccountMedia_Created As UserAccountRow, ByVal Updated As Date, ByVal MediaEncoderStartDelta As Integer, ByVal parentUserAccountRowByUserAccountMedia_Updated As UserAccountRow) As MediaRow
            Dim rowMediaRow As MediaRow = CType(Me.NewRow,MediaRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Nothing, Nothing, MediaStatusMessage, Nothing, FileFormat, FileUpdated, FileSize, FileData, FileSizeMP4, MediaURL, MediaURLMP4, Started, Duration, Published, TranscodeStatusID, TranscodeID, TranscodeFormats, TranscodeTimeLeft, TranscodeProgress, TranscodeInfo, TranscodeStarted, TranscodeUpdated, MediaEncoderPresetID, Nothing, Created, Nothing, Updated, MediaEncoderStartDelta, Nothing}
            If (Not (parentMeetingRowByMeetingMedia) Is Nothing) Then
                columnValuesArray(1) = parentMeetingRowByMeetingMedia(0)
            End If
            If (Not (parentMediaEventRowByMediaEventMedia) Is Nothing) Then
                columnValuesArray(2) = parentMediaEventRowByMediaEventMedia(0)
            End If
            If (Not (parentMediaStatusRowByMediaStatusMedia) Is Nothing) Then
                columnValuesArray(3) = parentMediaStatusRowByMediaStatusMedia(0)
            End If
            If (Not (parentMediaEncoderRowByMediaEncoderMedia) Is Nothing) Then
                columnValuesArray(5) = parentMediaEncoderRowByMediaEncoderMedia(0)
            End If
            If (Not (parentMediaVaultStatusRowByFK_MediaVaultStatus_Media) Is Nothing) Then
                columnValuesArray(25) = parentMediaVaultStatusRowByFK_MediaVaultStatus_Media(0)
            End If
            If (Not (parentUserAccountRowByUserAccountMedia_Created) Is Nothing) Then
                columnValuesArray(27) = parentUserAccountRowByUserAccountMedia_Created(0)
            End If
            If (Not (parentUserAccountRowByUserAccountMedia_Updated) Is Nothing) Then
                columnValuesArray(30) = parentUserAccountRowByUserAccountMedia_Updated(0)
            End If
            rowMediaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMediaRow)
            Return rowMediaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByMediaID(ByVal MediaID As Integer) As MediaRow
            Return CType(Me.Rows.Find(New Object() {MediaID}),MediaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MediaDataTable = CType(MyBase.Clone,MediaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MediaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMediaID = MyBase.Columns("MediaID")
            Me.columnMeetingID = MyBase.Columns("MeetingID")
            Me.columnMediaEventID = MyBase.Columns("MediaEventID")
            Me.columnMediaStatusID = MyBase.Columns("MediaStatusID")
            Me.columnMediaStatusMessage = MyBase.Columns("MediaStatusMessage")
            Me.columnMediaEncoderID = MyBase.Columns("MediaEncoderID")
            Me.columnFileFormat = MyBase.Columns("FileFormat")
            Me.columnFileUpdated = MyBase.Columns("FileUpdated")
            Me.columnFileSize = MyBase.Columns("FileSize")
            Me.columnFileData = MyBase.Columns("FileData")
            Me.columnFileSizeMP4 = MyBase.Columns("FileSizeMP4")
            Me.columnMediaURL = MyBase.Columns("MediaURL")
            Me.columnMediaURLMP4 = MyBase.Columns("MediaURLMP4")
            Me.columnStarted = MyBase.Columns("Started")
            Me.columnDuration = MyBase.Columns("Duration")
            Me.columnPublished = MyBase.Columns("Published")
            Me.columnTranscodeStatusID = MyBase.Columns("TranscodeStatusID")
            Me.columnTranscodeID = MyBase.Columns("TranscodeID")
            Me.columnTranscodeFormats = MyBase.Columns("TranscodeFormats")
            Me.columnTranscodeTimeLeft = MyBase.Columns("TranscodeTimeLeft")
            Me.columnTranscodeProgress = MyBase.Columns("TranscodeProgress")
            Me.columnTranscodeInfo = MyBase.Columns("TranscodeInfo")
            Me.columnTranscodeStarted = MyBase.Columns("TranscodeStarted")
            Me.columnTranscodeUpdated = MyBase.Columns("TranscodeUpdated")
            Me.columnMediaEncoderPresetID = MyBase.Columns("MediaEncoderPresetID")
            Me.columnLocalVaultStatusID = MyBase.Columns("LocalVaultStatusID")
            Me.columnCreated = MyBase.Columns("Created")
            Me.columnCreatedUserID = MyBase.Columns("CreatedUserID")
            Me.columnUpdated = MyBase.Columns("Updated")
            Me.columnMediaEncoderStartDelta = MyBase.Columns("MediaEncoderStartDelta")
            Me.columnUpdatedUserID = MyBase.Columns("UpdatedUserID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMediaID = New Global.System.Data.DataColumn("MediaID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaID)
            Me.columnMeetingID = New Global.System.Data.DataColumn("MeetingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingID)
            Me.columnMediaEventID = New Global.System.Data.DataColumn("MediaEventID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaEventID)
            Me.columnMediaStatusID = New Global.System.Data.DataColumn("MediaStatusID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaStatusID)
            Me.columnMediaStatusMessage = New Global.System.Data.DataColumn("MediaStatusMessage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaStatusMessage)
            Me.columnMediaEncoderID = New Global.System.Data.DataColumn("MediaEncoderID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaEncoderID)
            Me.columnFileFormat = New Global.System.Data.DataColumn("FileFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileFormat)
            Me.columnFileUpdated = New Global.System.Data.DataColumn("FileUpdated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileUpdated)
            Me.columnFileSize = New Global.System.Data.DataColumn("FileSize", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileSize)
            Me.columnFileData = New Global.System.Data.DataColumn("FileData", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileData)
            Me.columnFileSizeMP4 = New Global.System.Data.DataColumn("FileSizeMP4", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileSizeMP4)
            Me.columnMediaURL = New Global.System.Data.DataColumn("MediaURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaURL)
            Me.columnMediaURLMP4 = New Global.System.Data.DataColumn("MediaURLMP4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaURLMP4)
            Me.columnStarted = New Global.System.Data.DataColumn("Started", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStarted)
            Me.columnDuration = New Global.System.Data.DataColumn("Duration", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuration)
            Me.columnPublished = New Global.System.Data.DataColumn("Published", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPublished)
            Me.columnTranscodeStatusID = New Global.System.Data.DataColumn("TranscodeStatusID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranscodeStatusID)
            Me.columnTranscodeID = New Global.System.Data.DataColumn("TranscodeID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranscodeID)
            Me.columnTranscodeFormats = New Global.System.Data.DataColumn("TranscodeFormats", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranscodeFormats)
            Me.columnTranscodeTimeLeft = New Global.System.Data.DataColumn("TranscodeTimeLeft", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranscodeTimeLeft)
            Me.columnTranscodeProgress = New Global.System.Data.DataColumn("TranscodeProgress", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranscodeProgress)
            Me.columnTranscodeInfo = New Global.System.Data.DataColumn("TranscodeInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranscodeInfo)
            Me.columnTranscodeStarted = New Global.System.Data.DataColumn("TranscodeStarted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranscodeStarted)
            Me.columnTranscodeUpdated = New Global.System.Data.DataColumn("TranscodeUpdated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTranscodeUpdated)
            Me.columnMediaEncoderPresetID = New Global.System.Data.DataColumn("MediaEncoderPresetID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaEncoderPresetID)
            Me.columnLocalVaultStatusID = New Global.System.Data.DataColumn("LocalVaultStatusID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalVaultStatusID)
            Me.columnCreated = New Global.System.Data.DataColumn("Created", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated)
            Me.columnCreatedUserID = New Global.System.Data.DataColumn("CreatedUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedUserID)
            Me.columnUpdated = New Global.System.Data.DataColumn("Updated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdated)
            Me.columnMediaEncoderStartDelta = New Global.System.Data.DataColumn("MediaEncoderStartDelta", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaEncoderStartDelta)
            Me.columnUpdatedUserID = New Global.System.Data.DataColumn("UpdatedUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedUserID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_Media", New Global.System.Data.DataColumn() {Me.columnMediaID}, true))
            Me.columnMediaID.AutoIncrement = true
            Me.columnMediaID.AutoIncrementSeed = -1
            Me.columnMediaID.AutoIncrementStep = -1
            Me.columnMediaID.AllowDBNull = false
            Me.columnMediaID.ReadOnly = true
            Me.columnMediaID.Unique = true
            Me.columnMediaStatusID.AllowDBNull = false
            Me.columnMediaStatusID.DefaultValue = CType(20,Byte)
            Me.columnStarted.AllowDBNull = false
            Me.columnDuration.AllowDBNull = false
            Me.columnTranscodeStatusID.AllowDBNull = false
            Me.columnTranscodeStatusID.DefaultValue = CType(10,Byte)
            Me.columnTranscodeProgress.AllowDBNull = false
            Me.columnTranscodeProgress.DefaultValue = CType(0,Byte)
            Me.columnLocalVaultStatusID.AllowDBNull = false
            Me.columnLocalVaultStatusID.DefaultValue = CType(20,Byte)
            Me.columnCreated.AllowDBNull = false
            Me.columnCreatedUserID.AllowDBNull = false
            Me.columnUpdated.AllowDBNull = false
            Me.columnMediaEncoderStartDelta.DefaultValue = CType(0,Integer)
            Me.columnUpdatedUserID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewMediaRow() As MediaRow
            Return CType(Me.NewRow,MediaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MediaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MediaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MediaRowChangedEvent) Is Nothing) Then
                RaiseEvent MediaRowChanged(Me, New MediaRowChangeEvent(CType(e.Row,MediaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MediaRowChangingEvent) Is Nothing) Then
                RaiseEvent MediaRowChanging(Me, New MediaRowChangeEvent(CType(e.Row,MediaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MediaRowDeletedEvent) Is Nothing) Then
                RaiseEvent MediaRowDeleted(Me, New MediaRowChangeEvent(CType(e.Row,MediaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MediaRowDeletingEvent) Is Nothing) Then
                RaiseEvent MediaRowDeleting(Me, New MediaRowChangeEvent(CType(e.Row,MediaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveMediaRow(ByVal row As MediaRow)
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
            attribute2.FixedValue = "MediaDataTable"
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
    Partial Public Class MediaStatusDataTable
        Inherits Global.System.Data.TypedTableBase(Of MediaStatusRow)
        
        Private columnMediaStatusID As Global.System.Data.DataColumn
        
        Private columnMediaStatusName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MediaStatus"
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
        Public ReadOnly Property MediaStatusIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMediaStatusID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MediaStatusNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMediaStatusName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As MediaStatusRow
            Get
                Return CType(Me.Rows(index),MediaStatusRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MediaStatusRowChanging As MediaStatusRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MediaStatusRowChanged As MediaStatusRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MediaStatusRowDeleting As MediaStatusRowChangeEventHandler
        
    End Class
    
End Class
