' Holds two in-memory row classes, one for user accounts and one for user comments, that keep each
' column's current value beside the value it had when last loaded or accepted. Property setters
' always write the current value and, while TrackChanges is off, the original as well.
' HasChangesEX compares every pair and reports True at the first difference, and AcceptChanges
' copies each current value into its original so the row reads as unchanged again. New rows take
' their key from a DataPool through SetNewID, and IDNumber and IDString hand that key to the
' LiteRow base. Option Compare Text here governs every string <> test in both classes.
Option Compare Text

Namespace LiteModel

	<Serializable()> _
Partial Public Class UserAccountRow
		Inherits LiteRow

		''' <summary>
		''' Each column has a pair of fields, the live value and an _Original copy. HasChangesEX and
		''' AcceptChanges walk the pairs in this same order, so a new column needs a field pair, a
		''' line in each of those two members and a property whose setter follows the same pattern.
		''' </summary>
		Private mUserID As Integer
		Private mUserID_Original As Integer
		''' <summary>
		''' A Byte column holds 0 to 255, and Byte &lt;&gt; compares the numbers directly.
		''' </summary>
		Private mUserTypeID As Byte
		Private mUserTypeID_Original As Byte
		Private mUserName As String
		Private mUserName_Original As String
		Private mUserLogin As String
		Private mUserLogin_Original As String
		Private mPassword As String
		Private mPassword_Original As String
		Private mSalutation As String
		Private mSalutation_Original As String
		Private mFirstName As String
		Private mFirstName_Original As String
		Private mMiddleName As String
		Private mMiddleName_Original As String
		Private mLastName As String
		Private mLastName_Original As String
		Private mTitle As String
		Private mTitle_Original As String
		Private mEmail As String
		Private mEmail_Original As String
		Private mPhone As String
		Private mPhone_Original As String
		Private mFax As String
		Private mFax_Original As String
		''' <summary>
		''' Optional columns use Integer? so a missing value is Nothing rather than zero; each
		''' matching Is...Null property reads HasValue.
		''' </summary>
		Private mPortraitCFID As Integer?
		Private mPortraitCFID_Original As Integer?
		Private mSignatureCFID As Integer?
		Private mSignatureCFID_Original As Integer?
		Private mRecipientID As Integer?
		Private mRecipientID_Original As Integer?
		Private mRecipientAutoUpdate As Boolean
		Private mRecipientAutoUpdate_Original As Boolean
		''' <summary>
		''' MeetingGroupID is a plain Integer, so a row that never had it set holds 0, not Nothing,
		''' and IsNull checks do not exist for it.
		''' </summary>
		Private mMeetingGroupID As Integer
		Private mMeetingGroupID_Original As Integer
		Private mNoApprovals As Boolean
		Private mNoApprovals_Original As Boolean
		Private mNoEmailNotices As Boolean
		Private mNoEmailNotices_Original As Boolean
		Private mNoEmailDashboard As Boolean
		Private mNoEmailDashboard_Original As Boolean
		Private mSponsor As Boolean
		Private mSponsor_Original As Boolean
		''' <summary>
		''' Clerk is Integer? even though the flags around it are Boolean, so it can be empty and is
		''' compared with Nullable.Equals.
		''' </summary>
		Private mClerk As Integer?
		Private mClerk_Original As Integer?
		Private mClerkPermissions As Byte
		Private mClerkPermissions_Original As Byte
		Private mAdmin As Boolean
		Private mAdmin_Original As Boolean
		Private mManager As Boolean
		Private mManager_Original As Boolean
		Private mMediaManager As Boolean
		Private mMediaManager_Original As Boolean
		Private mDisabled As Boolean
		Private mDisabled_Original As Boolean
		Private mSecurityLockOutID As Integer?
		Private mSecurityLockOutID_Original As Integer?
		Private mChangePW As Boolean
		Private mChangePW_Original As Boolean
		Private mFailedLogins As Integer
		Private mFailedLogins_Original As Integer
		''' <summary>
		''' Expires may be empty, while LastPWChange and Updated are plain Date and hold
		''' Date.MinValue until set.
		''' </summary>
		Private mExpires As Date?
		Private mExpires_Original As Date?
		Private mLastPWChange As Date
		Private mLastPWChange_Original As Date
		Private mPreviousPasswords As String
		Private mPreviousPasswords_Original As String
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
		Private mUpdated As Date
		Private mUpdated_Original As Date
		Private mUpdatedUserID As Integer
		Private mUpdatedUserID_Original As Integer
		Private mInactive As Boolean
		Private mInactive_Original As Boolean


	''' <summary>
	''' Assigns through the UserID property rather than the field, so with TrackChanges on the new
	''' key makes HasChangesEX True until AcceptChanges runs, and with it off the original takes the
	''' key too.
	''' </summary>
	Public Overrides Sub SetNewID(oPool As DataPool)
		Me.UserID = oPool.GetNextFreeNewRecordID(Of UserAccountRow)()
	End Sub

	''' <summary>
	''' Widens the Integer key to Long to match the base signature; for example UserID 42 gives 42.
	''' </summary>
	Public Overrides ReadOnly Property IDNumber As Long
		Get
			Return Me.mUserID
		End Get
	End Property

	''' <summary>
	''' CStr gives plain digits, so 42 becomes "42" and -7 becomes "-7".
	''' </summary>
	Public Overrides ReadOnly Property IDString As String
		Get
			Return CStr(Me.mUserID)
		End Get
	End Property

		''' <summary>
		''' Option Compare Text makes each &lt;&gt; string test below ignore letter case and treat Nothing
		''' and an empty string as equal. Changing "smith" to "Smith", or Nothing to "", leaves this
		''' False.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX As Boolean
			Get
				' The tests run in declaration order and stop at the first difference, so once one
				' column differs the later ones are not examined.
				If Me.mUserID <> Me.mUserID_Original Then Return True
				If Me.mUserTypeID <> Me.mUserTypeID_Original Then Return True
				If Me.mUserName <> Me.mUserName_Original Then Return True
				If Me.mUserLogin <> Me.mUserLogin_Original Then Return True
				' Password is compared ordinally, so a new value differing from the loaded one
				' only in letter case marks the row changed.
				If Not String.Equals(Me.mPassword, Me.mPassword_Original, StringComparison.Ordinal) Then Return True
				If Me.mSalutation <> Me.mSalutation_Original Then Return True
				If Me.mFirstName <> Me.mFirstName_Original Then Return True
				If Me.mMiddleName <> Me.mMiddleName_Original Then Return True
				If Me.mLastName <> Me.mLastName_Original Then Return True
				If Me.mTitle <> Me.mTitle_Original Then Return True
				If Me.mEmail <> Me.mEmail_Original Then Return True
				If Me.mPhone <> Me.mPhone_Original Then Return True
				If Me.mFax <> Me.mFax_Original Then Return True
				' Nullable.Equals is used because VB's <> on Integer? yields Nothing when either
				' side is Nothing, and If treats that as False, so a change from Nothing to 5
				' would go unseen. Nullable.Equals counts two Nothing values as equal and Nothing
				' against 5 as different.
				If Not Nullable.Equals(Me.mPortraitCFID, Me.mPortraitCFID_Original) Then Return True
				If Not Nullable.Equals(Me.mSignatureCFID, Me.mSignatureCFID_Original) Then Return True
				If Not Nullable.Equals(Me.mRecipientID, Me.mRecipientID_Original) Then Return True
				If Me.mRecipientAutoUpdate <> Me.mRecipientAutoUpdate_Original Then Return True
				If Me.mMeetingGroupID <> Me.mMeetingGroupID_Original Then Return True
				If Me.mNoApprovals <> Me.mNoApprovals_Original Then Return True
				If Me.mNoEmailNotices <> Me.mNoEmailNotices_Original Then Return True
				If Me.mNoEmailDashboard <> Me.mNoEmailDashboard_Original Then Return True
				If Me.mSponsor <> Me.mSponsor_Original Then Return True
				If Not Nullable.Equals(Me.mClerk, Me.mClerk_Original) Then Return True
				If Me.mClerkPermissions <> Me.mClerkPermissions_Original Then Return True
				If Me.mAdmin <> Me.mAdmin_Original Then Return True
				If Me.mManager <> Me.mManager_Original Then Return True
				If Me.mMediaManager <> Me.mMediaManager_Original Then Return True
				If Me.mDisabled <> Me.mDisabled_Original Then Return True
				If Not Nullable.Equals(Me.mSecurityLockOutID, Me.mSecurityLockOutID_Original) Then Return True
				If Me.mChangePW <> Me.mChangePW_Original Then Return True
				If Me.mFailedLogins <> Me.mFailedLogins_Original Then Return True
				If Not Nullable.Equals(Me.mExpires, Me.mExpires_Original) Then Return True
				' Date <> compares exact instants, so two times a single tick apart count as a
				' change.
				If Me.mLastPWChange <> Me.mLastPWChange_Original Then Return True
				If Me.mPreviousPasswords <> Me.mPreviousPasswords_Original Then Return True
				If Me.mRefText1 <> Me.mRefText1_Original Then Return True
				If Me.mRefText2 <> Me.mRefText2_Original Then Return True
				If Me.mRefText3 <> Me.mRefText3_Original Then Return True
				If Me.mRefText4 <> Me.mRefText4_Original Then Return True
				If Me.mRefText5 <> Me.mRefText5_Original Then Return True
				If Me.mUpdated <> Me.mUpdated_Original Then Return True
				If Me.mUpdatedUserID <> Me.mUpdatedUserID_Original Then Return True
				If Me.mInactive <> Me.mInactive_Original Then Return True
				' Reached only when every pair matches, as with a row whose values were all set
				' while TrackChanges was off.
				Return False
			End Get
		End Property

		''' <summary>
		''' Copies each current value into its original, after which HasChangesEX returns False
		''' until a setter runs with TrackChanges on. A column left out here would keep HasChangesEX
		''' True even after accepting.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			Me.mUserID_Original = Me.mUserID
			Me.mUserTypeID_Original = Me.mUserTypeID
			Me.mUserName_Original = Me.mUserName
			Me.mUserLogin_Original = Me.mUserLogin
			Me.mPassword_Original = Me.mPassword
			Me.mSalutation_Original = Me.mSalutation
			Me.mFirstName_Original = Me.mFirstName
			Me.mMiddleName_Original = Me.mMiddleName
			Me.mLastName_Original = Me.mLastName
			Me.mTitle_Original = Me.mTitle
			Me.mEmail_Original = Me.mEmail
			Me.mPhone_Original = Me.mPhone
			Me.mFax_Original = Me.mFax
			Me.mPortraitCFID_Original = Me.mPortraitCFID
			Me.mSignatureCFID_Original = Me.mSignatureCFID
			Me.mRecipientID_Original = Me.mRecipientID
			Me.mRecipientAutoUpdate_Original = Me.mRecipientAutoUpdate
			Me.mMeetingGroupID_Original = Me.mMeetingGroupID
			Me.mNoApprovals_Original = Me.mNoApprovals
			Me.mNoEmailNotices_Original = Me.mNoEmailNotices
			Me.mNoEmailDashboard_Original = Me.mNoEmailDashboard
			Me.mSponsor_Original = Me.mSponsor
			Me.mClerk_Original = Me.mClerk
			Me.mClerkPermissions_Original = Me.mClerkPermissions
			Me.mAdmin_Original = Me.mAdmin
			Me.mManager_Original = Me.mManager
			Me.mMediaManager_Original = Me.mMediaManager
			Me.mDisabled_Original = Me.mDisabled
			Me.mSecurityLockOutID_Original = Me.mSecurityLockOutID
			Me.mChangePW_Original = Me.mChangePW
			Me.mFailedLogins_Original = Me.mFailedLogins
			Me.mExpires_Original = Me.mExpires
			Me.mLastPWChange_Original = Me.mLastPWChange
			Me.mPreviousPasswords_Original = Me.mPreviousPasswords
			Me.mRefText1_Original = Me.mRefText1
			Me.mRefText2_Original = Me.mRefText2
			Me.mRefText3_Original = Me.mRefText3
			Me.mRefText4_Original = Me.mRefText4
			Me.mRefText5_Original = Me.mRefText5
			Me.mUpdated_Original = Me.mUpdated
			Me.mUpdatedUserID_Original = Me.mUpdatedUserID
			Me.mInactive_Original = Me.mInactive
		End Sub

		''' <summary>
		''' Every setter follows one pattern: the current field always takes the value, and the
		''' original follows only while TrackChanges is False. That is how a load can fill a row
		''' without marking it changed, while later edits with tracking on leave the original behind
		''' for comparison.
		''' </summary>
		Public Property UserID As Integer
			Get
				Return Me.mUserID
			End Get
			Set(value As Integer)
				Me.mUserID = value
				If Not Me.TrackChanges Then Me.mUserID_Original = value
			End Set
		End Property

		Public Property UserTypeID As Byte
			Get
				Return Me.mUserTypeID
			End Get
			Set(value As Byte)
				Me.mUserTypeID = value
				If Not Me.TrackChanges Then Me.mUserTypeID_Original = value
			End Set
		End Property

		Public Property UserName As String
			Get
				Return Me.mUserName
			End Get
			Set(value As String)
				' With TrackChanges on, writing back the same name in different letter case, e.g.
				' "smith" over "Smith", still leaves HasChangesEX False because of the text
				' comparison.
				Me.mUserName = value
				If Not Me.TrackChanges Then Me.mUserName_Original = value
			End Set
		End Property

		Public Property UserLogin As String
			Get
				Return Me.mUserLogin
			End Get
			Set(value As String)
				Me.mUserLogin = value
				If Not Me.TrackChanges Then Me.mUserLogin_Original = value
			End Set
		End Property

		Public Property Password As String
			Get
				Return Me.mPassword
			End Get
			Set(value As String)
				Me.mPassword = value
				If Not Me.TrackChanges Then Me.mPassword_Original = value
			End Set
		End Property

		Public Property Salutation As String
			Get
				Return Me.mSalutation
			End Get
			Set(value As String)
				Me.mSalutation = value
				If Not Me.TrackChanges Then Me.mSalutation_Original = value
			End Set
		End Property

		Public Property FirstName As String
			Get
				Return Me.mFirstName
			End Get
			Set(value As String)
				Me.mFirstName = value
				If Not Me.TrackChanges Then Me.mFirstName_Original = value
			End Set
		End Property

		Public Property MiddleName As String
			Get
				Return Me.mMiddleName
			End Get
			Set(value As String)
				Me.mMiddleName = value
				If Not Me.TrackChanges Then Me.mMiddleName_Original = value
			End Set
		End Property
		''' <summary>
		''' Tests for Nothing only, so an empty string gives False. Because HasChangesEX treats
		''' Nothing and "" as equal, changing MiddleName from Nothing to "" flips this to False
		''' without marking the row changed.
		''' </summary>
		Public ReadOnly Property IsMiddleNameNull As Boolean
			Get
				Return Me.mMiddleName Is Nothing
			End Get
		End Property

		Public Property LastName As String
			Get
				Return Me.mLastName
			End Get
			Set(value As String)
				Me.mLastName = value
				If Not Me.TrackChanges Then Me.mLastName_Original = value
			End Set
		End Property

		Public Property Title As String
			Get
				Return Me.mTitle
			End Get
			Set(value As String)
				Me.mTitle = value
				If Not Me.TrackChanges Then Me.mTitle_Original = value
			End Set
		End Property
		''' <summary>
		''' True only for Nothing; an empty Title gives False.
		''' </summary>
		Public ReadOnly Property IsTitleNull As Boolean
			Get
				Return Me.mTitle Is Nothing
			End Get
		End Property

		Public Property Email As String
			Get
				Return Me.mEmail
			End Get
			Set(value As String)
				Me.mEmail = value
				If Not Me.TrackChanges Then Me.mEmail_Original = value
			End Set
		End Property
		''' <summary>
		''' True only for Nothing; "" counts as a value here, though HasChangesEX sees no difference
		''' between the two.
		''' </summary>
		Public ReadOnly Property IsEmailNull As Boolean
			Get
				Return Me.mEmail Is Nothing
			End Get
		End Property

		Public Property Phone As String
			Get
				Return Me.mPhone
			End Get
			Set(value As String)
				Me.mPhone = value
				If Not Me.TrackChanges Then Me.mPhone_Original = value
			End Set
		End Property
		Public ReadOnly Property IsPhoneNull As Boolean
			Get
				Return Me.mPhone Is Nothing
			End Get
		End Property

		Public Property Fax As String
			Get
				Return Me.mFax
			End Get
			Set(value As String)
				Me.mFax = value
				If Not Me.TrackChanges Then Me.mFax_Original = value
			End Set
		End Property
		Public ReadOnly Property IsFaxNull As Boolean
			Get
				Return Me.mFax Is Nothing
			End Get
		End Property

		Public Property PortraitCFID As Integer?
			Get
				Return Me.mPortraitCFID
			End Get
			Set(value As Integer?)
				Me.mPortraitCFID = value
				If Not Me.TrackChanges Then Me.mPortraitCFID_Original = value
			End Set
		End Property
		''' <summary>
		''' True when no value is held; read PortraitCFID.Value only when this is False, since Value
		''' on an empty Integer? throws InvalidOperationException.
		''' </summary>
		Public ReadOnly Property IsPortraitCFIDNull As Boolean
			Get
				Return Not Me.mPortraitCFID.HasValue
			End Get
		End Property

		Public Property SignatureCFID As Integer?
			Get
				Return Me.mSignatureCFID
			End Get
			Set(value As Integer?)
				Me.mSignatureCFID = value
				If Not Me.TrackChanges Then Me.mSignatureCFID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsSignatureCFIDNull As Boolean
			Get
				Return Not Me.mSignatureCFID.HasValue
			End Get
		End Property

		''' <summary>
		''' Setting RecipientID to Nothing when it held a number is seen by HasChangesEX through
		''' Nullable.Equals.
		''' </summary>
		Public Property RecipientID As Integer?
			Get
				Return Me.mRecipientID
			End Get
			Set(value As Integer?)
				Me.mRecipientID = value
				If Not Me.TrackChanges Then Me.mRecipientID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsRecipientIDNull As Boolean
			Get
				Return Not Me.mRecipientID.HasValue
			End Get
		End Property

		''' <summary>
		''' Boolean &lt;&gt; compares the two flags directly, so toggling True to False and back
		''' before AcceptChanges leaves no change reported.
		''' </summary>
		Public Property RecipientAutoUpdate As Boolean
			Get
				Return Me.mRecipientAutoUpdate
			End Get
			Set(value As Boolean)
				Me.mRecipientAutoUpdate = value
				If Not Me.TrackChanges Then Me.mRecipientAutoUpdate_Original = value
			End Set
		End Property

		Public Property MeetingGroupID As Integer
			Get
				Return Me.mMeetingGroupID
			End Get
			Set(value As Integer)
				Me.mMeetingGroupID = value
				If Not Me.TrackChanges Then Me.mMeetingGroupID_Original = value
			End Set
		End Property

		Public Property NoApprovals As Boolean
			Get
				Return Me.mNoApprovals
			End Get
			Set(value As Boolean)
				Me.mNoApprovals = value
				If Not Me.TrackChanges Then Me.mNoApprovals_Original = value
			End Set
		End Property

		Public Property NoEmailNotices As Boolean
			Get
				Return Me.mNoEmailNotices
			End Get
			Set(value As Boolean)
				Me.mNoEmailNotices = value
				If Not Me.TrackChanges Then Me.mNoEmailNotices_Original = value
			End Set
		End Property

		Public Property NoEmailDashboard As Boolean
			Get
				Return Me.mNoEmailDashboard
			End Get
			Set(value As Boolean)
				Me.mNoEmailDashboard = value
				If Not Me.TrackChanges Then Me.mNoEmailDashboard_Original = value
			End Set
		End Property

		Public Property Sponsor As Boolean
			Get
				Return Me.mSponsor
			End Get
			Set(value As Boolean)
				Me.mSponsor = value
				If Not Me.TrackChanges Then Me.mSponsor_Original = value
			End Set
		End Property

		Public Property Clerk As Integer?
			Get
				Return Me.mClerk
			End Get
			Set(value As Integer?)
				Me.mClerk = value
				If Not Me.TrackChanges Then Me.mClerk_Original = value
			End Set
		End Property
		''' <summary>
		''' True when Clerk holds Nothing; a stored 0 gives False.
		''' </summary>
		Public ReadOnly Property IsClerkNull As Boolean
			Get
				Return Not Me.mClerk.HasValue
			End Get
		End Property

		Public Property ClerkPermissions As Byte
			Get
				Return Me.mClerkPermissions
			End Get
			Set(value As Byte)
				Me.mClerkPermissions = value
				If Not Me.TrackChanges Then Me.mClerkPermissions_Original = value
			End Set
		End Property

		Public Property Admin As Boolean
			Get
				Return Me.mAdmin
			End Get
			Set(value As Boolean)
				Me.mAdmin = value
				If Not Me.TrackChanges Then Me.mAdmin_Original = value
			End Set
		End Property

		Public Property Manager As Boolean
			Get
				Return Me.mManager
			End Get
			Set(value As Boolean)
				Me.mManager = value
				If Not Me.TrackChanges Then Me.mManager_Original = value
			End Set
		End Property

		Public Property MediaManager As Boolean
			Get
				Return Me.mMediaManager
			End Get
			Set(value As Boolean)
				Me.mMediaManager = value
				If Not Me.TrackChanges Then Me.mMediaManager_Original = value
			End Set
		End Property

		Public Property Disabled As Boolean
			Get
				Return Me.mDisabled
			End Get
			Set(value As Boolean)
				Me.mDisabled = value
				If Not Me.TrackChanges Then Me.mDisabled_Original = value
			End Set
		End Property

		''' <summary>
		''' An empty SecurityLockOutID and a stored value are told apart by Nullable.Equals in
		''' HasChangesEX and by IsSecurityLockOutIDNull here.
		''' </summary>
		Public Property SecurityLockOutID As Integer?
			Get
				Return Me.mSecurityLockOutID
			End Get
			Set(value As Integer?)
				Me.mSecurityLockOutID = value
				If Not Me.TrackChanges Then Me.mSecurityLockOutID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsSecurityLockOutIDNull As Boolean
			Get
				Return Not Me.mSecurityLockOutID.HasValue
			End Get
		End Property

		Public Property ChangePW As Boolean
			Get
				Return Me.mChangePW
			End Get
			Set(value As Boolean)
				Me.mChangePW = value
				If Not Me.TrackChanges Then Me.mChangePW_Original = value
			End Set
		End Property

		Public Property FailedLogins As Integer
			Get
				Return Me.mFailedLogins
			End Get
			Set(value As Integer)
				Me.mFailedLogins = value
				If Not Me.TrackChanges Then Me.mFailedLogins_Original = value
			End Set
		End Property

		''' <summary>
		''' Setting Expires from a date to Nothing, or the reverse, is a change; two empty values
		''' are equal.
		''' </summary>
		Public Property Expires As Date?
			Get
				Return Me.mExpires
			End Get
			Set(value As Date?)
				Me.mExpires = value
				If Not Me.TrackChanges Then Me.mExpires_Original = value
			End Set
		End Property
		''' <summary>
		''' Check this before reading Expires.Value, which throws when the value is empty.
		''' </summary>
		Public ReadOnly Property IsExpiresNull As Boolean
			Get
				Return Not Me.mExpires.HasValue
			End Get
		End Property

		''' <summary>
		''' LastPWChange cannot be Nothing; a row never given a value holds Date.MinValue.
		''' </summary>
		Public Property LastPWChange As Date
			Get
				Return Me.mLastPWChange
			End Get
			Set(value As Date)
				Me.mLastPWChange = value
				If Not Me.TrackChanges Then Me.mLastPWChange_Original = value
			End Set
		End Property

		Public Property PreviousPasswords As String
			Get
				Return Me.mPreviousPasswords
			End Get
			Set(value As String)
				Me.mPreviousPasswords = value
				If Not Me.TrackChanges Then Me.mPreviousPasswords_Original = value
			End Set
		End Property
		''' <summary>
		''' True only for Nothing. PreviousPasswords is compared with &lt;&gt; under Option Compare
		''' Text, so unlike Password a change in letter case alone is not reported by HasChangesEX.
		''' </summary>
		Public ReadOnly Property IsPreviousPasswordsNull As Boolean
			Get
				Return Me.mPreviousPasswords Is Nothing
			End Get
		End Property

		''' <summary>
		''' The five RefText columns behave alike: text comparison in HasChangesEX and a
		''' Nothing-only test in their Is...Null property.
		''' </summary>
		Public Property RefText1 As String
			Get
				Return Me.mRefText1
			End Get
			Set(value As String)
				Me.mRefText1 = value
				If Not Me.TrackChanges Then Me.mRefText1_Original = value
			End Set
		End Property
		Public ReadOnly Property IsRefText1Null As Boolean
			Get
				Return Me.mRefText1 Is Nothing
			End Get
		End Property

		Public Property RefText2 As String
			Get
				Return Me.mRefText2
			End Get
			Set(value As String)
				Me.mRefText2 = value
				If Not Me.TrackChanges Then Me.mRefText2_Original = value
			End Set
		End Property
		Public ReadOnly Property IsRefText2Null As Boolean
			Get
				Return Me.mRefText2 Is Nothing
			End Get
		End Property

		Public Property RefText3 As String
			Get
				Return Me.mRefText3
			End Get
			Set(value As String)
				Me.mRefText3 = value
				If Not Me.TrackChanges Then Me.mRefText3_Original = value
			End Set
		End Property
		Public ReadOnly Property IsRefText3Null As Boolean
			Get
				Return Me.mRefText3 Is Nothing
			End Get
		End Property

		Public Property RefText4 As String
			Get
				Return Me.mRefText4
			End Get
			Set(value As String)
				Me.mRefText4 = value
				If Not Me.TrackChanges Then Me.mRefText4_Original = value
			End Set
		End Property
		Public ReadOnly Property IsRefText4Null As Boolean
			Get
				Return Me.mRefText4 Is Nothing
			End Get
		End Property

		Public Property RefText5 As String
			Get
				Return Me.mRefText5
			End Get
			Set(value As String)
				Me.mRefText5 = value
				If Not Me.TrackChanges Then Me.mRefText5_Original = value
			End Set
		End Property
		Public ReadOnly Property IsRefText5Null As Boolean
			Get
				Return Me.mRefText5 Is Nothing
			End Get
		End Property

		''' <summary>
		''' Updated takes part in HasChangesEX, so setting a new time with TrackChanges on marks the
		''' row changed even if nothing else moved.
		''' </summary>
		Public Property Updated As Date
			Get
				Return Me.mUpdated
			End Get
			Set(value As Date)
				Me.mUpdated = value
				If Not Me.TrackChanges Then Me.mUpdated_Original = value
			End Set
		End Property

		''' <summary>
		''' A plain Integer, so a row never given a value holds 0.
		''' </summary>
		Public Property UpdatedUserID As Integer
			Get
				Return Me.mUpdatedUserID
			End Get
			Set(value As Integer)
				Me.mUpdatedUserID = value
				If Not Me.TrackChanges Then Me.mUpdatedUserID_Original = value
			End Set
		End Property

		''' <summary>
		''' Inactive is the last pair checked in HasChangesEX and the last copied in AcceptChanges.
		''' </summary>
		Public Property Inactive As Boolean
			Get
				Return Me.mInactive
			End Get
			Set(value As Boolean)
				Me.mInactive = value
				If Not Me.TrackChanges Then Me.mInactive_Original = value
			End Set
		End Property
