' Describes a group of annotations tied to one referenced item and meeting, and exposes that item
' through IWithSingleChild. Setting Child converts the row into a TypedLookup stored in
' ReferencedItem, and reading Child returns that lookup, so both names share one stored value.
Imports M2Common.Model.Abstraction
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters

Namespace Model.Abstraction
Public Class AnnotationGroupDetail
    Implements IWithSingleChild

    Public Property ID() As Integer
    Public Property ReferencedItem() As TypedLookup
    Public Property ReferencedItemUpdated As DateTime

    Public Property CreatedUserID() As Integer
    Public Property Meeting As MeetingLookup
    Public Property Annotations() As List(Of AnnotationDetail)

    ''' <summary>
    ''' Written to JSON as the enum member name rather than its number.
    ''' </summary>
    <JsonConverter(GetType(StringEnumConverter))>
    Public Property AgendaVersion() As AgendaMinutesType

    <JsonIgnore()>
    Private Property Child As IDataRow Implements IWithSingleChild.Child
        Get
            Return Me.ReferencedItem
        End Get
        Set(value As IDataRow)
            ReferencedItem = MappingHelper.ToTypedLookup(value)
        End Set
    End Property


    ''' <summary>
    ''' Builds a new array on every read, listing the three table types the single child may come
    ''' from.
    ''' </summary>
    <JsonIgnore()>
    Private ReadOnly Property SupportedTableTypes As M2Table() Implements IWithSingleChild.SupportedTableTypes
        Get
            Return New M2Table() {M2Table.Resolution, M2Table.Attachment, M2Table.Communication}
        End Get
    End Property



End Class

End Namespace
