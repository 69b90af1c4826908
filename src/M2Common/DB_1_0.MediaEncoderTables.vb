' Keeps media-encoder records and recipient-type records in typed in-memory tables inside the
' DB_1_0 DataSet. MediaEncoderDataTable builds a 26-column schema with a negative auto-numbered
' Short key. It adds rows from typed arguments, taking two foreign-key values from parent rows,
' and finds rows by key. It re-raises row events as typed events and publishes its XML schema for
' serialization. The column fields are shared by every member: InitClass creates them when a table
' is first built, and InitVars must re-bind them by name after Clone or deserialization. Option
' Compare Text makes every string comparison here case-insensitive, including the namespace and
' locale checks in the RecipientTypeDataTable copy constructor.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements ILookupResolver
    
    Partial Public Class MediaEncoderDataTable
        Inherits Global.System.Data.TypedTableBase(Of MediaEncoderRow)
        
        ''' <summary>
        ''' Each column field is assigned either in InitClass, when the columns are created, or in
        ''' InitVars, when existing columns are looked up by name; until one of those runs, the
        ''' field is Nothing.
        ''' </summary>
        Private columnMediaEncoderID As Global.System.Data.DataColumn
        
        Private columnMediaEncoderName As Global.System.Data.DataColumn
        
        Private columnNetworkName As Global.System.Data.DataColumn
        
        Private columnBroadcastPort As Global.System.Data.DataColumn
        
        Private columnBroadcastURL As Global.System.Data.DataColumn
        
        Private columnDirectURL As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnStatusUpdated As Global.System.Data.DataColumn
        
        Private columnRemoteCommand As Global.System.Data.DataColumn
        
        Private columnRemoteCommandUpdated As Global.System.Data.DataColumn
        
        Private columnVersion As Global.System.Data.DataColumn
        
        Private columnSupportAlert As Global.System.Data.DataColumn
        
        Private columnInactive As Global.System.Data.DataColumn
        
        Private columnMediaEncoderPresetID As Global.System.Data.DataColumn
        
        Private columnLocalURI As Global.System.Data.DataColumn
        
        Private columnPublicIP As Global.System.Data.DataColumn
        
        Private columnIsEncoder As Global.System.Data.DataColumn
        
        Private columnIsReplicator As Global.System.Data.DataColumn
        
        Private columnIsVault As Global.System.Data.DataColumn
        
        Private columnDefaultVideoDevice As Global.System.Data.DataColumn
        
        Private columnDefaultAudioDevice As Global.System.Data.DataColumn
        
        Private columnServiceUserID As Global.System.Data.DataColumn
        
        Private columnLiveStream As Global.System.Data.DataColumn
        
        Private columnAutoPublish As Global.System.Data.DataColumn
        
        Private columnAudioGainLevel As Global.System.Data.DataColumn
        
        Private columnNormalizeAudio As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Raised from OnRowDeleted, only while at least one handler is attached, and carries the
        ''' deleted row cast to MediaEncoderRow.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event MediaEncoderRowDeleted As MediaEncoderRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddMediaEncoderRow(ByVal row As MediaEncoderRow)
            ' Rows.Add checks the table's constraints, so the add throws if the row breaks the
            ' primary key or a non-null rule, or if it already belongs to a table.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddMediaEncoderRow( _
                    ByVal MediaEncoderName As String,  _
                    ByVal NetworkName As String,  _
                    ByVal BroadcastPort As Integer,  _
                    ByVal BroadcastURL As String,  _
                    ByVal DirectURL As String,  _
                    ByVal parentMediaEncoderStatusRowByFK_MediaEncoderStatus_MediaEncoder As MediaEncoderStatusRow,  _
                    ByVal StatusUpdated As Date,  _
                    ByVal RemoteCommand As String,  _
                    ByVal RemoteCommandUpdated As String,  _
                    ByVal Version As String,  _
                    ByVal SupportAlert As Integer,  _
                    ByVal Inactive As Boolean,  _
                    ByVal parentMediaEncoderProfileRowByFK_MediaEncoderProfile_MediaEncoder As MediaEncoderProfileRow,  _
                    ByVal LocalURI As String,  _
                    ByVal PublicIP As String,  _
                    ByVal IsEncoder As Boolean,  _
                    ByVal IsReplicator As Boolean,  _
                    ByVal IsVault As Boolean,  _
                    ByVal DefaultVideoDevice As String,  _
                    ByVal DefaultAudioDevice As String,  _
                    ByVal ServiceUserID As Integer,  _
                    ByVal LiveStream As Boolean,  _
                    ByVal AutoPublish As Boolean,  _
                    ByVal AudioGainLevel As Decimal,  _
                    ByVal NormalizeAudio As Boolean) As MediaEncoderRow
            ' NewRow gives the row the next auto-increment ID and the column defaults before any
            ' argument is copied in.
            Dim rowMediaEncoderRow As MediaEncoderRow = CType(Me.NewRow,MediaEncoderRow)
            ' The array order must match the column order that InitClass adds. Entries left as
            ' Nothing are skipped by the ItemArray setter, so the column keeps its current value:
            ' the auto ID at index 0 and the defaults for Status (index 6) and
            ' MediaEncoderPresetID (index 13), unless a parent row fills them.
            Dim columnValuesArray() As Object = New Object() {Nothing, MediaEncoderName, NetworkName, BroadcastPort, BroadcastURL, DirectURL, Nothing, StatusUpdated, RemoteCommand, RemoteCommandUpdated, Version, SupportAlert, Inactive, Nothing, LocalURI, PublicIP, IsEncoder, IsReplicator, IsVault, DefaultVideoDevice, DefaultAudioDevice, ServiceUserID, LiveStream, AutoPublish, AudioGainLevel, NormalizeAudio}
            ' For example, passing Nothing as the status parent leaves Status at its default of
            ' 80. Passing a parent row copies that row's first column into index 6.
            If (Not (parentMediaEncoderStatusRowByFK_MediaEncoderStatus_MediaEncoder) Is Nothing) Then
                columnValuesArray(6) = parentMediaEncoderStatusRowByFK_MediaEncoderStatus_MediaEncoder(0)
            End If
            ' Same rule for the profile parent: with no parent row, MediaEncoderPresetID stays at
            ' its default of 10; otherwise it gets the parent row's first column.
            If (Not (parentMediaEncoderProfileRowByFK_MediaEncoderProfile_MediaEncoder) Is Nothing) Then
                columnValuesArray(13) = parentMediaEncoderProfileRowByFK_MediaEncoderProfile_MediaEncoder(0)
            End If
            ' Assigning ItemArray converts and checks each non-Nothing value against its column
            ' type. A Nothing MediaEncoderName is skipped, leaving DBNull, and the Rows.Add below
            ' then fails the non-null rule.
            rowMediaEncoderRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMediaEncoderRow)
            Return rowMediaEncoderRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByMediaEncoderID(ByVal MediaEncoderID As Short) As MediaEncoderRow
            ' Rows.Find searches by the primary key set up in InitClass and returns Nothing when
            ' no row has that ID. Rows added but not yet saved have negative IDs such as -1.
            Return CType(Me.Rows.Find(New Object() {MediaEncoderID}),MediaEncoderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema into a fresh instance from CreateInstance, but that
            ' instance's column fields are still Nothing, so InitVars re-binds them to the cloned
            ' columns.
            Dim cln As MediaEncoderDataTable = CType(MyBase.Clone,MediaEncoderDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Base-class copying calls this, so clones are MediaEncoderDataTable instances and the
            ' cast in Clone succeeds.
            Return New MediaEncoderDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            ' Looks each column up by name in the existing collection. If a name is not found, the
            ' indexer returns Nothing and the field stays Nothing, so these names must match the
            ' ones used in InitClass.
            Me.columnMediaEncoderID = MyBase.Columns("MediaEncoderID")
            Me.columnMediaEncoderName = MyBase.Columns("MediaEncoderName")
            Me.columnNetworkName = MyBase.Columns("NetworkName")
            Me.columnBroadcastPort = MyBase.Columns("BroadcastPort")
            Me.columnBroadcastURL = MyBase.Columns("BroadcastURL")
            Me.columnDirectURL = MyBase.Columns("DirectURL")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnStatusUpdated = MyBase.Columns("StatusUpdated")
            Me.columnRemoteCommand = MyBase.Columns("RemoteCommand")
            Me.columnRemoteCommandUpdated = MyBase.Columns("RemoteCommandUpdated")
            Me.columnVersion = MyBase.Columns("Version")
            Me.columnSupportAlert = MyBase.Columns("SupportAlert")
            Me.columnInactive = MyBase.Columns("Inactive")
            Me.columnMediaEncoderPresetID = MyBase.Columns("MediaEncoderPresetID")
            Me.columnLocalURI = MyBase.Columns("LocalURI")
            Me.columnPublicIP = MyBase.Columns("PublicIP")
            Me.columnIsEncoder = MyBase.Columns("IsEncoder")
            Me.columnIsReplicator = MyBase.Columns("IsReplicator")
            Me.columnIsVault = MyBase.Columns("IsVault")
            Me.columnDefaultVideoDevice = MyBase.Columns("DefaultVideoDevice")
            Me.columnDefaultAudioDevice = MyBase.Columns("DefaultAudioDevice")
            Me.columnServiceUserID = MyBase.Columns("ServiceUserID")
            Me.columnLiveStream = MyBase.Columns("LiveStream")
            Me.columnAutoPublish = MyBase.Columns("AutoPublish")
            Me.columnAudioGainLevel = MyBase.Columns("AudioGainLevel")
            Me.columnNormalizeAudio = MyBase.Columns("NormalizeAudio")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            ' The order of these adds fixes each column's ordinal, which AddMediaEncoderRow relies
            ' on when it fills index 6 for Status and index 13 for MediaEncoderPresetID.
            Me.columnMediaEncoderID = New Global.System.Data.DataColumn("MediaEncoderID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaEncoderID)
            Me.columnMediaEncoderName = New Global.System.Data.DataColumn("MediaEncoderName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaEncoderName)
            Me.columnNetworkName = New Global.System.Data.DataColumn("NetworkName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetworkName)
            Me.columnBroadcastPort = New Global.System.Data.DataColumn("BroadcastPort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBroadcastPort)
            Me.columnBroadcastURL = New Global.System.Data.DataColumn("BroadcastURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBroadcastURL)
            Me.columnDirectURL = New Global.System.Data.DataColumn("DirectURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirectURL)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnStatusUpdated = New Global.System.Data.DataColumn("StatusUpdated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusUpdated)
            Me.columnRemoteCommand = New Global.System.Data.DataColumn("RemoteCommand", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoteCommand)
            Me.columnRemoteCommandUpdated = New Global.System.Data.DataColumn("RemoteCommandUpdated", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoteCommandUpdated)
            Me.columnVersion = New Global.System.Data.DataColumn("Version", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersion)
            Me.columnSupportAlert = New Global.System.Data.DataColumn("SupportAlert", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupportAlert)
            Me.columnInactive = New Global.System.Data.DataColumn("Inactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInactive)
            Me.columnMediaEncoderPresetID = New Global.System.Data.DataColumn("MediaEncoderPresetID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMediaEncoderPresetID)
            Me.columnLocalURI = New Global.System.Data.DataColumn("LocalURI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalURI)
            Me.columnPublicIP = New Global.System.Data.DataColumn("PublicIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPublicIP)
            Me.columnIsEncoder = New Global.System.Data.DataColumn("IsEncoder", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsEncoder)
            Me.columnIsReplicator = New Global.System.Data.DataColumn("IsReplicator", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsReplicator)
            Me.columnIsVault = New Global.System.Data.DataColumn("IsVault", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsVault)
            Me.columnDefaultVideoDevice = New Global.System.Data.DataColumn("DefaultVideoDevice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefaultVideoDevice)
            Me.columnDefaultAudioDevice = New Global.System.Data.DataColumn("DefaultAudioDevice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefaultAudioDevice)
            Me.columnServiceUserID = New Global.System.Data.DataColumn("ServiceUserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceUserID)
            Me.columnLiveStream = New Global.System.Data.DataColumn("LiveStream", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLiveStream)
            Me.columnAutoPublish = New Global.System.Data.DataColumn("AutoPublish", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoPublish)
            Me.columnAudioGainLevel = New Global.System.Data.DataColumn("AudioGainLevel", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAudioGainLevel)
            Me.columnNormalizeAudio = New Global.System.Data.DataColumn("NormalizeAudio", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNormalizeAudio)
            ' Passing True makes this unique constraint the table's primary key, which is what
            ' lets Rows.Find in FindByMediaEncoderID search by MediaEncoderID.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_MediaEncoder", New Global.System.Data.DataColumn() {Me.columnMediaEncoderID}, true))
            ' With seed -1 and step -1, new rows get IDs -1, -2, -3 and so on. Because the column
            ' is read-only, callers must not write an ID into a row, and AddMediaEncoderRow puts
            ' Nothing at index 0 to avoid doing so.
            Me.columnMediaEncoderID.AutoIncrement = true
            Me.columnMediaEncoderID.AutoIncrementSeed = -1
            Me.columnMediaEncoderID.AutoIncrementStep = -1
            Me.columnMediaEncoderID.AllowDBNull = false
            Me.columnMediaEncoderID.ReadOnly = true
            Me.columnMediaEncoderID.Unique = true
            Me.columnMediaEncoderName.AllowDBNull = false
            ' Status can never be DBNull; when no status parent row is given, the default of 80
            ' fills it.
            Me.columnStatus.AllowDBNull = false
            Me.columnStatus.DefaultValue = CType(80,Integer)
            ' StatusUpdated and RemoteCommandUpdated are non-null but have no default, so a row
            ' built with NewMediaEncoderRow must have both set before it can be added.
            Me.columnStatusUpdated.AllowDBNull = false
            Me.columnRemoteCommandUpdated.AllowDBNull = false
            ' SupportAlert and MediaEncoderPresetID get defaults of 15 and 10 but, unlike Status,
            ' still accept DBNull.
            Me.columnSupportAlert.DefaultValue = CType(15,Integer)
            ' Each flag below is non-null and has a default, so a freshly created row already
            ' passes the non-null rule for every flag.
            Me.columnInactive.AllowDBNull = false
            Me.columnInactive.DefaultValue = CType(false,Boolean)
            Me.columnMediaEncoderPresetID.DefaultValue = CType(10,Short)
            Me.columnIsEncoder.AllowDBNull = false
            Me.columnIsEncoder.DefaultValue = CType(true,Boolean)
            Me.columnIsReplicator.AllowDBNull = false
            Me.columnIsReplicator.DefaultValue = CType(false,Boolean)
            Me.columnIsVault.AllowDBNull = false
            Me.columnIsVault.DefaultValue = CType(false,Boolean)
            Me.columnLiveStream.AllowDBNull = false
            Me.columnLiveStream.DefaultValue = CType(true,Boolean)
            Me.columnAutoPublish.AllowDBNull = false
            Me.columnAutoPublish.DefaultValue = CType(true,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewMediaEncoderRow() As MediaEncoderRow
            ' Returns a detached row carrying the auto ID and defaults. It only becomes part of
            ' the table after it is filled and passed to the AddMediaEncoderRow(row) overload.
            Return CType(Me.NewRow,MediaEncoderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base class calls this for every new row, which is why NewRow can be cast to
            ' MediaEncoderRow throughout this table.
            Return New MediaEncoderRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base class which row type to use when it creates row arrays for this
            ' table.
            Return GetType(MediaEncoderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first. The typed event is raised only when a handler is
            ' attached, which avoids allocating event arguments that nobody would receive.
            MyBase.OnRowChanged(e)
            If (Not (Me.MediaEncoderRowChangedEvent) Is Nothing) Then
                RaiseEvent MediaEncoderRowChanged(Me, New MediaEncoderRowChangeEvent(CType(e.Row,MediaEncoderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the change is committed, so a handler that throws here stops the change
            ' from happening.
            MyBase.OnRowChanging(e)
            If (Not (Me.MediaEncoderRowChangingEvent) Is Nothing) Then
                RaiseEvent MediaEncoderRowChanging(Me, New MediaEncoderRowChangeEvent(CType(e.Row,MediaEncoderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By the time this runs, the row is in the Deleted state, and reading its current
            ' values through the typed row throws. Handlers must use the original version or the
            ' row state instead.
            MyBase.OnRowDeleted(e)
            If (Not (Me.MediaEncoderRowDeletedEvent) Is Nothing) Then
                RaiseEvent MediaEncoderRowDeleted(Me, New MediaEncoderRowChangeEvent(CType(e.Row,MediaEncoderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the row is marked deleted, while its values can still be read.
            MyBase.OnRowDeleting(e)
            If (Not (Me.MediaEncoderRowDeletingEvent) Is Nothing) Then
                RaiseEvent MediaEncoderRowDeleting(Me, New MediaEncoderRowChangeEvent(CType(e.Row,MediaEncoderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveMediaEncoderRow(ByVal row As MediaEncoderRow)
            ' Rows.Remove takes the row out of the table entirely instead of marking it Deleted,
            ' so no delete remains to be sent to the database when changes are saved.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' Builds the XML type for this table: a sequence allowing any number of elements from
            ' the XML Schema namespace, followed by at least one element from the diffgram
            ' namespace, plus two fixed attributes naming the dataset namespace and this table
            ' type.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway DataSet instance supplies both the namespace for the fixed attribute and
            ' the dataset schema that must be registered in xs.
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
            attribute2.FixedValue = "MediaEncoderDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Adds the dataset schema to xs only when no byte-identical schema is already
            ' registered under the same target namespace, so calling this repeatedly with the same
            ' set does not register the schema twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' SetLength(0) empties the stream that is reused for each candidate
                        ' schema, so leftover bytes from an earlier candidate cannot affect the
                        ' comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Comparing lengths first skips the byte-by-byte scan when the sizes
                        ' already differ.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams while their bytes match. For two 500-byte
                            ' schemas that first differ at byte 120, the loop stops with Position
                            ' at 121, not 500.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Position reaching Length means every byte matched, so the schema is
                            ' already present and the type is returned without adding anything.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block runs even on the early Return inside the loop, so both
                    ' streams are closed on every path.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs has no schema for the target namespace or none of those schemas
            ' matched byte for byte.
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub MediaEncoderDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs)
            
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RecipientTypeDataTable
        Inherits Global.System.Data.TypedTableBase(Of RecipientTypeRow)
        
        ''' <summary>
        ''' Column fields backing the two public column properties; each is Nothing until the
        ''' table's columns have been built or re-bound.
        ''' </summary>
        Private columnRecipientTypeID As Global.System.Data.DataColumn
        
        Private columnRecipientTypeName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Sets the table name, then builds the columns between BeginInit and EndInit so the column
        ''' setup is applied as one initialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RecipientType"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from another table, not its columns or rows.
        ''' table.DataSet must not be Nothing, because every comparison reads it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only when they differ from the
            ' dataset's values; otherwise this table keeps following the dataset.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their names as strings. Under Option Compare Text, names
            ' that differ only in letter case count as equal and are not copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' Namespaces are also compared case-insensitively here, so a table namespace that
            ' differs from the dataset's only in letter case is not copied.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the table from the serialized data before InitVars
            ' runs, so InitVars sees the restored columns.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property RecipientTypeIDColumn() As Global.System.Data.DataColumn
            Get
                ' Returns Nothing if called before the columns are built or re-bound.
                Return Me.columnRecipientTypeID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property RecipientTypeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecipientTypeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in the collection, including rows marked Deleted, because Rows
                ' keeps them until changes are accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' index is zero-based and passed straight to Rows, so an out-of-range index throws; the
        ''' result is the row cast to RecipientTypeRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RecipientTypeRow
            Get
                Return CType(Me.Rows(index),RecipientTypeRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These events give handlers the row already cast to RecipientTypeRow, so they do not have
        ''' to cast it from a plain DataRow.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RecipientTypeRowChanging As RecipientTypeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RecipientTypeRowChanged As RecipientTypeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event RecipientTypeRowDeleting As RecipientTypeRowChangeEventHandler
        
    End Class
    
End Class
