' Holds one serializable row with a Short ID, a Short file-type reference, a Short reference
' number, a name and an inactive flag, each paired with an _Original baseline. Setters also write
' the baseline while TrackChanges is off. HasChangesEX compares each pair, and AcceptChanges
' copies current values over the baselines.
Option Compare Text

Imports M2Common.LiteModel

Namespace LiteModel
	<Serializable()> _
	Public Class LegiLookupRow
		Inherits LiteRow

#Region " Properties etc. (Auto-generated)"

		''' <summary>
		''' Every field has an _Original partner; a new field must also be added to HasChangesEX and
		''' AcceptChanges.
		''' </summary>
		Private mLegiLookupID As Short
		Private mLegiLookupID_Original As Short
		Private mLegiFileTypeID As Short
		Private mLegiFileTypeID_Original As Short
		Private mRefNum As Short
		Private mRefNum_Original As Short
		Private mLegiLookupName As String
		Private mLegiLookupName_Original As String
		Private mInactive As Boolean
		Private mInactive_Original As Boolean

		Public Sub New()
		End Sub

		''' <summary>
		''' The pool supplies the next free ID for this row type, and it is stored through the
		''' setter, so it counts as a change only when tracking is on.
		''' </summary>
		Public Overrides Sub SetNewID(oPool As DataPool)
			Me.LegiLookupID = oPool.GetNextFreeNewRecordID(Of LegiLookupRow)()
		End Sub

		Public Overrides ReadOnly Property IDNumber As Long
			Get
				Return mLegiLookupID
			End Get
		End Property

		''' <summary>
		''' The Short key is converted implicitly to decimal text, so 7 gives "7".
		''' </summary>
		Public Overrides ReadOnly Property IDString As String
			Get
				Return mLegiLookupID
			End Get
		End Property

		Protected Overrides ReadOnly Property HasChangesEX As Boolean
			Get
				' Short comparisons are exact numeric tests.
				If (mLegiLookupID <> mLegiLookupID_Original) Then Return True
				If (mLegiFileTypeID <> mLegiFileTypeID_Original) Then Return True
				If (mRefNum <> mRefNum_Original) Then Return True
				' This test is case-sensitive, and Nothing compares equal to "". A case-only edit
				' counts as a change; Nothing becoming "" does not.
				If Not String.Equals(If(mLegiLookupName, ""), If(mLegiLookupName_Original, ""), StringComparison.Ordinal) Then Return True
				If (mInactive <> mInactive_Original) Then Return True
				Return False
			End Get
		End Property

		''' <summary>
		''' Afterwards HasChangesEX returns False until a tracked setter changes a value.
		''' </summary>
		Public Overrides Sub AcceptChanges()
			mLegiLookupID_Original = mLegiLookupID
			mLegiFileTypeID_Original = mLegiFileTypeID
			mRefNum_Original = mRefNum
			mLegiLookupName_Original = mLegiLookupName
			mInactive_Original = mInactive
		End Sub

		Public Property LegiLookupID As Short
			Get
				Return mLegiLookupID
			End Get
			Set(value As Short)
				mLegiLookupID = value
				If Not Me.TrackChanges Then mLegiLookupID_Original = value
			End Set
		End Property

		Public Property LegiFileTypeID As Short
			Get
				Return mLegiFileTypeID
			End Get
			Set(value As Short)
				mLegiFileTypeID = value
				If Not Me.TrackChanges Then mLegiFileTypeID_Original = value
			End Set
		End Property

		Public Property RefNum As Short
			Get
				Return mRefNum
			End Get
			Set(value As Short)
				mRefNum = value
				If Not Me.TrackChanges Then mRefNum_Original = value
			End Set
		End Property

		Public Property LegiLookupName As String
			Get
				Return mLegiLookupName
			End Get
			Set(value As String)
				mLegiLookupName = value
				If Not Me.TrackChanges Then mLegiLookupName_Original = value
			End Set
		End Property

		Public Property Inactive As Boolean
			Get
				Return mInactive
			End Get
			Set(value As Boolean)
				mInactive = value
				If Not Me.TrackChanges Then mInactive_Original = value
			End Set
		End Property


#End Region

	End Class

End Namespace
