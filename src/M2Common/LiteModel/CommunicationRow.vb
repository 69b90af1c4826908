' Holds one communication record, carrying a MeetingID and a CommunicationTypeID, and tracks edits
' against a stored baseline. Setters write the current value, and while TrackChanges is off they
' also write its _Original twin. HasChangesEX compares the pairs, and AcceptChanges makes the
' current values the new baseline. SetNewID takes the key from a DataPool. String comparisons
' ignore letter case because of Option Compare Text.
Option Compare Text

Namespace LiteModel
	<Serializable()>
	Public Class CommunicationRow
		Inherits LiteRow

		Sub New()
		End Sub
		''' <summary>
		''' Goes through the CommunicationID property, so the baseline ID follows only when
		''' TrackChanges is off.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			CommunicationID = oPool.GetNextFreeNewRecordID(Of CommunicationRow)()
		End Sub
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mCommunicationID
			End Get
		End Property
		''' <summary>
		''' Implicit Integer-to-String conversion, so an ID of 7 yields "7".
		''' </summary>
		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mCommunicationID	'serial 'guid
			End Get
		End Property
		''' <summary>
		''' Returns True at the first field that differs from its baseline. The Nullable fields use
		''' the instance Equals, which, like Nullable.Equals, treats two Nothing values as equal and
		''' Nothing against a value as different. Received is a plain DateTime compared down to the
		''' tick. Subject, Details and FileFormat compare without regard to case, and Nothing equals
		''' "", so "Agenda" to "agenda" is not a change.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mCommunicationID <> mCommunicationID_Original Then Return True
				If mMeetingID <> mMeetingID_Original Then Return True
				If mCommunicationTypeID <> mCommunicationTypeID_Original Then Return True
				If Not mCommunicationStatusID.Equals(mCommunicationStatusID_Original) Then Return True
				If mReceived <> mReceived_Original Then Return True
				If mSubject <> mSubject_Original Then Return True
				If mDetails <> mDetails_Original Then Return True
				If Not mCalendarStart.Equals(mCalendarStart_Original) Then Return True
				If Not mCalendarEnd.Equals(mCalendarEnd_Original) Then Return True
				If mFileFormat <> mFileFormat_Original Then Return True
				If Not mFileUpdated.Equals(mFileUpdated_Original) Then Return True
				Return False
			End Get
		End Property
		''' <summary>
		''' Resets the baseline for all eleven fields; keep it in step with HasChangesEX when adding
		''' a field.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			mCommunicationID_Original = mCommunicationID
			mMeetingID_Original = mMeetingID
			mCommunicationTypeID_Original = mCommunicationTypeID
			mCommunicationStatusID_Original = mCommunicationStatusID
			mReceived_Original = mReceived
			mSubject_Original = mSubject
			mDetails_Original = mDetails
			mCalendarStart_Original = mCalendarStart
			mCalendarEnd_Original = mCalendarEnd
			mFileFormat_Original = mFileFormat
			mFileUpdated_Original = mFileUpdated
		End Sub

		'--- fields -----------------------------------------------------------------

		Private mCommunicationID As Integer
		''' <summary>
		''' Baseline for the ID, written only by the setter with TrackChanges off and by
		''' AcceptChanges.
		''' </summary>
		Private mCommunicationID_Original As Integer
		Public Property CommunicationID() As Integer
			Get
				Return mCommunicationID
			End Get
			Set(ByVal value As Integer)
				mCommunicationID = value
				' With TrackChanges off the baseline follows the value, so the row stays clean;
				' with it on, only the current value moves. All setters below share this rule.
				If Not TrackChanges Then mCommunicationID_Original = value
			End Set
		End Property

		Private mMeetingID As Integer
		Private mMeetingID_Original As Integer
		Public Property MeetingID() As Integer
			Get
				Return mMeetingID
			End Get
			Set(ByVal value As Integer)
				mMeetingID = value
				If Not TrackChanges Then mMeetingID_Original = value
			End Set
		End Property

		Private mCommunicationTypeID As Integer
		Private mCommunicationTypeID_Original As Integer
		Public Property CommunicationTypeID() As Integer
			Get
				Return mCommunicationTypeID
			End Get
			Set(ByVal value As Integer)
				mCommunicationTypeID = value
				If Not TrackChanges Then mCommunicationTypeID_Original = value
			End Set
		End Property

		''' <summary>
		''' Nothing means no status is stored, which IsCommunicationStatusIDNull reports. It is
		''' compared through Equals, so a switch between Nothing and a value counts as a change.
		''' </summary>
		Private mCommunicationStatusID As System.Nullable(Of Byte)
		Private mCommunicationStatusID_Original As System.Nullable(Of Byte)
		Public Property CommunicationStatusID() As System.Nullable(Of Byte)
			Get
				Return mCommunicationStatusID
			End Get
			Set(ByVal value As System.Nullable(Of Byte))
				mCommunicationStatusID = value
				If Not TrackChanges Then mCommunicationStatusID_Original = value
			End Set
		End Property
		Public ReadOnly Property IsCommunicationStatusIDNull() As Boolean
			Get
				Return Not mCommunicationStatusID.HasValue
			End Get
		End Property

		''' <summary>
		''' A non-nullable DateTime, so an unset row holds DateTime's default value rather than
		''' Nothing and has no Is...Null check.
		''' </summary>
		Private mReceived As DateTime
		Private mReceived_Original As DateTime
		Public Property Received() As DateTime
			Get
				Return mReceived
			End Get
			Set(ByVal value As DateTime)
				mReceived = value
				If Not TrackChanges Then mReceived_Original = value
			End Set
		End Property

		Private mSubject As String
		Private mSubject_Original As String
		Public Property Subject() As String
			Get
				Return mSubject
			End Get
			Set(ByVal value As String)
				mSubject = value
				If Not TrackChanges Then mSubject_Original = value
			End Set
		End Property

		Private mDetails As String
		Private mDetails_Original As String
		Public Property Details() As String
			Get
				Return mDetails
			End Get
			Set(ByVal value As String)
				mDetails = value
				If Not TrackChanges Then mDetails_Original = value
			End Set
		End Property
		''' <summary>
		''' Checks for Nothing only, so an empty Details string reports False.
		''' </summary>
		Public ReadOnly Property IsDetailsNull() As Boolean
			Get
				Return mDetails Is Nothing
			End Get
		End Property

		''' <summary>
		''' CalendarStart and CalendarEnd are set and tested independently. Nothing in this class
		''' requires one when the other is present, or puts them in order.
		''' </summary>
		Private mCalendarStart As System.Nullable(Of DateTime)
		Private mCalendarStart_Original As System.Nullable(Of DateTime)
		Public Property CalendarStart() As System.Nullable(Of DateTime)
			Get
				Return mCalendarStart
			End Get
			Set(ByVal value As System.Nullable(Of DateTime))
				mCalendarStart = value
				If Not TrackChanges Then mCalendarStart_Original = value
			End Set
		End Property
		Public ReadOnly Property IsCalendarStartNull() As Boolean
			Get
				Return Not mCalendarStart.HasValue
			End Get
		End Property

		Private mCalendarEnd As System.Nullable(Of DateTime)
		Private mCalendarEnd_Original As System.Nullable(Of DateTime)
		Public Property CalendarEnd() As System.Nullable(Of DateTime)
			Get
				Return mCalendarEnd
			End Get
			Set(ByVal value As System.Nullable(Of DateTime))
				mCalendarEnd = value
				If Not TrackChanges Then mCalendarEnd_Original = value
			End Set
		End Property
		Public ReadOnly Property IsCalendarEndNull() As Boolean
			Get
				Return Not mCalendarEnd.HasValue
			End Get
		End Property

		Private mFileFormat As String
		Private mFileFormat_Original As String
		Public Property FileFormat() As String
			Get
				Return mFileFormat
			End Get
			Set(ByVal value As String)
				mFileFormat = value
				If Not TrackChanges Then mFileFormat_Original = value
			End Set
		End Property
		Public ReadOnly Property IsFileFormatNull() As Boolean
			Get
				Return mFileFormat Is Nothing
			End Get
		End Property

		Private mFileUpdated As System.Nullable(Of DateTime)
		Private mFileUpdated_Original As System.Nullable(Of DateTime)
		Public Property FileUpdated() As System.Nullable(Of DateTime)
			Get
				Return mFileUpdated
			End Get
			Set(ByVal value As System.Nullable(Of DateTime))
				mFileUpdated = value
				If Not TrackChanges Then mFileUpdated_Original = value
			End Set
		End Property
		Public ReadOnly Property IsFileUpdatedNull() As Boolean
			Get
				Return Not mFileUpdated.HasValue
			End Get
		End Property

	End Class
End Namespace
