' Describes an other-document type: its custom field definitions, its singular and plural name,
' its file format options and its visibility flags. The private, JSON-ignored members let it act
' as a named entity without serializing the name or ID a second time.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace PresentationModels.OtherDocumentsModels

    Public Class OtherDocumentTypeView
        Implements IWithIDInt, INamedItem

        Public Property ID As Integer Implements IWithIDInt.ID
        Public Property CustomFields As ICollection(Of OtherDocumentCustomFieldEditModel)


        Public Property Name As New NameWithPlural

        Public Property DefaultFileFormat As String
        Public Property AllowMultipleFormats As Boolean

        Public Property IsPrivate As Boolean
        Public Property IsReadonly As Boolean
        Public Property Inactive As Boolean

        <Newtonsoft.Json.JsonIgnore>
        Private Property NameI As String Implements INamedItem.Name
            Get
                Return Name.SingleName
            End Get
            Set(value As String)
                Throw New NotSupportedException
            End Set
        End Property

        <Newtonsoft.Json.JsonIgnore>
        Private ReadOnly Property EntityID As Long Implements IEntity.ID
            Get
                Return ID
            End Get
        End Property
    End Class

End Namespace
