' Holds a communication status, a Byte key with a name, and tracks edits the same way as the other
' rows. Setters write the _Original twin only while TrackChanges is off, HasChangesEX compares the
' two pairs, and AcceptChanges copies current to baseline.
Option Compare Text

Namespace LiteModel
	<Serializable()>
	Public Class CommunicationStatusRow
		Inherits LiteRow

		Sub New()
		End Sub
		''' <summary>
		''' The pool's new ID lands in a Byte key, so it must fall between 0 and 255.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			CommunicationStatusID = oPool.GetNextFreeNewRecordID(Of CommunicationStatusRow)()
		End Sub
		''' <summary>
		''' A Byte key widened to Long, so IDNumber stays between 0 and 255.
		''' </summary>
		Public Overrides ReadOnly Property IDNumber() As Long
			Get
				Return mCommunicationStatusID
			End Get
		End Property
		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mCommunicationStatusID	'serial 'guid
			End Get
		End Property
		''' <summary>
		''' The name check ignores case under Option Compare Text, so "Open" becoming "OPEN" leaves
		''' the row unchanged.
		''' </summary>
		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mCommunicationStatusID <> mCommunicationStatusID_Original Then Return True
				If mCommunicationStatusName <> mCommunicationStatusName_Original Then Return True
				Return False
			End Get
		End Property
		Public Overrides Sub AcceptChanges()
			mCommunicationStatusID_Original = mCommunicationStatusID
			mCommunicationStatusName_Original = mCommunicationStatusName
		End Sub

		'--- fields -----------------------------------------------------------------

		Private mCommunicationStatusID As Byte
		Private mCommunicationStatusID_Original As Byte
		Public Property CommunicationStatusID() As Byte
			Get
				Return mCommunicationStatusID
			End Get
			Set(ByVal value As Byte)
				mCommunicationStatusID = value
				If Not TrackChanges Then mCommunicationStatusID_Original = value
			End Set
		End Property

		Private mCommunicationStatusName As String
		Private mCommunicationStatusName_Original As String
		Public Property CommunicationStatusName() As String
			Get
				Return mCommunicationStatusName
			End Get
			Set(ByVal value As String)
				mCommunicationStatusName = value
				If Not TrackChanges Then mCommunicationStatusName_Original = value
			End Set
		End Property

	End Class
End Namespace
