' Holds a communication type (an Integer key, a name and an Inactive flag) with a baseline for
' each field. Setters update the _Original twin only while TrackChanges is off, HasChangesEX
' reports the first field that differs, and AcceptChanges makes the current values the baseline.
' SetNewID takes the key from a DataPool.
Option Compare Text

Namespace LiteModel
	<Serializable()>
	Public Class CommunicationTypeRow
		Inherits LiteRow

		Sub New()
		End Sub
		Public Overrides Sub SetNewID(oPool As DataPool)
			CommunicationTypeID = oPool.GetNextFreeNewRecordID(Of CommunicationTypeRow)()
		End Sub
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mCommunicationTypeID
			End Get
		End Property
		Public Overrides ReadOnly Property IDString() As String
			Get
				' Implicit conversion of the Integer key, so 12 becomes "12".
				Return mCommunicationTypeID	'serial 'guid
			End Get
		End Property
		''' <summary>
		''' CommunicationTypeName is compared ignoring case, with Nothing counting as equal to "",
		''' while a flip of Inactive always counts.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mCommunicationTypeID <> mCommunicationTypeID_Original Then Return True
				If mCommunicationTypeName <> mCommunicationTypeName_Original Then Return True
				If mInactive <> mInactive_Original Then Return True
				Return False
			End Get
		End Property
		Public Overrides Sub AcceptChanges()
			mCommunicationTypeID_Original = mCommunicationTypeID
			mCommunicationTypeName_Original = mCommunicationTypeName
			mInactive_Original = mInactive
		End Sub

		'--- fields -----------------------------------------------------------------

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

		Private mCommunicationTypeName As String
		Private mCommunicationTypeName_Original As String
		Public Property CommunicationTypeName() As String
			Get
				Return mCommunicationTypeName
			End Get
			Set(ByVal value As String)
				mCommunicationTypeName = value
				If Not TrackChanges Then mCommunicationTypeName_Original = value
			End Set
		End Property

		Private mInactive As Boolean
		Private mInactive_Original As Boolean
		''' <summary>
		''' Boolean defaults to False for both the value and its baseline, so a new row starts with
		''' Inactive False and unchanged.
		''' </summary>
		Public Property Inactive() As Boolean
			Get
				Return mInactive
			End Get
			Set(ByVal value As Boolean)
				mInactive = value
				If Not TrackChanges Then mInactive_Original = value
			End Set
		End Property

	End Class
End Namespace
