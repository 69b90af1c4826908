' Holds one document revision record as a tracked row, each of its ten columns kept as a current
' and an original value. Setters also write the original while TrackChanges is off, HasChangesEX
' compares every pair, and AcceptChanges makes the originals match again. Its ID is a Long, taken
' from a DataPool by SetNewID. The optional IDs, the update time and the size are nullable, each
' with an Is...Null test; the other columns have no null state.
Option Compare Text

Namespace LiteModel

    <Serializable()> Public Class DocRevisionRow
        Inherits LiteRow
        ''' <summary>
        ''' Long, so IDNumber returns it without any conversion.
        ''' </summary>
        Private mDocRevisionID As Long
        Private mDocRevisionID_Original As Long
        Private mResolutionID As Integer?
        Private mResolutionID_Original As Integer?
        Private mAttachmentID As Long?
        Private mAttachmentID_Original As Long?
        Private mTemplateID As Integer?
        Private mTemplateID_Original As Integer?
        Private mRevisionNum As Short
        Private mRevisionNum_Original As Short
        ''' <summary>
        ''' Not nullable, so a new row holds the Date default value and there is no
        ''' IsValidThroughNull. This class cannot tell an unset value from a set one.
        ''' </summary>
        Private mValidThrough As Date
        Private mValidThrough_Original As Date
        Private mFileFormat As String
        Private mFileFormat_Original As String
        Private mFileUpdated As Date?
        Private mFileUpdated_Original As Date?
        Private mFileSize As Long?
        Private mFileSize_Original As Long?
        Private mUserID As Integer
        Private mUserID_Original As Integer

        Public Sub New()
        End Sub
        Public Overrides Sub SetNewID(oPool As DataPool)
            DocRevisionID = oPool.[GetNextFreeNewRecordID](Of DocRevisionRow)()
        End Sub
        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return mDocRevisionID
            End Get
        End Property
        ''' <summary>
        ''' Converts the Long implicitly, so revision 1024 gives "1024".
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As String
            Get
                Return mDocRevisionID
            End Get
        End Property

        ''' <summary>
        ''' Returns True at the first differing pair. Dates compare by exact value, and FileFormat
        ''' compares without case under Option Compare Text. Nullable.Equals handles the optional
        ''' columns, so a switch between Nothing and a value is caught.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mDocRevisionID <> mDocRevisionID_Original Then Return True
                If Not Nullable.Equals(mResolutionID, mResolutionID_Original) Then Return True
                If Not Nullable.Equals(mAttachmentID, mAttachmentID_Original) Then Return True
                If Not Nullable.Equals(mTemplateID, mTemplateID_Original) Then Return True
                If mRevisionNum <> mRevisionNum_Original Then Return True
                If mValidThrough <> mValidThrough_Original Then Return True
                If mFileFormat <> mFileFormat_Original Then Return True
                If Not Nullable.Equals(mFileUpdated, mFileUpdated_Original) Then Return True
                If Not Nullable.Equals(mFileSize, mFileSize_Original) Then Return True
                If mUserID <> mUserID_Original Then Return True
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Must copy all ten pairs that HasChangesEX checks; a pair left out here would keep the
        ''' row reported as changed after accepting.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mDocRevisionID_Original = mDocRevisionID
            mResolutionID_Original = mResolutionID
            mAttachmentID_Original = mAttachmentID
            mTemplateID_Original = mTemplateID
            mRevisionNum_Original = mRevisionNum
            mValidThrough_Original = mValidThrough
            mFileFormat_Original = mFileFormat
            mFileUpdated_Original = mFileUpdated
            mFileSize_Original = mFileSize
            mUserID_Original = mUserID
        End Sub
        Public Property DocRevisionID() As Long
            Get
                Return mDocRevisionID
            End Get
            Set(ByVal value As Long)
                mDocRevisionID = value
                If Not TrackChanges Then mDocRevisionID_Original = value
            End Set
        End Property
        Public Property ResolutionID() As Integer?
            Get
                Return mResolutionID
            End Get
            Set(ByVal value As Integer?)
                mResolutionID = value
                If Not TrackChanges Then mResolutionID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsResolutionIDNull() As Boolean
            Get
                Return Not mResolutionID.HasValue
            End Get
        End Property
        Public Property AttachmentID() As Long?
            Get
                Return mAttachmentID
            End Get
            Set(ByVal value As Long?)
                mAttachmentID = value
                If Not TrackChanges Then mAttachmentID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsAttachmentIDNull() As Boolean
            Get
                Return Not mAttachmentID.HasValue
            End Get
        End Property
        Public Property TemplateID() As Integer?
            Get
                Return mTemplateID
            End Get
            Set(ByVal value As Integer?)
                mTemplateID = value
                If Not TrackChanges Then mTemplateID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsTemplateIDNull() As Boolean
            Get
                Return Not mTemplateID.HasValue
            End Get
        End Property
        ''' <summary>
        ''' RevisionNum is a Short, so values above 32767 cannot be stored.
        ''' </summary>
        Public Property RevisionNum() As Short
            Get
                Return mRevisionNum
            End Get
            Set(ByVal value As Short)
                mRevisionNum = value
                If Not TrackChanges Then mRevisionNum_Original = value
            End Set
        End Property
        Public Property ValidThrough() As Date
            Get
                Return mValidThrough
            End Get
            Set(ByVal value As Date)
                mValidThrough = value
                If Not TrackChanges Then mValidThrough_Original = value
            End Set
        End Property
        ''' <summary>
        ''' FileFormat has no Is...Null test, and a Nothing value and an empty string compare equal
        ''' in HasChangesEX.
        ''' </summary>
        Public Property FileFormat() As String
            Get
                Return mFileFormat
            End Get
            Set(ByVal value As String)
                mFileFormat = value
                If Not TrackChanges Then mFileFormat_Original = value
            End Set
        End Property
        Public Property FileUpdated() As Date?
            Get
                Return mFileUpdated
            End Get
            Set(ByVal value As Date?)
                mFileUpdated = value
                If Not TrackChanges Then mFileUpdated_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFileUpdatedNull() As Boolean
            Get
                Return Not mFileUpdated.HasValue
            End Get
        End Property
        ''' <summary>
        ''' Nullable Long, so a size of 0 is a real value, while Nothing means no size has been
        ''' recorded.
        ''' </summary>
        Public Property FileSize() As Long?
            Get
                Return mFileSize
            End Get
            Set(ByVal value As Long?)
                mFileSize = value
                If Not TrackChanges Then mFileSize_Original = value
            End Set
        End Property
        Public ReadOnly Property IsFileSizeNull() As Boolean
            Get
                Return Not mFileSize.HasValue
            End Get
        End Property
        ''' <summary>
        ''' Integer with no null state, so it stays 0 until set.
        ''' </summary>
        Public Property UserID() As Integer
            Get
                Return mUserID
            End Get
            Set(ByVal value As Integer)
                mUserID = value
                If Not TrackChanges Then mUserID_Original = value
            End Set
        End Property
    End Class
End Namespace
