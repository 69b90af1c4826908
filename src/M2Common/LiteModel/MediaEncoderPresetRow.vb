' Holds one preset record with an ID and a name, and keeps a second copy of each value so the row
' can report whether it differs from the last accepted state. Setters write both copies while
' TrackChanges is off. HasChangesEX compares the pairs, and AcceptChanges makes the current values
' the new baseline. Under Option Compare Text the name comparison ignores case, so a rename that
' only changes case is not reported.
Option Compare Text

Namespace LiteModel


	<Serializable()>
	Public Class MediaEncoderPresetRow
		Inherits LiteRow

		Public Overrides Sub SetNewID(ByVal oPool As DataPool)
			' The ID goes through the property setter, so with tracking on a freshly numbered row
			' counts as changed until AcceptChanges runs.
			Me.MediaEncoderPresetID = oPool.GetNextFreeNewRecordID(Of MediaEncoderPresetRow)()
		End Sub

		Public Overrides ReadOnly Property IDNumber As Int64
			Get
				Return Me.mMediaEncoderPresetID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString As String
			Get
				Return Me.mMediaEncoderPresetID
			End Get
		End Property

		Private mMediaEncoderPresetID As Integer
		Private mMediaEncoderPresetID_Original As Integer
		Private mMediaEncoderPresetName As String
		Private mMediaEncoderPresetName_Original As String


		Protected Overrides ReadOnly Property HasChangesEX As Boolean
			Get
				If (Me.mMediaEncoderPresetID <> Me.mMediaEncoderPresetID_Original) Then Return True
				If (Me.mMediaEncoderPresetName <> Me.mMediaEncoderPresetName_Original) Then Return True
				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			Me.mMediaEncoderPresetID_Original = Me.mMediaEncoderPresetID
			Me.mMediaEncoderPresetName_Original = Me.mMediaEncoderPresetName
		End Sub

		Public Property MediaEncoderPresetID As Integer
			Get
				Return Me.mMediaEncoderPresetID
			End Get
			Set
				Me.mMediaEncoderPresetID = Value
				If Not Me.TrackChanges Then Me.mMediaEncoderPresetID_Original = Value
			End Set
		End Property

		Public Property MediaEncoderPresetName As String
			Get
				Return Me.mMediaEncoderPresetName
			End Get
			Set
				Me.mMediaEncoderPresetName = Value
				If Not Me.TrackChanges Then Me.mMediaEncoderPresetName_Original = Value
			End Set
		End Property


	End Class

End Namespace
