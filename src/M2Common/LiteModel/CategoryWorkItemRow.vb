' Holds one category work item record in memory and tracks whether it has been edited since it was
' loaded or last accepted. Every field has a current value and an _Original twin. The property
' setters write the current value, and while the inherited TrackChanges flag is off they write the
' original too, so loading data leaves the row unchanged. HasChangesEX compares each pair, and
' AcceptChanges copies current into original so the row is clean again. SetNewID draws the key
' from a DataPool, and IDNumber and IDString hand that key to the base class. Option Compare Text
' makes every string comparison here ignore letter case.
Option Compare Text

Namespace LiteModel
	''' <summary>
	''' Serializable puts every field into binary serialization, including the _Original twins, so a
	''' row serialized with pending edits still reports them after it is restored.
	''' </summary>
	<Serializable()>
	Public Class CategoryWorkItemRow
		Inherits LiteRow

		Sub New()
		End Sub
		''' <summary>
		''' Assigns through the CategoryWorkItemID property rather than the field. With TrackChanges
		''' off, the original ID follows and the row stays clean. With it on, the new ID alone makes
		''' HasChangesEX return True until AcceptChanges runs.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			CategoryWorkItemID = oPool.GetNextFreeNewRecordID(Of CategoryWorkItemRow)()
		End Sub
		''' <summary>
		''' The Integer key is widened to Long, and every Integer value fits, so nothing is lost.
		''' </summary>
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mCategoryWorkItemID
			End Get
		End Property
		''' <summary>
		''' The Integer key is converted implicitly to its decimal text, so an ID of 42 gives "42".
		''' </summary>
		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mCategoryWorkItemID	'serial 'guid
			End Get
		End Property
		''' <summary>
		''' Walks the field pairs in order and returns True at the first difference. Nullable.Equals
		''' counts two Nothing values as equal and Nothing against a value as different. String
		''' comparisons ignore case under Option Compare Text, and by Visual Basic string rules they
		''' treat Nothing and "" as equal. So changing Description from "Review" to "REVIEW", or
		''' from Nothing to "", is not reported as a change.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mCategoryWorkItemID <> mCategoryWorkItemID_Original Then Return True
				If Not Nullable.Equals(mResolutionCategoryID, mResolutionCategoryID_Original) Then Return True
				If Not Nullable.Equals(mFromDepartmentID, mFromDepartmentID_Original) Then Return True
				If Not Nullable.Equals(mProjectID, mProjectID_Original) Then Return True
				If Not Nullable.Equals(mFunctionalCategoryID, mFunctionalCategoryID_Original) Then Return True
				If Not Nullable.Equals(mLegiFileTypeID, mLegiFileTypeID_Original) Then Return True
				If mStageNum <> mStageNum_Original Then Return True
				If mWorkItemTypeID <> mWorkItemTypeID_Original Then Return True
				If mDescription <> mDescription_Original Then Return True
				If mInstructions <> mInstructions_Original Then Return True
				If Not Nullable.Equals(mDepartmentID, mDepartmentID_Original) Then Return True
				If Not Nullable.Equals(mUserID, mUserID_Original) Then Return True
				If mSpecialDestination <> mSpecialDestination_Original Then Return True
				If Not Nullable.Equals(mRelativeDueDate, mRelativeDueDate_Original) Then Return True
				Return False
			End Get
		End Property
		''' <summary>
		''' Makes the current values the new baseline, after which HasChangesEX returns False until
		''' a setter runs with TrackChanges on. A field added to the class needs a line here and a
		''' check in HasChangesEX to take part in change tracking.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			mCategoryWorkItemID_Original = mCategoryWorkItemID
			mResolutionCategoryID_Original = mResolutionCategoryID
			mFromDepartmentID_Original = mFromDepartmentID
			mProjectID_Original = mProjectID
			mFunctionalCategoryID_Original = mFunctionalCategoryID
			mLegiFileTypeID_Original = mLegiFileTypeID
			mStageNum_Original = mStageNum
			mWorkItemTypeID_Original = mWorkItemTypeID
			mDescription_Original = mDescription
			mInstructions_Original = mInstructions
			mDepartmentID_Original = mDepartmentID
			mUserID_Original = mUserID
			mSpecialDestination_Original = mSpecialDestination
			mRelativeDueDate_Original = mRelativeDueDate
		End Sub

		'--- fields -----------------------------------------------------------------

		Private mCategoryWorkItemID As Integer
		''' <summary>
		''' Holds the value last accepted or loaded, which HasChangesEX compares with the field
		''' above. Only the setter (while TrackChanges is off) and AcceptChanges write it.
		''' </summary>
		Private mCategoryWorkItemID_Original As Integer
		Public Property CategoryWorkItemID() As Integer
			Get
				Return mCategoryWorkItemID
			End Get
			Set(ByVal value As Integer)
				mCategoryWorkItemID = value
				' With TrackChanges off, the baseline moves with the value and no change is
				' recorded. With it on, only the current value moves, and that gap is what
				' HasChangesEX reports. The other setters follow the same rule.
				If Not TrackChanges Then mCategoryWorkItemID_Original = value
			End Set
		End Property

		Private mResolutionCategoryID As System.Nullable(Of Integer)
		Private mResolutionCategoryID_Original As System.Nullable(Of Integer)
		Public Property ResolutionCategoryID() As System.Nullable(Of Integer)
			Get
				Return mResolutionCategoryID
			End Get
			Set(ByVal value As System.Nullable(Of Integer))
				mResolutionCategoryID = value
				If Not TrackChanges Then mResolutionCategoryID_Original = value
			End Set
		End Property
		''' <summary>
		''' True when no resolution category is stored; the other Is...Null properties for Nullable
		''' fields work the same way through HasValue.
		''' </summary>
		Public ReadOnly Property IsResolutionCategoryIDNull() As Boolean
			Get
				Return Not mResolutionCategoryID.HasValue
			End Get
		End Property

		Private mFromDepartmentID As System.Nullable(Of Integer)
		Private mFromDepartmentID_Original As System.Nullable(Of Integer)
		Public Property FromDepartmentID() As System.Nullable(Of Integer)
			Get
				Return mFromDepartmentID
			End Get
			Set(ByVal value As System.Nullable(Of Integer))
				mFromDepartmentID = value
				If Not TrackChanges Then mFromDepartmentID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsFromDepartmentIDNull() As Boolean
			Get
				Return Not mFromDepartmentID.HasValue
			End Get
		End Property

		Private mProjectID As System.Nullable(Of Integer)
		Private mProjectID_Original As System.Nullable(Of Integer)
		Public Property ProjectID() As System.Nullable(Of Integer)
			Get
				Return mProjectID
			End Get
			Set(ByVal value As System.Nullable(Of Integer))
				mProjectID = value
				If Not TrackChanges Then mProjectID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsProjectIDNull() As Boolean
			Get
				Return Not mProjectID.HasValue
			End Get
		End Property

		Private mFunctionalCategoryID As System.Nullable(Of Integer)
		Private mFunctionalCategoryID_Original As System.Nullable(Of Integer)
		Public Property FunctionalCategoryID() As System.Nullable(Of Integer)
			Get
				Return mFunctionalCategoryID
			End Get
			Set(ByVal value As System.Nullable(Of Integer))
				mFunctionalCategoryID = value
				If Not TrackChanges Then mFunctionalCategoryID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsFunctionalCategoryIDNull() As Boolean
			Get
				Return Not mFunctionalCategoryID.HasValue
			End Get
		End Property

		Private mLegiFileTypeID As System.Nullable(Of Int16)
		Private mLegiFileTypeID_Original As System.Nullable(Of Int16)
		Public Property LegiFileTypeID() As System.Nullable(Of Int16)
			Get
				Return mLegiFileTypeID
			End Get
			Set(ByVal value As System.Nullable(Of Int16))
				mLegiFileTypeID = value
				If Not TrackChanges Then mLegiFileTypeID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsLegiFileTypeIDNull() As Boolean
			Get
				Return Not mLegiFileTypeID.HasValue
			End Get
		End Property

		Private mStageNum As Byte
		Private mStageNum_Original As Byte
		Public Property StageNum() As Byte
			Get
				Return mStageNum
			End Get
			Set(ByVal value As Byte)
				mStageNum = value
				If Not TrackChanges Then mStageNum_Original = value
			End Set
		End Property

		Private mWorkItemTypeID As Byte
		Private mWorkItemTypeID_Original As Byte
		Public Property WorkItemTypeID() As Byte
			Get
				Return mWorkItemTypeID
			End Get
			Set(ByVal value As Byte)
				mWorkItemTypeID = value
				If Not TrackChanges Then mWorkItemTypeID_Original = value
			End Set
		End Property

		Private mDescription As String
		Private mDescription_Original As String
		Public Property Description() As String
			Get
				Return mDescription
			End Get
			Set(ByVal value As String)
				mDescription = value
				If Not TrackChanges Then mDescription_Original = value
			End Set
		End Property

		Private mInstructions As String
		Private mInstructions_Original As String
		Public Property Instructions() As String
			Get
				Return mInstructions
			End Get
			Set(ByVal value As String)
				mInstructions = value
				If Not TrackChanges Then mInstructions_Original = value
			End Set
		End Property
		''' <summary>
		''' Tests for Nothing only, so an empty string reports False even though the string
		''' comparison in HasChangesEX treats Nothing and "" alike.
		''' </summary>
		Public ReadOnly Property IsInstructionsNull() As Boolean
			Get
				Return mInstructions Is Nothing
			End Get
		End Property

		Private mDepartmentID As System.Nullable(Of Integer)
		Private mDepartmentID_Original As System.Nullable(Of Integer)
		Public Property DepartmentID() As System.Nullable(Of Integer)
			Get
				Return mDepartmentID
			End Get
			Set(ByVal value As System.Nullable(Of Integer))
				mDepartmentID = value
				If Not TrackChanges Then mDepartmentID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsDepartmentIDNull() As Boolean
			Get
				Return Not mDepartmentID.HasValue
			End Get
		End Property

		Private mUserID As System.Nullable(Of Integer)
		Private mUserID_Original As System.Nullable(Of Integer)
		Public Property UserID() As System.Nullable(Of Integer)
			Get
				Return mUserID
			End Get
			Set(ByVal value As System.Nullable(Of Integer))
				mUserID = value
				If Not TrackChanges Then mUserID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsUserIDNull() As Boolean
			Get
				Return Not mUserID.HasValue
			End Get
		End Property

		Private mSpecialDestination As String
		Private mSpecialDestination_Original As String
		Public Property SpecialDestination() As String
			Get
				Return mSpecialDestination
			End Get
			Set(ByVal value As String)
				mSpecialDestination = value
				If Not TrackChanges Then mSpecialDestination_Original = value
			End Set
		End Property
		Public ReadOnly Property IsSpecialDestinationNull() As Boolean
			Get
				Return mSpecialDestination Is Nothing
			End Get
		End Property

		''' <summary>
		''' Compared with Nullable.Equals, so two dates that differ only in their time of day still
		''' count as a change.
		''' </summary>
		Private mRelativeDueDate As System.Nullable(Of DateTime)
		Private mRelativeDueDate_Original As System.Nullable(Of DateTime)
		Public Property RelativeDueDate() As System.Nullable(Of DateTime)
			Get
				Return mRelativeDueDate
			End Get
			Set(ByVal value As System.Nullable(Of DateTime))
				mRelativeDueDate = value
				If Not TrackChanges Then mRelativeDueDate_Original = value
			End Set
		End Property
		Public ReadOnly Property IsRelativeDueDateNull() As Boolean
			Get
				Return Not mRelativeDueDate.HasValue
			End Get
		End Property

	End Class
End Namespace
