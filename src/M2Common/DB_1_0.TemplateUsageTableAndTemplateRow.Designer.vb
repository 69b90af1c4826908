Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TemplateUsageDataTable
        Inherits Global.System.Data.TypedTableBase(Of TemplateUsageRow)
        
        Private columnTemplateUsageID As Global.System.Data.DataColumn
        
        Private columnTemplateID As Global.System.Data.DataColumn
        
        Private columnTemplateTypeID As Global.System.Data.DataColumn
        
        Private columnReportName As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event TemplateUsageRowChanging As TemplateUsageRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event TemplateUsageRowChanged As TemplateUsageRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event TemplateUsageRowDeleting As TemplateUsageRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event TemplateUsageRowDeleted As TemplateUsageRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddTemplateUsageRow(ByVal row As TemplateUsageRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddTemplateUsageRow(ByVal parentTemplateRowByFK_Template_TemplateUsage As TemplateRow, ByVal parentTemplateTypeRowByFK_TemplateType_TemplateUsage As TemplateTypeRow, ByVal ReportName As String) As TemplateUsageRow
            Dim rowTemplateUsageRow As TemplateUsageRow = CType(Me.NewRow,TemplateUsageRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Nothing, ReportName}
            If (Not (parentTemplateRowByFK_Template_TemplateUsage) Is Nothing) Then
                columnValuesArray(1) = parentTemplateRowByFK_Template_TemplateUsage(0)
            End If
            If (Not (parentTemplateTypeRowByFK_TemplateType_TemplateUsage) Is Nothing) Then
                columnValuesArray(2) = parentTemplateTypeRowByFK_TemplateType_TemplateUsage(0)
            End If
            rowTemplateUsageRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTemplateUsageRow)
            Return rowTemplateUsageRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByTemplateUsageID(ByVal TemplateUsageID As Integer) As TemplateUsageRow
            Return CType(Me.Rows.Find(New Object() {TemplateUsageID}),TemplateUsageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TemplateUsageDataTable = CType(MyBase.Clone,TemplateUsageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TemplateUsageDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTemplateUsageID = MyBase.Columns("TemplateUsageID")
            Me.columnTemplateID = MyBase.Columns("TemplateID")
            Me.columnTemplateTypeID = MyBase.Columns("TemplateTypeID")
            Me.columnReportName = MyBase.Columns("ReportName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTemplateUsageID = New Global.System.Data.DataColumn("TemplateUsageID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemplateUsageID)
            Me.columnTemplateID = New Global.System.Data.DataColumn("TemplateID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemplateID)
            Me.columnTemplateTypeID = New Global.System.Data.DataColumn("TemplateTypeID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemplateTypeID)
            Me.columnReportName = New Global.System.Data.DataColumn("ReportName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportName)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTemplateUsageID}, true))
            Me.columnTemplateUsageID.AutoIncrement = true
            Me.columnTemplateUsageID.AutoIncrementSeed = -1
            Me.columnTemplateUsageID.AutoIncrementStep = -1
            Me.columnTemplateUsageID.AllowDBNull = false
            Me.columnTemplateUsageID.ReadOnly = true
            Me.columnTemplateUsageID.Unique = true
            Me.columnTemplateID.AllowDBNull = false
            Me.columnReportName.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewTemplateUsageRow() As TemplateUsageRow
            Return CType(Me.NewRow,TemplateUsageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TemplateUsageRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TemplateUsageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TemplateUsageRowChangedEvent) Is Nothing) Then
                RaiseEvent TemplateUsageRowChanged(Me, New TemplateUsageRowChangeEvent(CType(e.Row,TemplateUsageRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TemplateUsageRowChangingEvent) Is Nothing) Then
                RaiseEvent TemplateUsageRowChanging(Me, New TemplateUsageRowChangeEvent(CType(e.Row,TemplateUsageRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TemplateUsageRowDeletedEvent) Is Nothing) Then
                RaiseEvent TemplateUsageRowDeleted(Me, New TemplateUsageRowChangeEvent(CType(e.Row,TemplateUsageRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TemplateUsageRowDeletingEvent) Is Nothing) Then
                RaiseEvent TemplateUsageRowDeleting(Me, New TemplateUsageRowChangeEvent(CType(e.Row,TemplateUsageRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveTemplateUsageRow(ByVal row As TemplateUsageRow)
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
            attribute2.FixedValue = "TemplateUsageDataTable"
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
    Partial Public Class TemplateRow
        Inherits Global.System.Data.DataRow
        Implements IWithFile, Model.Abstraction.ITemplate, IDatedItem
        
        Private tableTemplate As TemplateDataTable
        
        Public Function GetFileFormat(ByVal iDataFileType As DataFileType) As String Implements IWithFile.GetFileFormat
            Return FileFormat
        End Function
        
        Public ReadOnly Property ID() As Long Implements IWithFile.ID
            Get
                Return TemplateID
            End Get
        End Property
        
        Public Function GetFileUpdated(ByVal iDataFileType As DataFileType) As DateTime Implements IWithFile.GetFileUpdated
            Return FileUpdated
        End Function
        
        Public Sub SetFileData(ByVal FileType As DataFileType, ByVal data() As Byte) Implements IWithFile.SetFileData
            FileData = data
        End Sub
        
        Public Function SupportedDataFileTypes() As DataFileType() Implements IWithFile.SupportedDataFileTypes
            Return New DataFileType() {DataFileType.Template}
        End Function
        
        Public Function GetUsableTemplateTypes(Optional ByVal Strict As Boolean = False) As IEnumerable(Of TemplateType) Implements Model.Abstraction.ITemplate.GetUsableTemplateTypes
            Dim types As New List(Of TemplateType)
            If DBExtensions.FieldValueSafe(Of Integer)(Me, "TemplateTypeID", 0) = 0 Then
                Return types
            End If
            If TemplateTypeID <> 135 Then
                types.Add(CType(TemplateTypeID, TemplateType))
            End If
            If Not Strict Then
                If TemplateTypeID = 85 Then
                    types.Add(TemplateType.NewMinutesStatement)
                End If
                If Not M2Common.Util.EqualsIgnoreCase(FileFormat, "xml") AndAlso Me.TemplateType = TemplateType.NewLegislativeFile Then
                    types.Add(TemplateType.NewLegislativeBody)
                End If
            End If
            For Each usageRow As TemplateUsageRow In DBExtensions.FindTableRows(Of TemplateUsageRow)(DBExtensions.DS(Me).TemplateUsage, "TemplateID=" & TemplateID, "", Global.System.Data.DataViewRowState.None)
                If Not usageRow.IsTemplateTypeIDNull() AndAlso Not types.Contains(CType(usageRow.TemplateTypeID, TemplateType)) Then
                    types.Add(CType(usageRow.TemplateTypeID, TemplateType))
                End If
            Next
            Return types
        End Function
        
        Public Function GetUsableReportNames() As IEnumerable(Of String) Implements Model.Abstraction.ITemplate.GetUsableReportNames
            Dim names As New List(Of String)
            For Each usageRow As TemplateUsageRow In DBExtensions.FindTableRows(Of TemplateUsageRow)(DBExtensions.DS(Me).TemplateUsage, "TemplateID=" & TemplateID, "", Global.System.Data.DataViewRowState.None)
                If Not usageRow.IsReportNameNull() Then
                    names.Add(usageRow.ReportName)
                End If
            Next
            Return names
        End Function
        
        Public Function MatchesUsage(ByVal Usage As Model.Abstraction.TemplateUsage) As Boolean Implements Model.Abstraction.ITemplate.MatchesUsage
            If Not M2Common.Util.ContainsAny(Of TemplateType)(GetUsableTemplateTypes(Usage.UseStrictTemplateTypeMatching), Usage.AllowedTemplateTypes(True).ToArray()) Then
                Return False
            End If
            If Not MappingHelper.IsEmpty(Me.Department) AndAlso Main.Master.CurrentUserDepartment(DepartmentID) Is Nothing Then
                Return False
            End If
            If Not MappingHelper.IsEmpty(Usage.LegiFileType) AndAlso Not IsLegiFileTypeIDNull() AndAlso LegiFileTypeID <> Usage.LegiFileType.ID Then
                Return False
            End If
            If Usage.Kind = TemplateKind.LanguageGuideTemplate Then
                If GetUsableReportNames().ToArray().Length = 0 Then
                    Return False
                End If
                If Not M2Common.Util.IsEmpty(Usage.ReportNames) AndAlso Not M2Common.Util.ContainsAny(GetUsableReportNames(), Usage.ReportNames.ToArray(), True) Then
                    Return False
                End If
            End If
            Return True
        End Function
        
        Public ReadOnly Property IsEnhancedWithoutUsageOrTemplateSet() As Boolean
            Get
                Return IsEnhancedWithoutUsage AndAlso GetTemplateSetItemRows().Count() = 0
            End Get
        End Property
        
        Public ReadOnly Property IsEnhancedWithoutUsage() As Boolean
            Get
                Return TemplateTypeID = 135 AndAlso GetUsableTemplateTypes(False).Count() = 1
            End Get
        End Property
        
        Public ReadOnly Property IsLegacyWithoutTemplateSet() As Boolean
            Get
                Dim legacyTypes As New List(Of TemplateType)
                legacyTypes.Add(TemplateType.InsertCommunication)
                legacyTypes.Add(TemplateType.InsertCommunication)
                legacyTypes.Add(TemplateType.InsertConsentAgenda)
                legacyTypes.Add(TemplateType.InsertLegalNotice)
                legacyTypes.Add(TemplateType.InsertLegislativeFile)
                legacyTypes.Add(TemplateType.InsertMinutesAcceptance)
                legacyTypes.Add(TemplateType.InsertMotion)
                legacyTypes.Add(TemplateType.InsertPublicHearing)
                legacyTypes.Add(TemplateType.InsertRollCall)
                legacyTypes.Add(TemplateType.InsertSection)
                legacyTypes.Add(TemplateType.InsertSignOffSheet)
                legacyTypes.Add(TemplateType.InsertStatement)
                Return TemplateExtensions.IsGeneratingTemplate(Me) AndAlso legacyTypes.Contains(M2Common.Util.Cast(Of TemplateType)(TemplateTypeID)) AndAlso GetTemplateSetItemRows().Count() = 0
            End Get
        End Property
        
        Public ReadOnly Property TableType() As M2Table Implements IWithFile.TableType
            Get
                Return M2Table.Template
            End Get
        End Property
        
        Public ReadOnly Property Name() As String Implements Model.Abstraction.ITemplate.Name
            Get
                Return TemplateName
            End Get
        End Property
        
        Public Property Department() As Model.Abstraction.DepartmentLookup Implements Model.Abstraction.ITemplate.Department
            Get
                If IsDepartmentIDNull() Then
                    Return New Model.Abstraction.DepartmentLookup()
                End If
                Return ILookupResolverExtensions.GetDepartmentLookup(DBExtensions.DS(Me), DepartmentID)
            End Get
            Set(ByVal value As Model.Abstraction.DepartmentLookup)
                If MappingHelper.IsEmpty(value) Then
                    SetDepartmentIDNull()
                    Return
                End If
                DepartmentID = CInt(value.ID)
            End Set
        End Property
        
        Private Property IDatedItem_Created() As DateTime Implements IDatedItem.Created
            Get
                Return Created
            End Get
            Set(ByVal value As DateTime)
                Created = value
            End Set
        End Property
        
        Private Property IDatedItem_Updated() As DateTime Implements IDatedItem.Updated
            Get
                Return Updated
            End Get
            Set(ByVal value As DateTime)
                Updated = value
            End Set
        End Property
        
        Private Property ITemplate_Description() As String Implements Model.Abstraction.ITemplate.Description
            Get
                If IsDescriptionNull() Then
                    Return Nothing
                End If
                Return Description
            End Get
            Set(ByVal value As String)
                If M2Common.Util.IsNullOrEmpty(value) Then
                    SetDescriptionNull()
                    Return
                End If
                Description = value
            End Set
        End Property
        
        Public Property TemplateType() As TemplateType Implements Model.Abstraction.ITemplate.TemplateType
            Get
                Return CType(TemplateTypeID, TemplateType)
            End Get
            Set(ByVal value As TemplateType)
                TemplateTypeID = CByte(value)
            End Set
        End Property
        
        Public Property LegiFileType() As Model.Abstraction.LegiFileTypeLookup Implements Model.Abstraction.ITemplate.LegiFileType
            Get
                If IsLegiFileTypeIDNull() Then
                    Return Nothing
                End If
                Return New Model.Abstraction.LegiFileTypeLookup() With {.ID = LegiFileTypeID}
            End Get
            Set(ByVal value As Model.Abstraction.LegiFileTypeLookup)
                If Model.Abstraction.LookupExtensions.IDOrDefault(value, 0) = 0 Then
                    SetLegiFileTypeIDNull()
                    Return
                End If
                LegiFileTypeID = CShort(value.ID)
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTemplate = CType(Me.Table,TemplateDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TemplateID() As Integer
            Get
                Return CType(Me(Me.tableTemplate.TemplateIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTemplate.TemplateIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TemplateTypeID() As Byte
            Get
                Return CType(Me(Me.tableTemplate.TemplateTypeIDColumn),Byte)
            End Get
            Set
                Me(Me.tableTemplate.TemplateTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TemplateName() As String
            Get
                Return CType(Me(Me.tableTemplate.TemplateNameColumn),String)
            End Get
            Set
                Me(Me.tableTemplate.TemplateNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FileFormat() As String
            Get
                Return CType(Me(Me.tableTemplate.FileFormatColumn),String)
            End Get
            Set
                Me(Me.tableTemplate.FileFormatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property LegiFileTypeID() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTemplate.LegiFileTypeIDColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LegiFileTypeID' in table 'Template' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTemplate.LegiFileTypeIDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
