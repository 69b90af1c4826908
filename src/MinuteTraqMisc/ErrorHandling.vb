' Collects per-field validation messages for a model and exposes them through IDataErrorInfo,
' which data binding queries for an overall error and for per-column errors. ModelValidationError
' pairs a field name with a message. ErrorTracker keeps a list of these, which AddErrors extends
' and ClearErrors empties, and its lookups return the first matching message or Nothing.
Imports Newtonsoft
Imports M2Common

Public Class ModelValidationError(Of T)
    Private mModel As T
    Private mField As String
    Private mMessage As String
    Public ReadOnly Property Message As String
        Get
            Return mMessage
        End Get
    End Property
    Public ReadOnly Property Field As String
        Get
            Return mField
        End Get
    End Property

    Public Sub New(model As T, field As String, message As String)
        Me.mMessage = message
        Me.mModel = model
        Me.mField = field
    End Sub

End Class
''' <summary>
''' DefaultMember names DataErrorItem, so indexer-style access such as tracker(columnName) reaches
''' that property.
''' </summary>
<System.Reflection.DefaultMember("DataErrorItem")> _
Public Class ErrorTracker(Of T)
    Implements ComponentModel.IDataErrorInfo

    Private mErrors As New Generic.List(Of ModelValidationError(Of T))
#Region "Error Management"
    ''' <summary>
    ''' Duplicates are kept; nothing is removed until ClearErrors.
    ''' </summary>
    Public Sub AddErrors(newErrors As Generic.IEnumerable(Of ModelValidationError(Of T)))
        mErrors.AddRange(newErrors)
    End Sub
    Public ReadOnly Property [Error] As String Implements ComponentModel.IDataErrorInfo.Error
        Get
            ' Only the first error is reported; with no errors this returns Nothing rather than an
            ' empty string.
            If mErrors.IsEmpty Then Return Nothing
            Return mErrors(0).Message
        End Get
    End Property
    ''' <summary>
    ''' JsonIgnore keeps these computed members out of Newtonsoft serialization.
    ''' </summary>
    <Json.JsonIgnore()>
    Public ReadOnly Property DataErrorItem(columnName As String) As String Implements ComponentModel.IDataErrorInfo.Item
        Get
            Dim message = mErrors.FirstOrDefault(Function(m As ModelValidationError(Of T)) m.Field = columnName)
            If message Is Nothing Then Return Nothing
            Return message.Message
        End Get
    End Property
    <Json.JsonIgnore()>
    Public ReadOnly Property HasErrors As Boolean
        Get
            Return mErrors.Any
        End Get
    End Property
    ''' <summary>
    ''' Clears errors to prevent stale ones from showing up after the user fixes them without resubmitting changes.
    ''' </summary>
    Public Sub ClearErrors()
        mErrors.Clear()
    End Sub
#End Region

End Class