End Class

	<Serializable()> _
Partial Public Class UserCommentRow
		Inherits LiteRow

		''' <summary>
		''' UserCommentID is Long, unlike the account row's Integer key, so IDNumber returns it
		''' without widening.
		''' </summary>
		Private mUserCommentID As Long
		Private mUserCommentID_Original As Long
		Private mUserID As Integer
		Private mUserID_Original As Integer
		Private mResolutionID As Integer?
		Private mResolutionID_Original As Integer?
		Private mCommunicationID As Integer?
		Private mCommunicationID_Original As Integer?
		Private mPublicHearingID As Integer?
		Private mPublicHearingID_Original As Integer?
		''' <summary>
		''' AttachmentID is Long? while the other optional links are Integer?; each may be Nothing
		''' on its own, and nothing here requires any one of them to be set.
		''' </summary>
		Private mAttachmentID As Long?
		Private mAttachmentID_Original As Long?
		Private mAcceptMinutesID As Integer?
		Private mAcceptMinutesID_Original As Integer?
		Private mMeetingID As Integer?
		Private mMeetingID_Original As Integer?
		Private mComment As String
		Private mComment_Original As String
		Private mCreated As Date
		Private mCreated_Original As Date
		Private mUpdated As Date
		Private mUpdated_Original As Date


	''' <summary>
	''' As in the account row, assigning through the property lets TrackChanges decide whether the
	''' new key counts as a change.
	''' </summary>
	Public Overrides Sub SetNewID(oPool As DataPool)
		Me.UserCommentID = oPool.GetNextFreeNewRecordID(Of UserCommentRow)()
	End Sub

	Public Overrides ReadOnly Property IDNumber As Long
		Get
			Return Me.mUserCommentID
		End Get
	End Property

	Public Overrides ReadOnly Property IDString As String
		Get
			' CStr of a Long, so 1234567890123 becomes "1234567890123".
			Return CStr(Me.mUserCommentID)
		End Get
	End Property

		Protected Overrides ReadOnly Property HasChangesEX As Boolean
			Get
				' Every optional link here uses Nullable.Equals and Comment uses an ordinal test,
				' so Option Compare Text affects no comparison in this property.
				If Me.mUserCommentID <> Me.mUserCommentID_Original Then Return True
				If Me.mUserID <> Me.mUserID_Original Then Return True
				If Not Nullable.Equals(Me.mResolutionID, Me.mResolutionID_Original) Then Return True
				If Not Nullable.Equals(Me.mCommunicationID, Me.mCommunicationID_Original) Then Return True
				If Not Nullable.Equals(Me.mPublicHearingID, Me.mPublicHearingID_Original) Then Return True
				If Not Nullable.Equals(Me.mAttachmentID, Me.mAttachmentID_Original) Then Return True
				If Not Nullable.Equals(Me.mAcceptMinutesID, Me.mAcceptMinutesID_Original) Then Return True
				If Not Nullable.Equals(Me.mMeetingID, Me.mMeetingID_Original) Then Return True
				' Compared ordinally, so editing a comment only in letter case, e.g. "ok" to
				' "OK", or from Nothing to "", is reported as a change.
				If Not String.Equals(Me.mComment, Me.mComment_Original, StringComparison.Ordinal) Then Return True
				If Me.mCreated <> Me.mCreated_Original Then Return True
				If Me.mUpdated <> Me.mUpdated_Original Then Return True
				Return False
			End Get
		End Property

		''' <summary>
		''' Must cover every pair compared in HasChangesEX; once it runs, HasChangesEX returns False
		''' until a tracked setter changes a value.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			Me.mUserCommentID_Original = Me.mUserCommentID
			Me.mUserID_Original = Me.mUserID
			Me.mResolutionID_Original = Me.mResolutionID
			Me.mCommunicationID_Original = Me.mCommunicationID
			Me.mPublicHearingID_Original = Me.mPublicHearingID
			Me.mAttachmentID_Original = Me.mAttachmentID
			Me.mAcceptMinutesID_Original = Me.mAcceptMinutesID
			Me.mMeetingID_Original = Me.mMeetingID
			Me.mComment_Original = Me.mComment
			Me.mCreated_Original = Me.mCreated
			Me.mUpdated_Original = Me.mUpdated
		End Sub

		Public Property UserCommentID As Long
			Get
				Return Me.mUserCommentID
			End Get
			Set(value As Long)
				' With TrackChanges on, SetNewID writing a key here marks the comment row changed.
				Me.mUserCommentID = value
				If Not Me.TrackChanges Then Me.mUserCommentID_Original = value
			End Set
		End Property

		Public Property UserID As Integer
			Get
				Return Me.mUserID
			End Get
			Set(value As Integer)
				Me.mUserID = value
				If Not Me.TrackChanges Then Me.mUserID_Original = value
			End Set
		End Property

		Public Property ResolutionID As Integer?
			Get
				Return Me.mResolutionID
			End Get
			Set(value As Integer?)
				Me.mResolutionID = value
				If Not Me.TrackChanges Then Me.mResolutionID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsResolutionIDNull As Boolean
			Get
				' True when the comment has no resolution link; reading ResolutionID.Value would
				' throw in that case.
				Return Not Me.mResolutionID.HasValue
			End Get
		End Property

		Public Property CommunicationID As Integer?
			Get
				Return Me.mCommunicationID
			End Get
			Set(value As Integer?)
				Me.mCommunicationID = value
				If Not Me.TrackChanges Then Me.mCommunicationID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsCommunicationIDNull As Boolean
			Get
				Return Not Me.mCommunicationID.HasValue
			End Get
		End Property

		Public Property PublicHearingID As Integer?
			Get
				Return Me.mPublicHearingID
			End Get
			Set(value As Integer?)
				Me.mPublicHearingID = value
				If Not Me.TrackChanges Then Me.mPublicHearingID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsPublicHearingIDNull As Boolean
			Get
				Return Not Me.mPublicHearingID.HasValue
			End Get
		End Property

		Public Property AttachmentID As Long?
			Get
				Return Me.mAttachmentID
			End Get
			Set(value As Long?)
				Me.mAttachmentID = value
				If Not Me.TrackChanges Then Me.mAttachmentID_Original = value
			End Set
		End Property
		''' <summary>
		''' True when AttachmentID is empty; a stored 0 gives False.
		''' </summary>
		Public ReadOnly Property IsAttachmentIDNull As Boolean
			Get
				Return Not Me.mAttachmentID.HasValue
			End Get
		End Property

		Public Property AcceptMinutesID As Integer?
			Get
				Return Me.mAcceptMinutesID
			End Get
			Set(value As Integer?)
				Me.mAcceptMinutesID = value
				If Not Me.TrackChanges Then Me.mAcceptMinutesID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsAcceptMinutesIDNull As Boolean
			Get
				Return Not Me.mAcceptMinutesID.HasValue
			End Get
		End Property

		Public Property MeetingID As Integer?
			Get
				Return Me.mMeetingID
			End Get
			Set(value As Integer?)
				Me.mMeetingID = value
				If Not Me.TrackChanges Then Me.mMeetingID_Original = value
			End Set
		End Property
		''' <summary>
		''' True when the comment is not tied to a meeting.
		''' </summary>
		Public ReadOnly Property IsMeetingIDNull As Boolean
			Get
				Return Not Me.mMeetingID.HasValue
			End Get
		End Property

		''' <summary>
		''' No IsCommentNull property exists, so callers test Comment Is Nothing themselves.
		''' </summary>
		Public Property Comment As String
			Get
				Return Me.mComment
			End Get
			Set(value As String)
				Me.mComment = value
				If Not Me.TrackChanges Then Me.mComment_Original = value
			End Set
		End Property

		''' <summary>
		''' Created and Updated are plain Date, so a comment never given them holds Date.MinValue in
		''' both, and each takes part in HasChangesEX.
		''' </summary>
		Public Property Created As Date
			Get
				Return Me.mCreated
			End Get
			Set(value As Date)
				Me.mCreated = value
				If Not Me.TrackChanges Then Me.mCreated_Original = value
			End Set
		End Property

		Public Property Updated As Date
			Get
				Return Me.mUpdated
			End Get
			Set(value As Date)
				Me.mUpdated = value
				If Not Me.TrackChanges Then Me.mUpdated_Original = value
			End Set
		End Property
End Class

End Namespace
