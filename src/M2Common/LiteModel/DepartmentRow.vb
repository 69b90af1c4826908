' Holds one department record as a tracked row: every column is kept twice, as a current value and
' as an original value, so the row can tell whether it has been edited. Property setters write the
' current value and, while TrackChanges is off, copy it into the original as well, so loading data
' leaves the row clean. HasChangesEX compares each pair, and AcceptChanges copies every current
' value over its original to make the row clean again. SetNewID takes a fresh ID from a DataPool,
' and the Is...Null properties report unset optional columns. Option Compare Text makes every
' string comparison here case-insensitive.
Option Compare Text

Namespace LiteModel

    <Serializable()> Public Class DepartmentRow
        Inherits LiteRow
        ''' <summary>
        ''' Each column has a field pair: the m-prefixed field is the value callers see, and the
        ''' _Original field is the baseline HasChangesEX compares it with. Adding a column means
        ''' adding both fields, a line in HasChangesEX, a line in AcceptChanges and a setter that
        ''' follows the same TrackChanges rule, or edits to it will go unnoticed.
        ''' </summary>
        Private mDepartmentID As Integer
        Private mDepartmentID_Original As Integer
        ''' <summary>
        ''' Nullable so the row can hold no parent at all; Nothing stays distinct from 0 and is
        ''' reported by IsParentDepartmentIDNull.
        ''' </summary>
        Private mParentDepartmentID As Integer?
        Private mParentDepartmentID_Original As Integer?
        Private mDepartmentName As String
        Private mDepartmentName_Original As String
        Private mDepartmentFormalName As String
        Private mDepartmentFormalName_Original As String
        Private mInitials As String
        Private mInitials_Original As String
        Private mOrgGroupTypeID As Short
        Private mOrgGroupTypeID_Original As Short
        Private mMeetingGroup As Boolean
        Private mMeetingGroup_Original As Boolean
        Private mAddress1 As String
        Private mAddress1_Original As String
        Private mAddress2 As String
        Private mAddress2_Original As String
        Private mAddressCity As String
        Private mAddressCity_Original As String
        Private mAddressState As String
        Private mAddressState_Original As String
        Private mAddressPostal As String
        Private mAddressPostal_Original As String
        Private mPhone As String
        Private mPhone_Original As String
        Private mMessage As String
        Private mMessage_Original As String
        Private mOrganizerUserID As Integer?
        Private mOrganizerUserID_Original As Integer?
        Private mChairpersonUserID As Integer?
        Private mChairpersonUserID_Original As Integer?
        Private mTemplateSetID As Integer?
        Private mTemplateSetID_Original As Integer?
        Private mVotePassBasisID As Integer?
        Private mVotePassBasisID_Original As Integer?
        Private mLetterDistributionListID As Integer?
        Private mLetterDistributionListID_Original As Integer?
        Private mRefText1 As String
        Private mRefText1_Original As String
        Private mRefText2 As String
        Private mRefText2_Original As String
        Private mRefText3 As String
        Private mRefText3_Original As String
        Private mRefText4 As String
        Private mRefText4_Original As String
        Private mRefText5 As String
        Private mRefText5_Original As String
        Private mInactive As Boolean
        Private mInactive_Original As Boolean

        ''' <summary>
        ''' Leaves every field at its default (Nothing for strings and nullable IDs, 0 for numbers,
        ''' False for flags), so a new row starts with each current value equal to its original.
        ''' </summary>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Asks the pool for the next free ID for the DepartmentRow type and stores it through the
        ''' DepartmentID property. With TrackChanges on, the new ID counts as a change until
        ''' AcceptChanges runs; with it off, the ID becomes the original as well.
        ''' </summary>
        Public Overrides Sub SetNewID(oPool As DataPool)
            DepartmentID = oPool.[GetNextFreeNewRecordID](Of DepartmentRow)()
        End Sub
        ''' <summary>
        ''' Widens the Integer ID to Long for the base class, e.g. 42 becomes 42L, with no possible
        ''' loss.
        ''' </summary>
        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                Return mDepartmentID
            End Get
        End Property
        ''' <summary>
        ''' Relies on implicit Integer-to-String conversion, so ID 42 comes back as the text "42".
        ''' </summary>
        Public Overrides ReadOnly Property IDString() As String
            Get
                Return mDepartmentID
            End Get
        End Property

        ''' <summary>
        ''' Checks the 25 pairs in column order and returns True at the first one that differs, so
        ''' an edited ID or name stops the scan early. It returns False only if every pair matches.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                If mDepartmentID <> mDepartmentID_Original Then Return True
                ' Nullable.Equals is used here instead of <>. In VB, a comparison with a Nothing
                ' nullable yields Nothing, which If treats as False, so <> would miss a change
                ' from Nothing to 5. Nullable.Equals reports that change and treats two Nothing
                ' values as equal.
                If Not Nullable.Equals(mParentDepartmentID, mParentDepartmentID_Original) Then Return True
                ' String pairs use <>. Under Option Compare Text this ignores case, and VB treats
                ' Nothing and an empty string as equal. So changing "Finance" to "FINANCE", or
                ' Nothing to "", does not mark the row changed.
                If mDepartmentName <> mDepartmentName_Original Then Return True
                If mDepartmentFormalName <> mDepartmentFormalName_Original Then Return True
                If mInitials <> mInitials_Original Then Return True
                If mOrgGroupTypeID <> mOrgGroupTypeID_Original Then Return True
                If mMeetingGroup <> mMeetingGroup_Original Then Return True
                If mAddress1 <> mAddress1_Original Then Return True
                If mAddress2 <> mAddress2_Original Then Return True
                If mAddressCity <> mAddressCity_Original Then Return True
                If mAddressState <> mAddressState_Original Then Return True
                If mAddressPostal <> mAddressPostal_Original Then Return True
                If mPhone <> mPhone_Original Then Return True
                If mMessage <> mMessage_Original Then Return True
                If Not Nullable.Equals(mOrganizerUserID, mOrganizerUserID_Original) Then Return True
                If Not Nullable.Equals(mChairpersonUserID, mChairpersonUserID_Original) Then Return True
                If Not Nullable.Equals(mTemplateSetID, mTemplateSetID_Original) Then Return True
                If Not Nullable.Equals(mVotePassBasisID, mVotePassBasisID_Original) Then Return True
                If Not Nullable.Equals(mLetterDistributionListID, mLetterDistributionListID_Original) Then Return True
                If mRefText1 <> mRefText1_Original Then Return True
                If mRefText2 <> mRefText2_Original Then Return True
                If mRefText3 <> mRefText3_Original Then Return True
                If mRefText4 <> mRefText4_Original Then Return True
                If mRefText5 <> mRefText5_Original Then Return True
                If mInactive <> mInactive_Original Then Return True
                ' Reached only when every current value matches its original.
                Return False
            End Get
        End Property
        ''' <summary>
        ''' Copies each current value over its original, making the row clean: after this,
        ''' HasChangesEX returns False until a setter runs again with TrackChanges on. It must list
        ''' every pair that HasChangesEX checks, or that column would stay reported as changed.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mDepartmentID_Original = mDepartmentID
            mParentDepartmentID_Original = mParentDepartmentID
            mDepartmentName_Original = mDepartmentName
            mDepartmentFormalName_Original = mDepartmentFormalName
            mInitials_Original = mInitials
            mOrgGroupTypeID_Original = mOrgGroupTypeID
            mMeetingGroup_Original = mMeetingGroup
            mAddress1_Original = mAddress1
            mAddress2_Original = mAddress2
            mAddressCity_Original = mAddressCity
            mAddressState_Original = mAddressState
            mAddressPostal_Original = mAddressPostal
            mPhone_Original = mPhone
            mMessage_Original = mMessage
            mOrganizerUserID_Original = mOrganizerUserID
            mChairpersonUserID_Original = mChairpersonUserID
            mTemplateSetID_Original = mTemplateSetID
            mVotePassBasisID_Original = mVotePassBasisID
            mLetterDistributionListID_Original = mLetterDistributionListID
            mRefText1_Original = mRefText1
            mRefText2_Original = mRefText2
            mRefText3_Original = mRefText3
            mRefText4_Original = mRefText4
            mRefText5_Original = mRefText5
            mInactive_Original = mInactive
        End Sub
        ''' <summary>
        ''' Every setter follows one rule: the current value always changes, and the original
        ''' changes too only while TrackChanges is off. Loading a row therefore does not mark it
        ''' changed, while edits made with tracking on stay visible to HasChangesEX.
        ''' </summary>
        Public Property DepartmentID() As Integer
            Get
                Return mDepartmentID
            End Get
            Set(ByVal value As Integer)
                mDepartmentID = value
                ' With tracking on, setting DepartmentID from 7 to 8 leaves the original at 7, so
                ' HasChangesEX returns True. Setting it back to 7 makes the row clean again
                ' without AcceptChanges.
                If Not TrackChanges Then mDepartmentID_Original = value
            End Set
        End Property
        Public Property ParentDepartmentID() As Integer?
            Get
                Return mParentDepartmentID
            End Get
            Set(ByVal value As Integer?)
                mParentDepartmentID = value
                If Not TrackChanges Then mParentDepartmentID_Original = value
            End Set
        End Property
        ''' <summary>
        ''' True when no parent is set. It reads HasValue, so a parent ID of 0 still counts as set.
        ''' </summary>
        Public ReadOnly Property IsParentDepartmentIDNull() As Boolean
            Get
                Return Not mParentDepartmentID.HasValue
            End Get
        End Property
        Public Property DepartmentName() As String
            Get
                Return mDepartmentName
            End Get
            Set(ByVal value As String)
                mDepartmentName = value
                If Not TrackChanges Then mDepartmentName_Original = value
            End Set
        End Property
        Public Property DepartmentFormalName() As String
            Get
                Return mDepartmentFormalName
            End Get
            Set(ByVal value As String)
                mDepartmentFormalName = value
                If Not TrackChanges Then mDepartmentFormalName_Original = value
            End Set
        End Property
        Public Property Initials() As String
            Get
                Return mInitials
            End Get
            Set(ByVal value As String)
                mInitials = value
                If Not TrackChanges Then mInitials_Original = value
            End Set
        End Property
        ''' <summary>
        ''' Checks only for Nothing, so an empty string counts as not null here, even though
        ''' HasChangesEX treats it as equal to Nothing.
        ''' </summary>
        Public ReadOnly Property IsInitialsNull() As Boolean
            Get
                Return mInitials Is Nothing
            End Get
        End Property
        ''' <summary>
        ''' Plain Short with no Is...Null property, so an unset value is simply 0, and values above
        ''' 32767 cannot be stored.
        ''' </summary>
        Public Property OrgGroupTypeID() As Short
            Get
                Return mOrgGroupTypeID
            End Get
            Set(ByVal value As Short)
                mOrgGroupTypeID = value
                If Not TrackChanges Then mOrgGroupTypeID_Original = value
            End Set
        End Property
        Public Property MeetingGroup() As Boolean
            Get
                Return mMeetingGroup
            End Get
            Set(ByVal value As Boolean)
                mMeetingGroup = value
                If Not TrackChanges Then mMeetingGroup_Original = value
            End Set
        End Property
        Public Property Address1() As String
            Get
                Return mAddress1
            End Get
            Set(ByVal value As String)
                mAddress1 = value
                If Not TrackChanges Then mAddress1_Original = value
            End Set
        End Property
        ''' <summary>
        ''' Same Nothing test as IsInitialsNull. Each optional string column has one of these, but
        ''' DepartmentName and DepartmentFormalName do not.
        ''' </summary>
        Public ReadOnly Property IsAddress1Null() As Boolean
            Get
                Return mAddress1 Is Nothing
            End Get
        End Property
        Public Property Address2() As String
            Get
                Return mAddress2
            End Get
            Set(ByVal value As String)
                mAddress2 = value
                If Not TrackChanges Then mAddress2_Original = value
            End Set
        End Property
        Public ReadOnly Property IsAddress2Null() As Boolean
            Get
                Return mAddress2 Is Nothing
            End Get
        End Property
        Public Property AddressCity() As String
            Get
                Return mAddressCity
            End Get
            Set(ByVal value As String)
                mAddressCity = value
                If Not TrackChanges Then mAddressCity_Original = value
            End Set
        End Property
        Public ReadOnly Property IsAddressCityNull() As Boolean
            Get
                Return mAddressCity Is Nothing
            End Get
        End Property
        Public Property AddressState() As String
            Get
                Return mAddressState
            End Get
            Set(ByVal value As String)
                mAddressState = value
                If Not TrackChanges Then mAddressState_Original = value
            End Set
        End Property
        Public ReadOnly Property IsAddressStateNull() As Boolean
            Get
                Return mAddressState Is Nothing
            End Get
        End Property
        Public Property AddressPostal() As String
            Get
                Return mAddressPostal
            End Get
            Set(ByVal value As String)
                mAddressPostal = value
                If Not TrackChanges Then mAddressPostal_Original = value
            End Set
        End Property
        Public ReadOnly Property IsAddressPostalNull() As Boolean
            Get
                Return mAddressPostal Is Nothing
            End Get
        End Property
        Public Property Phone() As String
            Get
                Return mPhone
            End Get
            Set(ByVal value As String)
                mPhone = value
                If Not TrackChanges Then mPhone_Original = value
            End Set
        End Property
        Public ReadOnly Property IsPhoneNull() As Boolean
            Get
                Return mPhone Is Nothing
            End Get
        End Property
        Public Property Message() As String
            Get
                Return mMessage
            End Get
            Set(ByVal value As String)
                mMessage = value
                If Not TrackChanges Then mMessage_Original = value
            End Set
        End Property
        Public ReadOnly Property IsMessageNull() As Boolean
            Get
                Return mMessage Is Nothing
            End Get
        End Property
        ''' <summary>
        ''' The user ID columns are nullable, and this class does not check an assigned value
        ''' against any user record.
        ''' </summary>
        Public Property OrganizerUserID() As Integer?
            Get
                Return mOrganizerUserID
            End Get
            Set(ByVal value As Integer?)
                mOrganizerUserID = value
                If Not TrackChanges Then mOrganizerUserID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsOrganizerUserIDNull() As Boolean
            Get
                Return Not mOrganizerUserID.HasValue
            End Get
        End Property
        Public Property ChairpersonUserID() As Integer?
            Get
                Return mChairpersonUserID
            End Get
            Set(ByVal value As Integer?)
                mChairpersonUserID = value
                If Not TrackChanges Then mChairpersonUserID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsChairpersonUserIDNull() As Boolean
            Get
                Return Not mChairpersonUserID.HasValue
            End Get
        End Property
        Public Property TemplateSetID() As Integer?
            Get
                Return mTemplateSetID
            End Get
            Set(ByVal value As Integer?)
                mTemplateSetID = value
                If Not TrackChanges Then mTemplateSetID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsTemplateSetIDNull() As Boolean
            Get
                Return Not mTemplateSetID.HasValue
            End Get
        End Property
        Public Property VotePassBasisID() As Integer?
            Get
                Return mVotePassBasisID
            End Get
            Set(ByVal value As Integer?)
                mVotePassBasisID = value
                If Not TrackChanges Then mVotePassBasisID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsVotePassBasisIDNull() As Boolean
            Get
                Return Not mVotePassBasisID.HasValue
            End Get
        End Property
        Public Property LetterDistributionListID() As Integer?
            Get
                Return mLetterDistributionListID
            End Get
            Set(ByVal value As Integer?)
                mLetterDistributionListID = value
                If Not TrackChanges Then mLetterDistributionListID_Original = value
            End Set
        End Property
        Public ReadOnly Property IsLetterDistributionListIDNull() As Boolean
            Get
                Return Not mLetterDistributionListID.HasValue
            End Get
        End Property
        ''' <summary>
        ''' RefText1 to RefText5 behave alike: optional strings compared without case in
        ''' HasChangesEX, each with its own Nothing test.
        ''' </summary>
        Public Property RefText1() As String
            Get
                Return mRefText1
            End Get
            Set(ByVal value As String)
                mRefText1 = value
                If Not TrackChanges Then mRefText1_Original = value
            End Set
        End Property
        Public ReadOnly Property IsRefText1Null() As Boolean
            Get
                Return mRefText1 Is Nothing
            End Get
        End Property
        Public Property RefText2() As String
            Get
                Return mRefText2
            End Get
            Set(ByVal value As String)
                mRefText2 = value
                If Not TrackChanges Then mRefText2_Original = value
            End Set
        End Property
        Public ReadOnly Property IsRefText2Null() As Boolean
            Get
                Return mRefText2 Is Nothing
            End Get
        End Property
        Public Property RefText3() As String
            Get
                Return mRefText3
            End Get
            Set(ByVal value As String)
                mRefText3 = value
                If Not TrackChanges Then mRefText3_Original = value
            End Set
        End Property
        Public ReadOnly Property IsRefText3Null() As Boolean
            Get
                Return mRefText3 Is Nothing
            End Get
        End Property
        Public Property RefText4() As String
            Get
                Return mRefText4
            End Get
            Set(ByVal value As String)
                mRefText4 = value
                If Not TrackChanges Then mRefText4_Original = value
            End Set
        End Property
        Public ReadOnly Property IsRefText4Null() As Boolean
            Get
                Return mRefText4 Is Nothing
            End Get
        End Property
        Public Property RefText5() As String
            Get
                Return mRefText5
            End Get
            Set(ByVal value As String)
                mRefText5 = value
                If Not TrackChanges Then mRefText5_Original = value
            End Set
        End Property
        Public ReadOnly Property IsRefText5Null() As Boolean
            Get
                Return mRefText5 Is Nothing
            End Get
        End Property
        ''' <summary>
        ''' Plain Boolean with no null state: it is False until set, and any switch between True and
        ''' False is caught by HasChangesEX.
        ''' </summary>
        Public Property Inactive() As Boolean
            Get
                Return mInactive
            End Get
            Set(ByVal value As Boolean)
                mInactive = value
                If Not TrackChanges Then mInactive_Original = value
            End Set
        End Property
    End Class
End Namespace
