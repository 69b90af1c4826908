''' <summary>
''' Wraps one tag row from a DataPool, exposes its fields read-only, and builds a display text from
''' its name and description.
''' </summary>
Public Class Tag
    Inherits EnhancedDataSet

    Public Function GetTagDescription(Optional IncludeName As Boolean = False) As String
        ' An empty description falls back to the bare name and ignores IncludeName. Otherwise,
        ' e.g. the name "Budget" with IncludeName gives "Budget : " followed by the description.
        If Util.Empty(Me.Description) Then
            Return TagName
        Else
            Return IIf(IncludeName, TagName & " : ", String.Empty) & Description
        End If
    End Function
    Public Shared Function Load(oRows As IEnumerable(Of LiteModel.TagRow), oData As DataPool) As IEnumerable(Of Tag)
        Return (From r As LiteModel.TagRow In oRows Select New Tag(r, oData)).ToArray
    End Function

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(oRow As LiteModel.TagRow, oPool As DataPool)
        MyBase.New(oRow, oPool)
    End Sub

    Private ReadOnly Property TagRow As LiteModel.TagRow
        Get
            Return PrimaryRow
        End Get
    End Property

    Public ReadOnly Property TagID As Short
        Get
            Return Me.TagRow.TagID
        End Get
    End Property

    Public ReadOnly Property TagName As String
        Get
            Return Me.TagRow.TagName
        End Get
    End Property

    Public ReadOnly Property Description As String
        Get
            Return Me.TagRow.Description
        End Get
    End Property

    Public ReadOnly Property Inactive As Boolean
        Get
            Return Me.TagRow.Inactive
        End Get
    End Property

End Class
