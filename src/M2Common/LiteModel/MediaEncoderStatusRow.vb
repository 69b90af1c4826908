' Holds one status record, an ID and a name, with accepted copies of both so HasChangesEX can tell
' edited rows from unchanged ones and AcceptChanges can reset that baseline. Setters also update
' the copies whenever TrackChanges is off.
Option Compare Text

Namespace LiteModel


	<Serializable()>
	Public Class MediaEncoderStatusRow
		Inherits LiteRow

		Public Overrides Sub SetNewID(ByVal oPool As DataPool)
			Me.MediaEncoderStatusID = oPool.GetNextFreeNewRecordID(Of MediaEncoderStatusRow)()
		End Sub

		Public Overrides ReadOnly Property IDNumber As Int64
			Get
				Return Me.mMediaEncoderStatusID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString As String
			Get
				' The Integer ID is turned into text by implicit conversion, e.g. 3 becomes "3".
				Return Me.mMediaEncoderStatusID
			End Get
		End Property

		Private mMediaEncoderStatusID As Integer
		Private mMediaEncoderStatusID_Original As Integer
		Private mStatusName As String
		Private mStatusName_Original As String


		Protected Overrides ReadOnly Property HasChangesEX As Boolean
			Get
				If (Me.mMediaEncoderStatusID <> Me.mMediaEncoderStatusID_Original) Then Return True
				' Compared as text without regard to case, so renaming "Idle" to "IDLE" is not
				' reported.
				If (Me.mStatusName <> Me.mStatusName_Original) Then Return True
				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			Me.mMediaEncoderStatusID_Original = Me.mMediaEncoderStatusID
			Me.mStatusName_Original = Me.mStatusName
		End Sub

		Public Property MediaEncoderStatusID As Integer
			Get
				Return Me.mMediaEncoderStatusID
			End Get
			Set
				Me.mMediaEncoderStatusID = Value
				If Not Me.TrackChanges Then Me.mMediaEncoderStatusID_Original = Value
			End Set
		End Property

		Public Property StatusName As String
			Get
				Return Me.mStatusName
			End Get
			Set
				Me.mStatusName = Value
				If Not Me.TrackChanges Then Me.mStatusName_Original = Value
			End Set
		End Property


	End Class

End Namespace
