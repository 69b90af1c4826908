' Gives the typed rows of the DB_1_0 dataset the common model interfaces, so code can handle
' resolutions, agendas, communications, annotations and other records without knowing their table.
' IDataRow pairs a numeric ID with an M2Table value, and SetItemChild and AnnotationGroupRow.Child
' use that pair to choose which link column to write. The file members (GetFileFormat,
' GetFileUpdated, SetFileData) map each DataFileType to a column of the row, and several types may
' share one column. Agenda items, minutes items and user comments resolve their linked document
' through the shared LinkID, ItemChild and SetItemChild helpers at the end of the class. Most
' reads go through FieldValueSafe with a default, so a null column returns that default instead of
' throwing.
Option Strict Off
Option Explicit On

Imports M2Common.Model.Abstraction

Partial Public Class DB_1_0

    ''' <summary>
    ''' The status a new legislative file starts in.
    ''' </summary>
    Public Const ResolutionStatusCreated As Global.M2Common.ResolutionStatus = Global.M2Common.ResolutionStatus.Draft

    Partial Public Class MinutesItemDataTable

        ''' <summary>
        ''' Filters this table with a DataTable filter expression and a sort string through the
        ''' shared FindTableRows, then copies the matches into an array of typed rows. The view
        ''' argument is passed on unchanged, so its default of DataViewRowState.None means whatever
        ''' FindTableRows does with None.
        ''' </summary>
        Public Function [SelectT](ByVal [where] As String, Optional ByVal sort As String = "", Optional ByVal view As DataViewRowState = DataViewRowState.None) As MinutesItemRow()
            Return DBExtensions.FindTableRows(Of MinutesItemRow)(Me, [where], sort, view).ToArray()
        End Function

    End Class

#Region "Resolution"
    Partial Public Class ResolutionRow

        ''' <summary>
        ''' Exposes ResolutionID as the common key. SetItemChild and AnnotationGroupRow.Child store
        ''' this value in a link column, so it must stay the resolution's primary key.
        ''' </summary>
        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                Return ResolutionID
            End Get
        End Property

        ''' <summary>
        ''' Pairs with ID. SetItemChild maps this value to the ResolutionID link column, and the
        ''' annotation group setter maps it to its own ResolutionID column.
        ''' </summary>
        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.Resolution
            End Get
        End Property

        ''' <summary>
        ''' Calls GetResolutionNumTitle with only the row. GetTitle calls the same helper with False
        ''' and the full-title flag, so the two results can differ only as that helper decides.
        ''' </summary>
        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                Return Me.Util.GetResolutionNumTitle(Me)
            End Get
        End Property

        ''' <summary>
        ''' Fixed to Resolution, the same MinutesItemTypeID value on which ItemChild selects the
        ''' ResolutionID link.
        ''' </summary>
        Public ReadOnly Property ItemType() As Global.M2Common.MinutesItemType Implements Model.Abstraction.IMeetingDetailItem.ItemType
            Get
                Return Global.M2Common.MinutesItemType.Resolution
            End Get
        End Property

        Public Function GetTitle(ByVal iDataFileType As DataFileType, Optional ByVal fFullTitle As Boolean = False) As String Implements ITitledItem.GetTitle
            ' iDataFileType is not used, so the body, discussion, comments and printout all get
            ' the same title.
            Return Me.Util.GetResolutionNumTitle(Me, False, fFullTitle)
        End Function

        Public Property DocumentLastUpdated() As Date Implements ITitledItem.DocumentLastUpdated
            Get
                ' FieldValueSafe returns Date.MinValue for a null FileUpdated column, where the
                ' typed FileUpdated property would throw on DBNull. This is the body's date
                ' column, the same one that GetFileUpdated reads in its Case Else.
                Return Me.FieldValueSafe(Of Date)("FileUpdated", Date.MinValue)
            End Get
            Set(ByVal value As Date)
                FileUpdated = value
            End Set
        End Property

        ''' <summary>
        ''' The body, discussion and comments files are kept in their own columns. The printout is
        ''' generated from the body and is always a PDF.
        ''' </summary>
        Public Function GetFileFormat(ByVal iDataFileType As DataFileType) As String Implements IFileStore.GetFileFormat
            ' ResolutionPrintout returns "pdf" without reading any column. ResolutionBody and any
            ' type not listed fall to Case Else and read FileFormat. Every null column gives ""
            ' here, not Nothing.
            Select Case iDataFileType
                Case DataFileType.ResolutionPrintout
                    Return "pdf"
                Case DataFileType.ResolutionDiscussion
                    Return Me.FieldValueSafe(Of String)("FileFormatDiscussion", "")
                Case DataFileType.ResolutionComments
                    Return Me.FieldValueSafe(Of String)("FileFormatComments", "")
                Case Else
                    Return Me.FieldValueSafe(Of String)("FileFormat", "")
            End Select
        End Function

        Public Function GetFileUpdated(ByVal iDataFileType As DataFileType) As Date Implements IWithFile.GetFileUpdated
            ' The printout has no date column of its own, so it falls to Case Else and reports the
            ' body's FileUpdated. This matches a printout that is generated from the body. A null
            ' column gives Date.MinValue.
            Select Case iDataFileType
                Case DataFileType.ResolutionDiscussion
                    Return Me.FieldValueSafe(Of Date)("FileUpdatedDiscussion", Date.MinValue)
                Case DataFileType.ResolutionComments
                    Return Me.FieldValueSafe(Of Date)("FileUpdatedComments", Date.MinValue)
                Case Else
                    Return Me.FieldValueSafe(Of Date)("FileUpdated", Date.MinValue)
            End Select
        End Function

        Public Sub SetFileData(ByVal FileType As DataFileType, ByVal data() As Byte) Implements IWithFile.SetFileData
            ' Only Discussion and Comments have their own data columns. Any other type, including
            ' ResolutionPrintout, writes FileData.
            Select Case FileType
                Case DataFileType.ResolutionDiscussion
                    FileDataDiscussion = data
                Case DataFileType.ResolutionComments
                    FileDataComments = data
                Case Else
                    FileData = data
            End Select
        End Sub

        Public Function SupportedDataFileTypes() As DataFileType() Implements IWithFile.SupportedDataFileTypes
            ' Lists the four file types a resolution accepts, body first. The printout appears in
            ' the list even though it shares the body's date column and FileData.
            Return New DataFileType() {DataFileType.ResolutionBody, DataFileType.ResolutionDiscussion, DataFileType.ResolutionComments, DataFileType.ResolutionPrintout}
        End Function

        Public Function GetAnnotationGroup() As Model.Abstraction.IAnnotationGroup Implements IWithAnnotations.GetAnnotationGroup
            ' Builds a filter such as "ResolutionID= 42" and searches only the current rows of the
            ' dataset's AnnotationGroup table, so deleted groups are never returned. Unlike
            ' AgendaRow.GetAnnotationGroup, this filter does not check the user or the agenda
            ' version.
            Return DBExtensions.FindTableRow(Of AnnotationGroupRow)(Me.DS.AnnotationGroup, "ResolutionID= " & ID, "", DataViewRowState.CurrentRows)
        End Function

    End Class
#End Region

#Region "Attachment, Meeting, Communication, PublicHearing"
    Partial Public Class AttachmentRow

        Public Property DocumentLastUpdated() As Date Implements ITitledItem.DocumentLastUpdated
            Get
                ' Same pattern as the resolution: a null FileUpdated gives Date.MinValue, and the
                ' setter writes the typed column directly.
                Return Me.FieldValueSafe(Of Date)("FileUpdated", Date.MinValue)
            End Get
            Set(ByVal value As Date)
                FileUpdated = value
            End Set
        End Property

    End Class

    Partial Public Class MeetingRow

        ''' <summary>
        ''' A meeting keeps no file of its own: the data goes to the agenda or minutes row of the
        ''' meeting that holds files of that type.
        ''' </summary>
        Public Sub SetFileData(ByVal FileType As DataFileType, ByVal data() As Byte) Implements IWithFile.SetFileData
            ' The enum name of the file type chooses the target row after ToLower. For example,
            ' AgendaBoard and PublicAgenda contain "agenda", and names containing "minutes" go to
            ' the minutes row. The agenda test runs first, so it wins for a name that contains
            ' both words. A name with neither word stores nothing.
            If FileType.ToString.ToLower.Contains("agenda") Then
                ' Only a current (not deleted) agenda row with this MeetingID is considered. When
                ' there is none, the data is not stored anywhere. The agenda row's own SetFileData
                ' then picks the column from the file type.
                Dim r = Me.DS.Agenda.FindTableRow(Of AgendaRow)("MeetingID=" & Me.MeetingID, "", Global.System.Data.DataViewRowState.CurrentRows)
                If r IsNot Nothing Then r.SetFileData(FileType, data)
            ElseIf FileType.ToString.ToLower.Contains("minutes") Then
                ' Same lookup against the Minutes table. The minutes row decides which of its
                ' columns receives the data.
                Dim r = Me.DS.Minutes.FindTableRow(Of MinutesRow)("MeetingID=" & Me.MeetingID, "", Global.System.Data.DataViewRowState.CurrentRows)
                If r IsNot Nothing Then r.SetFileData(FileType, data)
            End If
        End Sub

    End Class

    Partial Public Class CommunicationRow
        Implements ITitledItem, IWithAnnotations, INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes CommunicationID as the IDataRow key that item and annotation links
                ' store.
                Return CommunicationID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.Communication
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The Subject column, or "" when it is null. GetTitle returns this value for every
                ' file type and flag.
                Return Me.FieldValueSafe(Of String)("Subject", "")
            End Get
        End Property

        Public Function GetTitle(ByVal iDataFileType As DataFileType, Optional ByVal fFullTitle As Boolean = False) As String Implements ITitledItem.GetTitle
            Return Name
        End Function

        Public Property DocumentLastUpdated() As Date Implements ITitledItem.DocumentLastUpdated
            Get
                Return Me.FieldValueSafe(Of Date)("FileUpdated", Date.MinValue)
            End Get
            Set(ByVal value As Date)
                FileUpdated = value
            End Set
        End Property

        Public Function GetFileFormat(ByVal iDataFileType As DataFileType) As String Implements IFileStore.GetFileFormat
            ' A communication holds a single file. Format, date and data all ignore iDataFileType
            ' and use the FileFormat, FileUpdated and FileData columns, whatever type is passed.
            Return Me.FieldValueSafe(Of String)("FileFormat", "")
        End Function

        Public Function GetFileUpdated(ByVal iDataFileType As DataFileType) As Date Implements IWithFile.GetFileUpdated
            Return Me.FieldValueSafe(Of Date)("FileUpdated", Date.MinValue)
        End Function

        Public Sub SetFileData(ByVal FileType As DataFileType, ByVal data() As Byte) Implements IWithFile.SetFileData
            FileData = data
        End Sub

        Public Function SupportedDataFileTypes() As DataFileType() Implements IWithFile.SupportedDataFileTypes
            ' Communication is the only file type this row reports, although the file members
            ' accept any type.
            Return New DataFileType() {DataFileType.Communication}
        End Function

        Public Function GetAnnotationGroup() As Model.Abstraction.IAnnotationGroup Implements IWithAnnotations.GetAnnotationGroup
            ' Same lookup as for resolutions, filtered on CommunicationID and limited to current
            ' rows.
            Return DBExtensions.FindTableRow(Of AnnotationGroupRow)(Me.DS.AnnotationGroup, "CommunicationID= " & ID, "", DataViewRowState.CurrentRows)
        End Function

    End Class

    Partial Public Class PublicHearingRow
        Implements INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes PublicHearingID, the key that the PublicHearingID link of items and
                ' comments refers to.
                Return PublicHearingID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.PublicHearing
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The Title column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("Title", "")
            End Get
        End Property

    End Class
#End Region

#Region "Agenda"
    Partial Public Class AgendaRow
        Implements IWithFile
        Implements M2Common.Model.Abstraction.IAgendaOrMinutes
        Implements IAgendaReviseHelper

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes AgendaID as the common key. SetItemChild has no link column for the
                ' Agenda table.
                Return AgendaID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.Agenda
            End Get
        End Property

        ''' <summary>
        ''' This member is private, so it can be reached only through IAgendaOrMinutes.Finalized. It
        ''' maps a null column to Nothing and Nothing back to SetFinalizedNull, so callers never
        ''' touch the typed property on DBNull, where it would throw.
        ''' </summary>
        Private Property Finalized1() As DateTime? Implements M2Common.Model.Abstraction.IAgendaOrMinutes.Finalized
            Get
                If IsFinalizedNull() Then
                    Return Nothing
                Else
                    Return Finalized
                End If
            End Get
            Set(ByVal value As DateTime?)
                If value.HasValue Then
                    Finalized = value.Value
                Else
                    SetFinalizedNull()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Published is stored in the WebUpload column. A null column maps to Nothing, and
        ''' assigning Nothing sets the column to null.
        ''' </summary>
        Public Property Published() As DateTime? Implements M2Common.Model.Abstraction.IAgendaOrMinutes.Published
            Get
                If IsWebUploadNull() Then
                    Return Nothing
                Else
                    Return WebUpload
                End If
            End Get
            Set(ByVal value As DateTime?)
                If value.HasValue Then
                    WebUpload = value.Value
                Else
                    SetWebUploadNull()
                End If
            End Set
        End Property

        ''' <summary>
        ''' The Generated column is exposed through the interface as a nullable date, using the same
        ''' null mapping as Finalized1.
        ''' </summary>
        Private Property Generated1() As DateTime? Implements M2Common.Model.Abstraction.IAgendaOrMinutes.Generated
            Get
                If IsGeneratedNull() Then
                    Return Nothing
                Else
                    Return Generated
                End If
            End Get
            Set(ByVal value As DateTime?)
                If value.HasValue Then
                    Generated = value.Value
                Else
                    SetGeneratedNull()
                End If
            End Set
        End Property

        ''' <summary>
        ''' The IAgendaReviseHelper members reuse Generated1 and Published, so both interfaces read
        ''' the same columns and cannot disagree.
        ''' </summary>
        Private ReadOnly Property AgendaGenerated() As Date? Implements IAgendaReviseHelper.AgendaGenerated
            Get
                Return Generated1
            End Get
        End Property

        Private ReadOnly Property AgendaPublished() As Date? Implements IAgendaReviseHelper.AgendaPublished
            Get
                Return Published
            End Get
        End Property

        Private ReadOnly Property MeetingDate1() As Date Implements IAgendaReviseHelper.MeetingDate
            Get
                ' Reads the date from the parent MeetingRow, so the meeting row must be loaded in
                ' the dataset. Otherwise MeetingRow is Nothing and this line throws a
                ' NullReferenceException.
                Return Me.MeetingRow.MeetingDate
            End Get
        End Property

        Public Function GetFileFormat(ByVal iDataFileType As DataFileType) As String Implements IFileStore.GetFileFormat
            ' The full, board, staff and public versions each have their own format column, and a
            ' null column returns Nothing rather than "". All four meta types share
            ' FileFormatMeta; for example, AgendaMetaBoard reads FileFormatMeta. Every header type
            ' returns "pdf". Any other type throws.
            Select Case iDataFileType
                Case DataFileType.Agenda
                    Return If(IsFileFormatNull(), Nothing, FileFormat)
                Case DataFileType.AgendaBoard
                    Return If(IsFileFormatBoardNull(), Nothing, FileFormatBoard)
                Case DataFileType.AgendaStaff
                    Return If(IsFileFormatStaffNull(), Nothing, FileFormatStaff)
                Case DataFileType.PublicAgenda
                    Return If(IsFileFormatPublicNull(), Nothing, FileFormatPublic)
                Case DataFileType.AgendaMeta, DataFileType.AgendaMetaPublic, DataFileType.AgendaMetaBoard, DataFileType.AgendaMetaStaff
                    Return If(IsFileFormatMetaNull(), Nothing, FileFormatMeta)
                Case DataFileType.AgendaHeader, DataFileType.AgendaPublicHeader, DataFileType.AgendaBoardHeader, DataFileType.AgendaStaffHeader
                    Return "pdf"
                Case Else
                    Throw New Exception("Invalid Agenda File Type: " & iDataFileType.ToString())
            End Select
        End Function

        Public Function GetFileUpdated(ByVal iDataFileType As DataFileType) As DateTime Implements IWithFile.GetFileUpdated
            ' Dates are grouped by version, not by kind. The document, meta and header of one
            ' version share a column; for example, AgendaMetaStaff and AgendaStaffHeader both read
            ' FileUpdatedStaff. Types outside these groups throw.
            Select Case iDataFileType
                Case DataFileType.Agenda, DataFileType.AgendaMeta, DataFileType.AgendaHeader
                    Return Me.FieldValueSafe(Of DateTime)("FileUpdated")
                Case DataFileType.AgendaBoard, DataFileType.AgendaMetaBoard, DataFileType.AgendaBoardHeader
                    Return Me.FieldValueSafe(Of DateTime)("FileUpdatedBoard")
                Case DataFileType.AgendaStaff, DataFileType.AgendaMetaStaff, DataFileType.AgendaStaffHeader
                    Return Me.FieldValueSafe(Of DateTime)("FileUpdatedStaff")
                Case DataFileType.PublicAgenda, DataFileType.AgendaMetaPublic, DataFileType.AgendaPublicHeader
                    Return Me.FieldValueSafe(Of DateTime)("FileUpdatedPublic")
                Case Else
                    Throw New Exception("Invalid Agenda File Type: " & iDataFileType.ToString())
            End Select
        End Function

        Public Sub SetFileData(ByVal FileType As DataFileType, ByVal data() As Byte) Implements IWithFile.SetFileData
            ' Unlike the format and date columns, each of the twelve agenda file types has its own
            ' data column. An unlisted type stores nothing here, whereas GetFileFormat and
            ' GetFileUpdated throw for it.
            Select Case FileType
                Case DataFileType.Agenda
                    FileData = data
                Case DataFileType.AgendaBoard
                    FileDataBoard = data
                Case DataFileType.AgendaStaff
                    FileDataStaff = data
                Case DataFileType.PublicAgenda
                    FileDataPublic = data
                Case DataFileType.AgendaMeta
                    FileDataMeta = data
                Case DataFileType.AgendaMetaBoard
                    FileDataMetaBoard = data
                Case DataFileType.AgendaMetaStaff
                    FileDataMetaStaff = data
                Case DataFileType.AgendaMetaPublic
                    FileDataMetaPublic = data
                Case DataFileType.AgendaHeader
                    FileDataHeader = data
                Case DataFileType.AgendaBoardHeader
                    FileDataHeaderBoard = data
                Case DataFileType.AgendaStaffHeader
                    FileDataHeaderStaff = data
                Case DataFileType.AgendaPublicHeader
                    FileDataHeaderPublic = data
            End Select
        End Sub

        Public Function SupportedDataFileTypes() As DataFileType() Implements IWithFile.SupportedDataFileTypes
            ' The list comes from DataFileTypeUtil for the Agenda entity type, not from the cases
            ' handled in this class.
            Return Global.M2Common.Logic.DataFileTypeUtil.GetSupportedDataFileTypes(Global.M2Common.Enums.EntityTypes.Agenda)
        End Function

        Public Function GetTopLevelItems() As System.Collections.Generic.IEnumerable(Of AgendaOrMinutesItem) Implements Model.Abstraction.IAgendaOrMinutes.GetTopLevelItems
            Dim results As New List(Of AgendaOrMinutesItem)
            ' Keeps only the agenda item rows with a null ParentItemID and orders them by Sort.
            ' Each one is wrapped in an AgendaOrMinutesItem together with the dataset. Nested
            ' items are not in the returned list.
            For Each item As DB_1_0.AgendaItemRow In From oRow As DB_1_0.AgendaItemRow In
                        GetAgendaItemRows() Where oRow.IsParentItemIDNull() Order By oRow.Sort
                results.Add(New AgendaOrMinutesItem(item, Me.DS))
            Next
            Return results
        End Function

        ''' <summary>
        ''' The current user's annotations on the agenda document of the given version: the group of
        ''' this meeting that has no document of its own as child.
        ''' </summary>
        Public Function GetAnnotationGroup(ByVal iVersion As AgendaMinutesType) As Model.Abstraction.IAnnotationGroup Implements Model.Abstraction.IAgendaOrMinutes.GetAnnotationGroup
            ' The AndAlso order matters. RowState is tested first because reading a column of a
            ' deleted row throws. IsAgendaVersionIDNull is tested before AgendaVersionID because
            ' the typed property throws on DBNull. The group must match this meeting, the current
            ' user from Main.Master and the requested version, and the first such group is
            ' returned, or Nothing.
            Return Me.DS.AnnotationGroup.FirstOrDefault(Function(oRow) oRow.RowState <> DataRowState.Deleted AndAlso
                                                             oRow.MeetingID = Me.MeetingID AndAlso
                                                             oRow.CreatedUserID = Main.Master.CurrentUser.UserID AndAlso
                                                             Not oRow.IsAgendaVersionIDNull AndAlso oRow.AgendaVersionID = iVersion AndAlso
                                                             oRow.ChildType = M2Table.Meeting)
        End Function

        Private ReadOnly Property MeetingInfo1() As Model.Abstraction.MeetingSummaryView Implements Model.Abstraction.IAgendaOrMinutes.MeetingInfo
            Get
                ' Converts the parent meeting row with MeetingExtensions.ToSummaryView on every
                ' read, so the result reflects the row's current values.
                Return Global.M2Common.Model.Logic.MeetingExtensions.ToSummaryView(MeetingRow)
            End Get
        End Property

    End Class
