' Holds one agenda item record's fields, each paired with an `_Original` snapshot of its last
' accepted value, so the row can tell whether it has been edited. Every property setter writes the
' current field and, while the inherited TrackChanges flag is off, writes the snapshot too, so
' loading values leaves the row unchanged. With tracking on, only the current field moves.
' HasChangesEX compares each field with its snapshot, and AcceptChanges copies every current value
' into its snapshot. SetNewID takes a new key from a DataPool. Option Compare Text makes `<>` on
' strings ignore letter case in this file.
Option Compare Text

Imports System

Namespace LiteModel
	''' <summary>
	''' The `_Original` snapshot fields are serialized along with the current values, so a
	''' serialized row keeps its changed or unchanged state.
	''' </summary>
	<Serializable()> _
	Public Class AgendaItemRow

		Inherits LiteRow

		#Region "Declarations"

		''' <summary>
		''' Each field below has an `_Original` twin of the same type. Adding a field means adding
		''' its twin, its setter logic, a comparison in HasChangesEX and a copy in AcceptChanges, or
		''' edits to it will go undetected.
		''' </summary>
		Private mAgendaItemID As Int64
		Private mAgendaItemID_Original As Int64
		Private mAgendaID As Int32
		Private mAgendaID_Original As Int32
		''' <summary>
		''' Nullable fields hold values that may be absent, and each has an Is...Null property that
		''' reads HasValue on the current value.
		''' </summary>
		Private mParentItemID As Nullable(Of Int64)
		Private mParentItemID_Original As Nullable(Of Int64)
		Private mItemNum As Int16
		Private mItemNum_Original As Int16
		Private mSort As Int16
		Private mSort_Original As Int16
		Private mDoNotNumber As Boolean
		Private mDoNotNumber_Original As Boolean
		Private mContinuousNumbering As Boolean
		Private mContinuousNumbering_Original As Boolean
		Private mOutlineFormatID As Byte
		Private mOutlineFormatID_Original As Byte
		Private mStart As Nullable(Of DateTime)
		Private mStart_Original As Nullable(Of DateTime)
		Private mDuration As Nullable(Of Int32)
		Private mDuration_Original As Nullable(Of Int32)
		Private mPageNum As Nullable(Of Int16)
		Private mPageNum_Original As Nullable(Of Int16)
		Private mPageNumAppendix As Nullable(Of Int16)
		Private mPageNumAppendix_Original As Nullable(Of Int16)
		Private mPageNumPublic As Nullable(Of Int16)
		Private mPageNumPublic_Original As Nullable(Of Int16)
		Private mPageNumPublicAppendix As Nullable(Of Int16)
		Private mPageNumPublicAppendix_Original As Nullable(Of Int16)
		Private mPageNumBoard As Nullable(Of Int16)
		Private mPageNumBoard_Original As Nullable(Of Int16)
		Private mPageNumBoardAppendix As Nullable(Of Int16)
		Private mPageNumBoardAppendix_Original As Nullable(Of Int16)
		Private mPageNumStaff As Nullable(Of Int16)
		Private mPageNumStaff_Original As Nullable(Of Int16)
		Private mPageNumStaffAppendix As Nullable(Of Int16)
		Private mPageNumStaffAppendix_Original As Nullable(Of Int16)
		Private mMinutesItemTypeID As Byte
		Private mMinutesItemTypeID_Original As Byte
		Private mResolutionID As Nullable(Of Int32)
		Private mResolutionID_Original As Nullable(Of Int32)
		Private mPublicHearingID As Nullable(Of Int32)
		Private mPublicHearingID_Original As Nullable(Of Int32)
		Private mCommunicationID As Nullable(Of Int32)
		Private mCommunicationID_Original As Nullable(Of Int32)
		Private mAcceptMinutesID As Nullable(Of Int32)
		Private mAcceptMinutesID_Original As Nullable(Of Int32)
		Private mAttachmentID As Nullable(Of Int64)
		Private mAttachmentID_Original As Nullable(Of Int64)
		Private mSpeakerSignupID As Nullable(Of Int32)
		Private mSpeakerSignupID_Original As Nullable(Of Int32)
		''' <summary>
		''' The string fields may hold Nothing, which is kept distinct from an empty string by their
		''' Is...Null properties.
		''' </summary>
		Private mTitle As String
		Private mTitle_Original As String
		Private mGUIExpanded As Boolean
		Private mGUIExpanded_Original As Boolean
		Private mFileFormat As String
		Private mFileFormat_Original As String
		Private mFileUpdated As Nullable(Of DateTime)
		Private mFileUpdated_Original As Nullable(Of DateTime)
		Private mTagID As Nullable(Of Int16)
		Private mTagID_Original As Nullable(Of Int16)

		#End Region

		''' <summary>
		''' Only the base constructor runs, so every field and its snapshot start at the type
		''' default (0, False or Nothing) and a fresh row compares as unchanged.
		''' </summary>
		Public Sub New()
			MyBase.New()

		End Sub

		''' <summary>
		''' The ID is assigned through the AgendaItemID property, so the snapshot follows only if
		''' TrackChanges is off at call time; with tracking on, the new ID itself counts as a
		''' pending change.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			AgendaItemID = oPool.GetNextFreeNewRecordID(Of AgendaItemRow)()
		End Sub

		''' <summary>
		''' Returns the raw Int64 key, which is the same value AgendaItemID exposes.
		''' </summary>
		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mAgendaItemID
			End Get
		End Property

		''' <summary>
		''' The Int64 is converted to String implicitly on return, using current-culture formatting
		''' without group separators; for example, 1234 becomes "1234".
		''' </summary>
		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mAgendaItemID
			End Get
		End Property

		''' <summary>
		''' Stops at the first field that differs from its snapshot. The order of checks affects
		''' only how soon it returns, not the result. Right after AcceptChanges it returns False
		''' until a tracked setter changes a value.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get

				If mAgendaItemID <> mAgendaItemID_original Then Return True
				If mAgendaID <> mAgendaID_original Then Return True
				' Nullable.Equals counts two empty values as equal, an empty and a filled value as
				' different, and otherwise compares the values, so a parent going from Nothing to
				' 5 is reported as a change.
				If Not Nullable.Equals(mParentItemID, mParentItemID_original) Then Return True
				If mItemNum <> mItemNum_original Then Return True
				If mSort <> mSort_original Then Return True
				If mDoNotNumber <> mDoNotNumber_original Then Return True
				If mContinuousNumbering <> mContinuousNumbering_original Then Return True
				If mOutlineFormatID <> mOutlineFormatID_original Then Return True
				If mStart <> mStart_original Then Return True
				If mDuration <> mDuration_original Then Return True
				If mPageNum <> mPageNum_original Then Return True
				If mPageNumAppendix <> mPageNumAppendix_original Then Return True
				If mPageNumPublic <> mPageNumPublic_original Then Return True
				If mPageNumPublicAppendix <> mPageNumPublicAppendix_original Then Return True
				If mPageNumBoard <> mPageNumBoard_original Then Return True
				If mPageNumBoardAppendix <> mPageNumBoardAppendix_original Then Return True
				If mPageNumStaff <> mPageNumStaff_original Then Return True
				If mPageNumStaffAppendix <> mPageNumStaffAppendix_original Then Return True
				If mMinutesItemTypeID <> mMinutesItemTypeID_original Then Return True
				If mResolutionID <> mResolutionID_original Then Return True
				If mPublicHearingID <> mPublicHearingID_original Then Return True
				If mCommunicationID <> mCommunicationID_original Then Return True
				If mAcceptMinutesID <> mAcceptMinutesID_original Then Return True
				If mAttachmentID <> mAttachmentID_original Then Return True
				If mSpeakerSignupID <> mSpeakerSignupID_original Then Return True
				' Option Compare Text makes the FileFormat comparison case-insensitive. The title
				' is compared ordinally, so changing it only in letter case, for example "Budget"
				' to "BUDGET", is reported as a change.
				If Not String.Equals(If(mTitle, String.Empty), If(mTitle_original, String.Empty), StringComparison.Ordinal) Then Return True
				If mGUIExpanded <> mGUIExpanded_original Then Return True
				' VB's string `<>` treats Nothing and "" as equal, so both a move from Nothing to
				' "" and a case-only change such as "PDF" to "pdf" are not reported. The title
				' comparison above likewise maps Nothing to String.Empty before comparing.
				If mFileFormat <> mFileFormat_original Then Return True
				If mFileUpdated <> mFileUpdated_original Then Return True
				If mTagID <> mTagID_original Then Return True

				' Reached only when none of the comparisons above found a difference.
				Return False

			End Get
		End Property

		''' <summary>
		''' Makes the current values the new baseline. It does not change TrackChanges, so later
		''' setters keep following whatever tracking mode is active.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			mAgendaItemID_original = mAgendaItemID
			mAgendaID_original = mAgendaID
			mParentItemID_original = mParentItemID
			mItemNum_original = mItemNum
			mSort_original = mSort
			mDoNotNumber_original = mDoNotNumber
			mContinuousNumbering_original = mContinuousNumbering
			mOutlineFormatID_original = mOutlineFormatID
			mStart_original = mStart
			mDuration_original = mDuration
			mPageNum_original = mPageNum
			mPageNumAppendix_original = mPageNumAppendix
			mPageNumPublic_original = mPageNumPublic
			mPageNumPublicAppendix_original = mPageNumPublicAppendix
			mPageNumBoard_original = mPageNumBoard
			mPageNumBoardAppendix_original = mPageNumBoardAppendix
			mPageNumStaff_original = mPageNumStaff
			mPageNumStaffAppendix_original = mPageNumStaffAppendix
			mMinutesItemTypeID_original = mMinutesItemTypeID
			mResolutionID_original = mResolutionID
			mPublicHearingID_original = mPublicHearingID
			mCommunicationID_original = mCommunicationID
			mAcceptMinutesID_original = mAcceptMinutesID
			mAttachmentID_original = mAttachmentID
			mSpeakerSignupID_original = mSpeakerSignupID
			mTitle_original = mTitle
			mGUIExpanded_original = mGUIExpanded
			mFileFormat_original = mFileFormat
			mFileUpdated_original = mFileUpdated
			mTagID_original = mTagID

		End Sub

		''' <summary>
		''' Every setter in this class follows the same rule. With tracking off, loading 5 sets both
		''' the field and the snapshot to 5. With tracking on, changing 5 to 7 leaves the snapshot
		''' at 5, so HasChangesEX is True. Setting it back to 5 makes it False again, because
		''' detection compares values rather than recording that a set happened.
		''' </summary>
		Public Property AgendaItemID() As Int64
			Get
				Return mAgendaItemID
			End Get
			Set(ByVal Value As Int64)
				mAgendaItemID = Value
				If Not Me.TrackChanges Then
					mAgendaItemID_original = Value
				End If
			End Set
		End Property

		Public Property AgendaID() As Int32
			Get
				Return mAgendaID
			End Get
			Set(ByVal Value As Int32)
				mAgendaID = Value
				If Not Me.TrackChanges Then
					mAgendaID_original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' Clearing this to Nothing while a value is held counts as a change, because HasChangesEX
		''' compares this field with Nullable.Equals.
		''' </summary>
		Public Property ParentItemID() As Nullable(Of Int64)
			Get
				Return mParentItemID
			End Get
			Set(ByVal Value As Nullable(Of Int64))
				mParentItemID = Value
				If Not Me.TrackChanges Then
					mParentItemID_original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' Reads the current value only; after clearing a tracked parent this is True while the
		''' snapshot may still hold the old ID.
		''' </summary>
		Public ReadOnly Property IsParentItemIDNull() As Boolean
			Get
				Return Not mParentItemID.HasValue
			End Get
		End Property

		''' <summary>
		''' Stored as Int16, so a wider integer outside -32768..32767 fails with an
		''' OverflowException when the caller converts it, before the setter runs.
		''' </summary>
		Public Property ItemNum() As Int16
			Get
				Return mItemNum
			End Get
			Set(ByVal Value As Int16)
				mItemNum = Value
				If Not Me.TrackChanges Then
					mItemNum_original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' Kept separate from ItemNum; the two are set and tracked independently, and neither
		''' setter adjusts the other.
		''' </summary>
		Public Property Sort() As Int16
			Get
				Return mSort
			End Get
			Set(ByVal Value As Int16)
				mSort = Value
				If Not Me.TrackChanges Then
					mSort_original = Value
				End If
			End Set
		End Property

		Public Property DoNotNumber() As Boolean
			Get
				Return mDoNotNumber
			End Get
			Set(ByVal Value As Boolean)
				mDoNotNumber = Value
				If Not Me.TrackChanges Then
					mDoNotNumber_original = Value
				End If
			End Set
		End Property

		Public Property ContinuousNumbering() As Boolean
			Get
				Return mContinuousNumbering
			End Get
			Set(ByVal Value As Boolean)
				mContinuousNumbering = Value
				If Not Me.TrackChanges Then
					mContinuousNumbering_original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' Byte range 0..255; an out-of-range value fails at conversion in the caller rather than
		''' here.
		''' </summary>
		Public Property OutlineFormatID() As Byte
			Get
				Return mOutlineFormatID
			End Get
			Set(ByVal Value As Byte)
				mOutlineFormatID = Value
				If Not Me.TrackChanges Then
					mOutlineFormatID_original = Value
				End If
			End Set
		End Property

		Public Property Start() As Nullable(Of DateTime)
			Get
				Return mStart
			End Get
			Set(ByVal Value As Nullable(Of DateTime))
				mStart = Value
				If Not Me.TrackChanges Then
					mStart_original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' Like every Is...Null property here, this reports the current value and not the snapshot.
		''' </summary>
		Public ReadOnly Property IsStartNull() As Boolean
			Get
				Return Not mStart.HasValue
			End Get
		End Property

		Public Property Duration() As Nullable(Of Int32)
			Get
				Return mDuration
			End Get
			Set(ByVal Value As Nullable(Of Int32))
				mDuration = Value
				If Not Me.TrackChanges Then
					mDuration_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsDurationNull() As Boolean
			Get
				Return Not mDuration.HasValue
			End Get
		End Property

		''' <summary>
		''' PageNum and the seven PageNum... properties after it are independent nullable Int16
		''' values, each with its own snapshot and null check; setting one never touches another.
		''' </summary>
		Public Property PageNum() As Nullable(Of Int16)
			Get
				Return mPageNum
			End Get
			Set(ByVal Value As Nullable(Of Int16))
				mPageNum = Value
				If Not Me.TrackChanges Then
					mPageNum_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsPageNumNull() As Boolean
			Get
				Return Not mPageNum.HasValue
			End Get
		End Property

		Public Property PageNumAppendix() As Nullable(Of Int16)
			Get
				Return mPageNumAppendix
			End Get
			Set(ByVal Value As Nullable(Of Int16))
				mPageNumAppendix = Value
				If Not Me.TrackChanges Then
					mPageNumAppendix_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsPageNumAppendixNull() As Boolean
			Get
				Return Not mPageNumAppendix.HasValue
			End Get
		End Property

		Public Property PageNumPublic() As Nullable(Of Int16)
			Get
				Return mPageNumPublic
			End Get
			Set(ByVal Value As Nullable(Of Int16))
				mPageNumPublic = Value
				If Not Me.TrackChanges Then
					mPageNumPublic_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsPageNumPublicNull() As Boolean
			Get
				Return Not mPageNumPublic.HasValue
			End Get
		End Property

		Public Property PageNumPublicAppendix() As Nullable(Of Int16)
			Get
				Return mPageNumPublicAppendix
			End Get
			Set(ByVal Value As Nullable(Of Int16))
				mPageNumPublicAppendix = Value
				If Not Me.TrackChanges Then
					mPageNumPublicAppendix_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsPageNumPublicAppendixNull() As Boolean
			Get
				Return Not mPageNumPublicAppendix.HasValue
			End Get
		End Property

		Public Property PageNumBoard() As Nullable(Of Int16)
			Get
				Return mPageNumBoard
			End Get
			Set(ByVal Value As Nullable(Of Int16))
				mPageNumBoard = Value
				If Not Me.TrackChanges Then
					mPageNumBoard_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsPageNumBoardNull() As Boolean
			Get
				Return Not mPageNumBoard.HasValue
			End Get
		End Property

		Public Property PageNumBoardAppendix() As Nullable(Of Int16)
			Get
				Return mPageNumBoardAppendix
			End Get
			Set(ByVal Value As Nullable(Of Int16))
				mPageNumBoardAppendix = Value
				If Not Me.TrackChanges Then
					mPageNumBoardAppendix_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsPageNumBoardAppendixNull() As Boolean
			Get
				Return Not mPageNumBoardAppendix.HasValue
			End Get
		End Property

		Public Property PageNumStaff() As Nullable(Of Int16)
			Get
				Return mPageNumStaff
			End Get
			Set(ByVal Value As Nullable(Of Int16))
				mPageNumStaff = Value
				If Not Me.TrackChanges Then
					mPageNumStaff_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsPageNumStaffNull() As Boolean
			Get
				Return Not mPageNumStaff.HasValue
			End Get
		End Property

		Public Property PageNumStaffAppendix() As Nullable(Of Int16)
			Get
				Return mPageNumStaffAppendix
			End Get
			Set(ByVal Value As Nullable(Of Int16))
				mPageNumStaffAppendix = Value
				If Not Me.TrackChanges Then
					mPageNumStaffAppendix_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsPageNumStaffAppendixNull() As Boolean
			Get
				Return Not mPageNumStaffAppendix.HasValue
			End Get
		End Property

		''' <summary>
		''' Not nullable, so it has no Is...Null property, and a new row holds 0 until a value is
		''' assigned.
		''' </summary>
		Public Property MinutesItemTypeID() As Byte
			Get
				Return mMinutesItemTypeID
			End Get
			Set(ByVal Value As Byte)
				mMinutesItemTypeID = Value
				If Not Me.TrackChanges Then
					mMinutesItemTypeID_original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' ResolutionID through SpeakerSignupID are each optional, and nothing in this class stops
		''' several of them from holding values at once.
		''' </summary>
		Public Property ResolutionID() As Nullable(Of Int32)
			Get
				Return mResolutionID
			End Get
			Set(ByVal Value As Nullable(Of Int32))
				mResolutionID = Value
				If Not Me.TrackChanges Then
					mResolutionID_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsResolutionIDNull() As Boolean
			Get
				Return Not mResolutionID.HasValue
			End Get
		End Property

		Public Property PublicHearingID() As Nullable(Of Int32)
			Get
				Return mPublicHearingID
			End Get
			Set(ByVal Value As Nullable(Of Int32))
				mPublicHearingID = Value
				If Not Me.TrackChanges Then
					mPublicHearingID_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsPublicHearingIDNull() As Boolean
			Get
				Return Not mPublicHearingID.HasValue
			End Get
		End Property

		Public Property CommunicationID() As Nullable(Of Int32)
			Get
				Return mCommunicationID
			End Get
			Set(ByVal Value As Nullable(Of Int32))
				mCommunicationID = Value
				If Not Me.TrackChanges Then
					mCommunicationID_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsCommunicationIDNull() As Boolean
			Get
				Return Not mCommunicationID.HasValue
			End Get
		End Property

		Public Property AcceptMinutesID() As Nullable(Of Int32)
			Get
				Return mAcceptMinutesID
			End Get
			Set(ByVal Value As Nullable(Of Int32))
				mAcceptMinutesID = Value
				If Not Me.TrackChanges Then
					mAcceptMinutesID_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsAcceptMinutesIDNull() As Boolean
			Get
				Return Not mAcceptMinutesID.HasValue
			End Get
		End Property

		''' <summary>
		''' Unlike the neighbouring Int32 IDs this one is Int64, so it must be read into a 64-bit
		''' variable to avoid a narrowing conversion.
		''' </summary>
		Public Property AttachmentID() As Nullable(Of Int64)
			Get
				Return mAttachmentID
			End Get
			Set(ByVal Value As Nullable(Of Int64))
				mAttachmentID = Value
				If Not Me.TrackChanges Then
					mAttachmentID_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsAttachmentIDNull() As Boolean
			Get
				Return Not mAttachmentID.HasValue
			End Get
		End Property

		Public Property SpeakerSignupID() As Nullable(Of Int32)
			Get
				Return mSpeakerSignupID
			End Get
			Set(ByVal Value As Nullable(Of Int32))
				mSpeakerSignupID = Value
				If Not Me.TrackChanges Then
					mSpeakerSignupID_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsSpeakerSignupIDNull() As Boolean
			Get
				Return Not mSpeakerSignupID.HasValue
			End Get
		End Property

		''' <summary>
		''' The value is stored as given, with no trimming or case change. Only an ordinal
		''' difference from the snapshot counts as an edit.
		''' </summary>
		Public Property Title() As String
			Get
				Return mTitle
			End Get
			Set(ByVal Value As String)
				mTitle = Value
				If Not Me.TrackChanges Then
					mTitle_original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' True only for Nothing; an empty title returns False here even though change detection
		''' treats Nothing and "" alike.
		''' </summary>
		Public ReadOnly Property IsTitleNull() As Boolean
			Get
				Return mTitle Is Nothing
			End Get
		End Property

		''' <summary>
		''' Tracked like the data fields, so expanding or collapsing an item while tracking is on
		''' makes HasChangesEX report a change.
		''' </summary>
		Public Property GUIExpanded() As Boolean
			Get
				Return mGUIExpanded
			End Get
			Set(ByVal Value As Boolean)
				mGUIExpanded = Value
				If Not Me.TrackChanges Then
					mGUIExpanded_original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' Stored as given, but change detection compares it without regard to letter case.
		''' </summary>
		Public Property FileFormat() As String
			Get
				Return mFileFormat
			End Get
			Set(ByVal Value As String)
				mFileFormat = Value
				If Not Me.TrackChanges Then
					mFileFormat_original = Value
				End If
			End Set
		End Property

		''' <summary>
		''' True only for Nothing; "" returns False, although "" and Nothing compare equal in
		''' HasChangesEX.
		''' </summary>
		Public ReadOnly Property IsFileFormatNull() As Boolean
			Get
				Return mFileFormat Is Nothing
			End Get
		End Property

		''' <summary>
		''' DateTime equality compares ticks and ignores Kind, so the same instant re-tagged as UTC
		''' or local with equal ticks is not a change.
		''' </summary>
		Public Property FileUpdated() As Nullable(Of DateTime)
			Get
				Return mFileUpdated
			End Get
			Set(ByVal Value As Nullable(Of DateTime))
				mFileUpdated = Value
				If Not Me.TrackChanges Then
					mFileUpdated_original = Value
				End If
			End Set
		End Property

		Public ReadOnly Property IsFileUpdatedNull() As Boolean
			Get
				Return Not mFileUpdated.HasValue
			End Get
		End Property

		''' <summary>
		''' Optional Int16 value, tracked and null-checked the same way as the page numbers.
		''' </summary>
		Public Property TagID() As Nullable(Of Int16)
			Get
				Return mTagID
			End Get
			Set(ByVal Value As Nullable(Of Int16))
				mTagID = Value
				If Not Me.TrackChanges Then
					mTagID_original = Value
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
