' Holds one serializable settings row: a Short ID, names, a numbering prefix and format, label and
' required-flag pairs for text, lookup, date, user and department slots, template references,
' requirement flags and an inactive flag. Every value is stored twice, as a current field and an
' _Original baseline. Setters write the current value, and also the baseline while the inherited
' TrackChanges flag is off, so loaded values never read as edits. HasChangesEX compares each pair
' against its baseline, and AcceptChanges copies every current value over it. The sequence the
' code supports is to set values with tracking off, edit with it on, test for changes, then accept
' them.
Option Compare Text

Imports M2Common.LiteModel

Namespace LiteModel
	''' <summary>
	''' All private fields, the _Original copies included, take part in serialization, so a
	''' deserialized row keeps whatever unaccepted edits it had.
	''' </summary>
	<Serializable()> _
	Public Class LegiFileTypeRow
		Inherits LiteRow

#Region " Properties etc. (Auto-generated)"

		''' <summary>
		''' Each field below is paired with an _Original baseline; HasChangesEX reads both and
		''' AcceptChanges overwrites the baseline, so any field added here must be added to both
		''' members or its edits go unnoticed or never clear.
		''' </summary>
		Private mLegiFileTypeID As Short
		Private mLegiFileTypeID_Original As Short
		Private mLegiFileTypeName As String
		Private mLegiFileTypeName_Original As String
		Private mPluralName As String
		Private mPluralName_Original As String
		''' <summary>
		''' Nullable fields use Nothing for "no value" and are compared with Nullable.Equals rather
		''' than &lt;&gt;.
		''' </summary>
		Private mMeetingGroupID As System.Nullable(Of Integer)
		Private mMeetingGroupID_Original As System.Nullable(Of Integer)
		Private mNumPrefix As String
		Private mNumPrefix_Original As String
		Private mUserText1Label As String
		Private mUserText1Label_Original As String
		Private mUserText1Required As Boolean
		Private mUserText1Required_Original As Boolean
		Private mUserText2Label As String
		Private mUserText2Label_Original As String
		Private mUserText2Required As Boolean
		Private mUserText2Required_Original As Boolean
		Private mUserLookup1Label As String
		Private mUserLookup1Label_Original As String
		Private mUserLookup1Required As Boolean
		Private mUserLookup1Required_Original As Boolean
		Private mUserLookup2Label As String
		Private mUserLookup2Label_Original As String
		Private mUserLookup2Required As Boolean
		Private mUserLookup2Required_Original As Boolean
		Private mUserLookup3Label As String
		Private mUserLookup3Label_Original As String
		Private mUserLookup3Required As Boolean
		Private mUserLookup3Required_Original As Boolean
		Private mUserLookup4Label As String
		Private mUserLookup4Label_Original As String
		Private mUserLookup4Required As Boolean
		Private mUserLookup4Required_Original As Boolean
		Private mUserDate1Label As String
		Private mUserDate1Label_Original As String
		Private mUserDate1Required As Boolean
		Private mUserDate1Required_Original As Boolean
		Private mUserDate2Label As String
		Private mUserDate2Label_Original As String
		Private mUserDate2Required As Boolean
		Private mUserDate2Required_Original As Boolean
		Private mUserUser1Label As String
		Private mUserUser1Label_Original As String
		Private mUserUser1Required As Boolean
		Private mUserUser1Required_Original As Boolean
		Private mUserUser2Label As String
		Private mUserUser2Label_Original As String
		Private mUserUser2Required As Boolean
		Private mUserUser2Required_Original As Boolean
		Private mUserDept1Label As String
		Private mUserDept1Label_Original As String
		Private mUserDept1Required As Boolean
		Private mUserDept1Required_Original As Boolean
		Private mUserDept2Label As String
		Private mUserDept2Label_Original As String
		Private mUserDept2Required As Boolean
		Private mUserDept2Required_Original As Boolean
		Private mDiscussionTemplateID As System.Nullable(Of Integer)
		Private mDiscussionTemplateID_Original As System.Nullable(Of Integer)
		''' <summary>
		''' Unlike the template IDs on either side, this is a plain Integer, so it starts at 0,
		''' cannot hold Nothing and has no IsNull companion; mFullNumResetPolicyID below is the
		''' same.
		''' </summary>
		Private mPrintoutTemplateID As Integer
		Private mPrintoutTemplateID_Original As Integer
		Private mAppendixTemplateID As System.Nullable(Of Integer)
		Private mAppendixTemplateID_Original As System.Nullable(Of Integer)
		Private mRequireBody As Boolean
		Private mRequireBody_Original As Boolean
		Private mRequireProject As Boolean
		Private mRequireProject_Original As Boolean
		Private mRequireFunctionalCategory As Boolean
		Private mRequireFunctionalCategory_Original As Boolean
		Private mRequireFinancialImpact As Boolean
		Private mRequireFinancialImpact_Original As Boolean
		Private mRequireSponsor As Boolean
		Private mRequireSponsor_Original As Boolean
		Private mFullNumFormat As String
		Private mFullNumFormat_Original As String
		Private mVotePassBasisID As System.Nullable(Of Integer)
		Private mVotePassBasisID_Original As System.Nullable(Of Integer)
		Private mFullNumResetPolicyID As Integer
		Private mFullNumResetPolicyID_Original As Integer
		Private mInactive As Boolean
		Private mInactive_Original As Boolean

		''' <summary>
		''' Nothing is initialised here: strings and nullables start as Nothing, Booleans as False
		''' and numbers as 0, with each baseline equal to its current value, so a new row reports no
		''' changes until a tracked setter alters something.
		''' </summary>
		Public Sub New()
		End Sub

		''' <summary>
		''' Asks the pool for the next free ID for this row type and stores it through the property
		''' setter, so the usual TrackChanges rule applies: with tracking on, a new ID that differs
		''' from the baseline counts as a change, and with tracking off it becomes the baseline too.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			Me.LegiFileTypeID = oPool.GetNextFreeNewRecordID(Of LegiFileTypeRow)()
		End Sub

		''' <summary>
		''' Widens the Short key to Long without loss; for example 12 becomes 12 and -3 stays -3.
		''' </summary>
		Public Overrides ReadOnly Property IDNumber As Long
			Get
				Return mLegiFileTypeID
			End Get
		End Property

		''' <summary>
		''' The Short key is converted implicitly to its decimal text, so 12 gives "12" and -3 gives
		''' "-3".
		''' </summary>
		Public Overrides ReadOnly Property IDString As String
			Get
				Return mLegiFileTypeID
			End Get
		End Property

		''' <summary>
		''' Returns True at the first pair that differs and False only when all pairs match. Because
		''' the tests compare values rather than tracking whether a setter ran, editing a field and
		''' then restoring its old value leaves this False.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX As Boolean
			Get
				If (mLegiFileTypeID <> mLegiFileTypeID_Original) Then Return True
				' Option Compare Text makes <> on strings case-insensitive, and VB string
				' comparison treats Nothing as equal to "". Renaming "abc" to "ABC", or replacing
				' Nothing with "", therefore does not count as a change here or in the other
				' string tests below.
				If (mLegiFileTypeName <> mLegiFileTypeName_Original) Then Return True
				If (mPluralName <> mPluralName_Original) Then Return True
				' Nullable.Equals treats two Nothing values as equal, Nothing and 5 as different,
				' and 5 and 5 as equal. A plain <> would yield Nothing whenever either side is
				' empty, which If treats as False, so a change to or from Nothing would be missed.
				If Not Nullable.Equals(mMeetingGroupID, mMeetingGroupID_Original) Then Return True
				If (mNumPrefix <> mNumPrefix_Original) Then Return True
				If (mUserText1Label <> mUserText1Label_Original) Then Return True
				If (mUserText1Required <> mUserText1Required_Original) Then Return True
				If (mUserText2Label <> mUserText2Label_Original) Then Return True
				If (mUserText2Required <> mUserText2Required_Original) Then Return True
				If (mUserLookup1Label <> mUserLookup1Label_Original) Then Return True
				If (mUserLookup1Required <> mUserLookup1Required_Original) Then Return True
				If (mUserLookup2Label <> mUserLookup2Label_Original) Then Return True
				If (mUserLookup2Required <> mUserLookup2Required_Original) Then Return True
				If (mUserLookup3Label <> mUserLookup3Label_Original) Then Return True
				If (mUserLookup3Required <> mUserLookup3Required_Original) Then Return True
				If (mUserLookup4Label <> mUserLookup4Label_Original) Then Return True
				If (mUserLookup4Required <> mUserLookup4Required_Original) Then Return True
				If (mUserDate1Label <> mUserDate1Label_Original) Then Return True
				If (mUserDate1Required <> mUserDate1Required_Original) Then Return True
				If (mUserDate2Label <> mUserDate2Label_Original) Then Return True
				If (mUserDate2Required <> mUserDate2Required_Original) Then Return True
				If (mUserUser1Label <> mUserUser1Label_Original) Then Return True
				If (mUserUser1Required <> mUserUser1Required_Original) Then Return True
				If (mUserUser2Label <> mUserUser2Label_Original) Then Return True
				If (mUserUser2Required <> mUserUser2Required_Original) Then Return True
				If (mUserDept1Label <> mUserDept1Label_Original) Then Return True
				If (mUserDept1Required <> mUserDept1Required_Original) Then Return True
				If (mUserDept2Label <> mUserDept2Label_Original) Then Return True
				If (mUserDept2Required <> mUserDept2Required_Original) Then Return True
				' Same Nullable.Equals rule as above, so clearing a template reference to Nothing
				' is detected.
				If Not Nullable.Equals(mDiscussionTemplateID, mDiscussionTemplateID_Original) Then Return True
				' Both sides are plain Integers that can never be Nothing, so ordinary <> is exact
				' here.
				If (mPrintoutTemplateID <> mPrintoutTemplateID_Original) Then Return True
				If Not Nullable.Equals(mAppendixTemplateID, mAppendixTemplateID_Original) Then Return True
				If (mRequireBody <> mRequireBody_Original) Then Return True
				If (mRequireProject <> mRequireProject_Original) Then Return True
				If (mRequireFunctionalCategory <> mRequireFunctionalCategory_Original) Then Return True
				If (mRequireFinancialImpact <> mRequireFinancialImpact_Original) Then Return True
				If (mRequireSponsor <> mRequireSponsor_Original) Then Return True
				If (mFullNumFormat <> mFullNumFormat_Original) Then Return True
				' A change from Nothing to a value, or back, registers here for the same reason as
				' for mMeetingGroupID.
				If Not Nullable.Equals(mVotePassBasisID, mVotePassBasisID_Original) Then Return True
				If (mFullNumResetPolicyID <> mFullNumResetPolicyID_Original) Then Return True
				If (mInactive <> mInactive_Original) Then Return True
				Return False
			End Get
		End Property

		''' <summary>
		''' Copies every current value over its baseline, so HasChangesEX returns False immediately
		''' afterwards. It runs regardless of TrackChanges, and any field left out here would keep
		''' reporting a change after acceptance.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			mLegiFileTypeID_Original = mLegiFileTypeID
			mLegiFileTypeName_Original = mLegiFileTypeName
			mPluralName_Original = mPluralName
			mMeetingGroupID_Original = mMeetingGroupID
			mNumPrefix_Original = mNumPrefix
			mUserText1Label_Original = mUserText1Label
			mUserText1Required_Original = mUserText1Required
			mUserText2Label_Original = mUserText2Label
			mUserText2Required_Original = mUserText2Required
			mUserLookup1Label_Original = mUserLookup1Label
			mUserLookup1Required_Original = mUserLookup1Required
			mUserLookup2Label_Original = mUserLookup2Label
			mUserLookup2Required_Original = mUserLookup2Required
			mUserLookup3Label_Original = mUserLookup3Label
			mUserLookup3Required_Original = mUserLookup3Required
			mUserLookup4Label_Original = mUserLookup4Label
			mUserLookup4Required_Original = mUserLookup4Required
			mUserDate1Label_Original = mUserDate1Label
			mUserDate1Required_Original = mUserDate1Required
			mUserDate2Label_Original = mUserDate2Label
			mUserDate2Required_Original = mUserDate2Required
			mUserUser1Label_Original = mUserUser1Label
			mUserUser1Required_Original = mUserUser1Required
			mUserUser2Label_Original = mUserUser2Label
			mUserUser2Required_Original = mUserUser2Required
			mUserDept1Label_Original = mUserDept1Label
			mUserDept1Required_Original = mUserDept1Required
			mUserDept2Label_Original = mUserDept2Label
			mUserDept2Required_Original = mUserDept2Required
			mDiscussionTemplateID_Original = mDiscussionTemplateID
			mPrintoutTemplateID_Original = mPrintoutTemplateID
			mAppendixTemplateID_Original = mAppendixTemplateID
			mRequireBody_Original = mRequireBody
			mRequireProject_Original = mRequireProject
			mRequireFunctionalCategory_Original = mRequireFunctionalCategory
			mRequireFinancialImpact_Original = mRequireFinancialImpact
			mRequireSponsor_Original = mRequireSponsor
			mFullNumFormat_Original = mFullNumFormat
			mVotePassBasisID_Original = mVotePassBasisID
			mFullNumResetPolicyID_Original = mFullNumResetPolicyID
			mInactive_Original = mInactive
		End Sub

		''' <summary>
		''' Shows the setter pattern used by every property below. Loading 5 with tracking off gives
		''' current 5 and baseline 5, so no change. Setting 7 with tracking on leaves the baseline
		''' at 5, so HasChangesEX turns True. Setting 5 again turns it back to False.
		''' </summary>
		Public Property LegiFileTypeID As Short
			Get
				Return mLegiFileTypeID
			End Get
			Set(value As Short)
				mLegiFileTypeID = value
				If Not Me.TrackChanges Then mLegiFileTypeID_Original = value
			End Set
		End Property

		Public Property LegiFileTypeName As String
			Get
				Return mLegiFileTypeName
			End Get
			Set(value As String)
				mLegiFileTypeName = value
				If Not Me.TrackChanges Then mLegiFileTypeName_Original = value
			End Set
		End Property

		Public Property PluralName As String
			Get
				Return mPluralName
			End Get
			Set(value As String)
				mPluralName = value
				If Not Me.TrackChanges Then mPluralName_Original = value
			End Set
		End Property

		Public Property MeetingGroupID As System.Nullable(Of Integer)
			Get
				Return mMeetingGroupID
			End Get
			Set(value As System.Nullable(Of Integer))
				mMeetingGroupID = value
				If Not Me.TrackChanges Then mMeetingGroupID_Original = value
			End Set
		End Property

		''' <summary>
		''' Is Nothing on a Nullable(Of Integer) is True exactly when it has no value.
		''' </summary>
		Public ReadOnly Property IsMeetingGroupIDNull As Boolean
			Get
				Return (mMeetingGroupID Is Nothing)
			End Get
		End Property

		Public Property NumPrefix As String
			Get
				Return mNumPrefix
			End Get
			Set(value As String)
				mNumPrefix = value
				If Not Me.TrackChanges Then mNumPrefix_Original = value
			End Set
		End Property

		''' <summary>
		''' Returns True only for Nothing, so an empty prefix reads as not null even though
		''' HasChangesEX treats Nothing and "" as the same value.
		''' </summary>
		Public ReadOnly Property IsNumPrefixNull As Boolean
			Get
				Return (mNumPrefix Is Nothing)
			End Get
		End Property

		''' <summary>
		''' Each user slot is a label string, which can be checked with its IsNull property, plus a
		''' Required Boolean that starts False; all slots follow the same tracking rule.
		''' </summary>
		Public Property UserText1Label As String
			Get
				Return mUserText1Label
			End Get
			Set(value As String)
				mUserText1Label = value
				If Not Me.TrackChanges Then mUserText1Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserText1LabelNull As Boolean
			Get
				Return (mUserText1Label Is Nothing)
			End Get
		End Property

		''' <summary>
		''' Boolean pairs compare exactly, so toggling False to True and back again leaves no
		''' reported change.
		''' </summary>
		Public Property UserText1Required As Boolean
			Get
				Return mUserText1Required
			End Get
			Set(value As Boolean)
				mUserText1Required = value
				If Not Me.TrackChanges Then mUserText1Required_Original = value
			End Set
		End Property

		Public Property UserText2Label As String
			Get
				Return mUserText2Label
			End Get
			Set(value As String)
				mUserText2Label = value
				If Not Me.TrackChanges Then mUserText2Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserText2LabelNull As Boolean
			Get
				Return (mUserText2Label Is Nothing)
			End Get
		End Property

		Public Property UserText2Required As Boolean
			Get
				Return mUserText2Required
			End Get
			Set(value As Boolean)
				mUserText2Required = value
				If Not Me.TrackChanges Then mUserText2Required_Original = value
			End Set
		End Property

		Public Property UserLookup1Label As String
			Get
				Return mUserLookup1Label
			End Get
			Set(value As String)
				mUserLookup1Label = value
				If Not Me.TrackChanges Then mUserLookup1Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserLookup1LabelNull As Boolean
			Get
				Return (mUserLookup1Label Is Nothing)
			End Get
		End Property

		''' <summary>
		''' The four lookup slots repeat the label and Required pattern; nothing in this row links
		''' them to one another or to other rows.
		''' </summary>
		Public Property UserLookup1Required As Boolean
			Get
				Return mUserLookup1Required
			End Get
			Set(value As Boolean)
				mUserLookup1Required = value
				If Not Me.TrackChanges Then mUserLookup1Required_Original = value
			End Set
		End Property

		Public Property UserLookup2Label As String
			Get
				Return mUserLookup2Label
			End Get
			Set(value As String)
				mUserLookup2Label = value
				If Not Me.TrackChanges Then mUserLookup2Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserLookup2LabelNull As Boolean
			Get
				Return (mUserLookup2Label Is Nothing)
			End Get
		End Property

		Public Property UserLookup2Required As Boolean
			Get
				Return mUserLookup2Required
			End Get
			Set(value As Boolean)
				mUserLookup2Required = value
				If Not Me.TrackChanges Then mUserLookup2Required_Original = value
			End Set
		End Property

		Public Property UserLookup3Label As String
			Get
				Return mUserLookup3Label
			End Get
			Set(value As String)
				mUserLookup3Label = value
				If Not Me.TrackChanges Then mUserLookup3Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserLookup3LabelNull As Boolean
			Get
				Return (mUserLookup3Label Is Nothing)
			End Get
		End Property

		Public Property UserLookup3Required As Boolean
			Get
				Return mUserLookup3Required
			End Get
			Set(value As Boolean)
				mUserLookup3Required = value
				If Not Me.TrackChanges Then mUserLookup3Required_Original = value
			End Set
		End Property

		Public Property UserLookup4Label As String
			Get
				Return mUserLookup4Label
			End Get
			Set(value As String)
				mUserLookup4Label = value
				If Not Me.TrackChanges Then mUserLookup4Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserLookup4LabelNull As Boolean
			Get
				Return (mUserLookup4Label Is Nothing)
			End Get
		End Property

		Public Property UserLookup4Required As Boolean
			Get
				Return mUserLookup4Required
			End Get
			Set(value As Boolean)
				mUserLookup4Required = value
				If Not Me.TrackChanges Then mUserLookup4Required_Original = value
			End Set
		End Property

		''' <summary>
		''' The date slots hold only a label and a flag here; no date value is stored in this row.
		''' </summary>
		Public Property UserDate1Label As String
			Get
				Return mUserDate1Label
			End Get
			Set(value As String)
				mUserDate1Label = value
				If Not Me.TrackChanges Then mUserDate1Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserDate1LabelNull As Boolean
			Get
				Return (mUserDate1Label Is Nothing)
			End Get
		End Property

		Public Property UserDate1Required As Boolean
			Get
				Return mUserDate1Required
			End Get
			Set(value As Boolean)
				mUserDate1Required = value
				If Not Me.TrackChanges Then mUserDate1Required_Original = value
			End Set
		End Property

		Public Property UserDate2Label As String
			Get
				Return mUserDate2Label
			End Get
			Set(value As String)
				mUserDate2Label = value
				If Not Me.TrackChanges Then mUserDate2Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserDate2LabelNull As Boolean
			Get
				Return (mUserDate2Label Is Nothing)
			End Get
		End Property

		Public Property UserDate2Required As Boolean
			Get
				Return mUserDate2Required
			End Get
			Set(value As Boolean)
				mUserDate2Required = value
				If Not Me.TrackChanges Then mUserDate2Required_Original = value
			End Set
		End Property

		''' <summary>
		''' The user slots repeat the label and Required pattern, compared case-insensitively like
		''' every other label.
		''' </summary>
		Public Property UserUser1Label As String
			Get
				Return mUserUser1Label
			End Get
			Set(value As String)
				mUserUser1Label = value
				If Not Me.TrackChanges Then mUserUser1Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserUser1LabelNull As Boolean
			Get
				Return (mUserUser1Label Is Nothing)
			End Get
		End Property

		Public Property UserUser1Required As Boolean
			Get
				Return mUserUser1Required
			End Get
			Set(value As Boolean)
				mUserUser1Required = value
				If Not Me.TrackChanges Then mUserUser1Required_Original = value
			End Set
		End Property

		Public Property UserUser2Label As String
			Get
				Return mUserUser2Label
			End Get
			Set(value As String)
				mUserUser2Label = value
				If Not Me.TrackChanges Then mUserUser2Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserUser2LabelNull As Boolean
			Get
				Return (mUserUser2Label Is Nothing)
			End Get
		End Property

		Public Property UserUser2Required As Boolean
			Get
				Return mUserUser2Required
			End Get
			Set(value As Boolean)
				mUserUser2Required = value
				If Not Me.TrackChanges Then mUserUser2Required_Original = value
			End Set
		End Property

		''' <summary>
		''' The department slots follow the same pattern; a label of "" is not null, but
		''' HasChangesEX treats it as equal to Nothing.
		''' </summary>
		Public Property UserDept1Label As String
			Get
				Return mUserDept1Label
			End Get
			Set(value As String)
				mUserDept1Label = value
				If Not Me.TrackChanges Then mUserDept1Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserDept1LabelNull As Boolean
			Get
				Return (mUserDept1Label Is Nothing)
			End Get
		End Property

		Public Property UserDept1Required As Boolean
			Get
				Return mUserDept1Required
			End Get
			Set(value As Boolean)
				mUserDept1Required = value
				If Not Me.TrackChanges Then mUserDept1Required_Original = value
			End Set
		End Property

		Public Property UserDept2Label As String
			Get
				Return mUserDept2Label
			End Get
			Set(value As String)
				mUserDept2Label = value
				If Not Me.TrackChanges Then mUserDept2Label_Original = value
			End Set
		End Property

		Public ReadOnly Property IsUserDept2LabelNull As Boolean
			Get
				Return (mUserDept2Label Is Nothing)
			End Get
		End Property

		Public Property UserDept2Required As Boolean
			Get
				Return mUserDept2Required
			End Get
			Set(value As Boolean)
				mUserDept2Required = value
				If Not Me.TrackChanges Then mUserDept2Required_Original = value
			End Set
		End Property

		''' <summary>
		''' Nullable template reference; IsDiscussionTemplateIDNull reports when it holds no value.
		''' </summary>
		Public Property DiscussionTemplateID As System.Nullable(Of Integer)
			Get
				Return mDiscussionTemplateID
			End Get
			Set(value As System.Nullable(Of Integer))
				mDiscussionTemplateID = value
				If Not Me.TrackChanges Then mDiscussionTemplateID_Original = value
			End Set
		End Property

		Public ReadOnly Property IsDiscussionTemplateIDNull As Boolean
			Get
				Return (mDiscussionTemplateID Is Nothing)
			End Get
		End Property

		''' <summary>
		''' Plain Integer, so "no template" cannot be stored as Nothing here; an unset row reads 0.
		''' </summary>
		Public Property PrintoutTemplateID As Integer
			Get
				Return mPrintoutTemplateID
			End Get
			Set(value As Integer)
				mPrintoutTemplateID = value
				If Not Me.TrackChanges Then mPrintoutTemplateID_Original = value
			End Set
		End Property

		''' <summary>
		''' Nullable like DiscussionTemplateID, and tracked with Nullable.Equals in HasChangesEX.
		''' </summary>
		Public Property AppendixTemplateID As System.Nullable(Of Integer)
			Get
				Return mAppendixTemplateID
			End Get
			Set(value As System.Nullable(Of Integer))
				mAppendixTemplateID = value
				If Not Me.TrackChanges Then mAppendixTemplateID_Original = value
			End Set
		End Property

		Public ReadOnly Property IsAppendixTemplateIDNull As Boolean
			Get
				Return (mAppendixTemplateID Is Nothing)
			End Get
		End Property

		''' <summary>
		''' The five Require flags below are independent Booleans that start False, each with its
		''' own baseline.
		''' </summary>
		Public Property RequireBody As Boolean
			Get
				Return mRequireBody
			End Get
			Set(value As Boolean)
				mRequireBody = value
				If Not Me.TrackChanges Then mRequireBody_Original = value
			End Set
		End Property

		Public Property RequireProject As Boolean
			Get
				Return mRequireProject
			End Get
			Set(value As Boolean)
				mRequireProject = value
				If Not Me.TrackChanges Then mRequireProject_Original = value
			End Set
		End Property

		Public Property RequireFunctionalCategory As Boolean
			Get
				Return mRequireFunctionalCategory
			End Get
			Set(value As Boolean)
				mRequireFunctionalCategory = value
				If Not Me.TrackChanges Then mRequireFunctionalCategory_Original = value
			End Set
		End Property

		Public Property RequireFinancialImpact As Boolean
			Get
				Return mRequireFinancialImpact
			End Get
			Set(value As Boolean)
				mRequireFinancialImpact = value
				If Not Me.TrackChanges Then mRequireFinancialImpact_Original = value
			End Set
		End Property

		Public Property RequireSponsor As Boolean
			Get
				Return mRequireSponsor
			End Get
			Set(value As Boolean)
				mRequireSponsor = value
				If Not Me.TrackChanges Then mRequireSponsor_Original = value
			End Set
		End Property

		''' <summary>
		''' A format string with no IsNull companion. It is compared case-insensitively, so a
		''' case-only edit to it is not reported as a change.
		''' </summary>
		Public Property FullNumFormat As String
			Get
				Return mFullNumFormat
			End Get
			Set(value As String)
				mFullNumFormat = value
				If Not Me.TrackChanges Then mFullNumFormat_Original = value
			End Set
		End Property

		''' <summary>
		''' Nullable, so a row can hold no vote basis at all; use IsVotePassBasisIDNull to test for
		''' that.
		''' </summary>
		Public Property VotePassBasisID As System.Nullable(Of Integer)
			Get
				Return mVotePassBasisID
			End Get
			Set(value As System.Nullable(Of Integer))
				mVotePassBasisID = value
				If Not Me.TrackChanges Then mVotePassBasisID_Original = value
			End Set
		End Property

		Public ReadOnly Property IsVotePassBasisIDNull As Boolean
			Get
				Return (mVotePassBasisID Is Nothing)
			End Get
		End Property

		''' <summary>
		''' Plain Integer like PrintoutTemplateID, starting at 0, with no null state.
		''' </summary>
		Public Property FullNumResetPolicyID As Integer
			Get
				Return mFullNumResetPolicyID
			End Get
			Set(value As Integer)
				mFullNumResetPolicyID = value
				If Not Me.TrackChanges Then mFullNumResetPolicyID_Original = value
			End Set
		End Property

		''' <summary>
		''' Setting Inactive follows the same tracking rule, so marking a row inactive while
		''' tracking is on counts as a change until AcceptChanges runs.
		''' </summary>
		Public Property Inactive As Boolean
			Get
				Return mInactive
			End Get
			Set(value As Boolean)
				mInactive = value
				If Not Me.TrackChanges Then mInactive_Original = value
			End Set
		End Property


#End Region

	End Class

End Namespace
