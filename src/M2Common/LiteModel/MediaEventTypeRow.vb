' Holds one event type record: name, plural name, date format text, an optional sort number and an
' inactive flag, each with an accepted copy. Setters mirror values into the copies while
' TrackChanges is off. HasChangesEX compares the pairs and AcceptChanges resets them, so a change
' shows only for edits made while tracking.
Option Compare Text

Namespace LiteModel


	<Serializable()>
	Public Class MediaEventTypeRow
		Inherits LiteRow

		Public Overrides Sub SetNewID(ByVal oPool As DataPool)
			' The ID is stored as Int16, so the pool's number must fit that range.
			Me.MediaEventTypeID = oPool.GetNextFreeNewRecordID(Of MediaEventTypeRow)()
		End Sub

		Public Overrides ReadOnly Property IDNumber As Int64
			Get
				Return Me.mMediaEventTypeID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString As String
			Get
				' Implicit conversion of the Int16 ID to text, e.g. 7 becomes "7".
				Return Me.mMediaEventTypeID
			End Get
		End Property

		Private mMediaEventTypeID As Int16
		Private mMediaEventTypeID_Original As Int16
		Private mMediaEventTypeName As String
		Private mMediaEventTypeName_Original As String
		Private mPluralName As String
		Private mPluralName_Original As String
		Private mDateFormat As String
		Private mDateFormat_Original As String
		Private mSort As Int16?
		Private mSort_Original As Int16?
		Private mInactive As Boolean
		Private mInactive_Original As Boolean


		Protected Overrides ReadOnly Property HasChangesEX As Boolean
			Get
				If (Me.mMediaEventTypeID <> Me.mMediaEventTypeID_Original) Then Return True
				If (Me.mMediaEventTypeName <> Me.mMediaEventTypeName_Original) Then Return True
				If (Me.mPluralName <> Me.mPluralName_Original) Then Return True
				' DateFormat is only stored and compared here, without regard to case; this class
				' does not apply it.
				If (Me.mDateFormat <> Me.mDateFormat_Original) Then Return True
				' Reading .Value on both sides is guarded: the second test runs only when both
				' HasValue flags agree and the current one is set, so the original is set too. For
				' example, 2 to 5 returns True, while Nothing to Nothing and 2 to 2 fall through.
				If (Me.mSort.HasValue <> Me.mSort_Original.HasValue) OrElse (Me.mSort.HasValue AndAlso Me.mSort.Value <> Me.mSort_Original.Value) Then Return True
				If (Me.mInactive <> Me.mInactive_Original) Then Return True
				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			Me.mMediaEventTypeID_Original = Me.mMediaEventTypeID
			Me.mMediaEventTypeName_Original = Me.mMediaEventTypeName
			Me.mPluralName_Original = Me.mPluralName
			Me.mDateFormat_Original = Me.mDateFormat
			Me.mSort_Original = Me.mSort
			Me.mInactive_Original = Me.mInactive
		End Sub

		Public Property MediaEventTypeID As Int16
			Get
				Return Me.mMediaEventTypeID
			End Get
			Set
				Me.mMediaEventTypeID = Value
				If Not Me.TrackChanges Then Me.mMediaEventTypeID_Original = Value
			End Set
		End Property

		Public Property MediaEventTypeName As String
			Get
				Return Me.mMediaEventTypeName
			End Get
			Set
				Me.mMediaEventTypeName = Value
				If Not Me.TrackChanges Then Me.mMediaEventTypeName_Original = Value
			End Set
		End Property

		Public Property PluralName As String
			Get
				Return Me.mPluralName
			End Get
			Set
				Me.mPluralName = Value
				If Not Me.TrackChanges Then Me.mPluralName_Original = Value
			End Set
		End Property

		Public Property DateFormat As String
			Get
				Return Me.mDateFormat
			End Get
			Set
				Me.mDateFormat = Value
				If Not Me.TrackChanges Then Me.mDateFormat_Original = Value
			End Set
		End Property

		Public Property Sort As Int16?
			Get
				Return Me.mSort
			End Get
			Set
				Me.mSort = Value
				If Not Me.TrackChanges Then Me.mSort_Original = Value
			End Set
		End Property

		Public ReadOnly Property IsSortNull As Boolean
			Get
				' True when Sort holds Nothing; 0 is a real value and gives False.
				Return Not Me.mSort.HasValue
			End Get
		End Property

		Public Property Inactive As Boolean
			Get
				Return Me.mInactive
			End Get
			Set
				Me.mInactive = Value
				If Not Me.TrackChanges Then Me.mInactive_Original = Value
			End Set
		End Property


	End Class

End Namespace
