' Holds one agenda update request record as current values beside a second, original copy of each
' field, so edits can be detected and later accepted. Each property setter writes the current
' value and also writes the original copy whenever TrackChanges is off, so loading a row does not
' count as an edit. HasChangesEX compares every current field with its original copy, and
' AcceptChanges copies current over original to clear the pending state. SetNewID obtains a key
' from a DataPool and assigns it through the property, so that assignment follows the same
' tracking rule.
Option Compare Text

Namespace LiteModel
<Serializable()>
Public Class AgendaUpdateRequestRow
    Inherits LiteRow

    ''' <summary>
    ''' Every field has an _Original twin; a field added to the class needs both, plus a line in
    ''' HasChangesEX and in AcceptChanges, or its edits go undetected or are never cleared.
    ''' </summary>
    Private mAgendaUpdateRequestID As Integer
    Private mAgendaUpdateRequestID_Original As Integer
    Private mAgendaID As Integer
    Private mAgendaID_Original As Integer
    Private mAgendaItemID As Nullable(Of Long)
    Private mAgendaItemID_Original As Nullable(Of Long)
    Private mCreatorComment As String
    Private mCreatorComment_Original As String
    Private mClerkUserID As Nullable(Of Integer)
    Private mClerkUserID_Original As Nullable(Of Integer)
    Private mClerkComments As String
    Private mClerkComments_Original As String
    Private mReviewed As Nullable(Of Date)
    Private mReviewed_Original As Nullable(Of Date)
    Private mCreatedUserID As Integer
    Private mCreatedUserID_Original As Integer
    Private mCreated As Nullable(Of Date)
    Private mCreated_Original As Nullable(Of Date)


    ''' <summary>
    ''' Goes through the AgendaUpdateRequestID property, not the field, so with TrackChanges on the
    ''' new key differs from its original and the row reports a change.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        Me.AgendaUpdateRequestID = oPool.GetNextFreeNewRecordID(Of AgendaUpdateRequestRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return Me.mAgendaUpdateRequestID
        End Get
    End Property

    ''' <summary>
    ''' Converts the integer key to its decimal text, for example 42 becomes "42".
    ''' </summary>
    Public Overrides ReadOnly Property IDString() As String
        Get
            Return CType(Me.mAgendaUpdateRequestID, String)
        End Get
    End Property

    ''' <summary>
    ''' Returns True at the first current field that differs from its original copy. Nullable fields
    ''' use Nullable.Equals because a lifted &lt;&gt; with an empty side yields Nothing, which If
    ''' treats as False: for example, Reviewed going from Nothing to a date would be missed by
    ''' &lt;&gt; but is caught here.
    ''' </summary>
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
        Get
            If Me.mAgendaUpdateRequestID <> Me.mAgendaUpdateRequestID_Original Then Return True
            If Me.mAgendaID <> Me.mAgendaID_Original Then Return True
            If Not System.Nullable.Equals(Me.mAgendaItemID, Me.mAgendaItemID_Original) Then Return True
            ' Option Compare Text makes this comparison case-insensitive, so changing a comment
            ' from "ok" to "OK" is not reported as a change.
            If Me.mCreatorComment <> Me.mCreatorComment_Original Then Return True
            If Not System.Nullable.Equals(Me.mClerkUserID, Me.mClerkUserID_Original) Then Return True
            If Me.mClerkComments <> Me.mClerkComments_Original Then Return True
            If Not System.Nullable.Equals(Me.mReviewed, Me.mReviewed_Original) Then Return True
            If Me.mCreatedUserID <> Me.mCreatedUserID_Original Then Return True
            If Not System.Nullable.Equals(Me.mCreated, Me.mCreated_Original) Then Return True
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Copies every current value over its original, after which HasChangesEX returns False until a
    ''' setter runs again with TrackChanges on.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.mAgendaUpdateRequestID_Original = Me.mAgendaUpdateRequestID
        Me.mAgendaID_Original = Me.mAgendaID
        Me.mAgendaItemID_Original = Me.mAgendaItemID
        Me.mCreatorComment_Original = Me.mCreatorComment
        Me.mClerkUserID_Original = Me.mClerkUserID
        Me.mClerkComments_Original = Me.mClerkComments
        Me.mReviewed_Original = Me.mReviewed
        Me.mCreatedUserID_Original = Me.mCreatedUserID
        Me.mCreated_Original = Me.mCreated
    End Sub


    Public Property AgendaUpdateRequestID() As Integer
        Get
            Return Me.mAgendaUpdateRequestID
        End Get
        Set(ByVal Value As Integer)
            ' With TrackChanges on, only the current value moves, leaving the original for
            ' HasChangesEX to compare; with it off, both move together and no change is recorded.
            Me.mAgendaUpdateRequestID = Value
            If Not Me.TrackChanges Then Me.mAgendaUpdateRequestID_Original = Value
        End Set
    End Property

    Public Property AgendaID() As Integer
        Get
            Return Me.mAgendaID
        End Get
        Set(ByVal Value As Integer)
            Me.mAgendaID = Value
            If Not Me.TrackChanges Then Me.mAgendaID_Original = Value
        End Set
    End Property

    Public Property AgendaItemID() As Nullable(Of Long)
        Get
            Return Me.mAgendaItemID
        End Get
        Set(ByVal Value As Nullable(Of Long))
            Me.mAgendaItemID = Value
            If Not Me.TrackChanges Then Me.mAgendaItemID_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsAgendaItemIDNull As Boolean
        Get
            Return Not Me.mAgendaItemID.HasValue
        End Get
    End Property

    Public Property CreatorComment() As String
        Get
            Return Me.mCreatorComment
        End Get
        Set(ByVal Value As String)
            Me.mCreatorComment = Value
            If Not Me.TrackChanges Then Me.mCreatorComment_Original = Value
        End Set
    End Property

    Public Property ClerkUserID() As Nullable(Of Integer)
        Get
            Return Me.mClerkUserID
        End Get
        Set(ByVal Value As Nullable(Of Integer))
            Me.mClerkUserID = Value
            If Not Me.TrackChanges Then Me.mClerkUserID_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsClerkUserIDNull As Boolean
        Get
            Return Not Me.mClerkUserID.HasValue
        End Get
    End Property

    Public Property ClerkComments() As String
        Get
            Return Me.mClerkComments
        End Get
        Set(ByVal Value As String)
            Me.mClerkComments = Value
            If Not Me.TrackChanges Then Me.mClerkComments_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' For a string, only a Nothing reference counts as null.
    ''' </summary>
    Public ReadOnly Property IsClerkCommentsNull As Boolean
        Get
            Return Me.mClerkComments Is Nothing
        End Get
    End Property

    Public Property Reviewed() As Nullable(Of Date)
        Get
            Return Me.mReviewed
        End Get
        Set(ByVal Value As Nullable(Of Date))
            Me.mReviewed = Value
            If Not Me.TrackChanges Then Me.mReviewed_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsReviewedNull As Boolean
        Get
            Return Not Me.mReviewed.HasValue
        End Get
    End Property

    Public Property CreatedUserID() As Integer
        Get
            Return Me.mCreatedUserID
        End Get
        Set(ByVal Value As Integer)
            Me.mCreatedUserID = Value
            If Not Me.TrackChanges Then Me.mCreatedUserID_Original = Value
        End Set
    End Property

    Public Property Created() As Nullable(Of Date)
        Get
            Return Me.mCreated
        End Get
        Set(ByVal Value As Nullable(Of Date))
            Me.mCreated = Value
            If Not Me.TrackChanges Then Me.mCreated_Original = Value
        End Set
    End Property

    Public ReadOnly Property IsCreatedNull As Boolean
        Get
            Return Not Me.mCreated.HasValue
        End Get
    End Property

End Class
End Namespace
