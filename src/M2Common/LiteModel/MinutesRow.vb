' Holds one minutes record as a change-tracked row in which every column is stored twice: a
' current value and an original snapshot. Each property setter writes the current value and, while
' TrackChanges is off, the snapshot as well, so values assigned that way start out unchanged.
' HasChangesEX compares every current value with its snapshot, and AcceptChanges copies every
' current value onto its snapshot, which clears the changed state until the next tracked
' assignment. SetNewID asks a DataPool for a fresh ID and passes it through the MinutesID setter,
' so the same tracking rule applies to it. Option Compare Text makes every string comparison in
' the file case-insensitive, which includes the change checks on the file format columns.
Option Compare Text
#If TARGET_DB <> "LM_COMMON" Then
Imports System

Namespace LiteModel

    ''' <summary>
    ''' Every current field and every _Original field is serialized, so a row that is serialized and
    ''' restored keeps any pending changes and still reports them through HasChangesEX.
    ''' </summary>
    <Serializable()>
    Public Class MinutesRow
        Inherits LiteRow

        ''' <summary>
        ''' The fields come in 25 pairs of current value and _Original snapshot. A new column needs
        ''' both fields, a comparison in HasChangesEX, a copy line in AcceptChanges and a property
        ''' whose setter follows the same TrackChanges rule, or its edits will go unnoticed or never
        ''' be accepted.
        ''' </summary>
        Private mMinutesID As Integer
        Private mMinutesID_Original As Integer
        Private mMeetingID As Integer
        Private mMeetingID_Original As Integer
        Private mAutoLockAddedDocuments As Boolean
        Private mAutoLockAddedDocuments_Original As Boolean
        ''' <summary>
        ''' Byte columns such as this one, MinutesStatusID and WebUploadVersions hold only 0 to 255,
        ''' and an out-of-range value fails when the caller converts it, before the setter runs.
        ''' </summary>
        Private mOutlineFormatID As Byte
        Private mOutlineFormatID_Original As Byte
        ''' <summary>
        ''' The nullable columns use Nothing for a null value. Their Is...Null properties report Not
        ''' HasValue, and HasChangesEX compares them with Nullable.Equals.
        ''' </summary>
        Private mOpenedUserID As Integer?
        Private mOpenedUserID_Original As Integer?
        Private mOpened As DateTime?
        Private mOpened_Original As DateTime?
        Private mMinutesStatusID As Byte
        Private mMinutesStatusID_Original As Byte
        Private mClosed As DateTime?
        Private mClosed_Original As DateTime?
        ''' <summary>
        ''' The string columns use Nothing for a null value. Their Is...Null properties test only
        ''' for Nothing, so an empty string counts as present.
        ''' </summary>
        Private mFileFormat As String
        Private mFileFormat_Original As String
        Private mFileFormatPublic As String
        Private mFileFormatPublic_Original As String
        Private mFileFormatBoard As String
        Private mFileFormatBoard_Original As String
        Private mFileFormatStaff As String
        Private mFileFormatStaff_Original As String
        Private mFileUpdated As DateTime?
        Private mFileUpdated_Original As DateTime?
        Private mFileUpdatedPublic As DateTime?
        Private mFileUpdatedPublic_Original As DateTime?
        Private mFileUpdatedBoard As DateTime?
        Private mFileUpdatedBoard_Original As DateTime?
        Private mFileUpdatedStaff As DateTime?
        Private mFileUpdatedStaff_Original As DateTime?
        Private mGenerated As DateTime?
        Private mGenerated_Original As DateTime?
        Private mFinalized As DateTime?
        Private mFinalized_Original As DateTime?
        Private mWebUpload As DateTime?
        Private mWebUpload_Original As DateTime?
        Private mWebUploadVersions As Byte
        Private mWebUploadVersions_Original As Byte
        Private mLetters As DateTime?
        Private mLetters_Original As DateTime?
        Private mAcceptMeetingID As Integer?
        Private mAcceptMeetingID_Original As Integer?
        Private mAccepted As DateTime?
        Private mAccepted_Original As DateTime?
        ''' <summary>
        ''' Updated and UpdatedUserID are not nullable, so they default to DateTime.MinValue and 0
        ''' until assigned, and neither has an Is...Null property.
        ''' </summary>
        Private mUpdated As DateTime
        Private mUpdated_Original As DateTime
        Private mUpdatedUserID As Integer
        Private mUpdatedUserID_Original As Integer


        ''' <summary>
        ''' The pool hands out the next free ID for the MinutesRow type. Because the value goes
        ''' through the MinutesID setter, the new ID shows up as a change only when TrackChanges is
        ''' on.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            MinutesID = oPool.GetNextFreeNewRecordID(Of MinutesRow)()
        End Sub

        ''' <summary>
        ''' The Integer ID widens to Long without loss, so IDNumber always equals MinutesID.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mMinutesID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                ' The Integer is converted to its decimal text by an implicit conversion, so an ID
                ' of 42 is returned as "42".
                Return mMinutesID
            End Get
        End Property

        ''' <summary>
        ''' Returns True at the first column whose current value differs from its snapshot. Checking
        ''' in a different order would change how much work is done but not the result. The result
        ''' reflects value differences, not assignments: a value changed and then set back reads as
        ''' unchanged.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                If mMinutesID <> mMinutesID_Original Then
                    Return True
                ElseIf mMeetingID <> mMeetingID_Original Then
                    Return True
                ElseIf mAutoLockAddedDocuments <> mAutoLockAddedDocuments_Original Then
                    Return True
                ElseIf mOutlineFormatID <> mOutlineFormatID_Original Then
                    Return True
                ElseIf Not Nullable.Equals(mOpenedUserID, mOpenedUserID_Original) Then
                    Return True
                ElseIf Not Nullable.Equals(mOpened, mOpened_Original) Then
                    Return True
                ElseIf mMinutesStatusID <> mMinutesStatusID_Original Then
                    Return True
                ElseIf Not Nullable.Equals(mClosed, mClosed_Original) Then
                    Return True
                ElseIf mFileFormat <> mFileFormat_Original Then
                    Return True
                ElseIf mFileFormatPublic <> mFileFormatPublic_Original Then
                    Return True
                ElseIf mFileFormatBoard <> mFileFormatBoard_Original Then
                    Return True
                ElseIf mFileFormatStaff <> mFileFormatStaff_Original Then
                    Return True
                ElseIf Not Nullable.Equals(mFileUpdated, mFileUpdated_Original) Then
                    Return True
                ElseIf Not Nullable.Equals(mFileUpdatedPublic, mFileUpdatedPublic_Original) Then
                    Return True
                ElseIf Not Nullable.Equals(mFileUpdatedBoard, mFileUpdatedBoard_Original) Then
                    Return True
                ElseIf Not Nullable.Equals(mFileUpdatedStaff, mFileUpdatedStaff_Original) Then
                    Return True
                ElseIf Not Nullable.Equals(mGenerated, mGenerated_Original) Then
                    Return True
                ElseIf Not Nullable.Equals(mFinalized, mFinalized_Original) Then
                    Return True
                ElseIf Not Nullable.Equals(mWebUpload, mWebUpload_Original) Then
                    Return True
                ElseIf mWebUploadVersions <> mWebUploadVersions_Original Then
                    Return True
                ElseIf Not Nullable.Equals(mLetters, mLetters_Original) Then
                    Return True
                ElseIf Not Nullable.Equals(mAcceptMeetingID, mAcceptMeetingID_Original) Then
                    Return True
                ElseIf Not Nullable.Equals(mAccepted, mAccepted_Original) Then
                    Return True
                ElseIf mUpdated <> mUpdated_Original Then
                    Return True
                ElseIf mUpdatedUserID <> mUpdatedUserID_Original Then
                    Return True
                Else
                    ' Reached only when all 25 columns match their snapshots.
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Makes the current values the new baseline by copying each of the 25 current fields onto
        ''' its snapshot, after which HasChangesEX returns False until a tracked setter changes
        ''' something. A column left out here would keep reporting a change after acceptance.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mMinutesID_Original = mMinutesID
            mMeetingID_Original = mMeetingID
            mAutoLockAddedDocuments_Original = mAutoLockAddedDocuments
            mOutlineFormatID_Original = mOutlineFormatID
            mOpenedUserID_Original = mOpenedUserID
            mOpened_Original = mOpened
            mMinutesStatusID_Original = mMinutesStatusID
            mClosed_Original = mClosed
            mFileFormat_Original = mFileFormat
            mFileFormatPublic_Original = mFileFormatPublic
            mFileFormatBoard_Original = mFileFormatBoard
            mFileFormatStaff_Original = mFileFormatStaff
            mFileUpdated_Original = mFileUpdated
            mFileUpdatedPublic_Original = mFileUpdatedPublic
            mFileUpdatedBoard_Original = mFileUpdatedBoard
            mFileUpdatedStaff_Original = mFileUpdatedStaff
            mGenerated_Original = mGenerated
            mFinalized_Original = mFinalized
            mWebUpload_Original = mWebUpload
            mWebUploadVersions_Original = mWebUploadVersions
            mLetters_Original = mLetters
            mAcceptMeetingID_Original = mAcceptMeetingID
            mAccepted_Original = mAccepted
            mUpdated_Original = mUpdated
            mUpdatedUserID_Original = mUpdatedUserID
        End Sub

        ''' <summary>
        ''' Example of the pattern every setter follows: with TrackChanges on and a snapshot of 10,
        ''' setting 12 makes HasChangesEX return True, and setting 10 again returns it to False.
        ''' With TrackChanges off, the new value also replaces the snapshot, so the assignment is
        ''' never reported.
        ''' </summary>
        Public Property MinutesID() As Integer
            Get
                Return mMinutesID
            End Get
            Set(ByVal value As Integer)
                mMinutesID = value
                ' When tracking is off, the snapshot moves with the value, so the assignment
                ' becomes part of the baseline rather than a pending change.
                If Not TrackChanges Then
                    mMinutesID_Original = value
                End If
            End Set
        End Property

        Public Property MeetingID() As Integer
            Get
                Return mMeetingID
            End Get
            Set(ByVal value As Integer)
                mMeetingID = value
                If Not TrackChanges Then
                    mMeetingID_Original = value
                End If
            End Set
        End Property

        Public Property AutoLockAddedDocuments() As Boolean
            Get
                Return mAutoLockAddedDocuments
            End Get
            Set(ByVal value As Boolean)
                mAutoLockAddedDocuments = value
                If Not TrackChanges Then
                    mAutoLockAddedDocuments_Original = value
                End If
            End Set
        End Property

        Public Property OutlineFormatID() As Byte
            Get
                Return mOutlineFormatID
            End Get
            Set(ByVal value As Byte)
                mOutlineFormatID = value
                If Not TrackChanges Then
                    mOutlineFormatID_Original = value
                End If
            End Set
        End Property

        Public Property OpenedUserID() As Integer?
            Get
                Return mOpenedUserID
            End Get
            Set(ByVal value As Integer?)
                mOpenedUserID = value
                If Not TrackChanges Then
                    mOpenedUserID_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads the field directly, so it reports the current value even if the snapshot differs.
        ''' </summary>
        Public ReadOnly Property IsOpenedUserIDNull As Boolean
            Get
                Return Not mOpenedUserID.HasValue
            End Get
        End Property

        ''' <summary>
        ''' Opened and Closed, like every nullable column, accept Nothing through the setter.
        ''' Setting Nothing while tracking over a stored date is reported as a change by the
        ''' Nullable.Equals test.
        ''' </summary>
        Public Property Opened() As DateTime?
            Get
                Return mOpened
            End Get
            Set(ByVal value As DateTime?)
                mOpened = value
                If Not TrackChanges Then
                    mOpened_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsOpenedNull As Boolean
            Get
                Return Not mOpened.HasValue
            End Get
        End Property

        Public Property MinutesStatusID() As Byte
            Get
                Return mMinutesStatusID
            End Get
            Set(ByVal value As Byte)
                mMinutesStatusID = value
                If Not TrackChanges Then
                    mMinutesStatusID_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' The setter sets only this column. It does not touch MinutesStatusID or Opened, so
        ''' keeping those columns consistent is up to the caller.
        ''' </summary>
        Public Property Closed() As DateTime?
            Get
                Return mClosed
            End Get
            Set(ByVal value As DateTime?)
                mClosed = value
                If Not TrackChanges Then
                    mClosed_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsClosedNull As Boolean
            Get
                Return Not mClosed.HasValue
            End Get
        End Property

        Public Property FileFormat() As String
            Get
                Return mFileFormat
            End Get
            Set(ByVal value As String)
                mFileFormat = value
                If Not TrackChanges Then
                    mFileFormat_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Only Nothing counts as null here. An empty string returns False even though HasChangesEX
        ''' treats it as equal to Nothing.
        ''' </summary>
        Public ReadOnly Property IsFileFormatNull As Boolean
            Get
                Return mFileFormat Is Nothing
            End Get
        End Property

        ''' <summary>
        ''' The Public, Board and Staff format columns are separate fields with their own snapshots,
        ''' so each is tracked and accepted independently of FileFormat.
        ''' </summary>
        Public Property FileFormatPublic() As String
            Get
                Return mFileFormatPublic
            End Get
            Set(ByVal value As String)
                mFileFormatPublic = value
                If Not TrackChanges Then
                    mFileFormatPublic_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileFormatPublicNull As Boolean
            Get
                Return mFileFormatPublic Is Nothing
            End Get
        End Property

        Public Property FileFormatBoard() As String
            Get
                Return mFileFormatBoard
            End Get
            Set(ByVal value As String)
                mFileFormatBoard = value
                If Not TrackChanges Then
                    mFileFormatBoard_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileFormatBoardNull As Boolean
            Get
                Return mFileFormatBoard Is Nothing
            End Get
        End Property

        Public Property FileFormatStaff() As String
            Get
                Return mFileFormatStaff
            End Get
            Set(ByVal value As String)
                mFileFormatStaff = value
                If Not TrackChanges Then
                    mFileFormatStaff_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileFormatStaffNull As Boolean
            Get
                Return mFileFormatStaff Is Nothing
            End Get
        End Property

        ''' <summary>
        ''' The four FileUpdated columns are independent nullable dates. Setting one has no effect
        ''' on the others or on the matching FileFormat column.
        ''' </summary>
        Public Property FileUpdated() As DateTime?
            Get
                Return mFileUpdated
            End Get
            Set(ByVal value As DateTime?)
                mFileUpdated = value
                If Not TrackChanges Then
                    mFileUpdated_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileUpdatedNull As Boolean
            Get
                Return Not mFileUpdated.HasValue
            End Get
        End Property

        Public Property FileUpdatedPublic() As DateTime?
            Get
                Return mFileUpdatedPublic
            End Get
            Set(ByVal value As DateTime?)
                mFileUpdatedPublic = value
                If Not TrackChanges Then
                    mFileUpdatedPublic_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileUpdatedPublicNull As Boolean
            Get
                Return Not mFileUpdatedPublic.HasValue
            End Get
        End Property

        Public Property FileUpdatedBoard() As DateTime?
            Get
                Return mFileUpdatedBoard
            End Get
            Set(ByVal value As DateTime?)
                mFileUpdatedBoard = value
                If Not TrackChanges Then
                    mFileUpdatedBoard_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileUpdatedBoardNull As Boolean
            Get
                Return Not mFileUpdatedBoard.HasValue
            End Get
        End Property

        Public Property FileUpdatedStaff() As DateTime?
            Get
                Return mFileUpdatedStaff
            End Get
            Set(ByVal value As DateTime?)
                mFileUpdatedStaff = value
                If Not TrackChanges Then
                    mFileUpdatedStaff_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileUpdatedStaffNull As Boolean
            Get
                Return Not mFileUpdatedStaff.HasValue
            End Get
        End Property

        ''' <summary>
        ''' Generated, Finalized, WebUpload and Letters are independent nullable dates. None of the
        ''' setters checks the order of these dates against each other.
        ''' </summary>
        Public Property Generated() As DateTime?
            Get
                Return mGenerated
            End Get
            Set(ByVal value As DateTime?)
                mGenerated = value
                If Not TrackChanges Then
                    mGenerated_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsGeneratedNull As Boolean
            Get
                Return Not mGenerated.HasValue
            End Get
        End Property

        Public Property Finalized() As DateTime?
            Get
                Return mFinalized
            End Get
            Set(ByVal value As DateTime?)
                mFinalized = value
                If Not TrackChanges Then
                    mFinalized_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFinalizedNull As Boolean
            Get
                Return Not mFinalized.HasValue
            End Get
        End Property

        Public Property WebUpload() As DateTime?
            Get
                Return mWebUpload
            End Get
            Set(ByVal value As DateTime?)
                mWebUpload = value
                If Not TrackChanges Then
                    mWebUpload_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsWebUploadNull As Boolean
            Get
                Return Not mWebUpload.HasValue
            End Get
        End Property

        ''' <summary>
        ''' Not nullable, so it has no Is...Null property and defaults to 0. It is compared with a
        ''' plain &lt;&gt; in HasChangesEX.
        ''' </summary>
        Public Property WebUploadVersions() As Byte
            Get
                Return mWebUploadVersions
            End Get
            Set(ByVal value As Byte)
                mWebUploadVersions = value
                If Not TrackChanges Then
                    mWebUploadVersions_Original = value
                End If
            End Set
        End Property

        Public Property Letters() As DateTime?
            Get
                Return mLetters
            End Get
            Set(ByVal value As DateTime?)
                mLetters = value
                If Not TrackChanges Then
                    mLetters_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsLettersNull As Boolean
            Get
                Return Not mLetters.HasValue
            End Get
        End Property

        ''' <summary>
        ''' A nullable meeting ID held separately from MeetingID. The setter does not compare the
        ''' two or look them up.
        ''' </summary>
        Public Property AcceptMeetingID() As Integer?
            Get
                Return mAcceptMeetingID
            End Get
            Set(ByVal value As Integer?)
                mAcceptMeetingID = value
                If Not TrackChanges Then
                    mAcceptMeetingID_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns True both for a row whose column was loaded as null and for a row where the
        ''' column was never assigned, since the field defaults to Nothing.
        ''' </summary>
        Public ReadOnly Property IsAcceptMeetingIDNull As Boolean
            Get
                Return Not mAcceptMeetingID.HasValue
            End Get
        End Property

        Public Property Accepted() As DateTime?
            Get
                Return mAccepted
            End Get
            Set(ByVal value As DateTime?)
                mAccepted = value
                If Not TrackChanges Then
                    mAccepted_Original = value
                End If
            End Set
        End Property

        Public ReadOnly Property IsAcceptedNull As Boolean
            Get
                Return Not mAccepted.HasValue
            End Get
        End Property

        ''' <summary>
        ''' Nothing stamps this column automatically: neither the setters nor AcceptChanges update
        ''' it, so callers must assign it themselves or it stays DateTime.MinValue.
        ''' </summary>
        Public Property Updated() As DateTime
            Get
                Return mUpdated
            End Get
            Set(ByVal value As DateTime)
                mUpdated = value
                If Not TrackChanges Then
                    mUpdated_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like Updated, this column is only ever written through this setter and defaults to 0
        ''' when never assigned.
        ''' </summary>
        Public Property UpdatedUserID() As Integer
            Get
                Return mUpdatedUserID
            End Get
            Set(ByVal value As Integer)
                mUpdatedUserID = value
                If Not TrackChanges Then
                    mUpdatedUserID_Original = value
                End If
            End Set
        End Property

    End Class

End Namespace
#End If
