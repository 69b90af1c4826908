' Carries one attachment's metadata, file details, lock state and audit users, and exposes itself
' as an IDataRow whose table type is always Attachment. Enum properties marked with
' StringEnumConverter are written to JSON by member name.
Imports Newtonsoft.Json.Converters
Imports Newtonsoft.Json

Namespace Model.Abstraction
Public Class AttachmentDetail
    Implements IDataRow

    Public Property ID() As Long
    Public Property Resolution As ResolutionLookup
    ''' <summary>
    ''' Short limits Sort to the range -32768 through 32767.
    ''' </summary>
    Public Property Sort() As Short
    <JsonConverter(GetType(StringEnumConverter))>
    Public Property AttachmentType() As AttachmentTypeX
    Public Property AttachmentCategoryID() As Integer
    Public Property Title() As String
    <JsonConverter(GetType(StringEnumConverter))>
    Public Property AttachmentVisibility() As AttachmentVisibilityX
    <JsonConverter(GetType(StringEnumConverter))>
    Public Property AgendaInclude() As AttachmentIncludeOptionX
    <JsonConverter(GetType(StringEnumConverter))>
    Public Property LetterInclude() As AttachmentIncludeOptionX
    Public Property IncludeRange() As String
    Public Property Path() As String
    Public Property FileFormat() As String
    Public Property FileUpdated() As DateTime
    Public Property FileSize() As Long
    ''' <summary>
    ''' Nothing means no lock timestamp is set; LockedUser is not checked against it here.
    ''' </summary>
    Public Property Locked() As Nullable(Of DateTime)
    Public Property LockedUser As UserLookup
    Public Property Department As DepartmentLookup

    Public Property RevisionNum() As Short
    Public Property Created() As DateTime
    Public Property CreatedUser As UserLookup
    Public Property Updated() As DateTime
    Public Property UpdateUser As UserLookup

    ''' <summary>
    ''' Returns the same value as the public ID, letting callers treat this row generically through
    ''' ID and TableType.
    ''' </summary>
    ReadOnly Property IDataRow_ID As Long Implements IDataRow.ID
        Get
            Return ID
        End Get
    End Property

    ReadOnly Property TableType As M2Table Implements IDataRow.TableType
        Get
            Return M2Table.Attachment
        End Get
    End Property


End Class
End Namespace
