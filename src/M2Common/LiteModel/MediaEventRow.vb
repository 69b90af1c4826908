' Holds one media event record: type ID, date, title, description, content URL and file details,
' each with an accepted copy used to detect pending edits. Setters also write the copy while
' TrackChanges is off. HasChangesEX compares each pair, and AcceptChanges copies the current
' values over the copies. The Is...Null properties report whether a value is absent, which for
' strings the <> tests cannot tell from an empty string.
Option Compare Text

Namespace LiteModel


	<Serializable()>
	Public Class MediaEventRow
		Inherits LiteRow

		Public Overrides Sub SetNewID(ByVal oPool As DataPool)
			' Routed through the property, so with tracking on the new ID makes the row count as
			' changed.
			Me.MediaEventID = oPool.GetNextFreeNewRecordID(Of MediaEventRow)()
		End Sub

		Public Overrides ReadOnly Property IDNumber As Int64
			Get
				Return Me.mMediaEventID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString As String
			Get
				Return Me.mMediaEventID
			End Get
		End Property

		Private mMediaEventID As Integer
		Private mMediaEventID_Original As Integer
		Private mMediaEventTypeID As Int16
		Private mMediaEventTypeID_Original As Int16
		Private mEventDate As Date
		Private mEventDate_Original As Date
		Private mTitle As String
		Private mTitle_Original As String
		Private mDescription As String
		Private mDescription_Original As String
		Private mContentURL As String
		Private mContentURL_Original As String
		Private mFileFormat As String
		Private mFileFormat_Original As String
		''' <summary>
		''' The trailing ? on the name makes these Date? and Int64? fields, the same as writing the
		''' type as nullable.
		''' </summary>
		Private mFileUpdated? As Date
		Private mFileUpdated_Original? As Date
		Private mFileSize? As Int64
		Private mFileSize_Original? As Int64


		Protected Overrides ReadOnly Property HasChangesEX As Boolean
			Get
				If (Me.mMediaEventID <> Me.mMediaEventID_Original) Then Return True
				If (Me.mMediaEventTypeID <> Me.mMediaEventTypeID_Original) Then Return True
				If (Me.mEventDate <> Me.mEventDate_Original) Then Return True
				' Text comparison under Option Compare Text, so case-only edits and a change
				' between Nothing and "" are not reported.
				If (Me.mTitle <> Me.mTitle_Original) Then Return True
				If (Me.mDescription <> Me.mDescription_Original) Then Return True
				If (Me.mContentURL <> Me.mContentURL_Original) Then Return True
				If (Me.mFileFormat <> Me.mFileFormat_Original) Then Return True
				' Nullable.Equals treats two Nothings as equal and Nothing against a value as
				' different, and otherwise compares the values. For example, a size of 1024
				' against Nothing returns True.
				If Not System.Nullable.Equals(Me.mFileUpdated, Me.mFileUpdated_Original) Then Return True
				If Not System.Nullable.Equals(Me.mFileSize, Me.mFileSize_Original) Then Return True
				Return False
			End Get
		End Property

		''' <summary>
		''' Every field checked in HasChangesEX is copied, so it returns False afterwards.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			Me.mMediaEventID_Original = Me.mMediaEventID
			Me.mMediaEventTypeID_Original = Me.mMediaEventTypeID
			Me.mEventDate_Original = Me.mEventDate
			Me.mTitle_Original = Me.mTitle
			Me.mDescription_Original = Me.mDescription
			Me.mContentURL_Original = Me.mContentURL
			Me.mFileFormat_Original = Me.mFileFormat
			Me.mFileUpdated_Original = Me.mFileUpdated
			Me.mFileSize_Original = Me.mFileSize
		End Sub

		Public Property MediaEventID As Integer
			Get
				Return Me.mMediaEventID
			End Get
			Set
				Me.mMediaEventID = Value
				If Not Me.TrackChanges Then Me.mMediaEventID_Original = Value
			End Set
		End Property

		Public Property MediaEventTypeID As Int16
			Get
				Return Me.mMediaEventTypeID
			End Get
			Set
				Me.mMediaEventTypeID = Value
				If Not Me.TrackChanges Then Me.mMediaEventTypeID_Original = Value
			End Set
		End Property

		Public Property EventDate As Date
			Get
				Return Me.mEventDate
			End Get
			Set
				Me.mEventDate = Value
				If Not Me.TrackChanges Then Me.mEventDate_Original = Value
			End Set
		End Property

		Public Property Title As String
			Get
				Return Me.mTitle
			End Get
			Set
				Me.mTitle = Value
				If Not Me.TrackChanges Then Me.mTitle_Original = Value
			End Set
		End Property

		Public Property Description As String
			Get
				Return Me.mDescription
			End Get
			Set
				Me.mDescription = Value
				If Not Me.TrackChanges Then Me.mDescription_Original = Value
			End Set
		End Property

		Public ReadOnly Property IsDescriptionNull As Boolean
			Get
				' Checks for Nothing itself, so an empty string gives False here even though the
				' change check treats it like Nothing.
				Return Me.mDescription Is Nothing
			End Get
		End Property

		Public Property ContentURL As String
			Get
				Return Me.mContentURL
			End Get
			Set
				Me.mContentURL = Value
				If Not Me.TrackChanges Then Me.mContentURL_Original = Value
			End Set
		End Property

		Public ReadOnly Property IsContentURLNull As Boolean
			Get
				Return Me.mContentURL Is Nothing
			End Get
		End Property

		Public Property FileFormat As String
			Get
				Return Me.mFileFormat
			End Get
			Set
				Me.mFileFormat = Value
				If Not Me.TrackChanges Then Me.mFileFormat_Original = Value
			End Set
		End Property

		Public ReadOnly Property IsFileFormatNull As Boolean
			Get
				Return Me.mFileFormat Is Nothing
			End Get
		End Property

		Public Property FileUpdated As Date?
			Get
				Return Me.mFileUpdated
			End Get
			Set
				Me.mFileUpdated = Value
				If Not Me.TrackChanges Then Me.mFileUpdated_Original = Value
			End Set
		End Property

		Public ReadOnly Property IsFileUpdatedNull As Boolean
			Get
				' True when no update time is stored, in which case FileUpdated returns Nothing
				' rather than a default Date.
				Return Not Me.mFileUpdated.HasValue
			End Get
		End Property

		Public Property FileSize As Int64?
			Get
				Return Me.mFileSize
			End Get
			Set
				Me.mFileSize = Value
				If Not Me.TrackChanges Then Me.mFileSize_Original = Value
			End Set
		End Property

		Public ReadOnly Property IsFileSizeNull As Boolean
			Get
				' A size of 0 still has a value, so this returns False for 0 and True only for
				' Nothing.
				Return Not Me.mFileSize.HasValue
			End Get
		End Property


	End Class

End Namespace
