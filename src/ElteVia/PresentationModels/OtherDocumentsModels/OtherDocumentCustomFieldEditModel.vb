' Defines custom fields for other documents. An edit model describes a field's type, name, flags
' and lookup values, and a generic abstract base pairs that definition with a typed value.
' Subclasses must parse input through FromString, while the base derives StringValue and HasValue
' from Value and accepts every value in Validate unless overridden. Validation outcomes are
' returned as an immutable structure holding a flag and a message.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Namespace PresentationModels.OtherDocumentsModels
Public Class OtherDocumentCustomFieldEditModel
    Public Property FieldType As MinuteTraqMisc.Enums.OtherDocumentCustomFieldType
    Public Property Name As String
    Public Property Required As Boolean
    Public Property Use As Boolean
    Public Property IncludeTimeIfDateField As Boolean
    ''' <summary>
    ''' Starts as an empty list before the constructor body runs, so a new instance never holds
    ''' Nothing here.
    ''' </summary>
    Public Property LookupValues As New List(Of LookupWithInactive)

    Public Sub New(fldType As MinuteTraqMisc.Enums.OtherDocumentCustomFieldType, fieldName As String, fieldRequired As Boolean, fieldUse As Boolean, includeTimeIfDateField As Boolean)
        Me.FieldType = fldType
        Me.Name = fieldName
        Me.Required = fieldRequired
        Me.Use = fieldUse
        Me.IncludeTimeIfDateField = includeTimeIfDateField
    End Sub

End Class
''' <summary>
''' As a structure, its default value has IsValid False and Message Nothing.
''' </summary>
Public Structure OtherDocumentValidationResult
    Public Sub New(isValid As Boolean, message As String)
        Me._isValid = isValid
        Me._message = message
    End Sub

    Private ReadOnly _isValid As Boolean
    Public ReadOnly Property IsValid As Boolean
        Get
            Return Me._isValid
        End Get
    End Property

    Private ReadOnly _message As String
    Public ReadOnly Property Message As String
        Get
            Return Me._message
        End Get
    End Property

End Structure
Public MustInherit Class OtherDocumentCustomField(Of T)
    Implements OtherDocumentsModels.IOtherDocumentCustomField

    Public Property Field As OtherDocumentCustomFieldEditModel Implements IOtherDocumentCustomField.Field
    Public Property Value As T

    Public MustOverride Sub FromString(value As String) Implements IOtherDocumentCustomField.FromString
    Public Overrides Function ToString() As String
        ' For a reference or nullable T with no value, this returns Nothing rather than an empty
        ' string.
        Return Value?.ToString
    End Function

    ''' <summary>
    ''' Excluded from Newtonsoft.Json output, so serialization writes Field and Value but not these
    ''' derived members.
    ''' </summary>
    <Newtonsoft.Json.JsonIgnore>
    Public Overridable ReadOnly Property StringValue As String Implements IOtherDocumentCustomField.StringValue
        Get
            Return Value?.ToString
        End Get
    End Property

    <Newtonsoft.Json.JsonIgnore>
    Public Overridable ReadOnly Property HasValue As Boolean Implements IOtherDocumentCustomField.HasValue
        Get
            ' For a non-nullable value type T, Value is never Nothing, so this stays True unless
            ' overridden.
            Return Value IsNot Nothing
        End Get
    End Property

    Public Overridable Function Validate() As OtherDocumentValidationResult Implements IOtherDocumentCustomField.Validate
        Return New OtherDocumentValidationResult(True, String.Empty)
    End Function
End Class

End Namespace
