' Holds one attendance status record with a Byte ID, a name and a Byte sort position. Each column
' has an original copy that the setters update while TrackChanges is False. HasChangesEX compares
' the three pairs, and AcceptChanges resets the originals. SetNewID fills the ID from the pool.
Option Compare Text

Namespace LiteModel
	''' <summary>
	''' This object represents the properties and methods of a AttendanceStatusRow.
	''' </summary>
	<System.Serializable()> _
	Public Class AttendanceStatusRow
		Inherits LiteRow

#Region "Class Data"

		Private mAttendanceStatusID As Byte
		Private mAttendanceStatusID_Original As Byte
		Private mAttendanceStatusName As String
		Private mAttendanceStatusName_Original As String
		''' <summary>
		''' This Sort is a Byte, 0 through 255, unlike the Short Sort on attendance rows.
		''' </summary>
		Private mSort As Byte
		Private mSort_Original As Byte

#End Region

#Region "New Overrides"

		''' <summary>
		''' Set a new unique ID for an AttendanceStatusRow
		''' </summary>
		''' <param name="oPool">The pool currently being used</param>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)

			' The narrowing to Byte requires the pool's next ID to lie in 0 through 255.
			Me.AttendanceStatusID = CType(oPool.GetNextFreeNewRecordID(Of AttendanceStatusRow)(), Byte)

		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mAttendanceStatusID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mAttendanceStatusID
			End Get
		End Property

#End Region

#Region "HasChanges Override"

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mAttendanceStatusID <> mAttendanceStatusID_Original Then Return True
				' Compared case-insensitively under Option Compare Text.
				If mAttendanceStatusName <> mAttendanceStatusName_Original Then Return True
				If mSort <> mSort_Original Then Return True

				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			mAttendanceStatusID_Original = mAttendanceStatusID
			mAttendanceStatusName_Original = mAttendanceStatusName
			' Once the originals equal the current values, HasChangesEX returns False until a
			' tracked set.
			mSort_Original = mSort
		End Sub

#End Region

#Region "Columns"

		Public Property AttendanceStatusID() As Byte
			Get
				Return mAttendanceStatusID
			End Get
			Set(ByVal value As Byte)
				mAttendanceStatusID = value
				If Not TrackChanges Then
					mAttendanceStatusID_Original = value
				End If
			End Set
		End Property

		Public Property AttendanceStatusName() As String
			Get
				Return mAttendanceStatusName
			End Get
			Set(ByVal value As String)
				mAttendanceStatusName = value
				If Not TrackChanges Then
					mAttendanceStatusName_Original = value
				End If
			End Set
		End Property

		Public Property Sort() As Byte
			Get
				Return mSort
			End Get
			Set(ByVal value As Byte)
				mSort = value
				If Not TrackChanges Then
					mSort_Original = value
				End If
			End Set
		End Property

#End Region

	End Class

End Namespace
