Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization
Imports System.Xml

Partial Public Class DB_1_0
    Inherits DataSet
    Implements ILookupResolver

    Partial Public Class ResolutionRow
        Inherits DataRow
        Implements ITitledItem, IWithFile, Model.Abstraction.IMeetingDetailItem, IWithAnnotations, INamedDataRow

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetResLogRows() As ResLogRow()
            If (Me.Table.ChildRelations("ResolutionResLog") Is Nothing) Then
                Return New ResLogRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionResLog")), ResLogRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetResLinkRows() As ResLinkRow()
            If (Me.Table.ChildRelations("ResolutionResLink") Is Nothing) Then
                Return New ResLinkRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionResLink")), ResLinkRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetResolutionProjectRows() As ResolutionProjectRow()
            If (Me.Table.ChildRelations("ResolutionResolutionProject") Is Nothing) Then
                Return New ResolutionProjectRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionResolutionProject")), ResolutionProjectRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetResolutionFunctionRows() As ResolutionFunctionRow()
            If (Me.Table.ChildRelations("ResolutionResolutionFunction") Is Nothing) Then
                Return New ResolutionFunctionRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionResolutionFunction")), ResolutionFunctionRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetTaskRows() As TaskRow()
            If (Me.Table.ChildRelations("ResolutionTask") Is Nothing) Then
                Return New TaskRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionTask")), TaskRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetResolutionSponsorRows() As ResolutionSponsorRow()
            If (Me.Table.ChildRelations("ResolutionResolutionSponsor") Is Nothing) Then
                Return New ResolutionSponsorRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionResolutionSponsor")), ResolutionSponsorRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetAttachmentRows() As AttachmentRow()
            If (Me.Table.ChildRelations("ResolutionAttachment") Is Nothing) Then
                Return New AttachmentRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionAttachment")), AttachmentRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetResolutionBudgetLineRows() As ResolutionBudgetLineRow()
            If (Me.Table.ChildRelations("ResolutionResolutionBudgetLine") Is Nothing) Then
                Return New ResolutionBudgetLineRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionResolutionBudgetLine")), ResolutionBudgetLineRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetLetterItemRows() As LetterItemRow()
            If (Me.Table.ChildRelations("ResolutionLetterItem") Is Nothing) Then
                Return New LetterItemRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionLetterItem")), LetterItemRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetLegalNoticeRows() As LegalNoticeRow()
            If (Me.Table.ChildRelations("ResolutionLegalNotice") Is Nothing) Then
                Return New LegalNoticeRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionLegalNotice")), LegalNoticeRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetResolutionRecipientRows() As ResolutionRecipientRow()
            If (Me.Table.ChildRelations("ResolutionResolutionRecipient") Is Nothing) Then
                Return New ResolutionRecipientRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionResolutionRecipient")), ResolutionRecipientRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetMinutesItemRows() As MinutesItemRow()
            If (Me.Table.ChildRelations("ResolutionMinutesItem") Is Nothing) Then
                Return New MinutesItemRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionMinutesItem")), MinutesItemRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetPublicHearingRows() As PublicHearingRow()
            If (Me.Table.ChildRelations("ResolutionPublicHearing") Is Nothing) Then
                Return New PublicHearingRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionPublicHearing")), PublicHearingRow())
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetResolutionApprovalRows() As ResolutionApprovalRow()
            If (Me.Table.ChildRelations("ResolutionResolutionApproval") Is Nothing) Then
                Return New ResolutionApprovalRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ResolutionResolutionApproval")), ResolutionApprovalRow())
            End If
        End Function
    End Class
    Public Class SnapshotRow
        Inherits DataRow
        Implements ITitledItem, IWithAnnotations, IWithSingleChild

        Private tableSnapshot As SnapshotDataTable

        Public Function GetTitle(ByVal iDataFileType As DataFileType, Optional ByVal fFullTitle As Boolean = False) As String Implements ITitledItem.GetTitle
            If Not IsResolutionIDNull() Then
                'Snapshot is a resolution snapshot
                Return ResolutionRow.GetTitle(iDataFileType, fFullTitle)
            ElseIf Not IsAttachmentIDNull() Then
                'Snapshot is an attachment snapshot
                Return AttachmentRow.GetTitle(iDataFileType, fFullTitle)
            ElseIf Not IsCommunicationIDNull() Then
                'Snapshot is a communication snapshot
                Return CommunicationRow.GetTitle(iDataFileType, fFullTitle)
            Else
                Return "Snapshot #" & ID
            End If
        End Function

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                Return SnapshotID
            End Get
        End Property

        Public Function GetFileFormat(ByVal iFileType As DataFileType) As String Implements IFileStore.GetFileFormat
            Return FileFormat
        End Function

        Public Function GetAnnotationGroup() As Model.Abstraction.IAnnotationGroup Implements IWithAnnotations.GetAnnotationGroup
            Return DS.AnnotationGroup.FirstOrDefault(Function(oRow) oRow.CreatedUserID = Main.Master.CurrentUser.UserID AndAlso oRow.ChildType = Me.ChildType AndAlso oRow.ChildID = Me.ChildID)
        End Function

        Public Property Child() As IDataRow Implements IWithSingleChild.Child
            Get
                If Not IsResolutionIDNull() Then
                    'Snapshot is a resolution snapshot
                    Return ResolutionRow
                ElseIf Not IsAttachmentIDNull() Then
                    'Snapshot is an attachment snapshot
                    Return AttachmentRow
                ElseIf Not IsCommunicationIDNull() Then
                    'Snapshot is a communication snapshot
                    Return CommunicationRow
                Else
                    Throw New Exception("Snapshot does not have a child document")
                End If
            End Get
            Set(ByVal value As IDataRow)
                SetResolutionIDNull()
                SetAttachmentIDNull()
                SetCommunicationIDNull()
                Select Case value.TableType
                    Case M2Table.Attachment
                        AttachmentID = value.ID
                    Case M2Table.Communication
                        CommunicationID = value.ID
                    Case M2Table.Resolution
                        ResolutionID = value.ID
                End Select
            End Set
        End Property

        Public ReadOnly Property SupportedTableTypes() As M2Table() Implements IWithSingleChild.SupportedTableTypes
            Get
                Return {M2Table.Resolution, M2Table.Attachment, M2Table.Communication}
            End Get
        End Property

        Public Property DocumentLastUpdated As Date Implements ITitledItem.DocumentLastUpdated
            Get
                Return Created
            End Get
            Set(value As Date)
                Created = value
            End Set
        End Property

        Public Function GetFileUpdated(iDataFileType As DataFileType) As Date Implements IWithFile.GetFileUpdated
            Return FileUpdated
        End Function

        Public Sub SetFileData(FileType As DataFileType, data As Byte()) Implements IWithFile.SetFileData
            FileData = data
        End Sub

        Public Function SupportedDataFileTypes() As DataFileType() Implements IWithFile.SupportedDataFileTypes
            Return {DataFileType.Snapshot}
        End Function

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.Snapshot
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableSnapshot = CType(Me.Table, SnapshotDataTable)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property SnapshotID() As Integer
            Get
                Return CType(Me(Me.tableSnapshot.SnapshotIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableSnapshot.SnapshotIDColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property FileFormat() As String
            Get
                Try
                    Return CType(Me(Me.tableSnapshot.FileFormatColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'FileFormat' in table 'Snapshot' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableSnapshot.FileFormatColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property Created() As Date
            Get
                Return CType(Me(Me.tableSnapshot.CreatedColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSnapshot.CreatedColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property AttachmentID() As Long
            Get
                Try
                    Return CType(Me(Me.tableSnapshot.AttachmentIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'AttachmentID' in table 'Snapshot' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSnapshot.AttachmentIDColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property CommunicationID() As Long
            Get
                Try
                    Return CType(Me(Me.tableSnapshot.CommunicationIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'CommunicationID' in table 'Snapshot' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSnapshot.CommunicationIDColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property ResolutionID() As Long
            Get
                Try
                    Return CType(Me(Me.tableSnapshot.ResolutionIDColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'ResolutionID' in table 'Snapshot' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSnapshot.ResolutionIDColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property FileUpdated() As Date
            Get
                Try
                    Return CType(Me(Me.tableSnapshot.FileUpdatedColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'FileUpdated' in table 'Snapshot' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableSnapshot.FileUpdatedColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property FileData() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableSnapshot.FileDataColumn), Byte())
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'FileData' in table 'Snapshot' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableSnapshot.FileDataColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property FileSize() As Long
            Get
                Try
                    Return CType(Me(Me.tableSnapshot.FileSizeColumn), Long)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'FileSize' in table 'Snapshot' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tableSnapshot.FileSizeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property ResolutionRow() As ResolutionRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Resolution_Snapshot")), ResolutionRow)
            End Get
            Set(ByVal value As ResolutionRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Resolution_Snapshot"))
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property CommunicationRow() As CommunicationRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Communication_Snapshot")), CommunicationRow)
            End Get
            Set(ByVal value As CommunicationRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Communication_Snapshot"))
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property AttachmentRow() As AttachmentRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_Attachment_Snapshot")), AttachmentRow)
            End Get
            Set(ByVal value As AttachmentRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_Attachment_Snapshot"))
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function IsFileFormatNull() As Boolean
            Return Me.IsNull(Me.tableSnapshot.FileFormatColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub SetFileFormatNull()
            Me(Me.tableSnapshot.FileFormatColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function IsAttachmentIDNull() As Boolean
            Return Me.IsNull(Me.tableSnapshot.AttachmentIDColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub SetAttachmentIDNull()
            Me(Me.tableSnapshot.AttachmentIDColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function IsCommunicationIDNull() As Boolean
            Return Me.IsNull(Me.tableSnapshot.CommunicationIDColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub SetCommunicationIDNull()
            Me(Me.tableSnapshot.CommunicationIDColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function IsResolutionIDNull() As Boolean
            Return Me.IsNull(Me.tableSnapshot.ResolutionIDColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub SetResolutionIDNull()
            Me(Me.tableSnapshot.ResolutionIDColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function IsFileUpdatedNull() As Boolean
            Return Me.IsNull(Me.tableSnapshot.FileUpdatedColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub SetFileUpdatedNull()
            Me(Me.tableSnapshot.FileUpdatedColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function IsFileDataNull() As Boolean
            Return Me.IsNull(Me.tableSnapshot.FileDataColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub SetFileDataNull()
            Me(Me.tableSnapshot.FileDataColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function IsFileSizeNull() As Boolean
            Return Me.IsNull(Me.tableSnapshot.FileSizeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub SetFileSizeNull()
            Me(Me.tableSnapshot.FileSizeColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function GetSnapshotUsageRows() As SnapshotUsageRow()
            If (Me.Table.ChildRelations("FK_SnapshotUsage_Snapshot") Is Nothing) Then
                Return New SnapshotUsageRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_SnapshotUsage_Snapshot")), SnapshotUsageRow())
            End If
        End Function
    End Class
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class TemplateDataTable
        Inherits TypedTableBase(Of TemplateRow)

        Private columnTemplateID As DataColumn

        Private columnTemplateTypeID As DataColumn

        Private columnTemplateName As DataColumn

        Private columnFileFormat As DataColumn

        Private columnLegiFileTypeID As DataColumn

        Private columnDepartmentID As DataColumn

        Private columnDescription As DataColumn

        Private columnCreated As DataColumn

        Private columnUpdated As DataColumn

        Private columnPredefinedTemplate As DataColumn

        Private columnInactive As DataColumn

        Private columnFileUpdated As DataColumn

        Private columnFileData As DataColumn

        Public Function GetITemplates() As IEnumerable(Of Model.Abstraction.ITemplate)
            Return Me.FindTableRows(Of TemplateRow)("Inactive=False", "TemplateName", DataViewRowState.None).Where(AddressOf EnsureActiveLegiFile).OfType(Of Model.Abstraction.ITemplate)()
        End Function

        Private Function EnsureActiveLegiFile(ByVal template As TemplateRow) As Boolean
            If template.IsLegiFileTypeIDNull() Then
                Return True
            ElseIf template.LegiFileTypeRow Is Nothing Then
                Return True
            Else
                Return Not template.LegiFileTypeRow.Inactive
            End If
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Template"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString() <> table.DataSet.Locale.ToString()) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property TemplateIDColumn() As DataColumn
            Get
                Return Me.columnTemplateID
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property TemplateTypeIDColumn() As DataColumn
            Get
                Return Me.columnTemplateTypeID
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property TemplateNameColumn() As DataColumn
            Get
                Return Me.columnTemplateName
            End Get
        End Property

        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event TemplateRowChanging As TemplateRowChangeEventHandler

        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event TemplateRowChanged As TemplateRowChangeEventHandler

        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event TemplateRowDeleting As TemplateRowChangeEventHandler

        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event TemplateRowDeleted As TemplateRowChangeEventHandler

    End Class

End Class
