' Holds one resolution record in memory as a set of column values, each kept twice: a working
' value that the public properties read and write, and an original value that records the last
' accepted state. Every setter writes the working value and, when the inherited TrackChanges flag
' is off, copies it into the original too, so data loaded without tracking leaves the row
' unchanged. HasChangesEX compares every working value with its original, and AcceptChanges copies
' every working value back into its original, which makes HasChangesEX False again. SetNewID draws
' the ID from a DataPool, and IDNumber and IDString expose that ID to code that works through the
' LiteRow base.
Option Compare Binary

Namespace LiteModel
    ''' <summary>
    ''' The Serializable attribute lets runtime serialization copy this row field by field. Because
    ''' the _Original fields are ordinary fields they are written too, so a row serialized with
    ''' pending edits still reports them after it is read back.
    ''' </summary>
    <Serializable()> _
    Public Class ResolutionRow
        Inherits LiteRow


        ''' <summary>
        ''' Each column is held as a pair: the Private field is the working value its property
        ''' returns, and the matching _Original field holds the value last accepted; it is declared
        ''' with Dim, which at class level is also Private. A column added to the class needs its
        ''' pair here, a term in HasChangesEX, an assignment in AcceptChanges and a property with
        ''' the same setter pattern, or its edits will go unseen or never settle.
        ''' </summary>
        Private mResolutionID As Int32
        Dim mResolutionID_Original As Int32

        Private mLegiFileTypeID As Int16
        Dim mLegiFileTypeID_Original As Int16

        ''' <summary>
        ''' String columns can hold Nothing as well as text. The IsXNull properties below test for
        ''' Nothing alone, so an empty string counts as a value there.
        ''' </summary>
        Private mTitle As String
        Dim mTitle_Original As String

        Private mShortTitle As String
        Dim mShortTitle_Original As String

        Private mMeetingGroupID As Int32
        Dim mMeetingGroupID_Original As Int32

        ''' <summary>
        ''' Nullable columns start with no value and so do their originals, so a new row's MeetingID
        ''' and its original are equal until a setter assigns one of them.
        ''' </summary>
        Private mMeetingID As Nullable(Of Int32)
        Dim mMeetingID_Original As Nullable(Of Int32)

        Private mDepartmentID As Int32
        Dim mDepartmentID_Original As Int32

        Private mResolutionCategoryID As Int32
        Dim mResolutionCategoryID_Original As Int32

        Private mInitiatorUserID As Int32
        Dim mInitiatorUserID_Original As Int32

        Private mPreparerUserID As Int32
        Dim mPreparerUserID_Original As Int32

        Private mUserText1 As String
        Dim mUserText1_Original As String

        Private mUserText2 As String
        Dim mUserText2_Original As String

        Private mUserLookup1 As Nullable(Of Int16)
        Dim mUserLookup1_Original As Nullable(Of Int16)

        Private mUserLookup2 As Nullable(Of Int16)
        Dim mUserLookup2_Original As Nullable(Of Int16)

        Private mUserLookup3 As Nullable(Of Int16)
        Dim mUserLookup3_Original As Nullable(Of Int16)

        Private mUserLookup4 As Nullable(Of Int16)
        Dim mUserLookup4_Original As Nullable(Of Int16)

        Private mUserDate1 As Nullable(Of Date)
        Dim mUserDate1_Original As Nullable(Of Date)

        Private mUserDate2 As Nullable(Of Date)
        Dim mUserDate2_Original As Nullable(Of Date)

        Private mUserUser1 As Nullable(Of Int32)
        Dim mUserUser1_Original As Nullable(Of Int32)

        Private mUserUser2 As Nullable(Of Int32)
        Dim mUserUser2_Original As Nullable(Of Int32)

        Private mUserDept1 As Nullable(Of Int32)
        Dim mUserDept1_Original As Nullable(Of Int32)

        Private mUserDept2 As Nullable(Of Int32)
        Dim mUserDept2_Original As Nullable(Of Int32)

        Private mFileFormat As String
        Dim mFileFormat_Original As String

        Private mFileUpdated As Nullable(Of Date)
        Dim mFileUpdated_Original As Nullable(Of Date)

        Private mFileFormatDiscussion As String
        Dim mFileFormatDiscussion_Original As String

        Private mFileUpdatedDiscussion As Nullable(Of Date)
        Dim mFileUpdatedDiscussion_Original As Nullable(Of Date)

        Private mFileFormatComments As String
        Dim mFileFormatComments_Original As String

        Private mFileUpdatedComments As Nullable(Of Date)
        Dim mFileUpdatedComments_Original As Nullable(Of Date)

        ''' <summary>
        ''' This is the row's own Boolean column, exposed as TrackResChanges. It is separate from
        ''' the inherited TrackChanges flag that every setter consults, and it is tracked like any
        ''' other column.
        ''' </summary>
        Private mTrackChanges As Boolean
        Dim mTrackChanges_Original As Boolean

        Private mSubmitted As Nullable(Of Date)
        Dim mSubmitted_Original As Nullable(Of Date)

        Private mAdopted As Nullable(Of Date)
        Dim mAdopted_Original As Nullable(Of Date)

        Private mAbandoned As Nullable(Of Date)
        Dim mAbandoned_Original As Nullable(Of Date)

        Private mRevisionNum As Int16
        Dim mRevisionNum_Original As Int16

        Private mResolutionNumDate As Nullable(Of Date)
        Dim mResolutionNumDate_Original As Nullable(Of Date)

        Private mResolutionNumFormatted As String
        Dim mResolutionNumFormatted_Original As String

        Private mFinImpDescription As String
        Dim mFinImpDescription_Original As String

        Private mFinImpAffectsBudget As Boolean
        Dim mFinImpAffectsBudget_Original As Boolean

        ''' <summary>
        ''' ResolutionNum is a nullable Int64, wider than the Int32 ID, so values above 2147483647
        ''' fit here but not in ResolutionID.
        ''' </summary>
        Private mResolutionNum As Nullable(Of Int64)
        Dim mResolutionNum_Original As Nullable(Of Int64)

        ''' <summary>
        ''' A Byte holds only 0 through 255, so a status code outside that range cannot be stored in
        ''' this column.
        ''' </summary>
        Private mResolutionStatusID As Byte
        Dim mResolutionStatusID_Original As Byte

        Private mConfidential As Boolean
        Dim mConfidential_Original As Boolean

        Private mLocked As Nullable(Of Date)
        Dim mLocked_Original As Nullable(Of Date)

        Private mLockedUserID As Nullable(Of Int32)
        Dim mLockedUserID_Original As Nullable(Of Int32)

        Private mClerkLocked As Nullable(Of Date)
        Dim mClerkLocked_Original As Nullable(Of Date)

        Private mClerkLockedUserID As Nullable(Of Int32)
        Dim mClerkLockedUserID_Original As Nullable(Of Int32)

        Private mClerkLockedMeetingID As Nullable(Of Int32)
        Dim mClerkLockedMeetingID_Original As Nullable(Of Int32)

        Private mSuperLocked As Boolean
        Dim mSuperLocked_Original As Boolean

        Private mVotePassBasisID As Nullable(Of Int32)
        Dim mVotePassBasisID_Original As Nullable(Of Int32)

        ''' <summary>
        ''' Created, Updated and UpdatedUserID are not nullable. A fresh row therefore holds Date's
        ''' default of midnight on 1 January 0001 and 0 for the user until something assigns them.
        ''' </summary>
        Private mCreated As Date
        Dim mCreated_Original As Date

        Private mUpdated As Date
        Dim mUpdated_Original As Date

        Private mUpdatedUserID As Int32
        Dim mUpdatedUserID_Original As Int32


        ''' <summary>
        ''' Nothing beyond the base constructor runs, so every working value and every original
        ''' start at their type defaults and are equal. A new row therefore reports no changes until
        ''' a setter runs while tracking is on.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' The ID comes from the DataPool, keyed to this row type through the generic argument. It
        ''' is assigned through the ResolutionID property rather than the field, so the inherited
        ''' TrackChanges flag decides whether the new ID is also copied into the original or left to
        ''' show as a change.
        ''' </summary>
        Public Overrides Sub SetNewID(ByVal oPool As M2Common.DataPool)
            Me.ResolutionID = oPool.GetNextFreeNewRecordID(Of ResolutionRow)()
        End Sub

        ''' <summary>
        ''' Widens the Int32 ID to Long for callers that handle rows through the LiteRow base. It
        ''' returns the working value, not the original.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mResolutionID
            End Get
        End Property

        ''' <summary>
        ''' The Int32 is converted to its decimal text implicitly on return, so an ID of 1234 comes
        ''' back as "1234". Like IDNumber, it reads the working value.
        ''' </summary>
        Public Overrides ReadOnly Property IDString As String
            Get
                Return mResolutionID
            End Get
        End Property


        ''' <summary>
        ''' True when any working value differs from its original. Option Compare Binary at the top of
        ''' the file makes every String &lt;&gt; here a case-sensitive comparison. Changing a
        ''' title from "budget" to "Budget" therefore reports a change and is saved as one.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                ' Nullable columns use Nullable.Equals instead of <>, because <> between two
                ' nullables yields a Boolean? that is Nothing, not True, when either side has no
                ' value. A MeetingID going from Nothing to 7 would therefore not register as True,
                ' while Nullable.Equals(7, Nothing) is False and reports it, and two Nothings
                ' compare equal. String terms use VB's <>, which treats Nothing and "" as equal,
                ' so changing a title from Nothing to "" is not reported even though IsXNull sees
                ' a difference.
                Return mResolutionID <> mResolutionID_Original OrElse mLegiFileTypeID <> mLegiFileTypeID_Original OrElse mTitle <> mTitle_Original OrElse mShortTitle <> mShortTitle_Original OrElse mMeetingGroupID <> mMeetingGroupID_Original OrElse Not Nullable.Equals(mMeetingID, mMeetingID_Original) OrElse mDepartmentID <> mDepartmentID_Original OrElse mResolutionCategoryID <> mResolutionCategoryID_Original OrElse mInitiatorUserID <> mInitiatorUserID_Original OrElse mPreparerUserID <> mPreparerUserID_Original OrElse mUserText1 <> mUserText1_Original OrElse mUserText2 <> mUserText2_Original OrElse Not Nullable.Equals(mUserLookup1, mUserLookup1_Original) OrElse Not Nullable.Equals(mUserLookup2, mUserLookup2_Original) OrElse Not Nullable.Equals(mUserLookup3, mUserLookup3_Original) OrElse Not Nullable.Equals(mUserLookup4, mUserLookup4_Original) OrElse Not Nullable.Equals(mUserDate1, mUserDate1_Original) OrElse Not Nullable.Equals(mUserDate2, mUserDate2_Original) OrElse Not Nullable.Equals(mUserUser1, mUserUser1_Original) OrElse Not Nullable.Equals(mUserUser2, mUserUser2_Original) OrElse Not Nullable.Equals(mUserDept1, mUserDept1_Original) OrElse Not Nullable.Equals(mUserDept2, mUserDept2_Original) OrElse mFileFormat <> mFileFormat_Original OrElse Not Nullable.Equals(mFileUpdated, mFileUpdated_Original) OrElse mFileFormatDiscussion <> mFileFormatDiscussion_Original OrElse Not Nullable.Equals(mFileUpdatedDiscussion, mFileUpdatedDiscussion_Original) OrElse mFileFormatComments <> mFileFormatComments_Original OrElse Not Nullable.Equals(mFileUpdatedComments, mFileUpdatedComments_Original) OrElse mTrackChanges <> mTrackChanges_Original OrElse Not Nullable.Equals(mSubmitted, mSubmitted_Original) OrElse Not Nullable.Equals(mAdopted, mAdopted_Original) OrElse Not Nullable.Equals(mAbandoned, mAbandoned_Original) OrElse mRevisionNum <> mRevisionNum_Original OrElse Not Nullable.Equals(mResolutionNumDate, mResolutionNumDate_Original) OrElse mResolutionNumFormatted <> mResolutionNumFormatted_Original OrElse mFinImpDescription <> mFinImpDescription_Original OrElse mFinImpAffectsBudget <> mFinImpAffectsBudget_Original OrElse Not Nullable.Equals(mResolutionNum, mResolutionNum_Original) OrElse mResolutionStatusID <> mResolutionStatusID_Original OrElse mConfidential <> mConfidential_Original OrElse Not Nullable.Equals(mLocked, mLocked_Original) OrElse Not Nullable.Equals(mLockedUserID, mLockedUserID_Original) OrElse Not Nullable.Equals(mClerkLocked, mClerkLocked_Original) OrElse Not Nullable.Equals(mClerkLockedUserID, mClerkLockedUserID_Original) OrElse Not Nullable.Equals(mClerkLockedMeetingID, mClerkLockedMeetingID_Original) OrElse mSuperLocked <> mSuperLocked_Original OrElse Not Nullable.Equals(mVotePassBasisID, mVotePassBasisID_Original) OrElse mCreated <> mCreated_Original OrElse mUpdated <> mUpdated_Original OrElse mUpdatedUserID <> mUpdatedUserID_Original
            End Get
        End Property

        ''' <summary>
        ''' Copies each working value into its original; while tracking is on, nothing else in this
        ''' class moves originals forward. Afterwards every pair in HasChangesEX compares equal: a
        ''' Title edited from "A" to "B" leaves both fields "B", and the row reports no change. The
        ''' order of the assignments does not matter, because each touches only its own pair.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mResolutionID_Original = mResolutionID
            mLegiFileTypeID_Original = mLegiFileTypeID
            mTitle_Original = mTitle
            mShortTitle_Original = mShortTitle
            mMeetingGroupID_Original = mMeetingGroupID
            mMeetingID_Original = mMeetingID
            mDepartmentID_Original = mDepartmentID
            mResolutionCategoryID_Original = mResolutionCategoryID
            mInitiatorUserID_Original = mInitiatorUserID
            mPreparerUserID_Original = mPreparerUserID
            mUserText1_Original = mUserText1
            mUserText2_Original = mUserText2
            mUserLookup1_Original = mUserLookup1
            mUserLookup2_Original = mUserLookup2
            mUserLookup3_Original = mUserLookup3
            mUserLookup4_Original = mUserLookup4
            mUserDate1_Original = mUserDate1
            mUserDate2_Original = mUserDate2
            mUserUser1_Original = mUserUser1
            mUserUser2_Original = mUserUser2
            mUserDept1_Original = mUserDept1
            mUserDept2_Original = mUserDept2
            mFileFormat_Original = mFileFormat
            mFileUpdated_Original = mFileUpdated
            mFileFormatDiscussion_Original = mFileFormatDiscussion
            mFileUpdatedDiscussion_Original = mFileUpdatedDiscussion
            mFileFormatComments_Original = mFileFormatComments
            mFileUpdatedComments_Original = mFileUpdatedComments
            mTrackChanges_Original = mTrackChanges
            mSubmitted_Original = mSubmitted
            mAdopted_Original = mAdopted
            mAbandoned_Original = mAbandoned
            mRevisionNum_Original = mRevisionNum
            mResolutionNumDate_Original = mResolutionNumDate
            mResolutionNumFormatted_Original = mResolutionNumFormatted
            mFinImpDescription_Original = mFinImpDescription
            mFinImpAffectsBudget_Original = mFinImpAffectsBudget
            mResolutionNum_Original = mResolutionNum
            mResolutionStatusID_Original = mResolutionStatusID
            mConfidential_Original = mConfidential
            mLocked_Original = mLocked
            mLockedUserID_Original = mLockedUserID
            mClerkLocked_Original = mClerkLocked
            mClerkLockedUserID_Original = mClerkLockedUserID
            mClerkLockedMeetingID_Original = mClerkLockedMeetingID
            mSuperLocked_Original = mSuperLocked
            mVotePassBasisID_Original = mVotePassBasisID
            mCreated_Original = mCreated
            mUpdated_Original = mUpdated
            mUpdatedUserID_Original = mUpdatedUserID
        End Sub

        ''' <summary>
        ''' Every property below follows this pattern: the getter returns the working value, never
        ''' the original, and the setter always writes the working value.
        ''' </summary>
        Public Property ResolutionID() As Int32
            Get
                Return mResolutionID
            End Get
            Set(Value As Int32)
                mResolutionID = Value
                ' When the inherited TrackChanges flag is off, the original is overwritten too, so
                ' the assignment counts as loaded data rather than an edit. With tracking on,
                ' setting Title from "A" to "B" leaves the original "A" and HasChangesEX turns
                ' True. Setting it back to "A" makes the pair equal again and the change
                ' disappears, since HasChangesEX compares values rather than keeping a dirty flag.
                If Not Me.TrackChanges Then
                    mResolutionID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' An Int16 column: only -32768 through 32767 can be stored. Because the setter takes
        ''' Int16, a larger integer such as 40000 fails with an overflow in the caller's conversion,
        ''' under VB's default overflow checks, before this setter runs.
        ''' </summary>
        Public Property LegiFileTypeID() As Int16
            Get
                Return mLegiFileTypeID
            End Get
            Set(Value As Int16)
                mLegiFileTypeID = Value
                If Not Me.TrackChanges Then
                    mLegiFileTypeID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Assigning the same text again with tracking on changes nothing, because HasChangesEX
        ''' compares content, not whether the setter ran.
        ''' </summary>
        Public Property Title() As String
            Get
                Return mTitle
            End Get
            Set(Value As String)
                mTitle = Value
                If Not Me.TrackChanges Then
                    mTitle_Original = Value
                End If
            End Set
        End Property

        Public Property ShortTitle() As String
            Get
                Return mShortTitle
            End Get
            Set(Value As String)
                mShortTitle = Value
                If Not Me.TrackChanges Then
                    mShortTitle_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' MeetingGroupID, DepartmentID, ResolutionCategoryID, InitiatorUserID and PreparerUserID
        ''' are plain Int32 columns with no null state and no IsXNull property. A fresh row holds 0
        ''' in each.
        ''' </summary>
        Public Property MeetingGroupID() As Int32
            Get
                Return mMeetingGroupID
            End Get
            Set(Value As Int32)
                mMeetingGroupID = Value
                If Not Me.TrackChanges Then
                    mMeetingGroupID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Assigning Nothing clears the value. With tracking off the original is cleared too, so
        ''' both sides then count as equal under Nullable.Equals.
        ''' </summary>
        Public Property MeetingID() As Nullable(Of Int32)
            Get
                Return mMeetingID
            End Get
            Set(Value As Nullable(Of Int32))
                mMeetingID = Value
                If Not Me.TrackChanges Then
                    mMeetingID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reports only whether the working MeetingID has a value; the original is not consulted. A
        ''' row whose meeting was just cleared returns True here while HasChangesEX still reports
        ''' the edit.
        ''' </summary>
        Public ReadOnly Property IsMeetingIDNull() As Boolean
            Get
                Return Not mMeetingID.HasValue
            End Get
        End Property

        Public Property DepartmentID() As Int32
            Get
                Return mDepartmentID
            End Get
            Set(Value As Int32)
                mDepartmentID = Value
                If Not Me.TrackChanges Then
                    mDepartmentID_Original = Value
                End If
            End Set
        End Property

        Public Property ResolutionCategoryID() As Int32
            Get
                Return mResolutionCategoryID
            End Get
            Set(Value As Int32)
                mResolutionCategoryID = Value
                If Not Me.TrackChanges Then
                    mResolutionCategoryID_Original = Value
                End If
            End Set
        End Property

        Public Property InitiatorUserID() As Int32
            Get
                Return mInitiatorUserID
            End Get
            Set(Value As Int32)
                mInitiatorUserID = Value
                If Not Me.TrackChanges Then
                    mInitiatorUserID_Original = Value
                End If
            End Set
        End Property

        Public Property PreparerUserID() As Int32
            Get
                Return mPreparerUserID
            End Get
            Set(Value As Int32)
                mPreparerUserID = Value
                If Not Me.TrackChanges Then
                    mPreparerUserID_Original = Value
                End If
            End Set
        End Property

        Public Property UserText1() As String
            Get
                Return mUserText1
            End Get
            Set(Value As String)
                mUserText1 = Value
                If Not Me.TrackChanges Then
                    mUserText1_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Only a Nothing reference counts as null here, so an empty string returns False, although
        ''' HasChangesEX treats Nothing and "" as the same value.
        ''' </summary>
        Public ReadOnly Property IsUserText1Null() As Boolean
            Get
                Return mUserText1 Is Nothing
            End Get
        End Property

        Public Property UserText2() As String
            Get
                Return mUserText2
            End Get
            Set(Value As String)
                mUserText2 = Value
                If Not Me.TrackChanges Then
                    mUserText2_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserText2Null() As Boolean
            Get
                Return mUserText2 Is Nothing
            End Get
        End Property

        ''' <summary>
        ''' The UserLookup columns are nullable Int16, so apart from having no value they hold only
        ''' -32768 through 32767. Each has an IsXNull property that reads HasValue on the working
        ''' field.
        ''' </summary>
        Public Property UserLookup1() As Nullable(Of Int16)
            Get
                Return mUserLookup1
            End Get
            Set(Value As Nullable(Of Int16))
                mUserLookup1 = Value
                If Not Me.TrackChanges Then
                    mUserLookup1_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserLookup1Null() As Boolean
            Get
                Return Not mUserLookup1.HasValue
            End Get
        End Property

        Public Property UserLookup2() As Nullable(Of Int16)
            Get
                Return mUserLookup2
            End Get
            Set(Value As Nullable(Of Int16))
                mUserLookup2 = Value
                If Not Me.TrackChanges Then
                    mUserLookup2_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserLookup2Null() As Boolean
            Get
                Return Not mUserLookup2.HasValue
            End Get
        End Property

        Public Property UserLookup3() As Nullable(Of Int16)
            Get
                Return mUserLookup3
            End Get
            Set(Value As Nullable(Of Int16))
                mUserLookup3 = Value
                If Not Me.TrackChanges Then
                    mUserLookup3_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserLookup3Null() As Boolean
            Get
                Return Not mUserLookup3.HasValue
            End Get
        End Property

        Public Property UserLookup4() As Nullable(Of Int16)
            Get
                Return mUserLookup4
            End Get
            Set(Value As Nullable(Of Int16))
                mUserLookup4 = Value
                If Not Me.TrackChanges Then
                    mUserLookup4_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserLookup4Null() As Boolean
            Get
                Return Not mUserLookup4.HasValue
            End Get
        End Property

        ''' <summary>
        ''' UserDate columns keep a full Date including its time part, and HasChangesEX compares
        ''' them exactly. Moving a date by one second with tracking on therefore counts as a change.
        ''' </summary>
        Public Property UserDate1() As Nullable(Of Date)
            Get
                Return mUserDate1
            End Get
            Set(Value As Nullable(Of Date))
                mUserDate1 = Value
                If Not Me.TrackChanges Then
                    mUserDate1_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserDate1Null() As Boolean
            Get
                Return Not mUserDate1.HasValue
            End Get
        End Property

        Public Property UserDate2() As Nullable(Of Date)
            Get
                Return mUserDate2
            End Get
            Set(Value As Nullable(Of Date))
                mUserDate2 = Value
                If Not Me.TrackChanges Then
                    mUserDate2_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserDate2Null() As Boolean
            Get
                Return Not mUserDate2.HasValue
            End Get
        End Property

        ''' <summary>
        ''' UserUser1, UserUser2, UserDept1 and UserDept2 store nullable Int32 values and follow the
        ''' same setter rule and HasValue test as the lookups above.
        ''' </summary>
        Public Property UserUser1() As Nullable(Of Int32)
            Get
                Return mUserUser1
            End Get
            Set(Value As Nullable(Of Int32))
                mUserUser1 = Value
                If Not Me.TrackChanges Then
                    mUserUser1_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserUser1Null() As Boolean
            Get
                Return Not mUserUser1.HasValue
            End Get
        End Property

        Public Property UserUser2() As Nullable(Of Int32)
            Get
                Return mUserUser2
            End Get
            Set(Value As Nullable(Of Int32))
                mUserUser2 = Value
                If Not Me.TrackChanges Then
                    mUserUser2_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserUser2Null() As Boolean
            Get
                Return Not mUserUser2.HasValue
            End Get
        End Property

        Public Property UserDept1() As Nullable(Of Int32)
            Get
                Return mUserDept1
            End Get
            Set(Value As Nullable(Of Int32))
                mUserDept1 = Value
                If Not Me.TrackChanges Then
                    mUserDept1_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserDept1Null() As Boolean
            Get
                Return Not mUserDept1.HasValue
            End Get
        End Property

        Public Property UserDept2() As Nullable(Of Int32)
            Get
                Return mUserDept2
            End Get
            Set(Value As Nullable(Of Int32))
                mUserDept2 = Value
                If Not Me.TrackChanges Then
                    mUserDept2_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsUserDept2Null() As Boolean
            Get
                Return Not mUserDept2.HasValue
            End Get
        End Property

        ''' <summary>
        ''' FileFormat, FileFormatDiscussion and FileFormatComments are String columns, each next to
        ''' a nullable Date column. The class keeps no link between them, so setting one leaves its
        ''' partner untouched and each is tracked on its own.
        ''' </summary>
        Public Property FileFormat() As String
            Get
                Return mFileFormat
            End Get
            Set(Value As String)
                mFileFormat = Value
                If Not Me.TrackChanges Then
                    mFileFormat_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileFormatNull() As Boolean
            Get
                Return mFileFormat Is Nothing
            End Get
        End Property

        ''' <summary>
        ''' With tracking on, clearing FileUpdated to Nothing is reported as a change by
        ''' Nullable.Equals, because the original still holds the old date until AcceptChanges runs.
        ''' </summary>
        Public Property FileUpdated() As Nullable(Of Date)
            Get
                Return mFileUpdated
            End Get
            Set(Value As Nullable(Of Date))
                mFileUpdated = Value
                If Not Me.TrackChanges Then
                    mFileUpdated_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileUpdatedNull() As Boolean
            Get
                Return Not mFileUpdated.HasValue
            End Get
        End Property

        Public Property FileFormatDiscussion() As String
            Get
                Return mFileFormatDiscussion
            End Get
            Set(Value As String)
                mFileFormatDiscussion = Value
                If Not Me.TrackChanges Then
                    mFileFormatDiscussion_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileFormatDiscussionNull() As Boolean
            Get
                Return mFileFormatDiscussion Is Nothing
            End Get
        End Property

        Public Property FileUpdatedDiscussion() As Nullable(Of Date)
            Get
                Return mFileUpdatedDiscussion
            End Get
            Set(Value As Nullable(Of Date))
                mFileUpdatedDiscussion = Value
                If Not Me.TrackChanges Then
                    mFileUpdatedDiscussion_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileUpdatedDiscussionNull() As Boolean
            Get
                Return Not mFileUpdatedDiscussion.HasValue
            End Get
        End Property

        Public Property FileFormatComments() As String
            Get
                Return mFileFormatComments
            End Get
            Set(Value As String)
                mFileFormatComments = Value
                If Not Me.TrackChanges Then
                    mFileFormatComments_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileFormatCommentsNull() As Boolean
            Get
                Return mFileFormatComments Is Nothing
            End Get
        End Property

        Public Property FileUpdatedComments() As Nullable(Of Date)
            Get
                Return mFileUpdatedComments
            End Get
            Set(Value As Nullable(Of Date))
                mFileUpdatedComments = Value
                If Not Me.TrackChanges Then
                    mFileUpdatedComments_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFileUpdatedCommentsNull() As Boolean
            Get
                Return Not mFileUpdatedComments.HasValue
            End Get
        End Property

        ''' <summary>
        ''' The property name differs from its field, mTrackChanges. This getter and setter read and
        ''' write that column, not the inherited TrackChanges flag, which assigning this property
        ''' leaves untouched.
        ''' </summary>
        Public Property TrackResChanges() As Boolean
            Get
                Return mTrackChanges
            End Get
            Set(Value As Boolean)
                mTrackChanges = Value
                ' The check here is the inherited flag, so TrackResChanges is recorded as an edit
                ' exactly like the other columns.
                If Not Me.TrackChanges Then
                    mTrackChanges_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Submitted, Adopted and Abandoned are independent nullable dates. The class does not keep
        ''' them consistent with one another or with ResolutionStatusID, so any combination can be
        ''' stored.
        ''' </summary>
        Public Property Submitted() As Nullable(Of Date)
            Get
                Return mSubmitted
            End Get
            Set(Value As Nullable(Of Date))
                mSubmitted = Value
                If Not Me.TrackChanges Then
                    mSubmitted_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsSubmittedNull() As Boolean
            Get
                Return Not mSubmitted.HasValue
            End Get
        End Property

        Public Property Adopted() As Nullable(Of Date)
            Get
                Return mAdopted
            End Get
            Set(Value As Nullable(Of Date))
                mAdopted = Value
                If Not Me.TrackChanges Then
                    mAdopted_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsAdoptedNull() As Boolean
            Get
                Return Not mAdopted.HasValue
            End Get
        End Property

        Public Property Abandoned() As Nullable(Of Date)
            Get
                Return mAbandoned
            End Get
            Set(Value As Nullable(Of Date))
                mAbandoned = Value
                If Not Me.TrackChanges Then
                    mAbandoned_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsAbandonedNull() As Boolean
            Get
                Return Not mAbandoned.HasValue
            End Get
        End Property

        ''' <summary>
        ''' RevisionNum is a plain Int16, not nullable, so it starts at 0 and has no IsXNull
        ''' property. The setter does not increment it; callers assign the number they want.
        ''' </summary>
        Public Property RevisionNum() As Int16
            Get
                Return mRevisionNum
            End Get
            Set(Value As Int16)
                mRevisionNum = Value
                If Not Me.TrackChanges Then
                    mRevisionNum_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' ResolutionNumDate, ResolutionNumFormatted and ResolutionNum are stored separately. The
        ''' class does not derive the formatted text from the number or date, so each must be set on
        ''' its own.
        ''' </summary>
        Public Property ResolutionNumDate() As Nullable(Of Date)
            Get
                Return mResolutionNumDate
            End Get
            Set(Value As Nullable(Of Date))
                mResolutionNumDate = Value
                If Not Me.TrackChanges Then
                    mResolutionNumDate_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsResolutionNumDateNull() As Boolean
            Get
                Return Not mResolutionNumDate.HasValue
            End Get
        End Property

        Public Property ResolutionNumFormatted() As String
            Get
                Return mResolutionNumFormatted
            End Get
            Set(Value As String)
                mResolutionNumFormatted = Value
                If Not Me.TrackChanges Then
                    mResolutionNumFormatted_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsResolutionNumFormattedNull() As Boolean
            Get
                Return mResolutionNumFormatted Is Nothing
            End Get
        End Property

        Public Property FinImpDescription() As String
            Get
                Return mFinImpDescription
            End Get
            Set(Value As String)
                mFinImpDescription = Value
                If Not Me.TrackChanges Then
                    mFinImpDescription_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsFinImpDescriptionNull() As Boolean
            Get
                Return mFinImpDescription Is Nothing
            End Get
        End Property

        ''' <summary>
        ''' FinImpAffectsBudget is a plain Boolean beside the nullable FinImpDescription text, so it
        ''' is always True or False and starts as False.
        ''' </summary>
        Public Property FinImpAffectsBudget() As Boolean
            Get
                Return mFinImpAffectsBudget
            End Get
            Set(Value As Boolean)
                mFinImpAffectsBudget = Value
                If Not Me.TrackChanges Then
                    mFinImpAffectsBudget_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' ResolutionNum has no value until assigned, and IsResolutionNumNull reports that state
        ''' through HasValue.
        ''' </summary>
        Public Property ResolutionNum() As Nullable(Of Int64)
            Get
                Return mResolutionNum
            End Get
            Set(Value As Nullable(Of Int64))
                mResolutionNum = Value
                If Not Me.TrackChanges Then
                    mResolutionNum_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsResolutionNumNull() As Boolean
            Get
                Return Not mResolutionNum.HasValue
            End Get
        End Property

        ''' <summary>
        ''' The status has no IsXNull property because a Byte column cannot be empty, and a new row
        ''' starts at 0.
        ''' </summary>
        Public Property ResolutionStatusID() As Byte
            Get
                Return mResolutionStatusID
            End Get
            Set(Value As Byte)
                mResolutionStatusID = Value
                If Not Me.TrackChanges Then
                    mResolutionStatusID_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Confidential is a Boolean column tracked like the others; this class stores it and does
        ''' not act on it.
        ''' </summary>
        Public Property Confidential() As Boolean
            Get
                Return mConfidential
            End Get
            Set(Value As Boolean)
                mConfidential = Value
                If Not Me.TrackChanges Then
                    mConfidential_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Locked pairs a nullable Date with the nullable LockedUserID below. They are set through
        ''' separate properties, so between the two assignments the row can hold a date with no
        ''' user, or the reverse.
        ''' </summary>
        Public Property Locked() As Nullable(Of Date)
            Get
                Return mLocked
            End Get
            Set(Value As Nullable(Of Date))
                mLocked = Value
                If Not Me.TrackChanges Then
                    mLocked_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsLockedNull() As Boolean
            Get
                Return Not mLocked.HasValue
            End Get
        End Property

        Public Property LockedUserID() As Nullable(Of Int32)
            Get
                Return mLockedUserID
            End Get
            Set(Value As Nullable(Of Int32))
                mLockedUserID = Value
                If Not Me.TrackChanges Then
                    mLockedUserID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsLockedUserIDNull() As Boolean
            Get
                Return Not mLockedUserID.HasValue
            End Get
        End Property

        ''' <summary>
        ''' The clerk lock uses three nullable columns: date, user and meeting. Each is set and
        ''' tracked on its own and has its own HasValue test.
        ''' </summary>
        Public Property ClerkLocked() As Nullable(Of Date)
            Get
                Return mClerkLocked
            End Get
            Set(Value As Nullable(Of Date))
                mClerkLocked = Value
                If Not Me.TrackChanges Then
                    mClerkLocked_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsClerkLockedNull() As Boolean
            Get
                Return Not mClerkLocked.HasValue
            End Get
        End Property

        Public Property ClerkLockedUserID() As Nullable(Of Int32)
            Get
                Return mClerkLockedUserID
            End Get
            Set(Value As Nullable(Of Int32))
                mClerkLockedUserID = Value
                If Not Me.TrackChanges Then
                    mClerkLockedUserID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsClerkLockedUserIDNull() As Boolean
            Get
                Return Not mClerkLockedUserID.HasValue
            End Get
        End Property

        Public Property ClerkLockedMeetingID() As Nullable(Of Int32)
            Get
                Return mClerkLockedMeetingID
            End Get
            Set(Value As Nullable(Of Int32))
                mClerkLockedMeetingID = Value
                If Not Me.TrackChanges Then
                    mClerkLockedMeetingID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsClerkLockedMeetingIDNull() As Boolean
            Get
                Return Not mClerkLockedMeetingID.HasValue
            End Get
        End Property

        ''' <summary>
        ''' A plain Boolean, so there is no IsXNull property. It starts False and is compared with
        ''' &lt;&gt; in HasChangesEX.
        ''' </summary>
        Public Property SuperLocked() As Boolean
            Get
                Return mSuperLocked
            End Get
            Set(Value As Boolean)
                mSuperLocked = Value
                If Not Me.TrackChanges Then
                    mSuperLocked_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Int32 with the usual HasValue test. Nullable.Equals in HasChangesEX tells
        ''' Nothing apart from any numeric value.
        ''' </summary>
        Public Property VotePassBasisID() As Nullable(Of Int32)
            Get
                Return mVotePassBasisID
            End Get
            Set(Value As Nullable(Of Int32))
                mVotePassBasisID = Value
                If Not Me.TrackChanges Then
                    mVotePassBasisID_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsVotePassBasisIDNull() As Boolean
            Get
                Return Not mVotePassBasisID.HasValue
            End Get
        End Property

        ''' <summary>
        ''' Created is not nullable, so a row never given a creation time holds 1 January 0001
        ''' rather than no value. There is no IsCreatedNull to tell the two apart.
        ''' </summary>
        Public Property Created() As Date
            Get
                Return mCreated
            End Get
            Set(Value As Date)
                mCreated = Value
                If Not Me.TrackChanges Then
                    mCreated_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' With tracking on, setting Updated counts as a change like any other column. Writing a
        ''' new timestamp is enough to make HasChangesEX True even when nothing else moved.
        ''' </summary>
        Public Property Updated() As Date
            Get
                Return mUpdated
            End Get
            Set(Value As Date)
                mUpdated = Value
                If Not Me.TrackChanges Then
                    mUpdated_Original = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' UpdatedUserID follows the same rule. As an Int32 it starts at 0 and cannot be cleared to
        ''' Nothing.
        ''' </summary>
        Public Property UpdatedUserID() As Int32
            Get
                Return mUpdatedUserID
            End Get
            Set(Value As Int32)
                mUpdatedUserID = Value
                If Not Me.TrackChanges Then
                    mUpdatedUserID_Original = Value
                End If
            End Set
        End Property


    End Class

End Namespace
