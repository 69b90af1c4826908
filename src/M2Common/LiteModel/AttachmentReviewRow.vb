' Holds one attachment review record as pairs of fields, each a current value and the value last
' accepted. Every column setter writes the current field and, while TrackChanges is False, the
' matching original as well, so a row filled with tracking off starts with no pending changes.
' HasChangesEX compares every pair, and AcceptChanges copies each current value over its original
' to make the present state the new baseline. SetNewID takes the next free ID from the pool and
' routes it through the AttachmentReviewID setter, and IDNumber and IDString both read that ID.
' Option Compare Text makes every string comparison in this class ignore letter case.
Option Compare Text

Namespace LiteModel
	''' <summary>
	''' This object represents the properties and methods of a AttachmentReviewRow.
	''' </summary>
	<System.Serializable()> _
	Public Class AttachmentReviewRow
		Inherits LiteRow

#Region "Class Data"

		''' <summary>
		''' Each column keeps two fields: the live value returned by its property, and an _Original
		''' copy used as the baseline for change detection. The two match until a tracked set
		''' changes the live value, and match again once AcceptChanges runs.
		''' </summary>
		Private mAttachmentReviewID As Int64
		Private mAttachmentReviewID_Original As Int64
		Private mAttachmentID As Int64
		Private mAttachmentID_Original As Int64
		Private mDescription As String
		Private mDescription_Original As String
		Private mInstructions As String
		Private mInstructions_Original As String
		''' <summary>
		''' For the Nullable columns, a missing value (HasValue False) stands for null. The IsXNull
		''' properties below read that state, and the change check compares these fields with Equals
		''' rather than the equality operator.
		''' </summary>
		Private mDepartmentID As Nullable(Of Int32)
		Private mDepartmentID_Original As Nullable(Of Int32)
		Private mUserID As Nullable(Of Int32)
		Private mUserID_Original As Nullable(Of Int32)
		Private mDueDate As Nullable(Of DateTime)
		Private mDueDate_Original As Nullable(Of DateTime)
		Private mAttachmentReviewStatusID As Byte
		Private mAttachmentReviewStatusID_Original As Byte
		Private mUpdated As DateTime
		Private mUpdated_Original As DateTime
		Private mUpdatedUserID As Int32
		Private mUpdatedUserID_Original As Int32
		Private mStatusUpdated As Nullable(Of DateTime)
		Private mStatusUpdated_Original As Nullable(Of DateTime)
		Private mStatusUpdatedUserID As Nullable(Of Int32)
		Private mStatusUpdatedUserID_Original As Nullable(Of Int32)
		Private mStatusUpdatedConnectionID As Nullable(Of Int64)
		Private mStatusUpdatedConnectionID_Original As Nullable(Of Int64)
		Private mComment As String
		Private mComment_Original As String

#End Region

#Region "New Overrides"

		''' <summary>
		''' Set a new unique ID for an AttachmentReviewRow
		''' </summary>
		''' <param name="oPool">The pool currently being used</param>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)

			' Assigning through the property rather than the field means the new ID also becomes
			' the original when TrackChanges is False, so it is not reported as a change. With
			' tracking on, HasChangesEX reports the new ID until AcceptChanges runs.
			Me.AttachmentReviewID = oPool.GetNextFreeNewRecordID(Of AttachmentReviewRow)()

		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mAttachmentReviewID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				' The Int64 key is converted implicitly to its decimal text, so an ID of 1024
				' yields "1024".
				Return mAttachmentReviewID
			End Get
		End Property

#End Region

#Region "HasChanges Override"

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				' Checks run in column order and return at the first difference, so later columns
				' are not examined once one differs.
				If mAttachmentReviewID <> mAttachmentReviewID_Original Then Return True
				If mAttachmentID <> mAttachmentID_Original Then Return True
				' Under Option Compare Text this comparison ignores letter case, so editing
				' "draft" to "Draft" is not reported as a change. The same holds for Instructions
				' and Comment.
				If mDescription <> mDescription_Original Then Return True
				If mInstructions <> mInstructions_Original Then Return True
				' Equals is used instead of <> because <> on two Nullable values yields Nothing
				' when either side is empty. If treats Nothing as False, so a change from null to
				' a value would be missed. Equals counts two empty values as equal and an empty
				' value against a set one as different.
				If Not mDepartmentID.Equals(mDepartmentID_Original) Then Return True
				If Not mUserID.Equals(mUserID_Original) Then Return True
				If Not mDueDate.Equals(mDueDate_Original) Then Return True
				If mAttachmentReviewStatusID <> mAttachmentReviewStatusID_Original Then Return True
				' DateTime inequality compares ticks only, so a change that alters only the Kind
				' of the value is not reported.
				If mUpdated <> mUpdated_Original Then Return True
				If mUpdatedUserID <> mUpdatedUserID_Original Then Return True
				If Not mStatusUpdated.Equals(mStatusUpdated_Original) Then Return True
				If Not mStatusUpdatedUserID.Equals(mStatusUpdatedUserID_Original) Then Return True
				If Not mStatusUpdatedConnectionID.Equals(mStatusUpdatedConnectionID_Original) Then Return True
				If mComment <> mComment_Original Then Return True

				' Reached only when every pair matches, including a row whose tracked sets put
				' each column back to its original value.
				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			' Copying every current value over its original makes HasChangesEX return False until
			' the next tracked set. A column left out here would keep reporting its old
			' difference.
			mAttachmentReviewID_Original = mAttachmentReviewID
			mAttachmentID_Original = mAttachmentID
			mDescription_Original = mDescription
			mInstructions_Original = mInstructions
			mDepartmentID_Original = mDepartmentID
			mUserID_Original = mUserID
			mDueDate_Original = mDueDate
			mAttachmentReviewStatusID_Original = mAttachmentReviewStatusID
			mUpdated_Original = mUpdated
			mUpdatedUserID_Original = mUpdatedUserID
			mStatusUpdated_Original = mStatusUpdated
			mStatusUpdatedUserID_Original = mStatusUpdatedUserID
			mStatusUpdatedConnectionID_Original = mStatusUpdatedConnectionID
			mComment_Original = mComment
		End Sub

#End Region

#Region "Columns"

		Public Property AttachmentReviewID() As Int64
			Get
				Return mAttachmentReviewID
			End Get
			Set(ByVal value As Int64)
				mAttachmentReviewID = value
				' With tracking off the set is treated as loading data, so the baseline moves with
				' the value. With tracking on only the current field changes, and HasChangesEX
				' sees the difference.
				If Not TrackChanges Then
					mAttachmentReviewID_Original = value
				End If
			End Set
		End Property

		Public Property AttachmentID() As Int64
			Get
				Return mAttachmentID
			End Get
			Set(ByVal value As Int64)
				mAttachmentID = value
				If Not TrackChanges Then
					mAttachmentID_Original = value
				End If
			End Set
		End Property

		Public Property Description() As String
			Get
				Return mDescription
			End Get
			Set(ByVal value As String)
				mDescription = value
				If Not TrackChanges Then
					mDescription_Original = value
				End If
			End Set
		End Property

		Public Property Instructions() As String
			Get
				Return mInstructions
			End Get
			Set(ByVal value As String)
				mInstructions = value
				If Not TrackChanges Then
					mInstructions_Original = value
				End If
			End Set
		End Property

		''' <summary>
		''' Tests only whether the string reference is Nothing.
		''' </summary>
		Public ReadOnly Property IsInstructionsNull() As Boolean
			Get
				Return (mInstructions Is Nothing)
			End Get
		End Property

		Public Property DepartmentID() As Nullable(Of Int32)
			Get
				Return mDepartmentID
			End Get
			Set(ByVal value As Nullable(Of Int32))
				mDepartmentID = value
				If Not TrackChanges Then
					mDepartmentID_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsDepartmentIDNull() As Boolean
			Get
				' True when DepartmentID holds no value, the nullable counterpart of the Nothing
				' test used for the string columns.
				Return Not mDepartmentID.HasValue
			End Get
		End Property

		Public Property UserID() As Nullable(Of Int32)
			Get
				Return mUserID
			End Get
			Set(ByVal value As Nullable(Of Int32))
				mUserID = value
				If Not TrackChanges Then
					mUserID_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsUserIDNull() As Boolean
			Get
				Return Not mUserID.HasValue
			End Get
		End Property

		Public Property DueDate() As Nullable(Of DateTime)
			Get
				Return mDueDate
			End Get
			Set(ByVal value As Nullable(Of DateTime))
				mDueDate = value
				If Not TrackChanges Then
					mDueDate_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsDueDateNull() As Boolean
			Get
				Return Not mDueDate.HasValue
			End Get
		End Property

		Public Property AttachmentReviewStatusID() As Byte
			Get
				Return mAttachmentReviewStatusID
			End Get
			Set(ByVal value As Byte)
				mAttachmentReviewStatusID = value
				If Not TrackChanges Then
					mAttachmentReviewStatusID_Original = value
				End If
			End Set
		End Property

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

		Public Property UpdatedUserID() As Int32
			Get
				Return mUpdatedUserID
			End Get
			Set(ByVal value As Int32)
				mUpdatedUserID = value
				If Not TrackChanges Then
					mUpdatedUserID_Original = value
				End If
			End Set
		End Property

		Public Property StatusUpdated() As Nullable(Of DateTime)
			Get
				Return mStatusUpdated
			End Get
			Set(ByVal value As Nullable(Of DateTime))
				mStatusUpdated = value
				If Not TrackChanges Then
					mStatusUpdated_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsStatusUpdatedNull() As Boolean
			Get
				Return Not mStatusUpdated.HasValue
			End Get
		End Property

		Public Property StatusUpdatedUserID() As Nullable(Of Int32)
			Get
				Return mStatusUpdatedUserID
			End Get
			Set(ByVal value As Nullable(Of Int32))
				mStatusUpdatedUserID = value
				If Not TrackChanges Then
					mStatusUpdatedUserID_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsStatusUpdatedUserIDNull() As Boolean
			Get
				Return Not mStatusUpdatedUserID.HasValue
			End Get
		End Property

		Public Property StatusUpdatedConnectionID() As Nullable(Of Int64)
			Get
				Return mStatusUpdatedConnectionID
			End Get
			Set(ByVal value As Nullable(Of Int64))
				mStatusUpdatedConnectionID = value
				If Not TrackChanges Then
					mStatusUpdatedConnectionID_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsStatusUpdatedConnectionIDNull() As Boolean
			Get
				Return Not mStatusUpdatedConnectionID.HasValue
			End Get
		End Property

		Public Property Comment() As String
			Get
				Return mComment
			End Get
			Set(ByVal value As String)
				mComment = value
				If Not TrackChanges Then
					mComment_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsCommentNull() As Boolean
			Get
				Return (mComment Is Nothing)
			End Get
		End Property

#End Region

	End Class

End Namespace
