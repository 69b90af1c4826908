' Holds one attachment type record, a Byte ID and a name, each paired with an original value that
' the setters also update while TrackChanges is False. HasChangesEX compares both pairs,
' AcceptChanges resets the originals to the current values, and SetNewID draws the ID from the
' pool.
Option Compare Text

Namespace LiteModel
	''' <summary>
	''' This object represents the properties and methods of a AttachmentTypeRow.
	''' </summary>
	<System.Serializable()> _
	Public Class AttachmentTypeRow
		Inherits LiteRow

#Region "Class Data"

		Private mAttachmentTypeID As Byte
		Private mAttachmentTypeID_Original As Byte
		Private mAttachmentTypeName As String
		Private mAttachmentTypeName_Original As String

#End Region

#Region "New Overrides"

		''' <summary>
		''' Set a new unique ID for an AttachmentTypeRow
		''' </summary>
		''' <param name="oPool">The pool currently being used</param>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)

			' The pool's next ID is converted to Byte, so it has to fall within 0 through 255 for
			' the conversion to succeed.
			Me.AttachmentTypeID = CType(oPool.GetNextFreeNewRecordID(Of AttachmentTypeRow)(), Byte)

		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mAttachmentTypeID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mAttachmentTypeID
			End Get
		End Property

#End Region

#Region "HasChanges Override"

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mAttachmentTypeID <> mAttachmentTypeID_Original Then Return True
				' Option Compare Text makes this comparison case-insensitive, so a rename that
				' changes only letter case leaves the row unchanged.
				If mAttachmentTypeName <> mAttachmentTypeName_Original Then Return True

				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			mAttachmentTypeID_Original = mAttachmentTypeID
			mAttachmentTypeName_Original = mAttachmentTypeName
		End Sub

#End Region

#Region "Columns"

		Public Property AttachmentTypeID() As Byte
			Get
				Return mAttachmentTypeID
			End Get
			Set(ByVal value As Byte)
				mAttachmentTypeID = value
				If Not TrackChanges Then
					mAttachmentTypeID_Original = value
				End If
			End Set
		End Property

		Public Property AttachmentTypeName() As String
			Get
				Return mAttachmentTypeName
			End Get
			Set(ByVal value As String)
				mAttachmentTypeName = value
				If Not TrackChanges Then
					mAttachmentTypeName_Original = value
				End If
			End Set
		End Property

#End Region

	End Class

End Namespace
