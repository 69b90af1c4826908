Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DB_1_0
    Inherits Global.System.Data.DataSet
    Implements ILookupResolver
    
    Partial Public Class DocumentTypeDataTable
        Inherits Global.System.Data.TypedTableBase(Of DocumentTypeRow)
        
        Private columnDocumentTypeID As Global.System.Data.DataColumn
        
        Private columnDocumentTypeName As Global.System.Data.DataColumn
        
        Private columnPluralName As Global.System.Data.DataColumn
        
        Private columnFileFormat As Global.System.Data.DataColumn
        
        Private columnMultipleFileFormats As Global.System.Data.DataColumn
        
        Private columnRefText1Use As Global.System.Data.DataColumn
        
        Private columnRefText1Name As Global.System.Data.DataColumn
        
        Private columnRefText1Require As Global.System.Data.DataColumn
        
        Private columnRefText2Use As Global.System.Data.DataColumn
        
        Private columnRefText2Name As Global.System.Data.DataColumn
        
        Private columnRefText2Require As Global.System.Data.DataColumn
        
        Private columnRefText3Use As Global.System.Data.DataColumn
        
        Private columnRefText3Name As Global.System.Data.DataColumn
        
        Private columnRefText3Require As Global.System.Data.DataColumn
        
        Private columnRefLookup1Use As Global.System.Data.DataColumn
        
        Private columnRefLookup1Name As Global.System.Data.DataColumn
        
        Private columnRefLookup1Require As Global.System.Data.DataColumn
        
        Private columnRefLookup2Use As Global.System.Data.DataColumn
        
        Private columnRefLookup2Name As Global.System.Data.DataColumn
        
        Private columnRefLookup2Require As Global.System.Data.DataColumn
        
        Private columnRefNum1Use As Global.System.Data.DataColumn
        
        Private columnRefNum1Name As Global.System.Data.DataColumn
        
        Private columnRefNum1Require As Global.System.Data.DataColumn
        
        Private columnRefNum2Use As Global.System.Data.DataColumn
        
        Private columnRefNum2Name As Global.System.Data.DataColumn
        
        Private columnRefNum2Require As Global.System.Data.DataColumn
        
        Private columnRefDate1Use As Global.System.Data.DataColumn
        
        Private columnRefDate1Name As Global.System.Data.DataColumn
        
        Private columnRefDate1Require As Global.System.Data.DataColumn
        
        Private columnRefDate1Time As Global.System.Data.DataColumn
        
        Private columnRefDate2Use As Global.System.Data.DataColumn
        
        Private columnRefDate2Name As Global.System.Data.DataColumn
        
        Private columnRefDate2Require As Global.System.Data.DataColumn
        
        Private columnRefDate2Time As Global.System.Data.DataColumn
        
        Private columnRefMemo1Use As Global.System.Data.DataColumn
        
        Private columnRefMemo1Name As Global.System.Data.DataColumn
        
        Private columnRefMemo1Require As Global.System.Data.DataColumn
        
        Private columnRefMemo2Use As Global.System.Data.DataColumn
        
        Private columnRefMemo2Name As Global.System.Data.DataColumn
        
        Private columnRefMemo2Require As Global.System.Data.DataColumn
        
        Private columnPrivate As Global.System.Data.DataColumn
        
        Private columnReadOnly As Global.System.Data.DataColumn
        
        Private columnInactive As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnDocumentTypeID = New Global.System.Data.DataColumn("DocumentTypeID", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentTypeID)
            Me.columnDocumentTypeName = New Global.System.Data.DataColumn("DocumentTypeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumentTypeName)
            Me.columnPluralName = New Global.System.Data.DataColumn("PluralName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPluralName)
            Me.columnFileFormat = New Global.System.Data.DataColumn("FileFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileFormat)
            Me.columnMultipleFileFormats = New Global.System.Data.DataColumn("MultipleFileFormats", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMultipleFileFormats)
            Me.columnRefText1Use = New Global.System.Data.DataColumn("RefText1Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText1Use)
            Me.columnRefText1Name = New Global.System.Data.DataColumn("RefText1Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText1Name)
            Me.columnRefText1Require = New Global.System.Data.DataColumn("RefText1Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText1Require)
            Me.columnRefText2Use = New Global.System.Data.DataColumn("RefText2Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText2Use)
            Me.columnRefText2Name = New Global.System.Data.DataColumn("RefText2Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText2Name)
            Me.columnRefText2Require = New Global.System.Data.DataColumn("RefText2Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText2Require)
            Me.columnRefText3Use = New Global.System.Data.DataColumn("RefText3Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText3Use)
            Me.columnRefText3Name = New Global.System.Data.DataColumn("RefText3Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText3Name)
            Me.columnRefText3Require = New Global.System.Data.DataColumn("RefText3Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefText3Require)
            Me.columnRefLookup1Use = New Global.System.Data.DataColumn("RefLookup1Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefLookup1Use)
            Me.columnRefLookup1Name = New Global.System.Data.DataColumn("RefLookup1Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefLookup1Name)
            Me.columnRefLookup1Require = New Global.System.Data.DataColumn("RefLookup1Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefLookup1Require)
            Me.columnRefLookup2Use = New Global.System.Data.DataColumn("RefLookup2Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefLookup2Use)
            Me.columnRefLookup2Name = New Global.System.Data.DataColumn("RefLookup2Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefLookup2Name)
            Me.columnRefLookup2Require = New Global.System.Data.DataColumn("RefLookup2Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefLookup2Require)
            Me.columnRefNum1Use = New Global.System.Data.DataColumn("RefNum1Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefNum1Use)
            Me.columnRefNum1Name = New Global.System.Data.DataColumn("RefNum1Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefNum1Name)
            Me.columnRefNum1Require = New Global.System.Data.DataColumn("RefNum1Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefNum1Require)
            Me.columnRefNum2Use = New Global.System.Data.DataColumn("RefNum2Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefNum2Use)
            Me.columnRefNum2Name = New Global.System.Data.DataColumn("RefNum2Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefNum2Name)
            Me.columnRefNum2Require = New Global.System.Data.DataColumn("RefNum2Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefNum2Require)
            Me.columnRefDate1Use = New Global.System.Data.DataColumn("RefDate1Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDate1Use)
            Me.columnRefDate1Name = New Global.System.Data.DataColumn("RefDate1Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDate1Name)
            Me.columnRefDate1Require = New Global.System.Data.DataColumn("RefDate1Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDate1Require)
            Me.columnRefDate1Time = New Global.System.Data.DataColumn("RefDate1Time", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDate1Time)
            Me.columnRefDate2Use = New Global.System.Data.DataColumn("RefDate2Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDate2Use)
            Me.columnRefDate2Name = New Global.System.Data.DataColumn("RefDate2Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDate2Name)
            Me.columnRefDate2Require = New Global.System.Data.DataColumn("RefDate2Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDate2Require)
            Me.columnRefDate2Time = New Global.System.Data.DataColumn("RefDate2Time", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDate2Time)
            Me.columnRefMemo1Use = New Global.System.Data.DataColumn("RefMemo1Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefMemo1Use)
            Me.columnRefMemo1Name = New Global.System.Data.DataColumn("RefMemo1Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefMemo1Name)
            Me.columnRefMemo1Require = New Global.System.Data.DataColumn("RefMemo1Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefMemo1Require)
            Me.columnRefMemo2Use = New Global.System.Data.DataColumn("RefMemo2Use", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefMemo2Use)
            Me.columnRefMemo2Name = New Global.System.Data.DataColumn("RefMemo2Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefMemo2Name)
            Me.columnRefMemo2Require = New Global.System.Data.DataColumn("RefMemo2Require", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefMemo2Require)
            Me.columnPrivate = New Global.System.Data.DataColumn("Private", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.columnPrivate.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "PrivateColumn")
            Me.columnPrivate.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnPrivate")
            Me.columnPrivate.ExtendedProperties.Add("Generator_UserColumnName", "Private")
            MyBase.Columns.Add(Me.columnPrivate)
            Me.columnReadOnly = New Global.System.Data.DataColumn("ReadOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.columnReadOnly.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ReadOnlyColumn")
            Me.columnReadOnly.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnReadOnly")
            Me.columnReadOnly.ExtendedProperties.Add("Generator_UserColumnName", "ReadOnly")
            MyBase.Columns.Add(Me.columnReadOnly)
            Me.columnInactive = New Global.System.Data.DataColumn("Inactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInactive)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PK_DocumentType", New Global.System.Data.DataColumn() {Me.columnDocumentTypeID}, true))
            Me.columnDocumentTypeID.AutoIncrement = true
            Me.columnDocumentTypeID.AutoIncrementSeed = -1
            Me.columnDocumentTypeID.AutoIncrementStep = -1
            Me.columnDocumentTypeID.AllowDBNull = false
            Me.columnDocumentTypeID.ReadOnly = true
            Me.columnDocumentTypeID.Unique = true
            Me.columnDocumentTypeName.AllowDBNull = false
            Me.columnPluralName.AllowDBNull = false
            Me.columnFileFormat.AllowDBNull = false
            Me.columnFileFormat.DefaultValue = CType("txt",String)
            Me.columnMultipleFileFormats.AllowDBNull = false
            Me.columnMultipleFileFormats.DefaultValue = CType(false,Boolean)
            Me.columnRefText1Use.AllowDBNull = false
            Me.columnRefText1Use.DefaultValue = CType(false,Boolean)
            Me.columnRefText1Name.AllowDBNull = false
            Me.columnRefText1Name.DefaultValue = CType("Text 1",String)
            Me.columnRefText1Require.AllowDBNull = false
            Me.columnRefText1Require.DefaultValue = CType(false,Boolean)
            Me.columnRefText2Use.AllowDBNull = false
            Me.columnRefText2Use.DefaultValue = CType(false,Boolean)
            Me.columnRefText2Name.AllowDBNull = false
            Me.columnRefText2Name.DefaultValue = CType("Text 2",String)
            Me.columnRefText2Require.AllowDBNull = false
            Me.columnRefText2Require.DefaultValue = CType(false,Boolean)
            Me.columnRefText3Use.AllowDBNull = false
            Me.columnRefText3Use.DefaultValue = CType(false,Boolean)
            Me.columnRefText3Name.AllowDBNull = false
            Me.columnRefText3Name.DefaultValue = CType("Text 3",String)
            Me.columnRefText3Require.AllowDBNull = false
            Me.columnRefText3Require.DefaultValue = CType(false,Boolean)
            Me.columnRefLookup1Use.AllowDBNull = false
            Me.columnRefLookup1Use.DefaultValue = CType(false,Boolean)
            Me.columnRefLookup1Name.AllowDBNull = false
            Me.columnRefLookup1Name.DefaultValue = CType("Lookup 1",String)
            Me.columnRefLookup1Require.AllowDBNull = false
            Me.columnRefLookup1Require.DefaultValue = CType(false,Boolean)
            Me.columnRefLookup2Use.AllowDBNull = false
            Me.columnRefLookup2Use.DefaultValue = CType(false,Boolean)
            Me.columnRefLookup2Name.AllowDBNull = false
            Me.columnRefLookup2Name.DefaultValue = CType("Lookup 2",String)
            Me.columnRefLookup2Require.AllowDBNull = false
            Me.columnRefLookup2Require.DefaultValue = CType(false,Boolean)
            Me.columnRefNum1Use.AllowDBNull = false
            Me.columnRefNum1Use.DefaultValue = CType(false,Boolean)
            Me.columnRefNum1Name.AllowDBNull = false
            Me.columnRefNum1Name.DefaultValue = CType("Numeric 1",String)
            Me.columnRefNum1Require.AllowDBNull = false
            Me.columnRefNum1Require.DefaultValue = CType(false,Boolean)
            Me.columnRefNum2Use.AllowDBNull = false
            Me.columnRefNum2Use.DefaultValue = CType(false,Boolean)
            Me.columnRefNum2Name.AllowDBNull = false
            Me.columnRefNum2Name.DefaultValue = CType("Numeric 2",String)
            Me.columnRefNum2Require.AllowDBNull = false
            Me.columnRefNum2Require.DefaultValue = CType(false,Boolean)
            Me.columnRefDate1Use.AllowDBNull = false
            Me.columnRefDate1Use.DefaultValue = CType(false,Boolean)
            Me.columnRefDate1Name.AllowDBNull = false
            Me.columnRefDate1Name.DefaultValue = CType("Date 1",String)
            Me.columnRefDate1Require.AllowDBNull = false
            Me.columnRefDate1Require.DefaultValue = CType(false,Boolean)
            Me.columnRefDate1Time.AllowDBNull = false
            Me.columnRefDate1Time.DefaultValue = CType(false,Boolean)
            Me.columnRefDate2Use.AllowDBNull = false
            Me.columnRefDate2Use.DefaultValue = CType(false,Boolean)
            Me.columnRefDate2Name.AllowDBNull = false
            Me.columnRefDate2Name.DefaultValue = CType("Date 2",String)
            Me.columnRefDate2Require.AllowDBNull = false
            Me.columnRefDate2Require.DefaultValue = CType(false,Boolean)
            Me.columnRefDate2Time.AllowDBNull = false
            Me.columnRefDate2Time.DefaultValue = CType(false,Boolean)
            Me.columnRefMemo1Use.AllowDBNull = false
            Me.columnRefMemo1Use.DefaultValue = CType(false,Boolean)
            Me.columnRefMemo1Name.AllowDBNull = false
            Me.columnRefMemo1Name.DefaultValue = CType("Memo 1",String)
            Me.columnRefMemo1Require.AllowDBNull = false
            Me.columnRefMemo1Require.DefaultValue = CType(false,Boolean)
            Me.columnRefMemo2Use.AllowDBNull = false
            Me.columnRefMemo2Use.DefaultValue = CType(false,Boolean)
            Me.columnRefMemo2Name.AllowDBNull = false
            Me.columnRefMemo2Name.DefaultValue = CType("Memo 2",String)
            Me.columnRefMemo2Require.AllowDBNull = false
            Me.columnRefMemo2Require.DefaultValue = CType(false,Boolean)
            Me.columnPrivate.AllowDBNull = false
            Me.columnPrivate.DefaultValue = CType(false,Boolean)
            Me.columnReadOnly.AllowDBNull = false
            Me.columnReadOnly.DefaultValue = CType(false,Boolean)
            Me.columnInactive.AllowDBNull = false
            Me.columnInactive.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewDocumentTypeRow() As DocumentTypeRow
            Return CType(Me.NewRow,DocumentTypeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DocumentTypeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DocumentTypeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DocumentTypeRowChangedEvent) Is Nothing) Then
                RaiseEvent DocumentTypeRowChanged(Me, New DocumentTypeRowChangeEvent(CType(e.Row,DocumentTypeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DocumentTypeRowChangingEvent) Is Nothing) Then
                RaiseEvent DocumentTypeRowChanging(Me, New DocumentTypeRowChangeEvent(CType(e.Row,DocumentTypeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DocumentTypeRowDeletedEvent) Is Nothing) Then
                RaiseEvent DocumentTypeRowDeleted(Me, New DocumentTypeRowChangeEvent(CType(e.Row,DocumentTypeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DocumentTypeRowDeletingEvent) Is Nothing) Then
                RaiseEvent DocumentTypeRowDeleting(Me, New DocumentTypeRowChangeEvent(CType(e.Row,DocumentTypeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveDocumentTypeRow(ByVal row As DocumentTypeRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DB_1_0 = New DB_1_0
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "DocumentTypeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class DocumentLookupDataTable
        Inherits Global.System.Data.TypedTableBase(Of DocumentLookupRow)
        
        Private columnDocumentLookupID As Global.System.Data.DataColumn
        
        Private columnDocumentTypeID As Global.System.Data.DataColumn
        
        Private columnRefNum As Global.System.Data.DataColumn
        
        Private columnDocumentLookupName As Global.System.Data.DataColumn
        
        Private columnInactive As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DocumentLookup"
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
        Public ReadOnly Property DocumentLookupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentLookupID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DocumentTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentTypeID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property RefNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DocumentLookupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumentLookupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property InactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInactive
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DocumentLookupRow
            Get
                Return CType(Me.Rows(index),DocumentLookupRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DocumentLookupRowChanging As DocumentLookupRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DocumentLookupRowChanged As DocumentLookupRowChangeEventHandler
        
    End Class
    
End Class
