Option Compare Text

Namespace LiteModel
	''' <summary>
	''' This object represents the properties and methods of a AttachmentReviewStatusRow.
	''' </summary>
	<System.Serializable()> _
	Public Class AttachmentReviewStatusRow
		Inherits LiteRow

#Region "Class Data"

		''' <summary>
		''' The ID is a Byte, so this table can hold at most 256 distinct IDs, 0 to 255.
		''' </summary>
		Private mAttachmentReviewStatusID As Byte
		Private mAttachmentReviewStatusID_Original As Byte
		Private mAttachmentReviewStatusName As String
		Private mAttachmentReviewStatusName_Original As String

#End Region

#Region "New Overrides"

		''' <summary>
		''' Set a new unique ID for an AttachmentReviewStatusRow
		''' </summary>
		''' <param name="oPool">The pool currently being used</param>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)

			' The pool's ID is narrowed to Byte here, so only values from 0 to 255 fit this
			' column.
			Me.AttachmentReviewStatusID = CType(oPool.GetNextFreeNewRecordID(Of AttachmentReviewStatusRow)(), Byte)

		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mAttachmentReviewStatusID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mAttachmentReviewStatusID
			End Get
		End Property

#End Region

#Region "HasChanges Override"

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mAttachmentReviewStatusID <> mAttachmentReviewStatusID_Original Then Return True
				' The name is compared in binary mode, so a change that alters only letter case is
				' reported.
				If StrComp(mAttachmentReviewStatusName, mAttachmentReviewStatusName_Original, CompareMethod.Binary) <> 0 Then Return True

				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			' After this, HasChangesEX returns False until a tracked setter changes a value.
			mAttachmentReviewStatusID_Original = mAttachmentReviewStatusID
			mAttachmentReviewStatusName_Original = mAttachmentReviewStatusName
		End Sub

#End Region

#Region "Columns"

		Public Property AttachmentReviewStatusID() As Byte
			Get
				Return mAttachmentReviewStatusID
			End Get
			Set(ByVal value As Byte)
				mAttachmentReviewStatusID = value
				If Not TrackChanges Then
					mAttachmentReviewStatusID_Original = value
				End If
			End Set
		End Property

		Public Property AttachmentReviewStatusName() As String
			Get
				Return mAttachmentReviewStatusName
			End Get
			Set(ByVal value As String)
				mAttachmentReviewStatusName = value
				If Not TrackChanges Then
					mAttachmentReviewStatusName_Original = value
				End If
			End Set
		End Property

#End Region

	End Class

End Namespace
