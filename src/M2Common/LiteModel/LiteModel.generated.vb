' Row classes for task, task assignment, task priority, task status, template, template set and
' template set doc type records, each deriving from LiteRow and holding one private field plus an
' _Original twin per column. Property setters write the current field, and while TrackChanges is
' False they also write the twin, so a row filled with tracking off starts unchanged. HasChangesEX
' compares every twin pair, and AcceptChanges copies current values over the twins to make them
' the new baseline. SetNewID asks a DataPool for the next free ID for the row's own type and
' stores it through the key property, which IDNumber and IDString then expose. Option Strict Off
' lets IDString return a numeric key without an explicit conversion.
Option Compare Binary
Option Strict Off
Option Explicit On
Imports System.Web.Script.Serialization

Namespace LiteModel

	<Serializable()> _
	Partial Public Class TaskRow
		Inherits LiteRow

		''' <summary>
		''' The ID is assigned through the TaskID property rather than the field, so the setter's
		''' rule applies. With TrackChanges on, only the current ID moves and HasChangesEX reports
		''' True on its first check. With tracking off, the original moves too and the row still
		''' looks unchanged.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			TaskID = oPool.GetNextFreeNewRecordID(Of TaskRow)()
		End Sub
		''' <summary>
		''' Widens the Integer key to Long, so an ID of 42 comes back as 42L and no value can be
		''' lost.
		''' </summary>
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mTaskID
			End Get
		End Property

		''' <summary>
		''' Returns the Integer key converted to text by the implicit conversion that Option Strict
		''' Off permits, so an ID of 42 yields "42". With Option Strict On this line would not
		''' compile.
		''' </summary>
		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mTaskID
			End Get
		End Property

		''' <summary>
		''' Tests the pairs in declaration order and returns True at the first difference, so later
		''' pairs are not read once one differs. False comes back only when all nineteen pairs
		''' match.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get

				' The key itself is compared, so changing TaskID with tracking on, for example
				' through SetNewID, counts as a change like any other column.
				If (Me.mTaskID <> Me.mTaskID_Original) Then Return True
				' Option Compare Binary makes this string comparison case-sensitive, so changing
				' only the letter case of Subject is reported as a change. VB also treats
				' Nothing and an empty string as equal here, so going from Nothing to "" or back
				' is not a change.
				If (Me.mSubject <> Me.mSubject_Original) Then Return True
				If (Me.mTaskStatusID <> Me.mTaskStatusID_Original) Then Return True
				If (Me.mTaskPriorityID <> Me.mTaskPriorityID_Original) Then Return True
				If (Me.mPercentCompleted <> Me.mPercentCompleted_Original) Then Return True
				' Nullable.Equals is used instead of <> because VB's <> on two Nullable values
				' yields Nothing when either side is empty, and If treats that as False, so a
				' DueDate going from empty to a value would be missed. Here two empty values are
				' equal, one empty value differs, and two values are compared normally.
				If Not Nullable.Equals(Me.mDueDate, Me.mDueDate_Original) Then Return True
				If Not Nullable.Equals(Me.mStartDate, Me.mStartDate_Original) Then Return True
				If Not Nullable.Equals(Me.mCompletionDate, Me.mCompletionDate_Original) Then Return True
				If Not Nullable.Equals(Me.mReminderDate, Me.mReminderDate_Original) Then Return True
				If Not Nullable.Equals(Me.mEstimatedWork, Me.mEstimatedWork_Original) Then Return True
				If Not Nullable.Equals(Me.mActualWork, Me.mActualWork_Original) Then Return True
				If Not Nullable.Equals(Me.mResolutionID, Me.mResolutionID_Original) Then Return True
				' Summary and FileFormat follow the same string rules as Subject. Setting Summary
				' from Nothing to "" therefore flips IsSummaryNull to False while this check still
				' sees no change.
				If (Me.mSummary <> Me.mSummary_Original) Then Return True
				If (Me.mFileFormat <> Me.mFileFormat_Original) Then Return True
				If Not Nullable.Equals(Me.mFileUpdated, Me.mFileUpdated_Original) Then Return True
				' DateTime <> compares ticks only, so two values that differ solely in Kind count
				' as equal. Non-nullable dates need no Nullable.Equals.
				If (Me.mCreated <> Me.mCreated_Original) Then Return True
				If (Me.mCreatedUserID <> Me.mCreatedUserID_Original) Then Return True
				If (Me.mUpdated <> Me.mUpdated_Original) Then Return True
				If (Me.mUpdatedUserID <> Me.mUpdatedUserID_Original) Then Return True


				Return False
			End Get
		End Property

		''' <summary>
		''' Makes the current values the new baseline, so HasChangesEX returns False right after
		''' this call until a setter runs with TrackChanges on. Any column added must be copied
		''' here, compared in HasChangesEX and given an _Original field; a column missing here would
		''' keep reporting a change after acceptance.
		''' </summary>
		Public Overrides Sub AcceptChanges()

			' String fields copy only the reference, which is enough because .NET strings cannot
			' be modified in place.
			Me.mTaskID_Original = Me.mTaskID
			Me.mSubject_Original = Me.mSubject
			Me.mTaskStatusID_Original = Me.mTaskStatusID
			Me.mTaskPriorityID_Original = Me.mTaskPriorityID
			Me.mPercentCompleted_Original = Me.mPercentCompleted
			Me.mDueDate_Original = Me.mDueDate
			Me.mStartDate_Original = Me.mStartDate
			Me.mCompletionDate_Original = Me.mCompletionDate
			Me.mReminderDate_Original = Me.mReminderDate
			Me.mEstimatedWork_Original = Me.mEstimatedWork
			Me.mActualWork_Original = Me.mActualWork
			Me.mResolutionID_Original = Me.mResolutionID
			Me.mSummary_Original = Me.mSummary
			Me.mFileFormat_Original = Me.mFileFormat
			Me.mFileUpdated_Original = Me.mFileUpdated
			Me.mCreated_Original = Me.mCreated
			Me.mCreatedUserID_Original = Me.mCreatedUserID
			Me.mUpdated_Original = Me.mUpdated
			Me.mUpdatedUserID_Original = Me.mUpdatedUserID

		End Sub

		Public Property TaskID() As Integer
			Get
				Return (Me.mTaskID)
			End Get
			Set(value As Integer)
				Me.mTaskID = value
				' With TrackChanges False the original follows the new value, so no change is
				' recorded; with it True only mTaskID moves and the pair now differs. Every setter
				' in these classes repeats this rule.
				If Not Me.TrackChanges Then Me.mTaskID_Original = value
			End Set
		End Property
		Private mTaskID As Integer
		Private mTaskID_Original As Integer


		Public Property Subject() As String
			Get
				Return (Me.mSubject)
			End Get
			Set(value As String)
				Me.mSubject = value
				If Not Me.TrackChanges Then Me.mSubject_Original = value
			End Set
		End Property
		''' <summary>
		''' Subject has no IsSubjectNull member, unlike Summary and FileFormat, so callers test for
		''' Nothing themselves.
		''' </summary>
		Private mSubject As String
		Private mSubject_Original As String


		''' <summary>
		''' A Byte holds only 0 to 255. An implicit conversion of a larger or negative integer to
		''' Byte throws OverflowException before the setter runs.
		''' </summary>
		Public Property TaskStatusID() As Byte
			Get
				Return (Me.mTaskStatusID)
			End Get
			Set(value As Byte)
				Me.mTaskStatusID = value
				If Not Me.TrackChanges Then Me.mTaskStatusID_Original = value
			End Set
		End Property
		Private mTaskStatusID As Byte
		Private mTaskStatusID_Original As Byte


		Public Property TaskPriorityID() As Byte
			Get
				Return (Me.mTaskPriorityID)
			End Get
			Set(value As Byte)
				Me.mTaskPriorityID = value
				If Not Me.TrackChanges Then Me.mTaskPriorityID_Original = value
			End Set
		End Property
		Private mTaskPriorityID As Byte
		Private mTaskPriorityID_Original As Byte


		''' <summary>
		''' Stored as a Byte, so any value from 0 to 255 is accepted; nothing in this setter holds
		''' it to 100.
		''' </summary>
		Public Property PercentCompleted() As Byte
			Get
				Return (Me.mPercentCompleted)
			End Get
			Set(value As Byte)
				Me.mPercentCompleted = value
				If Not Me.TrackChanges Then Me.mPercentCompleted_Original = value
			End Set
		End Property
		Private mPercentCompleted As Byte
		Private mPercentCompleted_Original As Byte


		Public Property DueDate() As Nullable(Of DateTime)
			Get
				Return (Me.mDueDate)
			End Get
			Set(value As Nullable(Of DateTime))
				Me.mDueDate = value
				If Not Me.TrackChanges Then Me.mDueDate_Original = value
			End Set
		End Property
		Private mDueDate As Nullable(Of DateTime)
		Private mDueDate_Original As Nullable(Of DateTime)
		''' <summary>
		''' Reports on the current value only. It can be True while mDueDate_Original still holds a
		''' date, which is exactly the state HasChangesEX flags.
		''' </summary>
		Public ReadOnly Property IsDueDateNull() As Boolean
			Get
				Return Not Me.mDueDate.HasValue
			End Get
		End Property


		Public Property StartDate() As Nullable(Of DateTime)
			Get
				Return (Me.mStartDate)
			End Get
			Set(value As Nullable(Of DateTime))
				Me.mStartDate = value
				If Not Me.TrackChanges Then Me.mStartDate_Original = value
			End Set
		End Property
		Private mStartDate As Nullable(Of DateTime)
		Private mStartDate_Original As Nullable(Of DateTime)
		Public ReadOnly Property IsStartDateNull() As Boolean
			Get
				Return Not Me.mStartDate.HasValue
			End Get
		End Property


		Public Property CompletionDate() As Nullable(Of DateTime)
			Get
				Return (Me.mCompletionDate)
			End Get
			Set(value As Nullable(Of DateTime))
				Me.mCompletionDate = value
				If Not Me.TrackChanges Then Me.mCompletionDate_Original = value
			End Set
		End Property
		Private mCompletionDate As Nullable(Of DateTime)
		Private mCompletionDate_Original As Nullable(Of DateTime)
		Public ReadOnly Property IsCompletionDateNull() As Boolean
			Get
				Return Not Me.mCompletionDate.HasValue
			End Get
		End Property


		Public Property ReminderDate() As Nullable(Of DateTime)
			Get
				Return (Me.mReminderDate)
			End Get
			Set(value As Nullable(Of DateTime))
				Me.mReminderDate = value
				If Not Me.TrackChanges Then Me.mReminderDate_Original = value
			End Set
		End Property
		Private mReminderDate As Nullable(Of DateTime)
		Private mReminderDate_Original As Nullable(Of DateTime)
		Public ReadOnly Property IsReminderDateNull() As Boolean
			Get
				Return Not Me.mReminderDate.HasValue
			End Get
		End Property


		''' <summary>
		''' Nullable Integer, so an empty value and 0 are different states, and Nullable.Equals
		''' treats them as unequal. Going from empty to 0 with tracking on counts as a change.
		''' </summary>
		Public Property EstimatedWork() As Nullable(Of Integer)
			Get
				Return (Me.mEstimatedWork)
			End Get
			Set(value As Nullable(Of Integer))
				Me.mEstimatedWork = value
				If Not Me.TrackChanges Then Me.mEstimatedWork_Original = value
			End Set
		End Property
		Private mEstimatedWork As Nullable(Of Integer)
		Private mEstimatedWork_Original As Nullable(Of Integer)
		Public ReadOnly Property IsEstimatedWorkNull() As Boolean
			Get
				Return Not Me.mEstimatedWork.HasValue
			End Get
		End Property


		Public Property ActualWork() As Nullable(Of Integer)
			Get
				Return (Me.mActualWork)
			End Get
			Set(value As Nullable(Of Integer))
				Me.mActualWork = value
				If Not Me.TrackChanges Then Me.mActualWork_Original = value
			End Set
		End Property
		Private mActualWork As Nullable(Of Integer)
		Private mActualWork_Original As Nullable(Of Integer)
		Public ReadOnly Property IsActualWorkNull() As Boolean
			Get
				Return Not Me.mActualWork.HasValue
			End Get
		End Property


		Public Property ResolutionID() As Nullable(Of Integer)
			Get
				Return (Me.mResolutionID)
			End Get
			Set(value As Nullable(Of Integer))
				Me.mResolutionID = value
				If Not Me.TrackChanges Then Me.mResolutionID_Original = value
			End Set
		End Property
		Private mResolutionID As Nullable(Of Integer)
		Private mResolutionID_Original As Nullable(Of Integer)
		Public ReadOnly Property IsResolutionIDNull() As Boolean
			Get
				Return Not Me.mResolutionID.HasValue
			End Get
		End Property


		Public Property Summary() As String
			Get
				Return (Me.mSummary)
			End Get
			Set(value As String)
				Me.mSummary = value
				If Not Me.TrackChanges Then Me.mSummary_Original = value
			End Set
		End Property
		Private mSummary As String
		Private mSummary_Original As String
		''' <summary>
		''' Uses Is Nothing, so an empty string counts as not null here, even though the &lt;&gt;
		''' check in HasChangesEX treats Nothing and "" as equal.
		''' </summary>
		Public ReadOnly Property IsSummaryNull() As Boolean
			Get
				Return (Me.mSummary Is Nothing)
			End Get
		End Property


		Public Property FileFormat() As String
			Get
				Return (Me.mFileFormat)
			End Get
			Set(value As String)
				Me.mFileFormat = value
				If Not Me.TrackChanges Then Me.mFileFormat_Original = value
			End Set
		End Property
		Private mFileFormat As String
		Private mFileFormat_Original As String
		''' <summary>
		''' Uses the same Is Nothing test as IsSummaryNull, so "" is reported as not null.
		''' </summary>
		Public ReadOnly Property IsFileFormatNull() As Boolean
			Get
				Return (Me.mFileFormat Is Nothing)
			End Get
		End Property


		Public Property FileUpdated() As Nullable(Of DateTime)
			Get
				Return (Me.mFileUpdated)
			End Get
			Set(value As Nullable(Of DateTime))
				Me.mFileUpdated = value
				If Not Me.TrackChanges Then Me.mFileUpdated_Original = value
			End Set
		End Property
		Private mFileUpdated As Nullable(Of DateTime)
		Private mFileUpdated_Original As Nullable(Of DateTime)
		Public ReadOnly Property IsFileUpdatedNull() As Boolean
			Get
				Return Not Me.mFileUpdated.HasValue
			End Get
		End Property


		''' <summary>
		''' Created is not nullable, so a field that was never set holds DateTime.MinValue rather
		''' than an empty value, and no IsCreatedNull member exists.
		''' </summary>
		Public Property Created() As DateTime
			Get
				Return (Me.mCreated)
			End Get
			Set(value As DateTime)
				Me.mCreated = value
				If Not Me.TrackChanges Then Me.mCreated_Original = value
			End Set
		End Property
		Private mCreated As DateTime
		Private mCreated_Original As DateTime


		Public Property CreatedUserID() As Integer
			Get
				Return (Me.mCreatedUserID)
			End Get
			Set(value As Integer)
				Me.mCreatedUserID = value
				If Not Me.TrackChanges Then Me.mCreatedUserID_Original = value
			End Set
		End Property
		Private mCreatedUserID As Integer
		Private mCreatedUserID_Original As Integer


		Public Property Updated() As DateTime
			Get
				Return (Me.mUpdated)
			End Get
			Set(value As DateTime)
				Me.mUpdated = value
				If Not Me.TrackChanges Then Me.mUpdated_Original = value
			End Set
		End Property
		Private mUpdated As DateTime
		Private mUpdated_Original As DateTime


		Public Property UpdatedUserID() As Integer
			Get
				Return (Me.mUpdatedUserID)
			End Get
			Set(value As Integer)
				Me.mUpdatedUserID = value
				If Not Me.TrackChanges Then Me.mUpdatedUserID_Original = value
			End Set
		End Property
		Private mUpdatedUserID As Integer
		Private mUpdatedUserID_Original As Integer


	End Class

	<Serializable()> _
Partial Public Class TaskAssignmentRow
		Inherits LiteRow

		''' <summary>
		''' Assignment rows pair a TaskID with a UserID under their own TaskAssignmentID key. As
		''' with TaskRow, the new ID goes through the property, so the TrackChanges rule decides
		''' whether it counts as a change.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			TaskAssignmentID = oPool.GetNextFreeNewRecordID(Of TaskAssignmentRow)()
		End Sub
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mTaskAssignmentID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mTaskAssignmentID
			End Get
		End Property

		''' <summary>
		''' All three columns are plain Integers, so &lt;&gt; is enough and no Nullable.Equals is
		''' needed. The result is False only when all three pairs match.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get

				If (Me.mTaskAssignmentID <> Me.mTaskAssignmentID_Original) Then Return True
				If (Me.mTaskID <> Me.mTaskID_Original) Then Return True
				If (Me.mUserID <> Me.mUserID_Original) Then Return True


				Return False
			End Get
		End Property

		''' <summary>
		''' Copies all three current values into their twins, after which HasChangesEX returns
		''' False.
		''' </summary>
		Public Overrides Sub AcceptChanges()

			Me.mTaskAssignmentID_Original = Me.mTaskAssignmentID
			Me.mTaskID_Original = Me.mTaskID
			Me.mUserID_Original = Me.mUserID

		End Sub

		Public Property TaskAssignmentID() As Integer
			Get
				Return (Me.mTaskAssignmentID)
			End Get
			Set(value As Integer)
				Me.mTaskAssignmentID = value
				If Not Me.TrackChanges Then Me.mTaskAssignmentID_Original = value
			End Set
		End Property
		Private mTaskAssignmentID As Integer
		Private mTaskAssignmentID_Original As Integer


		''' <summary>
		''' This is the row's own TaskID value; nothing in this class checks that it matches the ID
		''' of an existing TaskRow.
		''' </summary>
		Public Property TaskID() As Integer
			Get
				Return (Me.mTaskID)
			End Get
			Set(value As Integer)
				Me.mTaskID = value
				If Not Me.TrackChanges Then Me.mTaskID_Original = value
			End Set
		End Property
		Private mTaskID As Integer
		Private mTaskID_Original As Integer


		Public Property UserID() As Integer
			Get
				Return (Me.mUserID)
			End Get
			Set(value As Integer)
				Me.mUserID = value
				If Not Me.TrackChanges Then Me.mUserID_Original = value
			End Set
		End Property
		Private mUserID As Integer
		Private mUserID_Original As Integer


	End Class

	<Serializable()> _
	Partial Public Class TaskPriorityRow
		Inherits LiteRow

		''' <summary>
		''' TaskPriorityID is a Byte, so the pool's new ID must fall in 0 to 255 to be stored.
		''' Anything outside that range throws OverflowException at this assignment under the
		''' implicit conversion Option Strict Off allows.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			TaskPriorityID = oPool.GetNextFreeNewRecordID(Of TaskPriorityRow)()
		End Sub
		''' <summary>
		''' Widens the Byte key to Long, so priority 3 is returned as 3L.
		''' </summary>
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mTaskPriorityID
			End Get
		End Property

		''' <summary>
		''' Returns the Byte key as text by implicit conversion, so 3 becomes "3".
		''' </summary>
		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mTaskPriorityID
			End Get
		End Property

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get

				If (Me.mTaskPriorityID <> Me.mTaskPriorityID_Original) Then Return True
				' Case-sensitive under Option Compare Binary, so renaming "high" to "High" is
				' reported as a change.
				If (Me.mTaskPriorityName <> Me.mTaskPriorityName_Original) Then Return True


				Return False
			End Get
		End Property

		''' <summary>
		''' Resets the baseline for both columns, so a name edit made with tracking on stops
		''' counting as a change.
		''' </summary>
		Public Overrides Sub AcceptChanges()

			Me.mTaskPriorityID_Original = Me.mTaskPriorityID
			Me.mTaskPriorityName_Original = Me.mTaskPriorityName

		End Sub

		''' <summary>
		''' Uses the same Byte type as TaskRow.TaskPriorityID, so both sides of that value share the
		''' 0 to 255 range.
		''' </summary>
		Public Property TaskPriorityID() As Byte
			Get
				Return (Me.mTaskPriorityID)
			End Get
			Set(value As Byte)
				Me.mTaskPriorityID = value
				If Not Me.TrackChanges Then Me.mTaskPriorityID_Original = value
			End Set
		End Property
		Private mTaskPriorityID As Byte
		Private mTaskPriorityID_Original As Byte


		Public Property TaskPriorityName() As String
			Get
				Return (Me.mTaskPriorityName)
			End Get
			Set(value As String)
				Me.mTaskPriorityName = value
				If Not Me.TrackChanges Then Me.mTaskPriorityName_Original = value
			End Set
		End Property
		Private mTaskPriorityName As String
		Private mTaskPriorityName_Original As String


	End Class

	<Serializable()> _
	Partial Public Class TaskStatusRow
		Inherits LiteRow

		''' <summary>
		''' Follows the same pattern as TaskPriorityRow: the key is a Byte, so the pool ID must fit
		''' in 0 to 255.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			TaskStatusID = oPool.GetNextFreeNewRecordID(Of TaskStatusRow)()
		End Sub
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mTaskStatusID
			End Get
		End Property

		''' <summary>
		''' Returns the Byte key converted implicitly to text, so 2 gives "2".
		''' </summary>
		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mTaskStatusID
			End Get
		End Property

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get

				If (Me.mTaskStatusID <> Me.mTaskStatusID_Original) Then Return True
				' Case-sensitive under Option Compare Binary, so a rename that only changes letter
				' case is reported as a change.
				If (Me.mTaskStatusName <> Me.mTaskStatusName_Original) Then Return True


				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()

			Me.mTaskStatusID_Original = Me.mTaskStatusID
			Me.mTaskStatusName_Original = Me.mTaskStatusName

		End Sub

		''' <summary>
		''' Uses the same Byte type as TaskRow.TaskStatusID.
		''' </summary>
		Public Property TaskStatusID() As Byte
			Get
				Return (Me.mTaskStatusID)
			End Get
			Set(value As Byte)
				Me.mTaskStatusID = value
				If Not Me.TrackChanges Then Me.mTaskStatusID_Original = value
			End Set
		End Property
		Private mTaskStatusID As Byte
		Private mTaskStatusID_Original As Byte


		Public Property TaskStatusName() As String
			Get
				Return (Me.mTaskStatusName)
			End Get
			Set(value As String)
				Me.mTaskStatusName = value
				If Not Me.TrackChanges Then Me.mTaskStatusName_Original = value
			End Set
		End Property
		Private mTaskStatusName As String
		Private mTaskStatusName_Original As String


	End Class

	<Serializable()> _
	Partial Public Class TemplateRow
		Inherits LiteRow

		''' <summary>
		''' Template rows carry an Integer key, so SetNewID has the full Integer range, unlike the
		''' Byte-keyed priority and status rows.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			TemplateID = oPool.GetNextFreeNewRecordID(Of TemplateRow)()
		End Sub
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mTemplateID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mTemplateID
			End Get
		End Property

		''' <summary>
		''' Checks twelve pairs in order, and the first difference wins. The three Nullable columns
		''' use Nullable.Equals and the other nine use &lt;&gt;.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get

				If (Me.mTemplateID <> Me.mTemplateID_Original) Then Return True
				If (Me.mTemplateTypeID <> Me.mTemplateTypeID_Original) Then Return True
				' TemplateName, FileFormat and Description are compared case-sensitively, and
				' Nothing equals "" for each of them.
				If (Me.mTemplateName <> Me.mTemplateName_Original) Then Return True
				If (Me.mFileFormat <> Me.mFileFormat_Original) Then Return True
				If Not Nullable.Equals(Me.mFileUpdated, Me.mFileUpdated_Original) Then Return True
				' LegiFileTypeID is a Nullable Int16, so when both sides hold a value,
				' Nullable.Equals compares the two Int16 numbers.
				If Not Nullable.Equals(Me.mLegiFileTypeID, Me.mLegiFileTypeID_Original) Then Return True
				If Not Nullable.Equals(Me.mDepartmentID, Me.mDepartmentID_Original) Then Return True
				If (Me.mDescription <> Me.mDescription_Original) Then Return True
				If (Me.mCreated <> Me.mCreated_Original) Then Return True
				If (Me.mUpdated <> Me.mUpdated_Original) Then Return True
				' These are Boolean pairs. Flipping Inactive from False to True with tracking on
				' is reported, but flipping it back before AcceptChanges makes the pair equal
				' again and the row unchanged.
				If (Me.mPredefinedTemplate <> Me.mPredefinedTemplate_Original) Then Return True
				If (Me.mInactive <> Me.mInactive_Original) Then Return True


				Return False
			End Get
		End Property

		''' <summary>
		''' Makes twelve copies that match the twelve checks above. Keeping both lists complete is
		''' what makes HasChangesEX return False right after this call.
		''' </summary>
		Public Overrides Sub AcceptChanges()

			Me.mTemplateID_Original = Me.mTemplateID
			Me.mTemplateTypeID_Original = Me.mTemplateTypeID
			Me.mTemplateName_Original = Me.mTemplateName
			Me.mFileFormat_Original = Me.mFileFormat
			Me.mFileUpdated_Original = Me.mFileUpdated
			Me.mLegiFileTypeID_Original = Me.mLegiFileTypeID
			Me.mDepartmentID_Original = Me.mDepartmentID
			Me.mDescription_Original = Me.mDescription
			Me.mCreated_Original = Me.mCreated
			Me.mUpdated_Original = Me.mUpdated
			Me.mPredefinedTemplate_Original = Me.mPredefinedTemplate
			Me.mInactive_Original = Me.mInactive

		End Sub

		Public Property TemplateID() As Integer
			Get
				Return (Me.mTemplateID)
			End Get
			Set(value As Integer)
				Me.mTemplateID = value
				If Not Me.TrackChanges Then Me.mTemplateID_Original = value
			End Set
		End Property
		Private mTemplateID As Integer
		Private mTemplateID_Original As Integer


		Public Property TemplateTypeID() As Byte
			Get
				Return (Me.mTemplateTypeID)
			End Get
			Set(value As Byte)
				Me.mTemplateTypeID = value
				If Not Me.TrackChanges Then Me.mTemplateTypeID_Original = value
			End Set
		End Property
		Private mTemplateTypeID As Byte
		Private mTemplateTypeID_Original As Byte


		Public Property TemplateName() As String
			Get
				Return (Me.mTemplateName)
			End Get
			Set(value As String)
				Me.mTemplateName = value
				If Not Me.TrackChanges Then Me.mTemplateName_Original = value
			End Set
		End Property
		Private mTemplateName As String
		Private mTemplateName_Original As String


		''' <summary>
		''' TemplateRow has FileFormat but, unlike TaskRow, no IsFileFormatNull member, so callers
		''' test Is Nothing directly.
		''' </summary>
		Public Property FileFormat() As String
			Get
				Return (Me.mFileFormat)
			End Get
			Set(value As String)
				Me.mFileFormat = value
				If Not Me.TrackChanges Then Me.mFileFormat_Original = value
			End Set
		End Property
		Private mFileFormat As String
		Private mFileFormat_Original As String


		Public Property FileUpdated() As Nullable(Of DateTime)
			Get
				Return (Me.mFileUpdated)
			End Get
			Set(value As Nullable(Of DateTime))
				Me.mFileUpdated = value
				If Not Me.TrackChanges Then Me.mFileUpdated_Original = value
			End Set
		End Property
		Private mFileUpdated As Nullable(Of DateTime)
		Private mFileUpdated_Original As Nullable(Of DateTime)
		Public ReadOnly Property IsFileUpdatedNull() As Boolean
			Get
				Return Not Me.mFileUpdated.HasValue
			End Get
		End Property


		''' <summary>
		''' Int16 limits the stored value to -32768 through 32767, or empty.
		''' </summary>
		Public Property LegiFileTypeID() As Nullable(Of Int16)
			Get
				Return (Me.mLegiFileTypeID)
			End Get
			Set(value As Nullable(Of Int16))
				Me.mLegiFileTypeID = value
				If Not Me.TrackChanges Then Me.mLegiFileTypeID_Original = value
			End Set
		End Property
		Private mLegiFileTypeID As Nullable(Of Int16)
		Private mLegiFileTypeID_Original As Nullable(Of Int16)
		Public ReadOnly Property IsLegiFileTypeIDNull() As Boolean
			Get
				Return Not Me.mLegiFileTypeID.HasValue
			End Get
		End Property


		Public Property DepartmentID() As Nullable(Of Integer)
			Get
				Return (Me.mDepartmentID)
			End Get
			Set(value As Nullable(Of Integer))
				Me.mDepartmentID = value
				If Not Me.TrackChanges Then Me.mDepartmentID_Original = value
			End Set
		End Property
		Private mDepartmentID As Nullable(Of Integer)
		Private mDepartmentID_Original As Nullable(Of Integer)
		Public ReadOnly Property IsDepartmentIDNull() As Boolean
			Get
				Return Not Me.mDepartmentID.HasValue
			End Get
		End Property


		Public Property Description() As String
			Get
				Return (Me.mDescription)
			End Get
			Set(value As String)
				Me.mDescription = value
				If Not Me.TrackChanges Then Me.mDescription_Original = value
			End Set
		End Property
		Private mDescription As String
		Private mDescription_Original As String
		''' <summary>
		''' The Is Nothing test reports "" as not null, though HasChangesEX treats "" as equal to
		''' Nothing.
		''' </summary>
		Public ReadOnly Property IsDescriptionNull() As Boolean
			Get
				Return (Me.mDescription Is Nothing)
			End Get
		End Property


		''' <summary>
		''' Created and Updated are plain DateTime fields, so they hold DateTime.MinValue until
		''' assigned.
		''' </summary>
		Public Property Created() As DateTime
			Get
				Return (Me.mCreated)
			End Get
			Set(value As DateTime)
				Me.mCreated = value
				If Not Me.TrackChanges Then Me.mCreated_Original = value
			End Set
		End Property
		Private mCreated As DateTime
		Private mCreated_Original As DateTime


		Public Property Updated() As DateTime
			Get
				Return (Me.mUpdated)
			End Get
			Set(value As DateTime)
				Me.mUpdated = value
				If Not Me.TrackChanges Then Me.mUpdated_Original = value
			End Set
		End Property
		Private mUpdated As DateTime
		Private mUpdated_Original As DateTime


		Public Property PredefinedTemplate() As Boolean
			Get
				Return (Me.mPredefinedTemplate)
			End Get
			Set(value As Boolean)
				Me.mPredefinedTemplate = value
				If Not Me.TrackChanges Then Me.mPredefinedTemplate_Original = value
			End Set
		End Property
		Private mPredefinedTemplate As Boolean
		Private mPredefinedTemplate_Original As Boolean


		Public Property Inactive() As Boolean
			Get
				Return (Me.mInactive)
			End Get
			Set(value As Boolean)
				Me.mInactive = value
				If Not Me.TrackChanges Then Me.mInactive_Original = value
			End Set
		End Property
		Private mInactive As Boolean
		Private mInactive_Original As Boolean


	End Class

	<Serializable()> _
	Partial Public Class TemplateSetRow
		Inherits LiteRow

		''' <summary>
		''' Template set rows use an Integer key, and as elsewhere the new ID passes through the
		''' property setter.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			TemplateSetID = oPool.GetNextFreeNewRecordID(Of TemplateSetRow)()
		End Sub
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mTemplateSetID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mTemplateSetID
			End Get
		End Property

		''' <summary>
		''' Checks five pairs. MeetingGroupID is the only nullable one and uses Nullable.Equals; the
		''' name is compared with &lt;&gt; and the rest are plain values.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get

				If (Me.mTemplateSetID <> Me.mTemplateSetID_Original) Then Return True
				' The comparison is case-sensitive under Option Compare Binary, and Nothing equals
				' "". Only a real text difference, including a case-only one, counts.
				If (Me.mTemplateSetName <> Me.mTemplateSetName_Original) Then Return True
				If Not Nullable.Equals(Me.mMeetingGroupID, Me.mMeetingGroupID_Original) Then Return True
				If (Me.mPredefined <> Me.mPredefined_Original) Then Return True
				If (Me.mInactive <> Me.mInactive_Original) Then Return True


				Return False
			End Get
		End Property

		''' <summary>
		''' Copies all five current values into their twins, so HasChangesEX then returns False.
		''' </summary>
		Public Overrides Sub AcceptChanges()

			Me.mTemplateSetID_Original = Me.mTemplateSetID
			Me.mTemplateSetName_Original = Me.mTemplateSetName
			Me.mMeetingGroupID_Original = Me.mMeetingGroupID
			Me.mPredefined_Original = Me.mPredefined
			Me.mInactive_Original = Me.mInactive

		End Sub

		Public Property TemplateSetID() As Integer
			Get
				Return (Me.mTemplateSetID)
			End Get
			Set(value As Integer)
				Me.mTemplateSetID = value
				If Not Me.TrackChanges Then Me.mTemplateSetID_Original = value
			End Set
		End Property
		Private mTemplateSetID As Integer
		Private mTemplateSetID_Original As Integer


		Public Property TemplateSetName() As String
			Get
				Return (Me.mTemplateSetName)
			End Get
			Set(value As String)
				Me.mTemplateSetName = value
				If Not Me.TrackChanges Then Me.mTemplateSetName_Original = value
			End Set
		End Property
		Private mTemplateSetName As String
		Private mTemplateSetName_Original As String


		Public Property MeetingGroupID() As Nullable(Of Integer)
			Get
				Return (Me.mMeetingGroupID)
			End Get
			Set(value As Nullable(Of Integer))
				Me.mMeetingGroupID = value
				If Not Me.TrackChanges Then Me.mMeetingGroupID_Original = value
			End Set
		End Property
		Private mMeetingGroupID As Nullable(Of Integer)
		Private mMeetingGroupID_Original As Nullable(Of Integer)
		''' <summary>
		''' Tests only the current MeetingGroupID, not its original, so it can be True while the row
		''' reports a change from a stored group.
		''' </summary>
		Public ReadOnly Property IsMeetingGroupIDNull() As Boolean
			Get
				Return Not Me.mMeetingGroupID.HasValue
			End Get
		End Property


		''' <summary>
		''' Predefined is compared with &lt;&gt; like Inactive. Setting it to its current value with
		''' tracking on leaves the row unchanged.
		''' </summary>
		Public Property Predefined() As Boolean
			Get
				Return (Me.mPredefined)
			End Get
			Set(value As Boolean)
				Me.mPredefined = value
				If Not Me.TrackChanges Then Me.mPredefined_Original = value
			End Set
		End Property
		Private mPredefined As Boolean
		Private mPredefined_Original As Boolean


		Public Property Inactive() As Boolean
			Get
				Return (Me.mInactive)
			End Get
			Set(value As Boolean)
				Me.mInactive = value
				If Not Me.TrackChanges Then Me.mInactive_Original = value
			End Set
		End Property
		Private mInactive As Boolean
		Private mInactive_Original As Boolean


	End Class

	<Serializable()> _
	Partial Public Class TemplateSetDocTypeRow
		Inherits LiteRow

		''' <summary>
		''' TemplateSetDocTypeID is a Byte, so the pool ID must fit in 0 to 255 to be stored through
		''' this property.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			TemplateSetDocTypeID = oPool.GetNextFreeNewRecordID(Of TemplateSetDocTypeRow)()
		End Sub
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mTemplateSetDocTypeID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mTemplateSetDocTypeID
			End Get
		End Property

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get

				If (Me.mTemplateSetDocTypeID <> Me.mTemplateSetDocTypeID_Original) Then Return True
				' Case-sensitive under Option Compare Binary, so a case-only rename is reported as a
				' change, but Nothing equals "", so clearing Nothing to "" is not.
				If (Me.mTemplateSetDocTypeName <> Me.mTemplateSetDocTypeName_Original) Then Return True


				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()

			Me.mTemplateSetDocTypeID_Original = Me.mTemplateSetDocTypeID
			Me.mTemplateSetDocTypeName_Original = Me.mTemplateSetDocTypeName

		End Sub

		''' <summary>
		''' Byte key: IDNumber widens it to Long and IDString turns it into text, so 5 gives 5L and
		''' "5".
		''' </summary>
		Public Property TemplateSetDocTypeID() As Byte
			Get
				Return (Me.mTemplateSetDocTypeID)
			End Get
			Set(value As Byte)
				Me.mTemplateSetDocTypeID = value
				If Not Me.TrackChanges Then Me.mTemplateSetDocTypeID_Original = value
			End Set
		End Property
		Private mTemplateSetDocTypeID As Byte
		Private mTemplateSetDocTypeID_Original As Byte


		''' <summary>
		''' No IsTemplateSetDocTypeNameNull member exists, so callers check for Nothing themselves.
		''' </summary>
		Public Property TemplateSetDocTypeName() As String
			Get
				Return (Me.mTemplateSetDocTypeName)
			End Get
			Set(value As String)
				Me.mTemplateSetDocTypeName = value
				If Not Me.TrackChanges Then Me.mTemplateSetDocTypeName_Original = value
			End Set
		End Property
		Private mTemplateSetDocTypeName As String
		Private mTemplateSetDocTypeName_Original As String


	End Class

End Namespace
