' Holds in-memory rows for resolution approvals, approval statuses and resolution budget lines,
' each column kept twice: a current value and an _Original baseline. While TrackChanges is off,
' each setter writes both copies, so those values count as unchanged; while it is on, setters
' write only the current copy. HasChangesEX compares the two copies field by field, and
' AcceptChanges copies current into original, so the cycle is: write with tracking off, edit with
' tracking on, read HasChangesEX, then call AcceptChanges to set the new baseline. SetNewID takes
' the next free ID for the row's own type from a DataPool and goes through the ID setter like any
' other edit. Option Compare Text makes every String comparison here ignore case.
Option Compare Text

Namespace LiteModel

	<Serializable()> Partial Public Class ResolutionApprovalRow
		Inherits LiteRow

		''' <summary>
		''' Assigns through the ResolutionApprovalID property, not the field, so with TrackChanges
		''' on the old ID stays in the original and HasChangesEX reports True until AcceptChanges;
		''' with tracking off both copies take the new ID. The type argument tells the pool which
		''' row class the ID is for.
		''' </summary>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)
			ResolutionApprovalID = oPool.GetNextFreeNewRecordID(Of ResolutionApprovalRow)()
		End Sub

		''' <summary>
		''' Returns the Int64 key as stored, so this row class needs no widening to satisfy the base
		''' contract.
		''' </summary>
		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mResolutionApprovalID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				' Relies on VB's implicit Int64-to-String conversion, which compiles only with
				' Option Strict off and yields the plain digits, for example 42 gives "42".
				Return mResolutionApprovalID
			End Get
		End Property

		''' <summary>
		''' Under VB rules, &lt;&gt; between two nullables yields Nothing when either side is
		''' Nothing, and If treats Nothing as False. So nullable fields are compared with
		''' Nullable.Equals, and a field that moves between Nothing and a value, such as
		''' AttachmentID going from Nothing to 5, is reported here.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				' Non-nullable value fields are compared with <> directly because neither side can
				' be Nothing. The first differing field returns True, so the order of these checks
				' changes only how early the property stops, never its result.
				If (Me.mResolutionApprovalID <> Me.mResolutionApprovalID_Original) Then Return True
				If (Me.mResolutionID <> Me.mResolutionID_Original) Then Return True
				' Nullable.Equals is True when both sides are Nothing or both hold equal values,
				' so a field that stays Nothing counts as unchanged.
				If (Not Nullable.Equals(Me.mAttachmentID, Me.mAttachmentID_Original)) Then Return True
				If (Me.mStageNum <> Me.mStageNum_Original) Then Return True
				If (Me.mWorkItemTypeID <> Me.mWorkItemTypeID_Original) Then Return True
				' With Option Compare Text this <> ignores case, so editing "Draft" to "DRAFT" is
				' not reported as a change; a case-only edit needs another change beside it to
				' reach HasChangesEX.
				If (Me.mDescription <> Me.mDescription_Original) Then Return True
				If (Me.mInstructions <> Me.mInstructions_Original) Then Return True
				If (Not Nullable.Equals(Me.mDepartmentID, Me.mDepartmentID_Original)) Then Return True
				If (Not Nullable.Equals(Me.mUserID, Me.mUserID_Original)) Then Return True
				' Nullable.Equals on Date? compares the full date and time, so moving only the
				' time, say 09:00 to 09:30 on the same day, is reported.
				If (Not Nullable.Equals(Me.mDueDate, Me.mDueDate_Original)) Then Return True
				If (Not Nullable.Equals(Me.mMeetingID, Me.mMeetingID_Original)) Then Return True
				If (Not Nullable.Equals(Me.mMeetingFixed, Me.mMeetingFixed_Original)) Then Return True
				If (Not Nullable.Equals(Me.mMeetingSegmentID, Me.mMeetingSegmentID_Original)) Then Return True
				If (Not Nullable.Equals(Me.mOriginWorkItemID, Me.mOriginWorkItemID_Original)) Then Return True
				If (Not Nullable.Equals(Me.mOriginTargetMeeting, Me.mOriginTargetMeeting_Original)) Then Return True
				If (Not Nullable.Equals(Me.mOriginCategoryID, Me.mOriginCategoryID_Original)) Then Return True
				If (Not Nullable.Equals(Me.mOriginDepartmentID, Me.mOriginDepartmentID_Original)) Then Return True
				If (Not Nullable.Equals(Me.mOriginMinutesItemID, Me.mOriginMinutesItemID_Original)) Then Return True
				If (Me.mResolutionApprovalStatusID <> Me.mResolutionApprovalStatusID_Original) Then Return True
				' Updated is a plain Date, so an unset value is Date.MinValue rather than Nothing
				' and the <> here always yields True or False.
				If (Me.mUpdated <> Me.mUpdated_Original) Then Return True
				If (Me.mUpdatedUserID <> Me.mUpdatedUserID_Original) Then Return True
				If (Not Nullable.Equals(Me.mStatusUpdated, Me.mStatusUpdated_Original)) Then Return True
				If (Not Nullable.Equals(Me.mStatusUpdatedUserID, Me.mStatusUpdatedUserID_Original)) Then Return True
				If (Not Nullable.Equals(Me.mStatusUpdatedConnectionID, Me.mStatusUpdatedConnectionID_Original)) Then Return True
				' Comment is a String and falls under the same case-insensitive comparison as
				' Description and Instructions.
				If (Me.mComment <> Me.mComment_Original) Then Return True
				' False means every current field equals its baseline, which holds right after
				' AcceptChanges and for any row whose setters all ran with TrackChanges off.
				Return False
			End Get
		End Property

		''' <summary>
		''' Makes the current values the new baseline, so HasChangesEX is False right after this
		''' call whatever TrackChanges is. Each field copied here must also be compared in
		''' HasChangesEX: a field added to only one of them would either never report a change or
		''' keep reporting it after AcceptChanges.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			Me.mResolutionApprovalID_Original = Me.mResolutionApprovalID
			Me.mResolutionID_Original = Me.mResolutionID
			Me.mAttachmentID_Original = Me.mAttachmentID
			Me.mStageNum_Original = Me.mStageNum
			Me.mWorkItemTypeID_Original = Me.mWorkItemTypeID
			Me.mDescription_Original = Me.mDescription
			Me.mInstructions_Original = Me.mInstructions
			Me.mDepartmentID_Original = Me.mDepartmentID
			Me.mUserID_Original = Me.mUserID
			Me.mDueDate_Original = Me.mDueDate
			Me.mMeetingID_Original = Me.mMeetingID
			Me.mMeetingFixed_Original = Me.mMeetingFixed
			Me.mMeetingSegmentID_Original = Me.mMeetingSegmentID
			Me.mOriginWorkItemID_Original = Me.mOriginWorkItemID
			Me.mOriginTargetMeeting_Original = Me.mOriginTargetMeeting
			Me.mOriginCategoryID_Original = Me.mOriginCategoryID
			Me.mOriginDepartmentID_Original = Me.mOriginDepartmentID
			Me.mOriginMinutesItemID_Original = Me.mOriginMinutesItemID
			Me.mResolutionApprovalStatusID_Original = Me.mResolutionApprovalStatusID
			Me.mUpdated_Original = Me.mUpdated
			Me.mUpdatedUserID_Original = Me.mUpdatedUserID
			Me.mStatusUpdated_Original = Me.mStatusUpdated
			Me.mStatusUpdatedUserID_Original = Me.mStatusUpdatedUserID
			Me.mStatusUpdatedConnectionID_Original = Me.mStatusUpdatedConnectionID
			Me.mComment_Original = Me.mComment
		End Sub

		''' <summary>
		''' The _Original field is the baseline that HasChangesEX compares against; the setter and
		''' AcceptChanges are what write it.
		''' </summary>
		Private mResolutionApprovalID As Int64
		Private mResolutionApprovalID_Original As Int64
		Public Property ResolutionApprovalID() As Int64
			Get
				Return mResolutionApprovalID
			End Get
			Set(ByVal Value As Int64)
				mResolutionApprovalID = Value
				' The current value is always set; the baseline follows only while tracking is
				' off. Example: with tracking off, setting 7 leaves current 7 and original 7,
				' unchanged; with tracking on, setting 8 leaves original 7, so HasChangesEX is
				' True; setting 7 again makes the row unchanged, because values are compared, not
				' a history of writes.
				If (Not Me.TrackChanges) Then
					mResolutionApprovalID_Original = Value
				End If
			End Set
		End Property

		Private mResolutionID As Int32
		Private mResolutionID_Original As Int32
		Public Property ResolutionID() As Int32
			Get
				Return mResolutionID
			End Get
			Set(ByVal Value As Int32)
				mResolutionID = Value
				If (Not Me.TrackChanges) Then
					mResolutionID_Original = Value
				End If
			End Set
		End Property

		Private mAttachmentID As Int64?
		Private mAttachmentID_Original As Int64?
		Public Property AttachmentID() As Int64?
			Get
				Return mAttachmentID
			End Get
			Set(ByVal Value As Int64?)
				mAttachmentID = Value
				If (Not Me.TrackChanges) Then
					mAttachmentID_Original = Value
				End If
			End Set
		End Property
		''' <summary>
		''' Reads only the current value; the original may still hold a number, which is how
		''' clearing the field shows up in HasChangesEX.
		''' </summary>
		Public ReadOnly Property IsAttachmentIDNull() As Boolean
			Get
				Return Not mAttachmentID.HasValue
			End Get
		End Property

		''' <summary>
		''' Byte holds 0 to 255, so a caller converting a wider number into this property gets an
		''' OverflowException when VB's default overflow checks are on.
		''' </summary>
		Private mStageNum As Byte
		Private mStageNum_Original As Byte
		Public Property StageNum() As Byte
			Get
				Return mStageNum
			End Get
			Set(ByVal Value As Byte)
				mStageNum = Value
				If (Not Me.TrackChanges) Then
					mStageNum_Original = Value
				End If
			End Set
		End Property

		Private mWorkItemTypeID As Byte
		Private mWorkItemTypeID_Original As Byte
		Public Property WorkItemTypeID() As Byte
			Get
				Return mWorkItemTypeID
			End Get
			Set(ByVal Value As Byte)
				mWorkItemTypeID = Value
				If (Not Me.TrackChanges) Then
					mWorkItemTypeID_Original = Value
				End If
			End Set
		End Property

		Private mDescription As String
		Private mDescription_Original As String
		Public Property Description() As String
			Get
				Return mDescription
			End Get
			Set(ByVal Value As String)
				mDescription = Value
				If (Not Me.TrackChanges) Then
					mDescription_Original = Value
				End If
			End Set
		End Property

		Private mInstructions As String
		Private mInstructions_Original As String
		Public Property Instructions() As String
			Get
				Return mInstructions
			End Get
			Set(ByVal Value As String)
				mInstructions = Value
				If (Not Me.TrackChanges) Then
					mInstructions_Original = Value
				End If
			End Set
		End Property
		''' <summary>
		''' Tests only for Nothing, so an assigned empty string reports False here.
		''' </summary>
		Public ReadOnly Property IsInstructionsNull() As Boolean
			Get
				Return (mInstructions Is Nothing)
			End Get
		End Property

		Private mDepartmentID As Int32?
		Private mDepartmentID_Original As Int32?
		Public Property DepartmentID() As Int32?
			Get
				Return mDepartmentID
			End Get
			Set(ByVal Value As Int32?)
				mDepartmentID = Value
				If (Not Me.TrackChanges) Then
					mDepartmentID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsDepartmentIDNull() As Boolean
			Get
				Return Not mDepartmentID.HasValue
			End Get
		End Property

		Private mUserID As Int32?
		Private mUserID_Original As Int32?
		Public Property UserID() As Int32?
			Get
				Return mUserID
			End Get
			Set(ByVal Value As Int32?)
				mUserID = Value
				If (Not Me.TrackChanges) Then
					mUserID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsUserIDNull() As Boolean
			Get
				Return Not mUserID.HasValue
			End Get
		End Property

		''' <summary>
		''' Nothing here means no due date is set; IsDueDateNull and HasChangesEX both read that
		''' state.
		''' </summary>
		Private mDueDate As Date?
		Private mDueDate_Original As Date?
		Public Property DueDate() As Date?
			Get
				Return mDueDate
			End Get
			Set(ByVal Value As Date?)
				mDueDate = Value
				If (Not Me.TrackChanges) Then
					mDueDate_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsDueDateNull() As Boolean
			Get
				Return Not mDueDate.HasValue
			End Get
		End Property

		Private mMeetingID As Int32?
		Private mMeetingID_Original As Int32?
		Public Property MeetingID() As Int32?
			Get
				Return mMeetingID
			End Get
			Set(ByVal Value As Int32?)
				mMeetingID = Value
				If (Not Me.TrackChanges) Then
					mMeetingID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsMeetingIDNull() As Boolean
			Get
				Return Not mMeetingID.HasValue
			End Get
		End Property

		''' <summary>
		''' Three states: True, False and Nothing. A move to or from Nothing is reported by
		''' HasChangesEX.
		''' </summary>
		Private mMeetingFixed As Boolean?
		Private mMeetingFixed_Original As Boolean?
		Public Property MeetingFixed() As Boolean?
			Get
				Return mMeetingFixed
			End Get
			Set(ByVal Value As Boolean?)
				mMeetingFixed = Value
				If (Not Me.TrackChanges) Then
					mMeetingFixed_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsMeetingFixedNull() As Boolean
			Get
				Return Not mMeetingFixed.HasValue
			End Get
		End Property

		Private mMeetingSegmentID As Int32?
		Private mMeetingSegmentID_Original As Int32?
		Public Property MeetingSegmentID() As Int32?
			Get
				Return mMeetingSegmentID
			End Get
			Set(ByVal Value As Int32?)
				mMeetingSegmentID = Value
				If (Not Me.TrackChanges) Then
					mMeetingSegmentID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsMeetingSegmentIDNull() As Boolean
			Get
				Return Not mMeetingSegmentID.HasValue
			End Get
		End Property

		Private mOriginWorkItemID As Int32?
		Private mOriginWorkItemID_Original As Int32?
		Public Property OriginWorkItemID() As Int32?
			Get
				Return mOriginWorkItemID
			End Get
			Set(ByVal Value As Int32?)
				mOriginWorkItemID = Value
				If (Not Me.TrackChanges) Then
					mOriginWorkItemID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsOriginWorkItemIDNull() As Boolean
			Get
				Return Not mOriginWorkItemID.HasValue
			End Get
		End Property

		Private mOriginTargetMeeting As Boolean?
		Private mOriginTargetMeeting_Original As Boolean?
		Public Property OriginTargetMeeting() As Boolean?
			Get
				Return mOriginTargetMeeting
			End Get
			Set(ByVal Value As Boolean?)
				mOriginTargetMeeting = Value
				If (Not Me.TrackChanges) Then
					mOriginTargetMeeting_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsOriginTargetMeetingNull() As Boolean
			Get
				Return Not mOriginTargetMeeting.HasValue
			End Get
		End Property

		Private mOriginCategoryID As Int32?
		Private mOriginCategoryID_Original As Int32?
		Public Property OriginCategoryID() As Int32?
			Get
				Return mOriginCategoryID
			End Get
			Set(ByVal Value As Int32?)
				mOriginCategoryID = Value
				If (Not Me.TrackChanges) Then
					mOriginCategoryID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsOriginCategoryIDNull() As Boolean
			Get
				Return Not mOriginCategoryID.HasValue
			End Get
		End Property

		Private mOriginDepartmentID As Int32?
		Private mOriginDepartmentID_Original As Int32?
		Public Property OriginDepartmentID() As Int32?
			Get
				Return mOriginDepartmentID
			End Get
			Set(ByVal Value As Int32?)
				mOriginDepartmentID = Value
				If (Not Me.TrackChanges) Then
					mOriginDepartmentID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsOriginDepartmentIDNull() As Boolean
			Get
				Return Not mOriginDepartmentID.HasValue
			End Get
		End Property

		Private mOriginMinutesItemID As Int64?
		Private mOriginMinutesItemID_Original As Int64?
		Public Property OriginMinutesItemID() As Int64?
			Get
				Return mOriginMinutesItemID
			End Get
			Set(ByVal Value As Int64?)
				mOriginMinutesItemID = Value
				If (Not Me.TrackChanges) Then
					mOriginMinutesItemID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsOriginMinutesItemIDNull() As Boolean
			Get
				Return Not mOriginMinutesItemID.HasValue
			End Get
		End Property

		''' <summary>
		''' Declared Byte, the same type as the key of ResolutionApprovalStatusRow, so any value
		''' held here fits that key's 0 to 255 range.
		''' </summary>
		Private mResolutionApprovalStatusID As Byte
		Private mResolutionApprovalStatusID_Original As Byte
		Public Property ResolutionApprovalStatusID() As Byte
			Get
				Return mResolutionApprovalStatusID
			End Get
			Set(ByVal Value As Byte)
				mResolutionApprovalStatusID = Value
				If (Not Me.TrackChanges) Then
					mResolutionApprovalStatusID_Original = Value
				End If
			End Set
		End Property

		Private mUpdated As Date
		Private mUpdated_Original As Date
		Public Property Updated() As Date
			Get
				Return mUpdated
			End Get
			Set(ByVal Value As Date)
				mUpdated = Value
				If (Not Me.TrackChanges) Then
					mUpdated_Original = Value
				End If
			End Set
		End Property

		Private mUpdatedUserID As Int32
		Private mUpdatedUserID_Original As Int32
		Public Property UpdatedUserID() As Int32
			Get
				Return mUpdatedUserID
			End Get
			Set(ByVal Value As Int32)
				mUpdatedUserID = Value
				If (Not Me.TrackChanges) Then
					mUpdatedUserID_Original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' Unlike Updated, this Date is nullable, so a row can carry no status time at all and
		''' IsStatusUpdatedNull then returns True.
		''' </summary>
		Private mStatusUpdated As Date?
		Private mStatusUpdated_Original As Date?
		Public Property StatusUpdated() As Date?
			Get
				Return mStatusUpdated
			End Get
			Set(ByVal Value As Date?)
				mStatusUpdated = Value
				If (Not Me.TrackChanges) Then
					mStatusUpdated_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsStatusUpdatedNull() As Boolean
			Get
				Return Not mStatusUpdated.HasValue
			End Get
		End Property

		Private mStatusUpdatedUserID As Int32?
		Private mStatusUpdatedUserID_Original As Int32?
		Public Property StatusUpdatedUserID() As Int32?
			Get
				Return mStatusUpdatedUserID
			End Get
			Set(ByVal Value As Int32?)
				mStatusUpdatedUserID = Value
				If (Not Me.TrackChanges) Then
					mStatusUpdatedUserID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsStatusUpdatedUserIDNull() As Boolean
			Get
				Return Not mStatusUpdatedUserID.HasValue
			End Get
		End Property

		''' <summary>
		''' Int64? like AttachmentID and OriginMinutesItemID, while the other nullable IDs in this
		''' row are Int32?.
		''' </summary>
		Private mStatusUpdatedConnectionID As Int64?
		Private mStatusUpdatedConnectionID_Original As Int64?
		Public Property StatusUpdatedConnectionID() As Int64?
			Get
				Return mStatusUpdatedConnectionID
			End Get
			Set(ByVal Value As Int64?)
				mStatusUpdatedConnectionID = Value
				If (Not Me.TrackChanges) Then
					mStatusUpdatedConnectionID_Original = Value
				End If
			End Set
		End Property
		Public ReadOnly Property IsStatusUpdatedConnectionIDNull() As Boolean
			Get
				Return Not mStatusUpdatedConnectionID.HasValue
			End Get
		End Property

		Private mComment As String
		Private mComment_Original As String
		Public Property Comment() As String
			Get
				Return mComment
			End Get
			Set(ByVal Value As String)
				mComment = Value
				If (Not Me.TrackChanges) Then
					mComment_Original = Value
				End If
			End Set
		End Property
		''' <summary>
		''' Like IsInstructionsNull, true only for Nothing, not for an empty string.
		''' </summary>
		Public ReadOnly Property IsCommentNull() As Boolean
			Get
				Return (mComment Is Nothing)
			End Get
		End Property

	End Class

	<Serializable()> Partial Public Class ResolutionApprovalStatusRow
		Inherits LiteRow

		''' <summary>
		''' The key is a Byte, so the ID assigned here must fit 0 to 255; the same TrackChanges rule
		''' as in the approval row decides whether the original keeps the old ID.
		''' </summary>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)
			ResolutionApprovalStatusID = oPool.GetNextFreeNewRecordID(Of ResolutionApprovalStatusRow)()
		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mResolutionApprovalStatusID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				' The Byte key is converted implicitly to its digits, for example 3 gives "3".
				Return mResolutionApprovalStatusID
			End Get
		End Property

		''' <summary>
		''' Every field in this row is non-nullable except the String name, so plain &lt;&gt;
		''' suffices and Nullable.Equals is not needed.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If (Me.mResolutionApprovalStatusID <> Me.mResolutionApprovalStatusID_Original) Then Return True
				' The name comparison ignores case under Option Compare Text, so renaming
				' "Approved" to "approved" is not reported.
				If (Me.mResolutionApprovalStatusName <> Me.mResolutionApprovalStatusName_Original) Then Return True
				If (Me.mSort <> Me.mSort_Original) Then Return True
				If (Me.mFinal <> Me.mFinal_Original) Then Return True
				Return False
			End Get
		End Property

		''' <summary>
		''' Copies all four fields compared in HasChangesEX, so the property returns False right
		''' after this call.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			Me.mResolutionApprovalStatusID_Original = Me.mResolutionApprovalStatusID
			Me.mResolutionApprovalStatusName_Original = Me.mResolutionApprovalStatusName
			Me.mSort_Original = Me.mSort
			Me.mFinal_Original = Me.mFinal
		End Sub

		Private mResolutionApprovalStatusID As Byte
		Private mResolutionApprovalStatusID_Original As Byte
		Public Property ResolutionApprovalStatusID() As Byte
			Get
				Return mResolutionApprovalStatusID
			End Get
			Set(ByVal Value As Byte)
				mResolutionApprovalStatusID = Value
				If (Not Me.TrackChanges) Then
					mResolutionApprovalStatusID_Original = Value
				End If
			End Set
		End Property

		Private mResolutionApprovalStatusName As String
		Private mResolutionApprovalStatusName_Original As String
		Public Property ResolutionApprovalStatusName() As String
			Get
				Return mResolutionApprovalStatusName
			End Get
			Set(ByVal Value As String)
				mResolutionApprovalStatusName = Value
				If (Not Me.TrackChanges) Then
					mResolutionApprovalStatusName_Original = Value
				End If
			End Set
		End Property

		Private mSort As Byte
		Private mSort_Original As Byte
		Public Property Sort() As Byte
			Get
				Return mSort
			End Get
			Set(ByVal Value As Byte)
				mSort = Value
				If (Not Me.TrackChanges) Then
					mSort_Original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' A plain Boolean with no Nothing state, unlike the Boolean? fields of the approval row.
		''' </summary>
		Private mFinal As Boolean
		Private mFinal_Original As Boolean
		Public Property Final() As Boolean
			Get
				Return mFinal
			End Get
			Set(ByVal Value As Boolean)
				mFinal = Value
				If (Not Me.TrackChanges) Then
					mFinal_Original = Value
				End If
			End Set
		End Property

	End Class

	<Serializable()> Partial Public Class ResolutionBudgetLineRow
		Inherits LiteRow

		''' <summary>
		''' Assigns through the ResolutionBudgetLineID setter, so with TrackChanges on the row
		''' reports a change until AcceptChanges.
		''' </summary>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)
			ResolutionBudgetLineID = oPool.GetNextFreeNewRecordID(Of ResolutionBudgetLineRow)()
		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mResolutionBudgetLineID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mResolutionBudgetLineID
			End Get
		End Property

		''' <summary>
		''' Checks all seven fields with &lt;&gt;; Memo is the only reference type and is compared
		''' as text, ignoring case.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If (Me.mResolutionBudgetLineID <> Me.mResolutionBudgetLineID_Original) Then Return True
				If (Me.mResolutionID <> Me.mResolutionID_Original) Then Return True
				If (Me.mLineNum <> Me.mLineNum_Original) Then Return True
				If (Me.mBudgetSourceID <> Me.mBudgetSourceID_Original) Then Return True
				If (Me.mMemo <> Me.mMemo_Original) Then Return True
				' Decimal <> compares numeric value and ignores scale, so changing 10.5 to 10.50
				' is not reported.
				If (Me.mAmount <> Me.mAmount_Original) Then Return True
				If (Me.mTiming <> Me.mTiming_Original) Then Return True
				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			Me.mResolutionBudgetLineID_Original = Me.mResolutionBudgetLineID
			Me.mResolutionID_Original = Me.mResolutionID
			Me.mLineNum_Original = Me.mLineNum
			Me.mBudgetSourceID_Original = Me.mBudgetSourceID
			Me.mMemo_Original = Me.mMemo
			Me.mAmount_Original = Me.mAmount
			Me.mTiming_Original = Me.mTiming
		End Sub

		Private mResolutionBudgetLineID As Int64
		Private mResolutionBudgetLineID_Original As Int64
		Public Property ResolutionBudgetLineID() As Int64
			Get
				Return mResolutionBudgetLineID
			End Get
			Set(ByVal Value As Int64)
				mResolutionBudgetLineID = Value
				If (Not Me.TrackChanges) Then
					mResolutionBudgetLineID_Original = Value
				End If
			End Set
		End Property

		Private mResolutionID As Int32
		Private mResolutionID_Original As Int32
		Public Property ResolutionID() As Int32
			Get
				Return mResolutionID
			End Get
			Set(ByVal Value As Int32)
				mResolutionID = Value
				If (Not Me.TrackChanges) Then
					mResolutionID_Original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' Int16 holds -32768 to 32767, which bounds the line numbers one resolution can use.
		''' </summary>
		Private mLineNum As Int16
		Private mLineNum_Original As Int16
		Public Property LineNum() As Int16
			Get
				Return mLineNum
			End Get
			Set(ByVal Value As Int16)
				mLineNum = Value
				If (Not Me.TrackChanges) Then
					mLineNum_Original = Value
				End If
			End Set
		End Property

		Private mBudgetSourceID As Int32
		Private mBudgetSourceID_Original As Int32
		Public Property BudgetSourceID() As Int32
			Get
				Return mBudgetSourceID
			End Get
			Set(ByVal Value As Int32)
				mBudgetSourceID = Value
				If (Not Me.TrackChanges) Then
					mBudgetSourceID_Original = Value
				End If
			End Set
		End Property

		Private mMemo As String
		Private mMemo_Original As String
		Public Property Memo() As String
			Get
				Return mMemo
			End Get
			Set(ByVal Value As String)
				mMemo = Value
				If (Not Me.TrackChanges) Then
					mMemo_Original = Value
				End If
			End Set
		End Property
		''' <summary>
		''' True only when Memo is Nothing; an empty Memo string reports False.
		''' </summary>
		Public ReadOnly Property IsMemoNull() As Boolean
			Get
				Return (mMemo Is Nothing)
			End Get
		End Property

		Private mAmount As Decimal
		Private mAmount_Original As Decimal
		Public Property Amount() As Decimal
			Get
				Return mAmount
			End Get
			Set(ByVal Value As Decimal)
				mAmount = Value
				If (Not Me.TrackChanges) Then
					mAmount_Original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' A plain Date, so an unset Timing is Date.MinValue and HasChangesEX compares it like any
		''' other date.
		''' </summary>
		Private mTiming As Date
		Private mTiming_Original As Date
		Public Property Timing() As Date
			Get
				Return mTiming
			End Get
			Set(ByVal Value As Date)
				mTiming = Value
				If (Not Me.TrackChanges) Then
					mTiming_Original = Value
				End If
			End Set
		End Property

	End Class

End Namespace
