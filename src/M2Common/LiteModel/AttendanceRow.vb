' Holds one attendance record: a meeting ID, an optional user ID, a status, a sort position, a
' voter flag, name, title and organization text, and optional arrival and departure times. Each
' column has a current field and an original field, and setters update both while TrackChanges is
' False but only the current one otherwise. HasChangesEX reports any column whose current value
' differs from its original, and AcceptChanges makes the current values the new originals.
' SetNewID assigns the next free pool ID through the AttendanceID setter, and IDNumber and
' IDString expose that ID.
Option Compare Text

Namespace LiteModel
	''' <summary>
	''' This object represents the properties and methods of a AttendanceRow.
	''' </summary>
	<System.Serializable()> _
	Public Class AttendanceRow
		Inherits LiteRow

#Region "Class Data"

		Private mAttendanceID As Int64
		Private mAttendanceID_Original As Int64
		Private mMeetingID As Int32
		Private mMeetingID_Original As Int32
		Private mUserID As Nullable(Of Int32)
		Private mUserID_Original As Nullable(Of Int32)
		Private mAttendanceStatusID As Byte
		Private mAttendanceStatusID_Original As Byte
		Private mSort As Short
		Private mSort_Original As Short
		Private mVoter As Boolean
		Private mVoter_Original As Boolean
		Private mFullName As String
		Private mFullName_Original As String
		Private mTitle As String
		Private mTitle_Original As String
		Private mOrganization As String
		Private mOrganization_Original As String
		Private mArrived As Nullable(Of DateTime)
		Private mArrived_Original As Nullable(Of DateTime)
		Private mDeparted As Nullable(Of DateTime)
		Private mDeparted_Original As Nullable(Of DateTime)

#End Region

#Region "New Overrides"

		''' <summary>
		''' Set a new unique ID for an AttendanceRow
		''' </summary>
		''' <param name="oPool">The pool currently being used</param>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)

			' Going through the AttendanceID setter keeps the original in step when TrackChanges
			' is False, so a newly numbered row can start with no changes.
			Me.AttendanceID = oPool.GetNextFreeNewRecordID(Of AttendanceRow)()

		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mAttendanceID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				' The Int64 ID becomes its decimal text through implicit conversion; for example,
				' 5000000000 gives "5000000000".
				Return mAttendanceID
			End Get
		End Property

#End Region

#Region "HasChanges Override"

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mAttendanceID <> mAttendanceID_Original Then Return True
				If mMeetingID <> mMeetingID_Original Then Return True
				' The shared Nullable.Equals returns True when both sides are empty or both hold
				' equal values. The <> operator would yield Nothing for an empty side and let a
				' change to or from null go unreported.
				If Not Nullable.Equals(mUserID, mUserID_Original) Then Return True
				If mAttendanceStatusID <> mAttendanceStatusID_Original Then Return True
				If mSort <> mSort_Original Then Return True
				If mVoter <> mVoter_Original Then Return True
				' Text comparison ignores case here, so "smith" and "Smith" count as the same
				' FullName. The same holds for Title and Organization below.
				If mFullName <> mFullName_Original Then Return True
				If mTitle <> mTitle_Original Then Return True
				If mOrganization <> mOrganization_Original Then Return True
				' Arrival and departure are compared as nullable DateTime values by ticks, so
				' clearing a time or setting one from empty is detected.
				If Not Nullable.Equals(mArrived, mArrived_Original) Then Return True
				If Not Nullable.Equals(mDeparted, mDeparted_Original) Then Return True

				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			' After this runs every pair matches, so HasChangesEX returns False until a tracked
			' setter changes a column.
			mAttendanceID_Original = mAttendanceID
			mMeetingID_Original = mMeetingID
			mUserID_Original = mUserID
			mAttendanceStatusID_Original = mAttendanceStatusID
			mSort_Original = mSort
			mVoter_Original = mVoter
			mFullName_Original = mFullName
			mTitle_Original = mTitle
			mOrganization_Original = mOrganization
			mArrived_Original = mArrived
			mDeparted_Original = mDeparted
		End Sub

#End Region

#Region "Columns"

		Public Property AttendanceID() As Int64
			Get
				Return mAttendanceID
			End Get
			Set(ByVal value As Int64)
				mAttendanceID = value
				If Not TrackChanges Then
					mAttendanceID_Original = value
				End If
			End Set
		End Property

		Public Property MeetingID() As Int32
			Get
				Return mMeetingID
			End Get
			Set(ByVal value As Int32)
				mMeetingID = value
				If Not TrackChanges Then
					mMeetingID_Original = value
				End If
			End Set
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

		Public Property AttendanceStatusID() As Byte
			Get
				Return mAttendanceStatusID
			End Get
			Set(ByVal value As Byte)
				mAttendanceStatusID = value
				If Not TrackChanges Then
					mAttendanceStatusID_Original = value
				End If
			End Set
		End Property

		''' <summary>
		''' Sort is a Short, so positions range from -32768 through 32767.
		''' </summary>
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

		Public Property Voter() As Boolean
			Get
				Return mVoter
			End Get
			Set(ByVal value As Boolean)
				mVoter = value
				If Not TrackChanges Then
					mVoter_Original = value
				End If
			End Set
		End Property

		Public Property FullName() As String
			Get
				Return mFullName
			End Get
			Set(ByVal value As String)
				mFullName = value
				If Not TrackChanges Then
					mFullName_Original = value
				End If
			End Set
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
				' Only a Nothing reference is treated as null.
				Return (mTitle Is Nothing)
			End Get
		End Property

		Public Property Organization() As String
			Get
				Return mOrganization
			End Get
			Set(ByVal value As String)
				mOrganization = value
				If Not TrackChanges Then
					mOrganization_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsOrganizationNull() As Boolean
			Get
				Return (mOrganization Is Nothing)
			End Get
		End Property

		Public Property Arrived() As Nullable(Of DateTime)
			Get
				Return mArrived
			End Get
			Set(ByVal value As Nullable(Of DateTime))
				mArrived = value
				If Not TrackChanges Then
					mArrived_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsArrivedNull() As Boolean
			Get
				' Arrived and Departed are independent; nothing here requires one to be set when
				' the other is.
				Return Not mArrived.HasValue
			End Get
		End Property

		Public Property Departed() As Nullable(Of DateTime)
			Get
				Return mDeparted
			End Get
			Set(ByVal value As Nullable(Of DateTime))
				mDeparted = value
				If Not TrackChanges Then
					mDeparted_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsDepartedNull() As Boolean
			Get
				Return Not mDeparted.HasValue
			End Get
		End Property

#End Region

	End Class

End Namespace
