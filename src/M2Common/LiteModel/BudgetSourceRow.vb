' Holds one budget source record: an Int32 ID, a name, an optional account number and an inactive
' flag. Each column keeps a current and an original field. Setters write both while TrackChanges
' is False, so loaded rows start unchanged, and only the current field while tracking is on.
' HasChangesEX returns True at the first pair that differs, and AcceptChanges copies all current
' values into the originals. SetNewID takes the ID from the pool through the BudgetSourceID
' setter.
Option Compare Text

Namespace LiteModel
	''' <summary>
	''' This object represents the properties and methods of a BudgetSourceRow.
	''' </summary>
	<System.Serializable()> _
	Public Class BudgetSourceRow
		Inherits LiteRow

#Region "Class Data"

		Private mBudgetSourceID As Int32
		Private mBudgetSourceID_Original As Int32
		Private mBudgetSourceName As String
		Private mBudgetSourceName_Original As String
		Private mAccountNum As String
		Private mAccountNum_Original As String
		Private mInactive As Boolean
		Private mInactive_Original As Boolean

#End Region

#Region "New Overrides"

		''' <summary>
		''' Set a new unique ID for an BudgetSourceRow
		''' </summary>
		''' <param name="oPool">The pool currently being used</param>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)

			' The pool value is assigned to an Int32 property, so it must fit that range.
			Me.BudgetSourceID = oPool.GetNextFreeNewRecordID(Of BudgetSourceRow)()

		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				' The Int32 ID widens to Int64 without loss.
				Return mBudgetSourceID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				Return mBudgetSourceID
			End Get
		End Property

#End Region

#Region "HasChanges Override"

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mBudgetSourceID <> mBudgetSourceID_Original Then Return True
				If mBudgetSourceName <> mBudgetSourceName_Original Then Return True
				' The comparison is case-insensitive, so an account number edited only in letter
				' case does not count as a change.
				If mAccountNum <> mAccountNum_Original Then Return True
				' Flipping Inactive and flipping it back before AcceptChanges leaves this pair
				' equal, so no change is reported.
				If mInactive <> mInactive_Original Then Return True

				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			mBudgetSourceID_Original = mBudgetSourceID
			mBudgetSourceName_Original = mBudgetSourceName
			mAccountNum_Original = mAccountNum
			mInactive_Original = mInactive
		End Sub

#End Region

#Region "Columns"

		Public Property BudgetSourceID() As Int32
			Get
				Return mBudgetSourceID
			End Get
			Set(ByVal value As Int32)
				mBudgetSourceID = value
				If Not TrackChanges Then
					mBudgetSourceID_Original = value
				End If
			End Set
		End Property

		Public Property BudgetSourceName() As String
			Get
				Return mBudgetSourceName
			End Get
			Set(ByVal value As String)
				mBudgetSourceName = value
				If Not TrackChanges Then
					mBudgetSourceName_Original = value
				End If
			End Set
		End Property

		Public Property AccountNum() As String
			Get
				Return mAccountNum
			End Get
			Set(ByVal value As String)
				mAccountNum = value
				If Not TrackChanges Then
					mAccountNum_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsAccountNumNull() As Boolean
			Get
				' Checks the reference for Nothing; any assigned string reports not null.
				Return (mAccountNum Is Nothing)
			End Get
		End Property

		Public Property Inactive() As Boolean
			Get
				Return mInactive
			End Get
			Set(ByVal value As Boolean)
				mInactive = value
				If Not TrackChanges Then
					mInactive_Original = value
				End If
			End Set
		End Property

#End Region

	End Class

End Namespace
