' Holds one agenda record in memory, keeping for each column a current value and an original value
' so the row can tell whether it was edited since it was loaded or last accepted. Each property
' setter writes the current field and, while TrackChanges is off, the original as well, so values
' assigned during loading do not count as edits. HasChangesEX compares every pair, and
' AcceptChanges copies current over original, which resets that comparison. SetNewID draws the key
' from a DataPool, and IDNumber and IDString expose that same key for code working with LiteRow in
' general. Option Compare Text makes the string comparisons in HasChangesEX ignore letter case.
Option Compare Text

Namespace LiteModel
    <Serializable>
    Partial Public Class AgendaRow
        Inherits LiteRow

        ''' <summary>
        ''' Leaves every field at its type default: IDs, the format byte and the version count are
        ''' zero, AutoLockAddedDocuments is False, strings are Nothing and nullable dates have no
        ''' value. Current and original therefore match, so a fresh row reports no changes.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Asks the pool for the next free ID for the AgendaRow type and assigns it through the
        ''' AgendaID property rather than the field. With TrackChanges on, the new key differs from
        ''' the original and HasChangesEX reports a change. With it off, the original moves too.
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            Me.AgendaID = oPool.GetNextFreeNewRecordID(Of AgendaRow)()
        End Sub

        ''' <summary>
        ''' Widens the Integer key to Long, for example 42 becomes 42L. It reads the current key,
        ''' not the original, so it reflects any ID assigned since loading.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return mAgendaID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                ' The Integer is converted implicitly to its decimal text, so a key of 42 is
                ' returned as "42".
                Return mAgendaID
            End Get
        End Property

        ''' <summary>
        ''' Fields are checked in declaration order and the first difference returns True at once,
        ''' so the order affects only speed, not the result. Any field added to the row needs a line
        ''' here and a matching line in AcceptChanges. Without both, its edits are either never seen
        ''' or never cleared.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mAgendaID <> mAgendaID_Original Then return true
                If mMeetingID <> mMeetingID_Original Then return true
                If mAutoLockAddedDocuments <> mAutoLockAddedDocuments_Original Then return true
                If mOutlineFormatID <> mOutlineFormatID_Original Then return true
                ' Under Option Compare Text this <> ignores case, so changing FileFormat from
                ' "PDF" to "pdf" compares equal and is not reported as a change. The same holds
                ' for the other three format strings.
                If mFileFormat <> mFileFormat_Original Then return true
                If mFileFormatPublic <> mFileFormatPublic_Original Then return true
                If mFileFormatBoard <> mFileFormatBoard_Original Then return true
                If mFileFormatStaff <> mFileFormatStaff_Original Then return true
                ' Nullable.Equals is used for the Date? fields because a lifted <> with an empty
                ' side yields Nothing, which If treats as False. That would miss a date going from
                ' empty to a value, or being cleared. Nullable.Equals returns True when both sides
                ' are empty or both hold the same date.
                If Not Nullable.Equals(mFileUpdated, mFileUpdated_Original) Then return true
                If Not Nullable.Equals(mFileUpdatedPublic, mFileUpdatedPublic_Original) Then return true
                If Not Nullable.Equals(mFileUpdatedBoard, mFileUpdatedBoard_Original) Then return true
                If Not Nullable.Equals(mFileUpdatedStaff, mFileUpdatedStaff_Original) Then return true
                If Not Nullable.Equals(mGenerated, mGenerated_Original) Then return true
                If Not Nullable.Equals(mWebUpload, mWebUpload_Original) Then return true
                ' A Byte compared by value. Setting it back to the loaded number, for example 3 to
                ' 4 and then back to 3, clears the change.
                If mWebUploadVersions <> mWebUploadVersions_Original Then return true
                If Not Nullable.Equals(mFinalized, mFinalized_Original) Then return true
                ' Updated is a plain DateTime, so <> compares exact ticks, and two times differing
                ' only by a millisecond count as a change.
                If mUpdated <> mUpdated_Original Then return true
                If mUpdatedUserID <> mUpdatedUserID_Original Then return true
                Return false
            End Get
        End Property

        ''' <summary>
        ''' Makes the current values the new baseline. After this call HasChangesEX returns False
        ''' until some field is set again while TrackChanges is on. Every field compared in
        ''' HasChangesEX has its copy here.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mAgendaID_Original = mAgendaID
            mMeetingID_Original = mMeetingID
            mAutoLockAddedDocuments_Original = mAutoLockAddedDocuments
            mOutlineFormatID_Original = mOutlineFormatID
            mFileFormat_Original = mFileFormat
            mFileFormatPublic_Original = mFileFormatPublic
            mFileFormatBoard_Original = mFileFormatBoard
            mFileFormatStaff_Original = mFileFormatStaff
            mFileUpdated_Original = mFileUpdated
            mFileUpdatedPublic_Original = mFileUpdatedPublic
            mFileUpdatedBoard_Original = mFileUpdatedBoard
            mFileUpdatedStaff_Original = mFileUpdatedStaff
            mGenerated_Original = mGenerated
            mWebUpload_Original = mWebUpload
            mWebUploadVersions_Original = mWebUploadVersions
            mFinalized_Original = mFinalized
            mUpdated_Original = mUpdated
            mUpdatedUserID_Original = mUpdatedUserID
        End Sub

        ''' <summary>
        ''' Backing field for the key returned by IDNumber and IDString and assigned by SetNewID.
        ''' </summary>
        Private mAgendaID As Integer
        Private mAgendaID_Original As Integer
        Public Property AgendaID() As Integer
            Get
                Return mAgendaID
            End Get
            Set(value As Integer)
                mAgendaID = value
                ' While TrackChanges is off, both fields take the value, so populating a row
                ' leaves it unchanged. While it is on, only the current field moves and the
                ' original keeps the value to compare against. Every setter below follows this
                ' pattern.
                If Not TrackChanges Then mAgendaID_Original = value
            End Set
        End Property

        Private mMeetingID As Integer
        Private mMeetingID_Original As Integer
        Public Property MeetingID() As Integer
            Get
                Return mMeetingID
            End Get
            Set(value As Integer)
                mMeetingID = value
                If Not TrackChanges Then mMeetingID_Original = value
            End Set
        End Property

        Private mAutoLockAddedDocuments As Boolean
        Private mAutoLockAddedDocuments_Original As Boolean
        Public Property AutoLockAddedDocuments() As Boolean
            Get
                Return mAutoLockAddedDocuments
            End Get
            Set(value As Boolean)
                mAutoLockAddedDocuments = value
                If Not TrackChanges Then mAutoLockAddedDocuments_Original = value
            End Set
        End Property

        ''' <summary>
        ''' Byte column limited to 0 through 255. A larger value fails in the conversion to Byte
        ''' before it reaches the field.
        ''' </summary>
        Private mOutlineFormatID As Byte
        Private mOutlineFormatID_Original As Byte
        Public Property OutlineFormatID() As Byte
            Get
                Return mOutlineFormatID
            End Get
            Set(value As Byte)
                mOutlineFormatID = value
                If Not TrackChanges Then mOutlineFormatID_Original = value
            End Set
        End Property

        Private mFileFormat As String
        Private mFileFormat_Original As String
        Public Property FileFormat() As String
            Get
                Return mFileFormat
            End Get
            Set(value As String)
                mFileFormat = value
                If Not TrackChanges Then mFileFormat_Original = value
            End Set
        End Property
        ''' <summary>
        ''' True only when the field is Nothing. An empty string counts as a present value here.
        ''' </summary>
        Public ReadOnly Property IsFileFormatNull() As Boolean
            Get
                Return mFileFormat Is Nothing
            End Get
        End Property

        Private mFileFormatPublic As String
        Private mFileFormatPublic_Original As String
        Public Property FileFormatPublic() As String
            Get
                Return mFileFormatPublic
            End Get
            Set(value As String)
                mFileFormatPublic = value
                If Not TrackChanges Then mFileFormatPublic_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFileFormatPublicNull() As Boolean
            Get
                Return mFileFormatPublic Is Nothing
            End Get
        End Property

        Private mFileFormatBoard As String
        Private mFileFormatBoard_Original As String
        Public Property FileFormatBoard() As String
            Get
                Return mFileFormatBoard
            End Get
            Set(value As String)
                mFileFormatBoard = value
                If Not TrackChanges Then mFileFormatBoard_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFileFormatBoardNull() As Boolean
            Get
                Return mFileFormatBoard Is Nothing
            End Get
        End Property

        Private mFileFormatStaff As String
        Private mFileFormatStaff_Original As String
        Public Property FileFormatStaff() As String
            Get
                Return mFileFormatStaff
            End Get
            Set(value As String)
                mFileFormatStaff = value
                If Not TrackChanges Then mFileFormatStaff_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFileFormatStaffNull() As Boolean
            Get
                Return mFileFormatStaff Is Nothing
            End Get
        End Property

        ''' <summary>
        ''' Date? lets the column be empty. The four FileUpdated fields, Generated, WebUpload and
        ''' Finalized share this shape and are compared with Nullable.Equals.
        ''' </summary>
        Private mFileUpdated As Date?
        Private mFileUpdated_Original As Date?
        Public Property FileUpdated() As Date?
            Get
                Return mFileUpdated
            End Get
            Set(value As Date?)
                mFileUpdated = value
                If Not TrackChanges Then mFileUpdated_Original = value
            End Set
        End Property
        ''' <summary>
        ''' Reports emptiness through HasValue rather than a sentinel date, so any real date,
        ''' including an early one, counts as set.
        ''' </summary>
        Public ReadOnly Property IsFileUpdatedNull() As Boolean
            Get
                Return Not mFileUpdated.HasValue
            End Get
        End Property

        Private mFileUpdatedPublic As Date?
        Private mFileUpdatedPublic_Original As Date?
        Public Property FileUpdatedPublic() As Date?
            Get
                Return mFileUpdatedPublic
            End Get
            Set(value As Date?)
                mFileUpdatedPublic = value
                If Not TrackChanges Then mFileUpdatedPublic_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFileUpdatedPublicNull() As Boolean
            Get
                Return Not mFileUpdatedPublic.HasValue
            End Get
        End Property

        Private mFileUpdatedBoard As Date?
        Private mFileUpdatedBoard_Original As Date?
        Public Property FileUpdatedBoard() As Date?
            Get
                Return mFileUpdatedBoard
            End Get
            Set(value As Date?)
                mFileUpdatedBoard = value
                If Not TrackChanges Then mFileUpdatedBoard_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFileUpdatedBoardNull() As Boolean
            Get
                Return Not mFileUpdatedBoard.HasValue
            End Get
        End Property

        Private mFileUpdatedStaff As Date?
        Private mFileUpdatedStaff_Original As Date?
        Public Property FileUpdatedStaff() As Date?
            Get
                Return mFileUpdatedStaff
            End Get
            Set(value As Date?)
                mFileUpdatedStaff = value
                If Not TrackChanges Then mFileUpdatedStaff_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFileUpdatedStaffNull() As Boolean
            Get
                Return Not mFileUpdatedStaff.HasValue
            End Get
        End Property

        Private mGenerated As Date?
        Private mGenerated_Original As Date?
        Public Property Generated() As Date?
            Get
                Return mGenerated
            End Get
            Set(value As Date?)
                mGenerated = value
                If Not TrackChanges Then mGenerated_Original = value
            End Set
        End Property
        Public ReadOnly Property IsGeneratedNull() As Boolean
            Get
                Return Not mGenerated.HasValue
            End Get
        End Property

        Private mWebUpload As Date?
        Private mWebUpload_Original As Date?
        Public Property WebUpload() As Date?
            Get
                Return mWebUpload
            End Get
            Set(value As Date?)
                mWebUpload = value
                If Not TrackChanges Then mWebUpload_Original = value
            End Set
        End Property
        Public ReadOnly Property IsWebUploadNull() As Boolean
            Get
                Return Not mWebUpload.HasValue
            End Get
        End Property

        ''' <summary>
        ''' Unlike the dates, this count is not nullable. It has no Is...Null property and reads
        ''' zero until assigned.
        ''' </summary>
        Private mWebUploadVersions As Byte
        Private mWebUploadVersions_Original As Byte
        Public Property WebUploadVersions() As Byte
            Get
                Return mWebUploadVersions
            End Get
            Set(value As Byte)
                mWebUploadVersions = value
                If Not TrackChanges Then mWebUploadVersions_Original = value
            End Set
        End Property

        Private mFinalized As Date?
        Private mFinalized_Original As Date?
        Public Property Finalized() As Date?
            Get
                Return mFinalized
            End Get
            Set(value As Date?)
                mFinalized = value
                If Not TrackChanges Then mFinalized_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFinalizedNull() As Boolean
            Get
                Return Not mFinalized.HasValue
            End Get
        End Property

        ''' <summary>
        ''' Updated and UpdatedUserID are not nullable, so they have no Is...Null property and hold
        ''' DateTime.MinValue and zero until assigned.
        ''' </summary>
        Private mUpdated As DateTime
        Private mUpdated_Original As DateTime
        Public Property Updated() As DateTime
            Get
                Return mUpdated
            End Get
            Set(value As DateTime)
                mUpdated = value
                If Not TrackChanges Then mUpdated_Original = value
            End Set
        End Property

        Private mUpdatedUserID As Integer
        Private mUpdatedUserID_Original As Integer
        Public Property UpdatedUserID() As Integer
            Get
                Return mUpdatedUserID
            End Get
            Set(value As Integer)
                mUpdatedUserID = value
                ' Like every setter, this stores the value without checks, so any Integer,
                ' including zero or negative numbers, is accepted.
                If Not TrackChanges Then mUpdatedUserID_Original = value
            End Set
        End Property

    End Class
End Namespace
