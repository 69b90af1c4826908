Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace LiteModel

<Serializable()> _
Partial Public Class MinutesItemRow
    Inherits M2Common.LiteRow

    Private mMinutesItemID As Long
    Private mMinutesItemID_Original As Long

    Private mMinutesID As Integer
    Private mMinutesID_Original As Integer

    Private mParentItemID As System.Nullable(Of Long)
    Private mParentItemID_Original As System.Nullable(Of Long)

    Private mItemNum As Short
    Private mItemNum_Original As Short

    Private mSort As Short
    Private mSort_Original As Short

    Private mDoNotNumber As Boolean
    Private mDoNotNumber_Original As Boolean

    Private mContinuousNumbering As Boolean
    Private mContinuousNumbering_Original As Boolean

    Private mOutlineFormatID As Byte
    Private mOutlineFormatID_Original As Byte

    Private mStart As System.Nullable(Of Date)
    Private mStart_Original As System.Nullable(Of Date)

    Private mDuration As System.Nullable(Of Integer)
    Private mDuration_Original As System.Nullable(Of Integer)

    Private mPageNum As System.Nullable(Of Short)
    Private mPageNum_Original As System.Nullable(Of Short)

    Private mPageNumAppendix As System.Nullable(Of Short)
    Private mPageNumAppendix_Original As System.Nullable(Of Short)

    Private mPageNumPublic As System.Nullable(Of Short)
    Private mPageNumPublic_Original As System.Nullable(Of Short)

    Private mPageNumPublicAppendix As System.Nullable(Of Short)
    Private mPageNumPublicAppendix_Original As System.Nullable(Of Short)

    Private mPageNumBoard As System.Nullable(Of Short)
    Private mPageNumBoard_Original As System.Nullable(Of Short)

    Private mPageNumBoardAppendix As System.Nullable(Of Short)
    Private mPageNumBoardAppendix_Original As System.Nullable(Of Short)

    Private mPageNumStaff As System.Nullable(Of Short)
    Private mPageNumStaff_Original As System.Nullable(Of Short)

    Private mPageNumStaffAppendix As System.Nullable(Of Short)
    Private mPageNumStaffAppendix_Original As System.Nullable(Of Short)

    Private mMinutesItemTypeID As Byte
    Private mMinutesItemTypeID_Original As Byte

    Private mResolutionID As System.Nullable(Of Integer)
    Private mResolutionID_Original As System.Nullable(Of Integer)

    Private mPublicHearingID As System.Nullable(Of Integer)
    Private mPublicHearingID_Original As System.Nullable(Of Integer)

    Private mAcceptMinutesID As System.Nullable(Of Integer)
    Private mAcceptMinutesID_Original As System.Nullable(Of Integer)

    Private mCommunicationID As System.Nullable(Of Integer)
    Private mCommunicationID_Original As System.Nullable(Of Integer)

    Private mAttachmentID As System.Nullable(Of Long)
    Private mAttachmentID_Original As System.Nullable(Of Long)

    Private mSpeakerSignupID As System.Nullable(Of Integer)
    Private mSpeakerSignupID_Original As System.Nullable(Of Integer)

    Private mVoteResultID As System.Nullable(Of Short)
    Private mVoteResultID_Original As System.Nullable(Of Short)

    Private mNextMeetingID As System.Nullable(Of Integer)
    Private mNextMeetingID_Original As System.Nullable(Of Integer)

    Private mTitle As String
    Private mTitle_Original As String

    Private mGUIExpanded As Boolean
    Private mGUIExpanded_Original As Boolean

    Private mFileFormat As String
    Private mFileFormat_Original As String

    Private mFileUpdated As System.Nullable(Of Date)
    Private mFileUpdated_Original As System.Nullable(Of Date)

    Private mMediaPosition As System.Nullable(Of Decimal)
    Private mMediaPosition_Original As System.Nullable(Of Decimal)

    Private mFlagStatusID As System.Nullable(Of Byte)
    Private mFlagStatusID_Original As System.Nullable(Of Byte)

    Private mTagID As System.Nullable(Of Short)
    Private mTagID_Original As System.Nullable(Of Short)

    Sub New()
        MyBase.New()
    End Sub

    'Overrides
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
        MinutesItemID = oPool.GetNextFreeNewRecordID(Of MinutesItemRow)()
    End Sub
    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return mMinutesItemID
        End Get
    End Property
    Public Overrides ReadOnly Property IDString As String
        Get
            Return mMinutesItemID
        End Get
    End Property
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
        Get
            ' THIS CODE IS GENERATED; CHANGES WILL BE OVERWRITTEN ON RE-GENERATION

            'fast true checks
            If mMinutesItemID <> mMinutesItemID_Original Then
                Return True
            End If
        
            If mMinutesID <> mMinutesID_Original Then
                Return True
            End If
        
            If Not Nullable.Equals(mParentItemID, mParentItemID_Original) Then
                Return True
            End If
        
            If mItemNum <> mItemNum_Original Then
                Return True
            End If
        
            If mSort <> mSort_Original Then
                Return True
            End If
        
            If mDoNotNumber <> mDoNotNumber_Original Then
                Return True
            End If
        
            If mContinuousNumbering <> mContinuousNumbering_Original Then
                Return True
            End If
        
            If mOutlineFormatID <> mOutlineFormatID_Original Then
                Return True
            End If
        
            If Not Nullable.Equals(mStart, mStart_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mDuration, mDuration_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mPageNum, mPageNum_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mPageNumAppendix, mPageNumAppendix_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mPageNumPublic, mPageNumPublic_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mPageNumPublicAppendix, mPageNumPublicAppendix_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mPageNumBoard, mPageNumBoard_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mPageNumBoardAppendix, mPageNumBoardAppendix_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mPageNumStaff, mPageNumStaff_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mPageNumStaffAppendix, mPageNumStaffAppendix_Original) Then
                Return True
            End If
        
            If mMinutesItemTypeID <> mMinutesItemTypeID_Original Then
                Return True
            End If
        
            If Not Nullable.Equals(mResolutionID, mResolutionID_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mPublicHearingID, mPublicHearingID_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mAcceptMinutesID, mAcceptMinutesID_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mCommunicationID, mCommunicationID_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mAttachmentID, mAttachmentID_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mSpeakerSignupID, mSpeakerSignupID_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mVoteResultID, mVoteResultID_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mNextMeetingID, mNextMeetingID_Original) Then
                Return True
            End If
        
            If Not String.Equals(mTitle, mTitle_Original) Then
                Return True
            End If
        
            If mGUIExpanded <> mGUIExpanded_Original Then
                Return True
            End If
        
            If mFileFormat <> mFileFormat_Original Then
                Return True
            End If
        
            If Not Nullable.Equals(mFileUpdated, mFileUpdated_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mMediaPosition, mMediaPosition_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mFlagStatusID, mFlagStatusID_Original) Then
                Return True
            End If
        
            If Not Nullable.Equals(mTagID, mTagID_Original) Then
                Return True
            End If
        
            Return False
        End Get
    End Property
    Public Overrides Sub AcceptChanges()
        ' THIS CODE IS GENERATED; CHANGES WILL BE OVERWRITTEN ON RE-GENERATION
        mMinutesItemID_Original = mMinutesItemID
        mMinutesID_Original = mMinutesID
        mParentItemID_Original = mParentItemID
        mItemNum_Original = mItemNum
        mSort_Original = mSort
        mDoNotNumber_Original = mDoNotNumber
        mContinuousNumbering_Original = mContinuousNumbering
        mOutlineFormatID_Original = mOutlineFormatID
        mStart_Original = mStart
        mDuration_Original = mDuration
        mPageNum_Original = mPageNum
        mPageNumAppendix_Original = mPageNumAppendix
        mPageNumPublic_Original = mPageNumPublic
        mPageNumPublicAppendix_Original = mPageNumPublicAppendix
        mPageNumBoard_Original = mPageNumBoard
        mPageNumBoardAppendix_Original = mPageNumBoardAppendix
        mPageNumStaff_Original = mPageNumStaff
        mPageNumStaffAppendix_Original = mPageNumStaffAppendix
        mMinutesItemTypeID_Original = mMinutesItemTypeID
        mResolutionID_Original = mResolutionID
        mPublicHearingID_Original = mPublicHearingID
        mAcceptMinutesID_Original = mAcceptMinutesID
        mCommunicationID_Original = mCommunicationID
        mAttachmentID_Original = mAttachmentID
        mSpeakerSignupID_Original = mSpeakerSignupID
        mVoteResultID_Original = mVoteResultID
        mNextMeetingID_Original = mNextMeetingID
        mTitle_Original = mTitle
        mGUIExpanded_Original = mGUIExpanded
        mFileFormat_Original = mFileFormat
        mFileUpdated_Original = mFileUpdated
        mMediaPosition_Original = mMediaPosition
        mFlagStatusID_Original = mFlagStatusID
        mTagID_Original = mTagID
    End Sub

    Public Property MinutesItemID() As Long
        Get
            Return mMinutesItemID
        End Get
        Set(ByVal value As Long)
            mMinutesItemID = value
            If Not TrackChanges Then
                mMinutesItemID_Original = value
            End If
        End Set
    End Property

    Public Property MinutesID() As Integer
        Get
            Return mMinutesID
        End Get
        Set(ByVal value As Integer)
            mMinutesID = value
            If Not TrackChanges Then
                mMinutesID_Original = value
            End If
        End Set
    End Property

    Public Property ParentItemID() As System.Nullable(Of Long)
        Get
            Return mParentItemID
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            mParentItemID = value
            If Not TrackChanges Then
                mParentItemID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsParentItemIDNull() As Boolean
        Get
            Return Not mParentItemID.HasValue
        End Get
    End Property

    Public Property ItemNum() As Short
        Get
            Return mItemNum
        End Get
        Set(ByVal value As Short)
            mItemNum = value
            If Not TrackChanges Then
                mItemNum_Original = value
            End If
        End Set
    End Property

    Public Property Sort() As Short
        Get
            Return mSort
        End Get
        Set(ByVal value As Short)
            mSort = value
            If Not TrackChanges Then
                mSort_Original = value
            End If
        End Set
    End Property

    Public Property DoNotNumber() As Boolean
        Get
            Return mDoNotNumber
        End Get
        Set(ByVal value As Boolean)
            mDoNotNumber = value
            If Not TrackChanges Then
                mDoNotNumber_Original = value
            End If
        End Set
    End Property

    Public Property ContinuousNumbering() As Boolean
        Get
            Return mContinuousNumbering
        End Get
        Set(ByVal value As Boolean)
            mContinuousNumbering = value
            If Not TrackChanges Then
                mContinuousNumbering_Original = value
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

    Public Property Start() As System.Nullable(Of Date)
        Get
            Return mStart
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            mStart = value
            If Not TrackChanges Then
                mStart_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsStartNull() As Boolean
        Get
            Return Not mStart.HasValue
        End Get
    End Property

    Public Property Duration() As System.Nullable(Of Integer)
        Get
            Return mDuration
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            mDuration = value
            If Not TrackChanges Then
                mDuration_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsDurationNull() As Boolean
        Get
            Return Not mDuration.HasValue
        End Get
    End Property

    Public Property PageNum() As System.Nullable(Of Short)
        Get
            Return mPageNum
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mPageNum = value
            If Not TrackChanges Then
                mPageNum_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsPageNumNull() As Boolean
        Get
            Return Not mPageNum.HasValue
        End Get
    End Property

    Public Property PageNumAppendix() As System.Nullable(Of Short)
        Get
            Return mPageNumAppendix
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mPageNumAppendix = value
            If Not TrackChanges Then
                mPageNumAppendix_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsPageNumAppendixNull() As Boolean
        Get
            Return Not mPageNumAppendix.HasValue
        End Get
    End Property

    Public Property PageNumPublic() As System.Nullable(Of Short)
        Get
            Return mPageNumPublic
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mPageNumPublic = value
            If Not TrackChanges Then
                mPageNumPublic_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsPageNumPublicNull() As Boolean
        Get
            Return Not mPageNumPublic.HasValue
        End Get
    End Property

    Public Property PageNumPublicAppendix() As System.Nullable(Of Short)
        Get
            Return mPageNumPublicAppendix
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mPageNumPublicAppendix = value
            If Not TrackChanges Then
                mPageNumPublicAppendix_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsPageNumPublicAppendixNull() As Boolean
        Get
            Return Not mPageNumPublicAppendix.HasValue
        End Get
    End Property

    Public Property PageNumBoard() As System.Nullable(Of Short)
        Get
            Return mPageNumBoard
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mPageNumBoard = value
            If Not TrackChanges Then
                mPageNumBoard_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsPageNumBoardNull() As Boolean
        Get
            Return Not mPageNumBoard.HasValue
        End Get
    End Property

    Public Property PageNumBoardAppendix() As System.Nullable(Of Short)
        Get
            Return mPageNumBoardAppendix
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mPageNumBoardAppendix = value
            If Not TrackChanges Then
                mPageNumBoardAppendix_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsPageNumBoardAppendixNull() As Boolean
        Get
            Return Not mPageNumBoardAppendix.HasValue
        End Get
    End Property

    Public Property PageNumStaff() As System.Nullable(Of Short)
        Get
            Return mPageNumStaff
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mPageNumStaff = value
            If Not TrackChanges Then
                mPageNumStaff_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsPageNumStaffNull() As Boolean
        Get
            Return Not mPageNumStaff.HasValue
        End Get
    End Property

    Public Property PageNumStaffAppendix() As System.Nullable(Of Short)
        Get
            Return mPageNumStaffAppendix
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mPageNumStaffAppendix = value
            If Not TrackChanges Then
                mPageNumStaffAppendix_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsPageNumStaffAppendixNull() As Boolean
        Get
            Return Not mPageNumStaffAppendix.HasValue
        End Get
    End Property

    Public Property MinutesItemTypeID() As Byte
        Get
            Return mMinutesItemTypeID
        End Get
        Set(ByVal value As Byte)
            mMinutesItemTypeID = value
            If Not TrackChanges Then
                mMinutesItemTypeID_Original = value
            End If
        End Set
    End Property

    Public Property ResolutionID() As System.Nullable(Of Integer)
        Get
            Return mResolutionID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            mResolutionID = value
            If Not TrackChanges Then
                mResolutionID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsResolutionIDNull() As Boolean
        Get
            Return Not mResolutionID.HasValue
        End Get
    End Property

    Public Property PublicHearingID() As System.Nullable(Of Integer)
        Get
            Return mPublicHearingID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            mPublicHearingID = value
            If Not TrackChanges Then
                mPublicHearingID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsPublicHearingIDNull() As Boolean
        Get
            Return Not mPublicHearingID.HasValue
        End Get
    End Property

    Public Property AcceptMinutesID() As System.Nullable(Of Integer)
        Get
            Return mAcceptMinutesID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            mAcceptMinutesID = value
            If Not TrackChanges Then
                mAcceptMinutesID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsAcceptMinutesIDNull() As Boolean
        Get
            Return Not mAcceptMinutesID.HasValue
        End Get
    End Property

    Public Property CommunicationID() As System.Nullable(Of Integer)
        Get
            Return mCommunicationID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            mCommunicationID = value
            If Not TrackChanges Then
                mCommunicationID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsCommunicationIDNull() As Boolean
        Get
            Return Not mCommunicationID.HasValue
        End Get
    End Property

    Public Property AttachmentID() As System.Nullable(Of Long)
        Get
            Return mAttachmentID
        End Get
        Set(ByVal value As System.Nullable(Of Long))
            mAttachmentID = value
            If Not TrackChanges Then
                mAttachmentID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsAttachmentIDNull() As Boolean
        Get
            Return Not mAttachmentID.HasValue
        End Get
    End Property

    Public Property SpeakerSignupID() As System.Nullable(Of Integer)
        Get
            Return mSpeakerSignupID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            mSpeakerSignupID = value
            If Not TrackChanges Then
                mSpeakerSignupID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsSpeakerSignupIDNull() As Boolean
        Get
            Return Not mSpeakerSignupID.HasValue
        End Get
    End Property

    Public Property VoteResultID() As System.Nullable(Of Short)
        Get
            Return mVoteResultID
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mVoteResultID = value
            If Not TrackChanges Then
                mVoteResultID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsVoteResultIDNull() As Boolean
        Get
            Return Not mVoteResultID.HasValue
        End Get
    End Property

    Public Property NextMeetingID() As System.Nullable(Of Integer)
        Get
            Return mNextMeetingID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            mNextMeetingID = value
            If Not TrackChanges Then
                mNextMeetingID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsNextMeetingIDNull() As Boolean
        Get
            Return Not mNextMeetingID.HasValue
        End Get
    End Property

    Public Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal value As String)
            mTitle = value
            If Not TrackChanges Then
                mTitle_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsTitleNull() As Boolean
        Get
            Return mTitle Is Nothing
        End Get
    End Property

    Public Property GUIExpanded() As Boolean
        Get
            Return mGUIExpanded
        End Get
        Set(ByVal value As Boolean)
            mGUIExpanded = value
            If Not TrackChanges Then
                mGUIExpanded_Original = value
            End If
        End Set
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


    Public ReadOnly Property IsFileFormatNull() As Boolean
        Get
            Return mFileFormat Is Nothing
        End Get
    End Property

    Public Property FileUpdated() As System.Nullable(Of Date)
        Get
            Return mFileUpdated
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            mFileUpdated = value
            If Not TrackChanges Then
                mFileUpdated_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsFileUpdatedNull() As Boolean
        Get
            Return Not mFileUpdated.HasValue
        End Get
    End Property

    Public Property MediaPosition() As System.Nullable(Of Decimal)
        Get
            Return mMediaPosition
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            mMediaPosition = value
            If Not TrackChanges Then
                mMediaPosition_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsMediaPositionNull() As Boolean
        Get
            Return Not mMediaPosition.HasValue
        End Get
    End Property

    Public Property FlagStatusID() As System.Nullable(Of Byte)
        Get
            Return mFlagStatusID
        End Get
        Set(ByVal value As System.Nullable(Of Byte))
            mFlagStatusID = value
            If Not TrackChanges Then
                mFlagStatusID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsFlagStatusIDNull() As Boolean
        Get
            Return Not mFlagStatusID.HasValue
        End Get
    End Property

    Public Property TagID() As System.Nullable(Of Short)
        Get
            Return mTagID
        End Get
        Set(ByVal value As System.Nullable(Of Short))
            mTagID = value
            If Not TrackChanges Then
                mTagID_Original = value
            End If
        End Set
    End Property


    Public ReadOnly Property IsTagIDNull() As Boolean
        Get
            Return Not mTagID.HasValue
        End Get
    End Property


End Class

End Namespace