#End Region

#Region "Named rows"
    Partial Public Class DepartmentRow
        Implements INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes DepartmentID as the IDataRow key of a department.
                Return DepartmentID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.Department
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The DepartmentName column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("DepartmentName", "")
            End Get
        End Property

    End Class

    Partial Public Class UserAccountRow
        Implements INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' The IDataRow key of a user account is its UserID.
                Return UserID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.UserAccount
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The name is the UserName column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("UserName", "")
            End Get
        End Property

    End Class

    Partial Public Class LegiFileTypeRow
        Implements INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes LegiFileTypeID as the key.
                Return LegiFileTypeID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.LegiFileType
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The LegiFileTypeName column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("LegiFileTypeName", "")
            End Get
        End Property

    End Class

    Partial Public Class MeetingTypeRow
        Implements INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes MeetingTypeID as the key.
                Return MeetingTypeID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.MeetingType
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The MeetingTypeName column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("MeetingTypeName", "")
            End Get
        End Property

    End Class

    Partial Public Class MeetingLocationRow
        Implements INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes MeetingLocationID as the key.
                Return MeetingLocationID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.MeetingLocation
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The MeetingLocationName column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("MeetingLocationName", "")
            End Get
        End Property

        Public Function GetAddress() As Model.Abstraction.Address
            ' Each address line defaults to Nothing rather than "", so a caller can tell a null
            ' column from an empty one.
            Return New Model.Abstraction.Address With {
                .Line1 = Me.FieldValueSafe(Of String)("Address1", Nothing),
                .Line2 = Me.FieldValueSafe(Of String)("Address2", Nothing),
                .City = Me.FieldValueSafe(Of String)("AddressCity", Nothing),
                .State = Me.FieldValueSafe(Of String)("AddressState", Nothing),
                .Postal = Me.FieldValueSafe(Of String)("AddressPostal", Nothing)
            }
        End Function

    End Class

    Partial Public Class MediaEventTypeRow
        Implements INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes MediaEventTypeID as the key.
                Return MediaEventTypeID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.MediaEventType
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The MediaEventTypeName column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("MediaEventTypeName", "")
            End Get
        End Property

    End Class

    Partial Public Class MediaEventRow
        Implements INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes MediaEventID as the key.
                Return MediaEventID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.MediaEvent
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The Title column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("Title", "")
            End Get
        End Property

    End Class

    Partial Public Class TranscriptRow
        Implements INamedDataRow

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes TranscriptID as the key.
                Return TranscriptID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.Transcript
            End Get
        End Property

        ''' <summary>
        ''' A transcript is named after the meeting or media event it belongs to.
        ''' </summary>
        Public ReadOnly Property Name() As String Implements INamedDataRow.Name
            Get
                ' The meeting is checked first, so a transcript linked to both a meeting and a
                ' media event takes the meeting's name. A transcript linked to neither gets an
                ' empty string.
                If MeetingRow IsNot Nothing Then Return MeetingRow.Name
                If MediaEventRow IsNot Nothing Then Return MediaEventRow.Name
                Return String.Empty
            End Get
        End Property

    End Class

    Partial Public Class UserDepartmentRow
        Implements IWithClerkPermissions

        Public Function GetClerkPermissions() As Global.M2Common.ClerkPermissions Implements IWithClerkPermissions.GetClerkPermissions
            ' ClerkPermissions is stored as a Byte. A null column gives 0, which is then cast to
            ' the ClerkPermissions enum.
            Return CType(Me.FieldValueSafe(Of Byte)("ClerkPermissions", 0), Global.M2Common.ClerkPermissions)
        End Function

    End Class
#End Region

#Region "Items with a single child"
    Partial Public Class AgendaItemRow
        Implements IDataRow, IWithSingleChild

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes AgendaItemID as the key.
                Return AgendaItemID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.AgendaItem
            End Get
        End Property

        ''' <summary>
        ''' The child document follows the item type: a resolution, attachment, communication,
        ''' public hearing, or the minutes accepted under the item.
        ''' </summary>
        Public Property Child() As IDataRow Implements IWithSingleChild.Child
            Get
                ' Delegates to the shared ItemChild, so agenda items and minutes items resolve
                ' their child in the same way from MinutesItemTypeID.
                Return ItemChild(Me, Me.DS)
            End Get
            Set(ByVal value As IDataRow)
                ' SetItemChild clears all five link columns and sets only the one for the child's
                ' table. It leaves MinutesItemTypeID unchanged, so the getter finds the new child
                ' only when the item type already matches that table.
                SetItemChild(Me, value)
            End Set
        End Property

        Public ReadOnly Property SupportedTableTypes() As M2Table() Implements IWithSingleChild.SupportedTableTypes
            Get
                ' These are the five document tables an item can link to, in a new array on each
                ' read.
                Return ItemChildTableTypes()
            End Get
        End Property

    End Class

    Partial Public Class MinutesItemRow
        Implements IDataRow, IWithSingleChild

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes MinutesItemID as the key.
                Return MinutesItemID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                Return M2Table.MinutesItem
            End Get
        End Property

        Public Property Child() As IDataRow Implements IWithSingleChild.Child
            Get
                ' Same lookup as on agenda items, through ItemChild with this row's dataset.
                Return ItemChild(Me, Me.DS)
            End Get
            Set(ByVal value As IDataRow)
                ' Same as on agenda items: the links are cleared, one is set, and the item type is
                ' not changed.
                SetItemChild(Me, value)
            End Set
        End Property

        Public ReadOnly Property SupportedTableTypes() As M2Table() Implements IWithSingleChild.SupportedTableTypes
            Get
                ' The same five table types that agenda items support.
                Return ItemChildTableTypes()
            End Get
        End Property

    End Class

    Private Shared Function ItemChildTableTypes() As M2Table()
        ' These are the same five tables that SetItemChild maps without bMeeting. Meeting is not
        ' among them.
        Return New M2Table() {M2Table.Resolution, M2Table.Attachment, M2Table.Communication, M2Table.Minutes, M2Table.PublicHearing}
    End Function

    Private Shared Function LinkID(ByVal oRow As DataRow, ByVal sColumn As String) As Long
        ' Returns 0 when the table has no such column or the value is null. Checking Contains
        ' first lets the one helper serve tables whose column sets differ.
        If Not oRow.Table.Columns.Contains(sColumn) OrElse oRow.IsNull(sColumn) Then Return 0
        Return CLng(oRow(sColumn))
    End Function

    ''' <summary>
    ''' The child of an agenda or minutes item, chosen by MinutesItemTypeID like AgendaOrMinutesItem
    ''' does. Nothing when the item has no child of that type or the row is not loaded.
    ''' </summary>
    Private Shared Function ItemChild(ByVal oRow As DataRow, ByVal oDS As DB_1_0) As IDataRow
        ' A null item type returns Nothing before the cast, which would fail on DBNull.
        If oRow.IsNull("MinutesItemTypeID") Then Return Nothing
        ' The item type selects the link column. For example, a Resolution item with ResolutionID
        ' 42 looks up resolution 42. When ResolutionID is null, LinkID gives 0 and the lookup uses
        ' key 0.
        Select Case CType(oRow("MinutesItemTypeID"), Global.M2Common.MinutesItemType)
            Case Global.M2Common.MinutesItemType.Resolution
                Return oDS.Resolution.FindByResolutionID(LinkID(oRow, "ResolutionID"))
            Case Global.M2Common.MinutesItemType.Attachment
                Return oDS.Attachment.FindByAttachmentID(LinkID(oRow, "AttachmentID"))
            Case Global.M2Common.MinutesItemType.Communication
                ' Communication, minutes and public hearing keys are narrowed with CInt before the
                ' lookup. A LinkID value above Int32.MaxValue would throw an OverflowException.
                Return oDS.Communication.FindByCommunicationID(CInt(LinkID(oRow, "CommunicationID")))
            Case Global.M2Common.MinutesItemType.MinutesAcceptance
                ' A minutes acceptance item links the accepted minutes through AcceptMinutesID,
                ' not MinutesID.
                Return oDS.Minutes.FindByMinutesID(CInt(LinkID(oRow, "AcceptMinutesID")))
            Case Global.M2Common.MinutesItemType.PublicHearing
                Return oDS.PublicHearing.FindByPublicHearingID(CInt(LinkID(oRow, "PublicHearingID")))
            Case Else
                ' Any other item type has no child document.
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Clears the link columns and sets the one that matches the child's table. The item type is
    ''' left as it is. bMeeting adds the MeetingID link (a user comment's).
    ''' </summary>
    Private Shared Sub SetItemChild(ByVal oRow As DataRow, ByVal value As IDataRow, Optional ByVal bMeeting As Boolean = False)
        ' Maps each supported table to its link column in this row. The dictionary is built anew
        ' on every call, so adding MeetingID below does not change later calls.
        Dim oColumns As New Dictionary(Of M2Table, String) From {{M2Table.Resolution, "ResolutionID"}, {M2Table.Attachment, "AttachmentID"},
            {M2Table.Communication, "CommunicationID"}, {M2Table.Minutes, "AcceptMinutesID"}, {M2Table.PublicHearing, "PublicHearingID"}}
        ' Without bMeeting, a MeetingID column is neither cleared nor written.
        If bMeeting Then oColumns.Add(M2Table.Meeting, "MeetingID")
        ' Every mapped column is set to DBNull first, so at most one link is set after the call.
        ' Unlike LinkID, there is no Contains check here, so the row's table must have every
        ' mapped column.
        For Each sColumn As String In oColumns.Values
            oRow(sColumn) = Global.System.Convert.DBNull
        Next
        ' Nothing leaves every mapped link cleared.
        If value Is Nothing Then Return
        ' An unsupported table throws only after the links have already been cleared.
        If Not oColumns.ContainsKey(value.TableType) Then Throw New Exception("Unsupported child " & value.TableType.ToString())
        ' For example, a communication with ID 7 sets CommunicationID to 7. The Long ID is stored
        ' as it is.
        oRow(oColumns(value.TableType)) = value.ID
    End Sub

    Partial Public Class UserCommentRow
        Implements IDataRow, IWithSingleChild

        Public ReadOnly Property ID() As Long Implements IDataRow.ID
            Get
                ' Exposes UserCommentID as the key.
                Return UserCommentID
            End Get
        End Property

        Public ReadOnly Property TableType() As M2Table Implements IDataRow.TableType
            Get
                ' UserComment is the table type for this row.
                Return M2Table.UserComment
            End Get
        End Property

        ''' <summary>
        ''' The commented record: the first link column that is set, in the order of
        ''' SupportedTableTypes; the meeting when no document is linked.
        ''' </summary>
        Public Property Child() As IDataRow Implements IWithSingleChild.Child
            Get
                ' The first non-null link wins. For example, a comment with both ResolutionID and
                ' MeetingID set returns the resolution. Because the setter leaves only one link
                ' set, this order matters only for rows written in other ways.
                If Not IsResolutionIDNull() Then Return Me.DS.Resolution.FindByResolutionID(ResolutionID)
                If Not IsAttachmentIDNull() Then Return Me.DS.Attachment.FindByAttachmentID(AttachmentID)
                If Not IsCommunicationIDNull() Then Return Me.DS.Communication.FindByCommunicationID(CommunicationID)
                If Not IsPublicHearingIDNull() Then Return Me.DS.PublicHearing.FindByPublicHearingID(PublicHearingID)
                If Not IsAcceptMinutesIDNull() Then Return Me.DS.Minutes.FindByMinutesID(AcceptMinutesID)
                If Not IsMeetingIDNull() Then Return Me.DS.Meeting.FindByMeetingID(MeetingID)
                Return Nothing
            End Get
            Set(ByVal value As IDataRow)
                ' bMeeting is True, so MeetingID is cleared along with the document links. Setting
                ' a document therefore removes the meeting link, and setting a meeting row writes
                ' only MeetingID.
                SetItemChild(Me, value, True)
            End Set
        End Property

        Public ReadOnly Property SupportedTableTypes() As M2Table() Implements IWithSingleChild.SupportedTableTypes
            Get
                ' This order matches the checks in the getter, with Meeting last as the fallback.
                Return New M2Table() {M2Table.Resolution, M2Table.Attachment, M2Table.Communication, M2Table.PublicHearing, M2Table.Minutes, M2Table.Meeting}
            End Get
        End Property

    End Class
#End Region

#Region "Annotations"
    Partial Public Class AnnotationGroupRow
        Implements Model.Abstraction.IAnnotationGroup

        Public ReadOnly Property ID() As Integer Implements Model.Abstraction.IAnnotationGroup.ID
            Get
                ' The group's key is an Integer, unlike the Long keys of IDataRow.
                Return AnnotationGroupID
            End Get
        End Property

        ''' <summary>
        ''' The annotated document: a resolution, attachment or communication, or the meeting
        ''' itself (the agenda or minutes cover) when none of them is set.
        ''' </summary>
        Public Property Child() As IDataRow Implements IWithSingleChild.Child
            Get
                ' Document links are checked before MeetingID, so the meeting is returned only
                ' when none of the three document links is set.
                If Not IsResolutionIDNull() Then Return Me.DS.Resolution.FindByResolutionID(ResolutionID)
                If Not IsAttachmentIDNull() Then Return Me.DS.Attachment.FindByAttachmentID(AttachmentID)
                If Not IsCommunicationIDNull() Then Return Me.DS.Communication.FindByCommunicationID(CommunicationID)
                If Not IsMeetingIDNull() Then Return Me.DS.Meeting.FindByMeetingID(MeetingID)
                Return Nothing
            End Get
            Set(ByVal value As IDataRow)
                ' Only the three document links are cleared, and MeetingID is kept. After a
                ' document is set, the getter still returns that document because document links
                ' are checked before the meeting.
                SetResolutionIDNull()
                SetAttachmentIDNull()
                SetCommunicationIDNull()
                ' Nothing leaves only MeetingID, so the getter then falls back to the meeting.
                If value Is Nothing Then Return
                Select Case value.TableType
                    Case M2Table.Resolution
                        ' value.ID is a Long. With Option Strict Off, assigning it to a narrower
                        ' typed column converts it implicitly, and a value out of range throws an
                        ' OverflowException.
                        ResolutionID = value.ID
                    Case M2Table.Attachment
                        AttachmentID = value.ID
                    Case M2Table.Communication
                        CommunicationID = value.ID
                    Case M2Table.Meeting
                        ' Setting a meeting writes MeetingID and leaves the three document links
                        ' cleared, so the getter returns the meeting.
                        MeetingID = value.ID
                    Case Else
                        Throw New Exception("Unsupported child " & value.TableType.ToString())
                End Select
            End Set
        End Property

        Public ReadOnly Property SupportedTableTypes() As M2Table() Implements IWithSingleChild.SupportedTableTypes
            Get
                Return New M2Table() {M2Table.Resolution, M2Table.Attachment, M2Table.Communication, M2Table.Meeting}
            End Get
        End Property

        Public ReadOnly Property ChildFileUpdated() As DateTime Implements Model.Abstraction.IAnnotationGroup.ChildFileUpdated
            Get
                ' The DocumentFileUpdated column, or Date.MinValue when it is null.
                Return Me.FieldValueSafe(Of Date)("DocumentFileUpdated", Date.MinValue)
            End Get
        End Property

        Private ReadOnly Property CreatedUserID1() As Integer Implements Model.Abstraction.IAnnotationGroup.CreatedUserID
            Get
                ' Returns 0 when the column is null. AgendaRow.GetAnnotationGroup compares the
                ' typed CreatedUserID column directly instead of using this property.
                Return Me.FieldValueSafe(Of Integer)("CreatedUserID", 0)
            End Get
        End Property

        Private ReadOnly Property MeetingID1() As Integer Implements Model.Abstraction.IAnnotationGroup.MeetingID
            Get
                ' Returns 0 for a group with a null MeetingID.
                Return Me.FieldValueSafe(Of Integer)("MeetingID", 0)
            End Get
        End Property

        Public ReadOnly Property AgendaVersion() As AgendaMinutesType Implements Model.Abstraction.IAnnotationGroup.AgendaVersion
            Get
                ' Reads the Byte AgendaVersionID as AgendaMinutesType. A null column gives 0.
                Return CType(Me.FieldValueSafe(Of Byte)("AgendaVersionID", 0), AgendaMinutesType)
            End Get
        End Property

        Public Sub SetAgendaVersion(ByVal iVersion As AgendaMinutesType)
            ' CByte stores the version as a Byte, the counterpart of the getter. An enum value
            ' outside 0 to 255 throws an OverflowException.
            AgendaVersionID = CByte(iVersion)
        End Sub

        Public ReadOnly Property Items() As IEnumerable(Of Model.Abstraction.IAnnotation) Implements Model.Abstraction.IAnnotationGroup.Items
            Get
                ' Each read builds a new list through GetAnnotations.
                Return GetAnnotations()
            End Get
        End Property

        Public Function GetAnnotations() As IEnumerable(Of Model.Abstraction.IAnnotation) Implements Model.Abstraction.IAnnotationGroup.GetAnnotations
            ' Drops deleted rows and copies the rest with ToList. The result therefore does not
            ' change as rows are deleted later, and RemoveItem can run while a caller iterates it.
            Return GetAnnotationRows().Where(Function(oRow) oRow.RowState <> DataRowState.Deleted).Cast(Of Model.Abstraction.IAnnotation)().ToList()
        End Function

        Public Sub RemoveItem(ByVal oItem As Model.Abstraction.IAnnotation) Implements Model.Abstraction.IAnnotationGroup.RemoveItem
            ' Deletes every non-deleted annotation row of this group whose AnnotationID equals the
            ' item's ID. RowState is tested first because reading the ID of a deleted row throws.
            For Each oRow As AnnotationRow In GetAnnotationRows()
                If oRow.RowState <> DataRowState.Deleted AndAlso oRow.AnnotationID = oItem.ID Then oRow.Delete()
            Next
        End Sub

    End Class

    Partial Public Class AnnotationRow
        Implements Model.Abstraction.IAnnotation

        Public ReadOnly Property ID() As Integer Implements Model.Abstraction.IAnnotation.ID
            Get
                ' CInt narrows AnnotationID to the Integer of IAnnotation.ID. A value above
                ' Int32.MaxValue throws.
                Return CInt(AnnotationID)
            End Get
        End Property

        Public ReadOnly Property Group() As Model.Abstraction.IAnnotationGroup Implements Model.Abstraction.IAnnotation.Group
            Get
                ' Returns the parent group row through the relation, or Nothing when the row is
                ' not linked.
                Return AnnotationGroupRow
            End Get
        End Property

        Public ReadOnly Property AnnotationType() As Global.M2Common.AnnotationType Implements Model.Abstraction.IAnnotation.AnnotationType
            Get
                ' Reads the Byte AnnotationTypeID, and a null column gives 0 before the cast.
                Return CType(Me.FieldValueSafe(Of Byte)("AnnotationTypeID", 0), Global.M2Common.AnnotationType)
            End Get
        End Property

        Private ReadOnly Property Contents1() As String Implements Model.Abstraction.IAnnotation.Contents
            Get
                ' The Contents column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("Contents", "")
            End Get
        End Property

        Private ReadOnly Property Created1() As DateTime Implements Model.Abstraction.IAnnotation.Created
            Get
                ' The Created column, or Date.MinValue when it is null.
                Return Me.FieldValueSafe(Of Date)("Created", Date.MinValue)
            End Get
        End Property

        Private ReadOnly Property PageNum1() As Integer Implements Model.Abstraction.IAnnotation.PageNum
            Get
                ' The PageNum column, or 0 when it is null.
                Return Me.FieldValueSafe(Of Integer)("PageNum", 0)
            End Get
        End Property

        Public ReadOnly Property Rectangle() As System.Drawing.RectangleF Implements Model.Abstraction.IAnnotation.Rectangle
            Get
                ' Left and Top default to 0, while Right and Bottom default to Left and Top. For
                ' example, left 10 and top 20 with null right and bottom give FromLTRB(10, 20, 10,
                ' 20), a rectangle of zero width and height at that point.
                Dim fLeft As Single = Me.FieldValueSafe(Of Single)("RectangleLeft", 0)
                Dim fTop As Single = Me.FieldValueSafe(Of Single)("RectangleTop", 0)
                Return System.Drawing.RectangleF.FromLTRB(fLeft, fTop, Me.FieldValueSafe(Of Single)("RectangleRight", fLeft), Me.FieldValueSafe(Of Single)("RectangleBottom", fTop))
            End Get
        End Property

    End Class
#End Region

#Region "Media"
    Partial Public Class MediaEncoderRow

        Public ReadOnly Property Name() As String
            Get
                ' The MediaEncoderName column, or "" when it is null.
                Return Me.FieldValueSafe(Of String)("MediaEncoderName", "")
            End Get
        End Property

        ''' <summary>
        ''' Encoders from version 8.5 on are of the second generation.
        ''' </summary>
        Public ReadOnly Property IsG2Encoder() As Boolean
            Get
                ' Defined as the negation of IsOldEncoder, so the two flags never disagree.
                Return Not Me.IsOldEncoder()
            End Get
        End Property

        Public ReadOnly Property NetworkInfo() As EncoderNetworkInfo
            Get
                ' The network info is computed by MediaEncoderExtensions on every read.
                Return Global.M2Common.Model.Logic.MediaEncoderExtensions.GetEncoderNetworkInfo(Me)
            End Get
        End Property

        ''' <summary>
        ''' The media this encoder started last, or Nothing.
        ''' </summary>
        Public ReadOnly Property MostRecentRecordedMedia() As MediaRow
            Get
                ' Drops deleted rows and rows with a null Started before reading Started, which
                ' would throw on those rows. It then takes the latest start, or Nothing when no
                ' row qualifies.
                Return GetMediaRows().Where(Function(oRow) oRow.RowState <> DataRowState.Deleted AndAlso Not oRow.IsStartedNull()).OrderByDescending(Function(oRow) oRow.Started).FirstOrDefault()
            End Get
        End Property

        Public ReadOnly Property MostRecentRecordedMeeting() As MeetingLookup
            Get
                ' Returns Nothing when there is no recorded media or that media has no meeting.
                ' Otherwise the meeting row is mapped to a MeetingLookup.
                Dim oMedia As MediaRow = MostRecentRecordedMedia
                If oMedia Is Nothing OrElse oMedia.MeetingRow Is Nothing Then Return Nothing
                Return MappingHelper.ToLookup(Of MeetingLookup)(oMedia.MeetingRow)
            End Get
        End Property

    End Class

    Partial Public Class MediaRow

        Public Function GetFileFormat(ByVal iDataFileType As DataFileType) As String
            ' iDataFileType is ignored. A media row has one FileFormat column, and a null value
            ' gives "".
            Return Me.FieldValueSafe(Of String)("FileFormat", "")
        End Function

        Public Function Encoder() As MediaEncoderRow
            ' Returns the parent encoder row, or Nothing when the media is not linked to one.
            Return MediaEncoderRow
        End Function

        Public ReadOnly Property Meeting() As MeetingLookup
            Get
                ' Returns Nothing when the media has no meeting. Otherwise the row is mapped with
                ' MappingHelper on each read.
                If MeetingRow Is Nothing Then Return Nothing
                Return MappingHelper.ToLookup(Of MeetingLookup)(MeetingRow)
            End Get
        End Property

        Public ReadOnly Property URLInfo() As MediaURLInfo
            Get
                ' A new MediaURLInfo is built on each read. Its FileFormat comes from
                ' GetOnDemandFileFormat, not from GetFileFormat's column. Both URLs are Nothing
                ' when their columns are null, and WasTranscoded is True whenever TranscodeID is
                ' set.
                Return New MediaURLInfo With {
                    .FileFormat = Me.GetOnDemandFileFormat(),
                    .MediaURL = Me.FieldValueSafe(Of String)("MediaURL", Nothing),
                    .MediaURLMP4 = Me.FieldValueSafe(Of String)("MediaURLMP4", Nothing),
                    .StreamURL = Global.M2Common.Model.Logic.MediaExtensions.CalcStreamURL(Me),
                    .WasTranscoded = Not IsTranscodeIDNull()
                }
            End Get
        End Property

    End Class
#End Region

End Class
