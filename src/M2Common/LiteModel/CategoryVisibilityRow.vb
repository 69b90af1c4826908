' Holds one category visibility record that ties a category ID to an optional department ID and an
' optional LegiFileTypeID, keyed by an Int32 ID. All four columns are numeric, two of them
' nullable, and each keeps a current and an original field that the setters update together while
' TrackChanges is False. HasChangesEX compares the pairs, using Nullable.Equals for the nullable
' ones, and AcceptChanges copies current over original. SetNewID obtains the ID from the pool
' through the CategoryVisibilityID setter.
Namespace LiteModel
	''' <summary>
	''' This object represents the properties and methods of a CategoryVisibilityRow.
	''' </summary>
	<System.Serializable()> _
	Public Class CategoryVisibilityRow
		Inherits LiteRow

#Region "Class Data"

		Private mCategoryVisibilityID As Int32
		Private mCategoryVisibilityID_Original As Int32
		Private mCategoryID As Int32
		Private mCategoryID_Original As Int32
		Private mDepartmentID As Nullable(Of Int32)
		Private mDepartmentID_Original As Nullable(Of Int32)
		Private mLegiFileTypeID As Nullable(Of Int16)
		Private mLegiFileTypeID_Original As Nullable(Of Int16)

#End Region

#Region "New Overrides"

		''' <summary>
		''' Set a new unique ID for an CategoryVisibilityRow
		''' </summary>
		''' <param name="oPool">The pool currently being used</param>
		Public Overrides Sub SetNewID(ByVal oPool As DataPool)

			' Routing through the setter means the new ID is also written to the original when
			' tracking is off, and it shows as a change when tracking is on.
			Me.CategoryVisibilityID = oPool.GetNextFreeNewRecordID(Of CategoryVisibilityRow)()

		End Sub

		Public Overrides ReadOnly Property IDNumber() As Int64
			Get
				Return mCategoryVisibilityID
			End Get
		End Property

		Public Overrides ReadOnly Property IDString() As String
			Get
				' The Int32 ID is turned into decimal text, so 42 yields "42".
				Return mCategoryVisibilityID
			End Get
		End Property

#End Region

#Region "HasChanges Override"

		Protected Overrides ReadOnly Property HasChangesEX() As Boolean
			Get
				If mCategoryVisibilityID <> mCategoryVisibilityID_Original Then Return True
				If mCategoryID <> mCategoryID_Original Then Return True
				' Nullable.Equals treats two empty values as equal, so a department that stays
				' empty is unchanged, while setting or clearing one is reported.
				If Not Nullable.Equals(mDepartmentID, mDepartmentID_Original) Then Return True
				' The same rule applies to LegiFileTypeID; an empty value and 0 are different, so
				' clearing a 0 is reported.
				If Not Nullable.Equals(mLegiFileTypeID, mLegiFileTypeID_Original) Then Return True

				Return False
			End Get
		End Property

		Public Overrides Sub AcceptChanges()
			mCategoryVisibilityID_Original = mCategoryVisibilityID
			mCategoryID_Original = mCategoryID
			mDepartmentID_Original = mDepartmentID
			' After this, both nullable originals hold the same empty-or-set state as the current
			' values.
			mLegiFileTypeID_Original = mLegiFileTypeID
		End Sub

#End Region

#Region "Columns"

		Public Property CategoryVisibilityID() As Int32
			Get
				Return mCategoryVisibilityID
			End Get
			Set(ByVal value As Int32)
				mCategoryVisibilityID = value
				If Not TrackChanges Then
					mCategoryVisibilityID_Original = value
				End If
			End Set
		End Property

		Public Property CategoryID() As Int32
			Get
				Return mCategoryID
			End Get
			Set(ByVal value As Int32)
				mCategoryID = value
				If Not TrackChanges Then
					mCategoryID_Original = value
				End If
			End Set
		End Property

		Public Property DepartmentID() As Nullable(Of Int32)
			Get
				Return mDepartmentID
			End Get
			Set(ByVal value As Nullable(Of Int32))
				mDepartmentID = value
				If Not TrackChanges Then
					mDepartmentID_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsDepartmentIDNull() As Boolean
			Get
				' True when no department is set; for these numeric columns, HasValue alone marks
				' null.
				Return Not mDepartmentID.HasValue
			End Get
		End Property

		Public Property LegiFileTypeID() As Nullable(Of Int16)
			Get
				Return mLegiFileTypeID
			End Get
			Set(ByVal value As Nullable(Of Int16))
				mLegiFileTypeID = value
				If Not TrackChanges Then
					mLegiFileTypeID_Original = value
				End If
			End Set
		End Property

		Public ReadOnly Property IsLegiFileTypeIDNull() As Boolean
			Get
				' True when LegiFileTypeID holds no value.
				Return Not mLegiFileTypeID.HasValue
			End Get
		End Property

#End Region

	End Class

End Namespace
