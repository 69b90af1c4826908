' Holds one log entry: a Long id, a resolution id, an optional attachment id, a creation date, an
' optional save-reason id, a comment and a user id, each paired with an _Original copy. Each
' setter also fills the copy while TrackChanges is False, so loaded values do not count as edits.
' HasChangesEX returns True at the first field that differs from its copy, and AcceptChanges makes
' all copies current. SetNewID draws the id from a DataPool through the ResLogID setter.
Option Compare Text

Namespace LiteModel

    <Serializable()> _
    Public Class ResLogRow
        Inherits LiteRow

        Private mResLogID As Long
        Private mResLogID_Original As Long
        Public Property ResLogID As Long
            Get
                Return mResLogID
            End Get
            Set(value As Long)
                mResLogID = value
                If Not Me.TrackChanges Then mResLogID_Original = value
            End Set
        End Property

        Private mResolutionID As Integer
        Private mResolutionID_Original As Integer
        Public Property ResolutionID As Integer
            Get
                Return mResolutionID
            End Get
            Set(value As Integer)
                mResolutionID = value
                If Not Me.TrackChanges Then mResolutionID_Original = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable Long, so an entry can have no attachment; IsAttachmentIDNull reads HasValue
        ''' rather than checking for 0.
        ''' </summary>
        Private mAttachmentID As System.Nullable(Of Long)
        Private mAttachmentID_Original As System.Nullable(Of Long)
        Public Property AttachmentID As System.Nullable(Of Long)
            Get
                Return mAttachmentID
            End Get
            Set(value As System.Nullable(Of Long))
                mAttachmentID = value
                If Not Me.TrackChanges Then mAttachmentID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsAttachmentIDNull() As Boolean
            Get
                ' A stored 0 counts as present, so AttachmentID = 0 gives False.
                Return Not mAttachmentID.HasValue
            End Get
        End Property

        ''' <summary>
        ''' A Date holds a time of day as well as a day, and HasChangesEX compares the full value,
        ''' so the same day at a different time counts as a change.
        ''' </summary>
        Private mCreated As Date
        Private mCreated_Original As Date
        Public Property Created As Date
            Get
                Return mCreated
            End Get
            Set(value As Date)
                mCreated = value
                If Not Me.TrackChanges Then mCreated_Original = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable Integer, so an entry can carry no save reason; it is compared with
        ''' Nullable.Equals for the same reason as AttachmentID.
        ''' </summary>
        Private mResolutionSaveReasonID As System.Nullable(Of Integer)
        Private mResolutionSaveReasonID_Original As System.Nullable(Of Integer)
        Public Property ResolutionSaveReasonID As System.Nullable(Of Integer)
            Get
                Return mResolutionSaveReasonID
            End Get
            Set(value As System.Nullable(Of Integer))
                mResolutionSaveReasonID = value
                If Not Me.TrackChanges Then mResolutionSaveReasonID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsResolutionSaveReasonIDNull() As Boolean
            Get
                Return Not mResolutionSaveReasonID.HasValue
            End Get
        End Property

        ''' <summary>
        ''' The comment may be Nothing or empty; HasChangesEX treats the two as the same value.
        ''' </summary>
        Private mComment As String
        Private mComment_Original As String
        Public Property Comment As String
            Get
                Return mComment
            End Get
            Set(value As String)
                mComment = value
                If Not Me.TrackChanges Then mComment_Original = value
            End Set
        End Property

        Private mUserID As Integer
        Private mUserID_Original As Integer
        Public Property UserID As Integer
            Get
                Return mUserID
            End Get
            Set(value As Integer)
                mUserID = value
                If Not Me.TrackChanges Then mUserID_Original = value
            End Set
        End Property

        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get

                If Me.mResLogID <> Me.mResLogID_Original Then Return True
                If Me.mResolutionID <> Me.mResolutionID_Original Then Return True
                ' Nullable.Equals is used because <> yields Nothing when either side is empty and
                ' If treats that as False; here Nothing to 8 is reported, and Nothing against
                ' Nothing is not.
                If Not Nullable.Equals(Me.mAttachmentID, Me.mAttachmentID_Original) Then Return True
                ' Compares the full date and time, so 10:00 against 10:01 on the same day returns
                ' True.
                If Me.mCreated <> Me.mCreated_Original Then Return True
                If Not Nullable.Equals(Me.mResolutionSaveReasonID, Me.mResolutionSaveReasonID_Original) Then Return True
                ' Under Option Compare Text, "ok" against "OK" is not a change.
                If Me.mComment <> Me.mComment_Original Then Return True
                If Me.mUserID <> Me.mUserID_Original Then Return True

                Return False
            End Get
        End Property
        Public Overrides Sub AcceptChanges()

            Me.mResLogID_Original = Me.mResLogID
            Me.mResolutionID_Original = Me.mResolutionID
            Me.mAttachmentID_Original = Me.mAttachmentID
            Me.mCreated_Original = Me.mCreated
            Me.mResolutionSaveReasonID_Original = Me.mResolutionSaveReasonID
            Me.mComment_Original = Me.mComment
            Me.mUserID_Original = Me.mUserID

        End Sub

        Public Overrides Sub SetNewID(oPool As DataPool)
            ' Assigning through the property means that, with tracking on, the new id shows as a
            ' change until AcceptChanges.
            Me.ResLogID = oPool.GetNextFreeNewRecordID(Of ResLogRow)()
        End Sub

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' The id is already a Long and is returned unchanged.
                Return Me.mResLogID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                ' The Long id is returned as decimal text, so 77 gives "77".
                Return Me.mResLogID
            End Get
        End Property

    End Class
End Namespace
