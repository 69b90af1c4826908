' Holds one attachment visibility record made of a Byte ID and a name, each with a current and an
' original field. Setters keep the two in step while TrackChanges is False. HasChangesEX reports
' any pair that differs, and AcceptChanges copies the current values into the originals. SetNewID
' assigns the pool's next free ID through the ID setter.
Option Compare Text

Namespace LiteModel
	''' <summary>
	''' This object represents the properties and methods of a AttachmentVisibilityRow.
	''' </summary>
	<System.Serializable()> _
	Public Class AttachmentVisibilityRow
		Inherits LiteRow

#Region "Class Data"

		Private mAttachmentVisibilityID As Byte
		Private mAttachmentVisibilityID_Original As Byte
		Private mAttachmentVisibilityName As String
		Private mAttachmentVisibilityName_Original As String

#End Region

#Region "New Overrides"

		''' <summary>
		''' Set a new unique ID for an AttachmentVisibilityRow
		''' </summary>
		''' <param name="oPool">The pool currently being used</param>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)

			' The ID column is a Byte, so the value from the pool must lie in 0 through 255 for
			' this conversion.
			Me.AttachmentVisibilityID = CType(oPool.GetNextFreeNewRecordID(Of AttachmentVisibilityRow)(), Byte)

		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				' The Byte ID widens to Int64 without loss, so IDNumber stays within 0 through 255
				' for this row type.
				Return mAttachmentVisibilityID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mAttachmentVisibilityID
			End Get
		End Property

#End Region

#Region "HasChanges Override"

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mAttachmentVisibilityID <> mAttachmentVisibilityID_Original Then Return True
				' Text comparison mode means "Public" and "public" are the same name here, and no
				' change is reported.
				If mAttachmentVisibilityName <> mAttachmentVisibilityName_Original Then Return True

				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			mAttachmentVisibilityID_Original = mAttachmentVisibilityID
			mAttachmentVisibilityName_Original = mAttachmentVisibilityName
		End Sub

#End Region

#Region "Columns"

		Public Property AttachmentVisibilityID() As Byte
			Get
				Return mAttachmentVisibilityID
			End Get
			Set(ByVal value As Byte)
				mAttachmentVisibilityID = value
				If Not TrackChanges Then
					mAttachmentVisibilityID_Original = value
				End If
			End Set
		End Property

		Public Property AttachmentVisibilityName() As String
			Get
				Return mAttachmentVisibilityName
			End Get
			Set(ByVal value As String)
				mAttachmentVisibilityName = value
				If Not TrackChanges Then
					mAttachmentVisibilityName_Original = value
				End If
			End Set
		End Property

#End Region

	End Class

End Namespace
